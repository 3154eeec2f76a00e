Imports Belsara.Utilitys
Imports Belsara.BaseCollections

Namespace CommonDataObjects
'************************************************************************************************
'　機能：共通データクラス
'************************************************************************************************
<Serializable()> Public Class CommonData : Inherits CountKeyObjectItemBase(Of CommonDatas, CommonData)
    ''' <summary>
    ''' Reentry guard for Activate: while Activate assigns ActiveItem, the setter calls back into
    ''' Activate, and this flag makes that inner call return at once.
    ''' </summary>
    Protected activating As Boolean = False

    ' Set by Close so that Dispose leaves saving to Close.
    Private _closing As Boolean = False

#Region " 保存するデータプロパティ "
    Protected _title As String = ""
    Public Shared ReadOnly DefaultFileExtension As String = ".eriasu"
    Public Shared ReadOnly Version_1_00_0000 As String = "1.00.0000"
    Protected _versionNum As String = ""
    Protected _text As String = ""
    Protected _filePath As String = ""
    Protected _fileReadOnly As Boolean = False

    ''' <summary>
    ''' Binds the item to its owner collection and key, creates the applicant collection that points
    ''' back to this document, and marks the new document as unmodified.
    ''' </summary>
    Public Sub New(ByVal ownerCollection As CommonDatas, ByVal key As Integer)
        MyBase.New(ownerCollection, key)
        _registeredCompanies = New RegisteredCompanyCollection(Me)
        Saved = True
    End Sub
#End Region

#Region " 実行時プロパティ、メソッド "
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If Not _disposed Then
            If disposing Then
                ' Disposing with disposing=True outside Close writes the document back to its
                ' current path. Close has already handled saving itself.
                If Not _closing Then SaveDocument(_filePath)
            End If

            ' Clearing the active item goes through the collection's setter, so ActiveItemChanged
            ' is raised with a Nothing document.
            If OwnerCollection.ActiveItem Is Me Then
                _ownerCollection.ActiveItem = Nothing
            End If

            MyBase.Dispose(disposing)
        End If
    End Sub

    Public Overridable ReadOnly Property Root() As WELDATIA.Root
        Get
            Return _ownerCollection.Root
        End Get
    End Property

    ''' <summary>
    ''' Either entry point ends with one assignment and one event. Calling Activate sets the flag,
    ''' and the setter calls Activate again, which sees the flag and returns; the setter then stores
    ''' Me and raises ActiveItemChanged. Nothing happens when this item is already active.
    ''' </summary>
    Public Overridable Sub Activate()
        If Not OwnerCollection.ActiveItem Is Me Then
            If Not activating Then
                activating = True
                _ownerCollection.ActiveItem = Me
                activating = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies the title, version, text and path from another document into the fields directly, so
    ''' the setters do not rederive Text, clear the path or mark the document changed.
    ''' </summary>
    Public Overrides Sub Import(ByVal item As CommonData)
        MyBase.Import(item)

        Me._title = item._title
        Me._versionNum = item._versionNum
        Me._text = item.Text
        Me._filePath = item.FilePath
    End Sub

    ''' <summary>
    ''' Setting a new path derives Text from its file name, e.g. 'C:\data\a.eriasu' gives
    ''' 'a.eriasu', and marks the document changed; assigning the same value is ignored.
    ''' </summary>
    Public Property FilePath() As String
        Get
            Return _filePath
        End Get
        Set(ByVal Value As String)
            If _filePath <> Value Then
                _filePath = Value
                _text = IO.Path.GetFileName(_filePath)
                _saved = False
            End If
        End Set
    End Property

    ''' <summary>
    ''' Setting a different title clears the path, so a later Save finds no path and goes through
    ''' SaveAs.
    ''' </summary>
    Public Property Text() As String
        Get
            Return _text
        End Get
        Set(ByVal Value As String)
            If _text <> Value Then
                _text = Value
                _filePath = ""
                _saved = False
            End If
        End Set
    End Property

    Public ReadOnly Property FileReadOnly() As Boolean
        Get
            Return _fileReadOnly
        End Get
    End Property

    Public Overrides Property Saved() As Boolean
        Get
            Return True
        End Get
        Set(ByVal Value As Boolean)
            _saved = Value
        End Set
    End Property

    Private _registeredCompanies As RegisteredCompanyCollection = Nothing
    Public ReadOnly Property RegisteredCompanies() As RegisteredCompanyCollection
        Get
            Return _registeredCompanies
        End Get
    End Property

    ''' <summary>
    ''' Returns True only when every step passes: the file exists, a temporary copy is made, the
    ''' copy is not empty, it parses as XML, its root has DataID and DataVersion attributes, and
    ''' CanLoad accepts them. Each failing step sets its own OpenErrorType. The read-only flag is
    ''' taken from the original before copying, because the copy's attributes are reset.
    ''' </summary>
    Friend Function Open(ByVal openFilePath As String) As Boolean
        Dim type As OpenErrorType = OpenErrorType.Success
        Dim temporaryFile As TemporaryFile = Nothing

        If IO.File.Exists(openFilePath) Then
            _fileReadOnly = XmlTools.IsFileReadOnly(openFilePath)
            temporaryFile = CopyTemporaryFile(openFilePath)

            If Not temporaryFile Is Nothing Then
                Dim fileInfo As New IO.FileInfo(temporaryFile.FullPath)

                If fileInfo.Length > 0 Then
                    Dim xmlDocument As System.Xml.XmlDocument = XmlTools.LoadXml(temporaryFile.FullPath)

                    If Not xmlDocument Is Nothing Then
                        Dim fileDataInfo As New FileTypeInfo

                        If GetFileDataInfo(xmlDocument, fileDataInfo) = True Then
                            If CanLoad(fileDataInfo) = True Then
                                LoadDocument(fileDataInfo.DataVersion, xmlDocument)
                            Else
                                type = OpenErrorType.FileTypeError
                            End If
                        Else
                            type = OpenErrorType.FileTypeError
                        End If
                    Else
                        type = OpenErrorType.LoadError
                    End If
                Else
                    type = OpenErrorType.FileEmptyError
                End If
            Else
                type = OpenErrorType.TemporaryCopyError
            End If
        Else
            type = OpenErrorType.NonFileError
        End If

        ' Runs on success and failure alike, so the path and the Text derived from it are set even
        ' when loading failed.
        FilePath = openFilePath

        ' The temporary copy is released from the temporary-file collection whatever the outcome.
        If Not temporaryFile Is Nothing Then
            temporaryFile.OwnerCollection.Remove(temporaryFile)
            temporaryFile = Nothing
        End If

        Return (type = OpenErrorType.Success)
    End Function

    ''' <summary>
    ''' Open parses this copy rather than the original, with its attributes reset to Normal. Any
    ''' exception drops the temporary entry and returns Nothing, which Open reports as
    ''' TemporaryCopyError.
    ''' </summary>
    Protected Function CopyTemporaryFile(ByVal sourceFilePath As String) As TemporaryFile
        Dim temporaryFile As TemporaryFile = Nothing
        Try
            temporaryFile = Root.TemporaryFiles.AddFile
            IO.File.Copy(sourceFilePath, temporaryFile.FullPath, True)
            IO.File.SetAttributes(temporaryFile.FullPath, IO.FileAttributes.Normal)
        Catch
            If Not temporaryFile Is Nothing Then
                temporaryFile.OwnerCollection.Remove(temporaryFile)
                temporaryFile = Nothing
            End If
        End Try

        Return temporaryFile
    End Function

    Protected Structure FileTypeInfo
        Public RootName As String
        Public DataID As String
        Public DataVersion As String
    End Structure

    ''' <summary>
    ''' A missing attribute makes Attributes(name) return Nothing, so reading Value throws. That
    ''' case, and a document without a root element, are caught: the info is reset and False is
    ''' returned.
    ''' </summary>
    Protected Function GetFileDataInfo(ByVal xmlDocument As System.Xml.XmlDocument, ByRef fileDataInfo As FileTypeInfo) As Boolean
        Dim result As Boolean = True

        Try
            fileDataInfo.RootName = xmlDocument.DocumentElement.Name
            fileDataInfo.DataID = xmlDocument.DocumentElement.Attributes(CommonData.FileTypes.IDName).Value
            fileDataInfo.DataVersion = xmlDocument.DocumentElement.Attributes(CommonData.FileTypes.VersionName).Value
        Catch
            fileDataInfo = Nothing
            result = False
        End Try

        Return result
    End Function

    ''' <summary>
    ''' Accepts the file only when both the root element name and DataID match FileTypes;
    ''' DataVersion is not compared here.
    ''' </summary>
    Protected Function CanLoad(ByVal fileDataInfo As FileTypeInfo) As Boolean
        Dim result As Boolean = False

        If fileDataInfo.RootName = FileTypes.RootName AndAlso _
           fileDataInfo.DataID = FileTypes.ID Then
            result = True
        End If

        Return result
    End Function

    ''' <summary>
    ''' With no path the user is asked for one. A file that Open recorded as read-only shows a
    ''' warning and returns False without writing.
    ''' </summary>
    Public Function Save() As Boolean
        Dim result As Boolean = False

        If _filePath.Length = 0 Then
            result = SaveAs()
        Else
            If _fileReadOnly = False Then
                result = SaveDocument(_filePath)
            Else
                Dim msg As String = "'" & _filePath & "' は読み取り専用ですので、保存できません。" & System.Environment.NewLine & _
                                    "「名前を付けて保存」で新しいファイル名で保存してください。"
                MessageBox.Show(msg, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End If

        Return result
    End Function

    ''' <summary>
    ''' Returns False when the dialog is cancelled. The dialog opens at the default path, and its
    ''' FileOk handler keeps it open while a read-only file is chosen.
    ''' </summary>
    Public Function SaveAs() As Boolean
        Dim result As Boolean = False
        Dim saveFilePath As String = GetDefaultSaveFilePath()

        Dim saveFileDlg As SaveFileDialog = New SaveFileDialog()
        AddHandler saveFileDlg.FileOk, AddressOf Me.SaveFileDialog_FileOk
        saveFileDlg.InitialDirectory = System.IO.Path.GetDirectoryName(saveFilePath)
        saveFileDlg.FileName = System.IO.Path.GetFileName(saveFilePath)
        saveFileDlg.DefaultExt = DefaultFileExtension
        saveFileDlg.Filter = "ERI住宅性能評価申請書作成ツール（戸建住宅等） ユーザーマスターファイル (*" & DefaultFileExtension & ")|*" & DefaultFileExtension

        If saveFileDlg.ShowDialog() = DialogResult.OK Then
            saveFilePath = saveFileDlg.FileName
        Else
            saveFilePath = ""
        End If

        saveFileDlg.Dispose()
        saveFileDlg = Nothing

        If saveFilePath.Length <> 0 Then
            result = SaveDocument(saveFilePath)
        End If

        Return result
    End Function

    ''' <summary>
    ''' An existing path is returned as it is. Otherwise Path.Combine is used twice, and Combine
    ''' returns the second part when that part is rooted. So an absolute CommonFilePath such as
    ''' 'C:\Common' gives 'C:\Common\WELDATIA Common File.eriasu' and CurrentFolderPath is dropped,
    ''' while a relative one is nested under CurrentFolderPath.
    ''' </summary>
    Public Function GetDefaultSaveFilePath() As String
        Dim result As String = ""

        If _filePath.Length = 0 Then
            Dim fileName As String = System.IO.Path.Combine(Root.AppConfig.CommonFilePath, CommonFileName)
            If fileName.Length = 0 Then
                fileName = _text
            End If
            result = System.IO.Path.Combine(Root.AppConfig.CurrentFolderPath, fileName + DefaultFileExtension)
        Else
            result = _filePath
        End If

        Return result
    End Function

    ''' <summary>
    ''' Builds a path in CurrentFolderPath with the document extension from the validated name,
    ''' using Text only when validation yields an empty name.
    ''' </summary>
    Public Function GetDefaultSaveExcelFilePath() As String
        Dim result As String = ""
        Dim fileName As String = TextTools.GetValidateFileName("dummy")
        If fileName.Length = 0 Then
            fileName = _text
        End If
        result = System.IO.Path.Combine(Root.AppConfig.CurrentFolderPath, fileName + DefaultFileExtension)
        Return result
    End Function

    '保存ダイアログにて読み取り専用と分かった場合に警告を出力し保存をキャンセルする
    Private Sub SaveFileDialog_FileOk(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        ' Setting e.Cancel keeps the dialog open so the user can pick another name.
        Dim dlg As SaveFileDialog = CType(sender, SaveFileDialog)
        Dim selectedFilePath As String = dlg.FileName

        If XmlTools.IsFileReadOnly(selectedFilePath) Then
            e.Cancel = True

            Dim msg As String = "'" & selectedFilePath & "' は読み取り専用ですので、保存できません。"
            MessageBox.Show(msg, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    Public Shared ReadOnly CommonFileName As String = "WELDATIA Common File"
    Public Shared ReadOnly AuthorizedNumberMasterFile As String = "WELDATIA_Ninsyou.ini"

    ''' <summary>
    ''' Names and values written by SaveDocument and checked by GetFileDataInfo and CanLoad; a file
    ''' is recognised only if both sides use the same RootName, IDName and ID.
    ''' </summary>
    Protected NotInheritable Class FileTypes
        Public Shared ReadOnly RootName As String = "UserMasterDocument"         'ルートノード名
        Public Shared ReadOnly IDName As String = "DataID"                      '識別ID属性名
        Public Shared ReadOnly ID As String = "WELDATIA"                       '識別ID
        Public Shared ReadOnly VersionName As String = "DataVersion"             'バージョン属性名
        Public Shared ReadOnly Version As String = "0.90.0001"                    '既定のバージョン名

        Private Sub New()
        End Sub
    End Class

    ''' <summary>
    ''' Element names of the saved layout: the root element, then Datas, then one 申請者 element
    ''' holding the applicant data.
    ''' </summary>
    Public NotInheritable Class XmlNodeName
        Public Shared ReadOnly Datas As String = "Datas"                                '保存データコレクション
        Public Shared ReadOnly ControlConfigs As String = "ControlConfigs"
        Public Shared ReadOnly Values As String = "Values"
        Public Shared ReadOnly 申請者 As String = "申請者"

        Private Sub New()
        End Sub
    End Class

    Protected Enum OpenErrorType
        Success
        NonFileError
        TemporaryCopyError
        LoadError
        FileTypeError
        ConvertError
        FileEmptyError
    End Enum

#End Region

    '=====保存処理=====
    Protected Function LoadDocument(ByVal version As String, ByVal xmlDocument As System.Xml.XmlDocument) As Boolean
        ' Only Datas children of the root are read, and inside them only 申請者 is loaded; other
        ' element names are skipped. A failing node is recorded instead of stopping the loop, so
        ' all failures are shown in one message, and the result is False if any occurred.
        Dim failureList As New List(Of String)

        For Each mainNode As System.Xml.XmlElement In xmlDocument.DocumentElement.ChildNodes
            If mainNode.Name = CommonData.XmlNodeName.Datas Then
                For Each dataNode As System.Xml.XmlElement In mainNode.ChildNodes
                    Try
                        Select Case dataNode.Name
                            Case CommonData.XmlNodeName.申請者
                                _registeredCompanies.LoadXml(dataNode)
                            Case Else
                        End Select
                    Catch
                        failureList.Add(dataNode.Name)
                    End Try
                Next
            End If
        Next

        Me.Saved = True

        If failureList.Count <> 0 Then
            Dim msg As String = "次のデータは読み込めませんでした。" & System.Environment.NewLine & System.Environment.NewLine
            For Each name As String In failureList
                msg &= "'" & name & "'" & System.Environment.NewLine
            Next
            MessageBox.Show(msg, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

        Return (failureList.Count = 0)
    End Function

    Protected Function SaveDocument(ByVal saveFilePath As String) As Boolean
        ' Builds the whole XML tree in memory first: the root with DataID and DataVersion
        ' attributes, then Datas, then the applicant data.
        Dim xmlDocument As System.Xml.XmlDocument = XmlTools.CreateXmlDocument()
        Dim rootNode As System.Xml.XmlElement = xmlDocument.CreateElement(CommonData.FileTypes.RootName)
        xmlDocument.AppendChild(rootNode)

        Dim attribute As System.Xml.XmlAttribute = xmlDocument.CreateAttribute(CommonData.FileTypes.IDName)
        attribute.Value = CommonData.FileTypes.ID
        rootNode.Attributes.Append(attribute)

        attribute = xmlDocument.CreateAttribute(CommonData.FileTypes.VersionName)
        attribute.Value = CommonData.FileTypes.Version
        rootNode.Attributes.Append(attribute)

        Dim saveError As Exception
        Dim success As Boolean = True
        Dim mainNode As System.Xml.XmlElement = xmlDocument.CreateElement(CommonData.XmlNodeName.Datas)
        Dim result As Boolean = True

        ' 申請者の保存
        Dim buildNode As System.Xml.XmlElement = xmlDocument.CreateElement(CommonData.XmlNodeName.申請者)
        _registeredCompanies.AppendXml(buildNode)
        XmlTools.AppendElementIsChild(mainNode, buildNode)
        XmlTools.AppendElementIsChild(rootNode, mainNode)

        saveError = Nothing
        ' The document is written to a temporary file first and then copied over the target, so a
        ' failure while serialising leaves the existing file untouched.
        Dim temporaryFile As TemporaryFile = Root.TemporaryFiles.AddFile
        If Not temporaryFile Is Nothing Then
            Try
                xmlDocument.Save(temporaryFile.FullPath)
                ' The target's attributes are cleared so File.Copy can overwrite a read-only or
                ' hidden file, then restored. For example, a Hidden target is set to Normal,
                ' overwritten and set to Hidden again; a new file gets Normal.
                Dim attributes As IO.FileAttributes = IO.FileAttributes.Normal
                If IO.File.Exists(saveFilePath) Then
                    attributes = IO.File.GetAttributes(saveFilePath)
                    IO.File.SetAttributes(saveFilePath, IO.FileAttributes.Normal)
                End If
                IO.File.Copy(temporaryFile.FullPath, saveFilePath, True)
                IO.File.SetAttributes(saveFilePath, attributes)
            Catch e As System.Exception
                saveError = e
            End Try

            ' Only a successful write adopts the new path, which also updates Text, and clears the
            ' read-only flag.
            If saveError Is Nothing Then
                FilePath = saveFilePath
                _fileReadOnly = False
                Saved = True
            End If

            If Not temporaryFile Is Nothing Then
                temporaryFile.OwnerCollection.Remove(temporaryFile)
                temporaryFile = Nothing
            End If
        Else
            saveError = New System.Exception("テンポラリファイルの作成失敗")
        End If

        ' Every failure, including a temporary file that could not be created, is reported here
        ' with the target path and the exception message.
        If Not saveError Is Nothing Then
            Dim msg As String = "'" & saveFilePath & "' に保存できませんでした。" & System.Environment.NewLine & System.Environment.NewLine & saveError.Message
            MessageBox.Show(msg, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

        Return (saveError Is Nothing)
    End Function

    Public Function Close() As Boolean
        Return Close(True)
    End Function

    ''' <summary>
    ''' Saves first only when asked to and when the document reports unsaved changes. If that save
    ''' fails, the document stays open and False is returned.
    ''' </summary>
    Public Function Close(ByVal saveChanges As Boolean) As Boolean
        Dim result As Boolean = True

        If saveChanges = True Then
            If Not Saved Then
                result = Save()
            End If
        End If

        If result Then
            ' Set before Dispose so Dispose does not write the document a second time.
            _closing = True
            Dispose(True)
        End If

        Return result
    End Function

End Class

'************************************************************************************************
'　クラス名：保存データイベントクラス
'　機能：保存データの追加/削除/内容変更通知イベントを定義
'************************************************************************************************
<Serializable()> Public Class CommonDataEventArgs : Inherits System.EventArgs
    ''' <summary>
    ''' The document the event is about; ActiveItemChanged passes Nothing when no document is
    ''' active.
    ''' </summary>
    Protected _document As CommonData = Nothing

    Public Sub New(ByVal document As CommonData)
        MyBase.New()
        _document = document
    End Sub

    Public ReadOnly Property Document() As CommonData
        Get
            Return _document
        End Get
    End Property
End Class

Public Delegate Sub CommonDatasEventHandler(sender As Object, e As CommonDataEventArgs)

'************************************************************************************************
'　クラス名：保存データコレクションクラス
'　機能：保存データ項目のコレクション
'************************************************************************************************
<Serializable()> Public Class CommonDatas : Inherits CountKeyCollectionBase(Of CommonDatas, CommonData)

    ''' <summary>
    ''' Not serialized, so after deserialization Root returns Nothing.
    ''' </summary>
    <System.NonSerialized()> Private _root As WELDATIA.Root = Nothing
    Public Sub New(ByVal ownerRoot As WELDATIA.Root)
        MyBase.New()
        _root = ownerRoot
    End Sub


    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If Not _disposed Then
            If disposing Then
            End If

            _root = Nothing
            _activeItem = Nothing

            MyBase.Dispose(disposing)
        End If
    End Sub

    ''' <summary>
    ''' Creates an item bound to this collection with the given key; Open uses it to build a
    ''' document before the document is added.
    ''' </summary>
    Protected Overrides Function CreateItem(ByVal key As Integer, ByVal args As ObjectCreateItemArgs) As Object
        Return New CommonData(Me, key)
    End Function

    Public Overridable ReadOnly Property Root() As WELDATIA.Root
        Get
            Return _root
        End Get
    End Property

    Private _activeItem As CommonData = Nothing
    Private _activeItemChanging As Boolean = False
    ''' <summary>
    ''' Guarded by _activeItemChanging, so the nested call made through Value.Activate returns
    ''' without effect, and the value is stored and ActiveItemChanged raised once per change.
    ''' Setting the current value again does nothing.
    ''' </summary>
    Public Overridable Property ActiveItem() As CommonData
        Get
            Return _activeItem
        End Get
        Set(ByVal Value As CommonData)
            If _activeItem Is Value = False Then
                If _activeItemChanging = False Then
                    _activeItemChanging = True
                    If Not Value Is Nothing Then
                        Value.Activate()
                    End If
                    _activeItem = Value
                    RaiseEvent ActiveItemChanged(Me, New CommonDataEventArgs(_activeItem))
                    _activeItemChanging = False
                End If
            End If
        End Set
    End Property

    Private _nameNumber As Integer = 1
    ''' <summary>
    ''' Documents without a path get a numbered name, e.g. the first becomes 'ユーザーマスター1' and the
    ''' next 'ユーザーマスター2', and are marked unmodified.
    ''' </summary>
    Protected Overrides Sub Add(ByVal item As CommonData)
        If item.FilePath.Length = 0 Then
            item.Text = "ユーザーマスター" & _nameNumber.ToString
            item.Saved = True
            _nameNumber += 1
        End If

        MyBase.Add(item)
        ' Keeps _newKey past every key added, e.g. an item with key 5 while _newKey is 3 moves it
        ' to 6, so CreateItem in Open gets an unused key.
        If item.Key >= _newKey Then _newKey = item.Key + 1

        RaiseEvent ItemAdded(Me, New CommonDataEventArgs(item))
    End Sub

    Public Event ItemAdded As CommonDatasEventHandler
    Public Event ActiveItemChanged As System.EventHandler

    ''' <summary>
    ''' An empty path shows an open dialog, and a cancelled dialog returns Nothing. FilterIndex is
    ''' 1-based, so 2 preselects the product-file filter.
    ''' </summary>
    Public Function Open(ByVal filePath As String) As CommonData
        Dim document As CommonData = Nothing

        If filePath.Length = 0 Then
            Dim dlg As OpenFileDialog = New OpenFileDialog
            dlg.InitialDirectory = _root.AppConfig.CurrentFolderPath
            dlg.Filter = "すべてのファイル (*.*)|*.*|" & Application.ProductName & " ファイル (*" & CommonData.DefaultFileExtension & ")|*" & CommonData.DefaultFileExtension
            dlg.FilterIndex = 2

            If dlg.ShowDialog() = DialogResult.OK Then
                filePath = dlg.FileName
            End If

            dlg.Dispose()
            dlg = Nothing
        End If

        If filePath.Length <> 0 Then
            ' The item is created with the next key but is only added, and ItemAdded raised, when
            ' it loads; on failure Nothing is returned.
            document = CType(Me.CreateItem(_newKey, New ObjectCreateItemArgs(Me.ItemType)), CommonData)

            If document.Open(filePath) Then
                Add(document)
            Else
                document = Nothing
            End If
        End If

        Return document
    End Function

    'ドキュメントをすべて閉じる
    Public Function Close() As Boolean
        Dim result As Boolean = True

        ' Closes from the last item backwards and stops at the first one that does not close,
        ' returning False; the collection is cleared in either case.
        For index As Integer = Me.Count - 1 To 0 Step -1
            If Not Me.ItemAt(index).Close() Then
                result = False
                Exit For
            End If
        Next

        Me.Clear()

        Return result
    End Function
End Class

End Namespace
