Imports Belsara.BaseCollections
Imports Belsara.Utilitys
Imports System
Imports System.ComponentModel
Imports System.IO
Imports System.Windows.Forms
Imports System.Xml
Imports WELDATIA
#If True Then
Namespace DocumentObjects
    ''' <summary>
    ''' One application document: owns its model parts and work pages, reads and writes them as a
    ''' single XML file, and can hold a sharing lock on that file while it is open.
    ''' </summary>
    <Serializable()> Public Class Document
        Inherits CountKeyObjectItemBase(Of Documents, Document)
        '
        Public Shared ReadOnly DefaultFileExtension As String = ".weldatia"
        ''' <summary>
        ''' The version stamped into every saved file through FileTypes.Version. Open splits it at
        ''' the dots, so its first two parts, "1" and "00", are the major and minor values that a
        ''' loaded file's DataVersion is compared against.
        ''' </summary>
        Public Shared ReadOnly Version_1_00_0000 As String = "1.00.0000"
        '
#Region "メンバ"
        ''' <summary>
        ''' Set only while Activate is assigning ActiveItem, so a call back into Activate during
        ''' that assignment returns at once.
        ''' </summary>
        Protected _activating As Boolean = False
        '
        Protected _title As String = ""
        ''' <summary>
        ''' Copied from another document by Import; nothing else in this class reads or writes it.
        ''' </summary>
        Protected _versionNum As String = ""
        '
        Protected _text As String = ""
        ''' <summary>
        ''' An empty path means the document has no file yet, which sends Save to SaveAs. The
        ''' FilePath and Text setters keep this and _text in step, and each marks the document
        ''' unsaved when its value changes.
        ''' </summary>
        Protected _filePath As String = ""
        ''' <summary>
        ''' When non-empty, the Saved getter compares against this file instead of _filePath, and
        ''' Open and SaveDocument add no history entry for a path equal to it. SaveAs clears it
        ''' after the dialog returns a name.
        ''' </summary>
        Protected _tempFilePath As String = ""
        '
        Private _isReadOnly As Boolean = False
        '
        Private _documentFileLockFs As System.IO.FileStream = Nothing
        '
        Protected _openAtReadOnly As Boolean = False
        '
        Protected _properties As DocumentProperties = Nothing
        ''' <summary>
        ''' Each model part is built with this document as its owner and is read and written by
        ''' LoadDocument and SaveDocument under its own element inside Datas.
        ''' </summary>
        Protected _basicInfo As DocumentBasicInfo = Nothing
        Protected _overview As DocumentOverview = Nothing
        Protected _applicationSummary As DocumentApplicationSummary = Nothing
        Protected _alteration As DocumentAlteration = Nothing
        Protected _templateDesign As DocumentTemplateWorkPageDesign = Nothing
        ''' <summary>
        ''' The only part that Dispose sets to Nothing, which is why ActiveWorkPage checks it before
        ''' use.
        ''' </summary>
        Protected _workPages As WorkPages = Nothing
#End Region
        '
#Region "コンストラクタ"
        ''' <summary>
        ''' Every model part is created here, so none of the accessors below return Nothing until
        ''' Dispose clears _workPages.
        ''' </summary>
        Public Sub New(ByVal ownerCollection As Documents, ByVal key As Integer)
            ' _ownerCollection, _disposed and _saved, used throughout this class, are not declared
            ' here and come from the base class this constructor calls.
            MyBase.New(ownerCollection, key)
            '
            _properties = New DocumentProperties(Me)
            ' New documents start in the 新規 mode; LoadDocument falls back to the same mode when a
            ' file carries 0 or None.
            _properties.ProjectFileMode = ProjectFileModeKeys.新規
            '
            _basicInfo = New DocumentBasicInfo(Me)
            _overview = New DocumentOverview(Me)
            _applicationSummary = New DocumentApplicationSummary(Me)
            _alteration = New DocumentAlteration(Me)
            _templateDesign = New DocumentTemplateWorkPageDesign(Me)
            ' Requires Root.MainWindow to exist, because the work pages are bound to its pane.
            _workPages = New WorkPages(Me, Root.MainWindow.WorkPagePane)
            '
            Saved = True
        End Sub
#End Region
        '
#Region "Dispose"
        ''' <summary>
        ''' Pages are removed from the collection before each is disposed, so the loop always takes
        ''' index 0 and ends when the collection is empty.
        ''' </summary>
        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            ' A second Dispose call does nothing, because _disposed is checked first.
            If Not _disposed Then
                If disposing Then
                    ' The lock is released before the pages go; UnLockDocumentFile skips its work
                    ' while _openAtReadOnly is set.
                    UnLockDocumentFile()
                    If _workPages IsNot Nothing Then
                        'ワークシートコレクションのDispose
                        Do While _workPages.Count > 0
                            ' The page is read before Remove, because after removal index 0 refers
                            ' to the next page.
                            Dim workPage As WorkPage = _workPages.ItemAt(0)
                            _workPages.Remove(workPage)
                            workPage.Dispose()
                        Loop
                        ' The emptied collection itself is disposed only after each of its pages
                        ' has been.
                        _workPages.Dispose()
                    End If
                End If
                ' Cleared even when disposing is False, so ActiveWorkPage returns Nothing from
                ' here on.
                _workPages = Nothing
                '
                If OwnerCollection.ActiveItem Is Me Then
                    ' A document being disposed while active leaves the collection with no active
                    ' item rather than one pointing at a disposed document.
                    _ownerCollection.ActiveItem = Nothing
                End If
                '
                MyBase.Dispose(disposing)
            End If
        End Sub
#End Region
        '
#Region "コピー"
        ''' <summary>
        ''' Copies only the title, version number, text and path; the model parts, the temporary
        ''' path and the read-only flags stay as they are. Fields are assigned directly, so the
        ''' FilePath and Text setters do not run and the saved state is not changed.
        ''' </summary>
        Public Overrides Sub Import(ByVal item As Document)
            MyBase.Import(item)
            '
            _title = item._title
            _versionNum = item._versionNum
            _text = item.Text
            _filePath = item.FilePath
        End Sub
#End Region
        '
#Region "Waitカーソル"
        Protected Sub BeginWaitCursor()
            ' Sets the main window's cursor; EndWaitCursor always puts back Default rather than
            ' the cursor showing before, so these calls do not nest.
            Root.MainWindow.Cursor = System.Windows.Forms.Cursors.WaitCursor
        End Sub
        '
        Protected Sub EndWaitCursor()
            Root.MainWindow.Cursor = System.Windows.Forms.Cursors.Default
        End Sub
#End Region
        '
#Region "ドキュメント プロパティ"
        ''' <summary>
        ''' Returns at once when already active or while an activation is in progress.
        ''' </summary>
        Public Overridable Sub Activate()
            If OwnerCollection.ActiveItem Is Me OrElse _activating Then Exit Sub
            '
            _activating = True
            '
            _ownerCollection.ActiveItem = Me
            '
            _activating = False
        End Sub
        '
        Public Property FilePath() As String
            Get
                ' Inside a property getter, assigning to the property's own name sets the value
                ' the getter returns.
                FilePath = _filePath
            End Get
            Set(ByVal value As String)
                ' Moving the document to a new path renames it to the bare file name and marks it
                ' unsaved. For example, "C:\a\b.weldatia" gives the text "b.weldatia".
                If _filePath <> value Then
                    _filePath = value
                    ' Path.GetFileName keeps the extension, and an empty path gives an empty text.
                    _text = System.IO.Path.GetFileName(_filePath)
                    _saved = False
                End If
            End Set
        End Property
        '
        Public Property TempFilePath() As String
            Get
                ' Unlike FilePath, setting this changes neither the text nor the saved state.
                TempFilePath = _tempFilePath
            End Get
            Set(ByVal value As String)
                _tempFilePath = value
            End Set
        End Property
        '
        Public ReadOnly Property IsReadOnly() As Boolean
            Get
                ' Set from the file's read-only attribute in Open and cleared by a successful
                ' SaveDocument that records its path; Save refuses to write while it is True.
                IsReadOnly = _isReadOnly
            End Get
        End Property
        Public Property Text() As String
            Get
                Text = _text
            End Get
            Set(ByVal value As String)
                ' Renaming clears the path, so the next Save goes through SaveAs and never
                ' overwrites the old file under a new title. The fields are written directly so
                ' the two setters never call each other.
                If _text <> value Then
                    _text = value
                    _filePath = ""
                    _saved = False
                End If
            End Set
        End Property
        '
        Public Overrides Property Saved() As Boolean
            Get
                ' Rather than tracking edits, this serializes the current state and compares it
                ' with the last file on disk. The compared file is the temporary path when one is
                ' set, otherwise the document path.
                Dim beforeCursor As System.Windows.Forms.Cursor = System.Windows.Forms.Cursor.Current
                Try
                    ' Cursor.Current is used here rather than the main window's cursor, and the
                    ' earlier value is kept so a wait cursor set by a caller survives this getter.
                    System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
                    '
                    If ActiveWorkPage IsNot Nothing Then
                        ' Pending edits in the active page are validated first so they take part
                        ' in the comparison.
                        ActiveWorkPage.Validate()
                    End If
                    '
                    _saved = True
                    '
                    '基本的に_filePath内容と一致すればよい
                    Dim oldFileTemporary As TemporaryFile = _ownerCollection.Root.TemporaryFiles.AddFile
                    ' Example: a document opened from "C:\a\b.weldatia" with no temporary path is
                    ' compared against that file; with a temporary path set, that file is used
                    ' instead.
                    Dim sourceFilePath As String = ""
                    If _tempFilePath.Length > 0 Then
                        sourceFilePath = _tempFilePath
                    Else
                        sourceFilePath = _filePath
                    End If
                    '一度同じバイナリコピー
                    If oldFileTemporary IsNot Nothing Then
                        ' Despite the names, newFileTemporary receives a copy of the last file on
                        ' disk, while oldFileTemporary receives the current state serialized by
                        ' SaveDocument below.
                        Dim newFileTemporary As TemporaryFile = _ownerCollection.Root.TemporaryFiles.AddFile
                        ' The file being compared against is copied with its attributes reset to
                        ' Normal, so a read-only source still gives a plain temporary copy.
                        System.IO.File.Copy(sourceFilePath, newFileTemporary.FullPath, True)
                        ' SaveDocument is then called with cancelAddHistry True, so writing the
                        ' current state into a scratch file leaves FilePath, the read-only flags
                        ' and the access history untouched.
                        System.IO.File.SetAttributes(newFileTemporary.FullPath, IO.FileAttributes.Normal)
                        '基本的に直前保存と一致しているはず
                        SaveDocument(oldFileTemporary.FullPath, True)
                        '
                        If System.IO.File.Exists(oldFileTemporary.FullPath) And System.IO.File.Exists(newFileTemporary.FullPath) Then
                            '
                            Dim oldFileStrarmReader As StreamReader = Nothing
                            Dim newFileStrarmReader As StreamReader = Nothing
                            Try
                                ' Both files are read with File.OpenText, which decodes them as
                                ' UTF-8, so the comparison is of decoded text rather than raw
                                ' bytes.
                                oldFileStrarmReader = System.IO.File.OpenText(oldFileTemporary.FullPath)
                                newFileStrarmReader = System.IO.File.OpenText(newFileTemporary.FullPath)
                                Dim oldText As String = oldFileStrarmReader.ReadToEnd
                                Dim newText As String = newFileStrarmReader.ReadToEnd
                                ' This is a whole-text comparison, so any difference in the
                                ' serialized output, including formatting, counts as an unsaved
                                ' change.
                                If Not String.Equals(oldText, newText) Then _saved = False
                            Finally
                                ' Each reader is closed in the Finally, so neither temporary file
                                ' is still open when it is removed below.
                                If oldFileStrarmReader IsNot Nothing Then
                                    oldFileStrarmReader.Close()
                                    oldFileStrarmReader.Dispose()
                                End If
                                If newFileStrarmReader IsNot Nothing Then
                                    newFileStrarmReader.Close()
                                    newFileStrarmReader.Dispose()
                                End If
                            End Try
                        Else '現在編集中のファイルが保存されていない場合
                            ' Reached when either file is absent, for example when SaveDocument
                            ' could not write the current state.
                            _saved = False
                        End If
                        '
                        If oldFileTemporary IsNot Nothing Then
                            _ownerCollection.Root.TemporaryFiles.Remove(oldFileTemporary)
                        End If
                        If newFileTemporary IsNot Nothing Then
                            ' The copy of the disk file is disposed before it is removed; the
                            ' serialized copy is only removed.
                            newFileTemporary.Dispose()
                            _ownerCollection.Root.TemporaryFiles.Remove(newFileTemporary)
                        End If
                    End If
                Finally
                    ' The previous cursor is restored even when copying or serializing throws.
                    System.Windows.Forms.Cursor.Current = beforeCursor
                End Try
                ' Assigning the property name inside its own getter sets the return value, so the
                ' getter returns the outcome of this comparison.
                Saved = _saved
            End Get
            Set(ByVal value As Boolean)
                ' The setter only stores the flag; whatever is stored here is replaced the next
                ' time the getter compares the files.
                _saved = value
            End Set
        End Property
#End Region
        '
#Region "ファイル操作"
        ''' <summary>
        ''' Open proceeds in steps, and each step runs only while returnType is still Success: check
        ''' that the file exists, read its read-only attribute, make a temporary copy, parse it,
        ''' read the file type, check the version, take the lock, then load. The first failure
        ''' decides the message shown.
        ''' </summary>
        Friend Function Open(ByVal filePath As String) As Boolean
            ' The wait cursor stays on through every file step; the read-only notice further down
            ' is shown while it is still set, and it is reset before the closing success or
            ' failure handling.
            BeginWaitCursor()
            '
            Dim returnType As OpenErrorType = OpenErrorType.Success
            ' Holds the temporary copy that is parsed; it is handed back to its collection at the
            ' end of the method on both success and failure.
            Dim fileTemporary As TemporaryFile = Nothing
            '
            If Not System.IO.File.Exists(filePath) Then returnType = OpenErrorType.NonFileError
            '
            '読み取り専用であるか
            If returnType = OpenErrorType.Success Then _isReadOnly = XmlTools.IsFileReadOnly(filePath)
            '
            'テンポラリ作成
            If returnType = OpenErrorType.Success Then
                ' The file is parsed from a copy, so the parser never holds the original open and
                ' the original's read-only attribute does not carry over.
                fileTemporary = CopyTemporaryFile(filePath)
                If fileTemporary Is Nothing Then returnType = OpenErrorType.TemporaryCopyError
            End If
            '
            Dim xmlDocument As XmlDocument = Nothing
            If returnType = OpenErrorType.Success Then
                xmlDocument = New XmlDocument()
                Try
                    ' With no resolver, external DTDs or entities referenced by the file are not
                    ' fetched while parsing.
                    xmlDocument.XmlResolver = Nothing
                    xmlDocument.Load(fileTemporary.FullPath)
                Catch ex As System.Exception
                    ' A parse failure shows the parser's message at once and then, through
                    ' NonCreateTemporary, the temporary-file message below, which names the
                    ' temporary copy's path.
                    MsgBox(ex.Message)
                    xmlDocument = Nothing
                    returnType = OpenErrorType.NonCreateTemporary
                End Try
            End If
            ' Starts with every field Nothing. For an imported ".xml" whose root lacks the
            ' attributes it is reset to the same state, so the DataVersion passed to the reference
            ' reader is Nothing.
            Dim fileDataInfo As New FileTypeInfo
            ' Path.GetExtension returns the extension with its dot, so "C:\a\b.xml" gives ".xml"
            ' and takes the import path, while "C:\a\b.weldatia" gives ".weldatia".
            Dim referFlag As Boolean = (System.IO.Path.GetExtension(filePath) = ".xml")
            If returnType = OpenErrorType.Success Then
                'ファイルの種類
                ' An imported application .xml carries no DataID or DataVersion, so only other
                ' files are refused when they lack them.
                If Not GetFileDataInfo(xmlDocument, fileDataInfo) Then
                    If Not referFlag Then returnType = OpenErrorType.FileTypeError
                End If
                '
            End If
            'ファイルタイプチェック
            If Not referFlag Then
                '
                '旧Revision.
                Dim stanIntVer As String = Split(FileTypes.Version, ".")(0)
                ' Example: with FileTypes.Version "1.00.0000" the standard parts are "1" and "00".
                ' A file stamped "1.01.0000" gives "1" and "01"; the majors are equal and "01" is
                ' greater than "00", so it is refused as newer. "0.99.0000" gives "0", less than
                ' "1", and is refused as older.
                Dim stanDecVer As String = Split(FileTypes.Version, ".")(1)
                ' InStr returns the 1-based position of the dot, which is nonzero and so True when
                ' one is present. A version with no dot, or a Nothing version left by a failed
                ' earlier step, skips the comparison entirely.
                If InStr(fileDataInfo.DataVersion, ".") Then
                    Dim docIntVer As String = Split(fileDataInfo.DataVersion, ".")(0)
                    Dim docDecVer As String = Split(fileDataInfo.DataVersion, ".")(1)
                    If docIntVer < stanIntVer Then
                        returnType = OpenErrorType.NotSupportedOlderVersion
                    ElseIf docIntVer = stanIntVer AndAlso docDecVer > stanDecVer Then
                        returnType = OpenErrorType.NotSupportedNewerVersion
                    ElseIf docIntVer > stanIntVer Then
                        returnType = OpenErrorType.NotSupportedNewerVersion
                    End If
                End If
                '読み込み可能なファイルだったら読み込んでいいか聞く必要なし
                If returnType = OpenErrorType.Success AndAlso _
                   (_isReadOnly OrElse Not LockDocumentFile(filePath)) Then
                    ' A read-only file skips LockDocumentFile because of OrElse; otherwise a
                    ' failed lock, for example when another process already holds the file for
                    ' writing, also lands here. Either way the document opens read-only, and
                    ' UnLockDocumentFile does nothing until a successful save clears the flag.
                    _openAtReadOnly = True
                    Dim message As String
                    message = "物件ファイルは既に他プロセスで開かれているため、" + Chr(&HD) + Chr(&HA) + _
                        "読み取り専用で開きます。"
                    ' The notice is informational only; returnType stays Success, so loading
                    ' continues.
                    MessageBox.Show(Root.MainWindow, message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
            '
            'Document読み込み
            If returnType = OpenErrorType.Success Then
                If referFlag Then
                    ' Imported ".xml" files go to ReferenceXmlDocument together with this document
                    ' and the version read from the file, and they skip the version and lock
                    ' checks above.
                    Dim referenceXmlDocument As New ReferenceXmlDocument(Root)
                    If Not referenceXmlDocument.ReferDocument(Me, fileDataInfo.DataVersion, xmlDocument) Then returnType = OpenErrorType.LoadError
                Else
                    ' LoadDocument shows its own list of unreadable parts, so a False here is
                    ' followed by a second, general load-failure message.
                    If Not LoadDocument(fileDataInfo.DataVersion, xmlDocument) Then returnType = OpenErrorType.LoadError
                End If
            End If
            '
            EndWaitCursor()
            '
            If returnType = OpenErrorType.Success Then
                ' Setting FilePath marks the document unsaved, so Saved is reset to True only
                ' after it.
                Me.FilePath = filePath
                Saved = True
                '
                If filePath <> _tempFilePath Then
                    ' Example: reopening from the temporary path itself leaves FilePath pointing
                    ' there and records no history entry.
                    If referFlag Then
                        ' An imported ".xml" file keeps no path and adds no history entry, so the
                        ' first Save goes through SaveAs and the source XML is not overwritten.
                        Me.FilePath = ""
                    Else
                        ' Only a regular document file opened from a path other than the temporary
                        ' one is added to the access history.
                        _ownerCollection.AddFileAccessHistry(filePath)
                    End If
                End If
            Else
                ' On any failure the lock taken during this call is released before the message is
                ' shown.
                UnLockDocumentFile()
                Dim message As String = Nothing
                Select Case returnType
                    Case OpenErrorType.NonFileError
                        message = "ファイルが見つかりません。" + _
                        System.Environment.NewLine + _
                        System.Environment.NewLine + _
                            "ファイル名: '" + filePath + "'"
                    Case OpenErrorType.NonCreateTemporary, OpenErrorType.TemporaryCopyError
                        Dim temporaryFilePath As String = filePath
                        ' The message names the temporary copy when one was created, otherwise the
                        ' original file path.
                        If fileTemporary IsNot Nothing Then temporaryFilePath = fileTemporary.FullPath
                        message = "テンポラリファイルが作成できませんでした。" + _
                        System.Environment.NewLine + _
                        System.Environment.NewLine + _
                            "ファイル名: '" + temporaryFilePath + "'"
                    Case OpenErrorType.FileTypeError
                        message = Application.ProductName + "のファイルではありません。" + _
                        System.Environment.NewLine + _
                        System.Environment.NewLine + _
                            "ファイル名: '" + filePath + "'"
                    Case OpenErrorType.LoadError
                        message = "データのロードに失敗しました。"
                    Case OpenErrorType.ConvertError
                        message = "コンバートに失敗しました。"
                    Case OpenErrorType.NotSupportedNewerVersion, OpenErrorType.NotSupportedOlderVersion
                        ' The version shown is the DataVersion read from the file, for example
                        ' "1.01.0000".
                        message = "ファイルバージョン" + fileDataInfo.DataVersion + "のファイルはサポートされていないため、" + Chr(&HD) + "このプログラムからは開けません。"
                End Select
                MessageBox.Show(Root.MainWindow, message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
            '
            'テンポラリファイル削除
            If fileTemporary IsNot Nothing Then
                ' Runs on success and failure alike, since the copy was only needed for parsing.
                fileTemporary.OwnerCollection.Remove(fileTemporary)
                fileTemporary = Nothing
            End If
            '
            Return returnType = OpenErrorType.Success
        End Function
        '
        Protected Function CopyTemporaryFile(ByVal sourceFilePath As String) As TemporaryFile
            ' Two temporary files are reserved: the source is copied to the first with its
            ' attributes reset, then the first is copied to the second. The first is given back
            ' before returning, so only the second reaches the caller, which must give it back
            ' itself. If any step throws, both are given back and Nothing is returned.
            Dim fileTemporary As TemporaryFile = Nothing
            Dim oldfileTemporary As TemporaryFile = Nothing
            Dim result As Boolean = False
            '
            Try
                fileTemporary = Root.TemporaryFiles.AddFile
                oldfileTemporary = Root.TemporaryFiles.AddFile
                System.IO.File.Copy(sourceFilePath, fileTemporary.FullPath, True)
                System.IO.File.SetAttributes(fileTemporary.FullPath, IO.FileAttributes.Normal)
                '
                System.IO.File.Copy(fileTemporary.FullPath, oldfileTemporary.FullPath, True)
                System.IO.File.SetAttributes(oldfileTemporary.FullPath, IO.FileAttributes.Normal)
            Catch
                If oldfileTemporary IsNot Nothing Then
                    oldfileTemporary.OwnerCollection.Remove(oldfileTemporary)
                    oldfileTemporary = Nothing
                End If
                If fileTemporary IsNot Nothing Then
                    fileTemporary.OwnerCollection.Remove(fileTemporary)
                    fileTemporary = Nothing
                End If
            End Try
            If fileTemporary IsNot Nothing Then
                fileTemporary.OwnerCollection.Remove(fileTemporary)
                fileTemporary = Nothing
            End If
            Return oldfileTemporary
        End Function
        '
        Protected Structure FileTypeInfo
            ''' <summary>
            ''' Filled by GetFileDataInfo. Open reads only DataVersion; RootName and DataID are read
            ''' by CanLoad.
            ''' </summary>
            Public RootName As String
            Public DataID As String
            Public DataVersion As String
        End Structure
        ''' <summary>
        ''' A root named "kodate" takes its version from a child element named "Version". Any other
        ''' root must carry DataID and DataVersion attributes. If reading them throws, the info is
        ''' reset to its default and the function returns False.
        ''' </summary>
        Protected Function GetFileDataInfo(ByVal xmlDocument As System.Xml.XmlDocument, ByRef fileDataInfo As FileTypeInfo) As Boolean
            Dim success As Boolean = True
            '
            Try
                ' A document with no root element throws here and is caught, giving False.
                fileDataInfo.RootName = xmlDocument.DocumentElement.Name
                ' For a "kodate" root the DataID is not read, the first child named "Version"
                ' wins, and with no such child DataVersion keeps the value the caller passed in.
                If fileDataInfo.RootName = "kodate" Then
                    Dim xmlNodeList As XmlNodeList = xmlDocument.DocumentElement.ChildNodes
                    For Each xmlNode As XmlNode In xmlNodeList
                        If xmlNode.Name = "Version" Then
                            fileDataInfo.DataVersion = xmlNode.InnerText
                            Exit For
                        End If
                    Next
                Else
                    ' Attributes(name) returns Nothing for an absent attribute, so reading Value
                    ' throws and the Catch turns an absent DataID or DataVersion into a False
                    ' result.
                    fileDataInfo.DataID = xmlDocument.DocumentElement.Attributes(FileTypes.IDName).Value

                    fileDataInfo.DataVersion = xmlDocument.DocumentElement.Attributes(FileTypes.VersionName).Value
                End If
            Catch
                ' Because fileDataInfo is ByRef, this resets the caller's structure, including a
                ' RootName already read.
                fileDataInfo = Nothing
                success = False
            End Try
            Return success
        End Function
        '
        Protected Function CanLoad(ByVal fileDataInfo As FileTypeInfo) As Boolean
            ' True only when the root is named "Document" and DataID is "WELDATIA", the same
            ' values SaveDocument writes; the version plays no part here.
            Dim success As Boolean = False
            If fileDataInfo.RootName = FileTypes.RootName AndAlso _
               fileDataInfo.DataID = FileTypes.ID Then
                success = True
            End If
            Return success
        End Function
        '
        Public Function Save() As Boolean
            Dim success As Boolean = False
            ' A document with no path, whether new or renamed through Text, always goes through
            ' the dialog.
            If _filePath.Length = 0 Then
                success = SaveAs()
            Else
                If Not _isReadOnly Then
                    If ActiveWorkPage IsNot Nothing Then
                        ' Validate and store the active page before serializing, so edits still in
                        ' the page reach the model.
                        ActiveWorkPage.Validate()
                        ActiveWorkPage.StorePage()
                    End If
                    BeginWaitCursor()
                    ' Only SaveDocument's result is returned; the path, history and read-only
                    ' flags are updated inside it on success.
                    success = SaveDocument(_filePath)
                    EndWaitCursor()
                Else
                    Dim message As String = "'" + _filePath + "' は読み取り専用ですので、保存できません。" + System.Environment.NewLine + _
                        "「名前を付けて保存」で新しいファイル名で保存してください。"
                    MessageBox.Show(message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            End If
            Return success
        End Function
        '
        Public Function SaveAs() As Boolean
            Dim success As Boolean = False
            ' The page is stored before the dialog opens, so this happens even if the dialog is
            ' then cancelled.
            If ActiveWorkPage IsNot Nothing Then
                ActiveWorkPage.Validate()
                ActiveWorkPage.StorePage()
            End If
            '
            Dim filePath As String = GetDefaultSaveFilePath()
            '
            Dim saveFileDialog As SaveFileDialog = New SaveFileDialog()
            ' The FileOk handler cancels the dialog's OK when the chosen file is read-only, so the
            ' dialog stays open for another name.
            AddHandler saveFileDialog.FileOk, New CancelEventHandler(AddressOf SaveFileDialog_FileOk)
            ' The suggestion comes from GetDefaultSaveFilePath: the document's own path if it has
            ' one, otherwise a name built in the configured current folder.
            saveFileDialog.InitialDirectory = System.IO.Path.GetDirectoryName(filePath)
            saveFileDialog.FileName = System.IO.Path.GetFileName(filePath)
            saveFileDialog.DefaultExt = DefaultFileExtension
            ' The filter shows only files with DefaultFileExtension, and DefaultExt adds that
            ' extension when the typed name has none.
            saveFileDialog.Filter = "FENLANIX BELS申請書作成ツール ファイル (*" + DefaultFileExtension + ")|*" + DefaultFileExtension
            ' Cancelling leaves filePath empty, so nothing is written, the lock is not touched and
            ' SaveAs returns False.
            If saveFileDialog.ShowDialog() = DialogResult.OK Then
                filePath = saveFileDialog.FileName
            Else
                filePath = ""
            End If
            saveFileDialog.Dispose()
            saveFileDialog = Nothing
            '
            If filePath.Length <> 0 Then
                BeginWaitCursor()
                ' On success SaveDocument clears _isReadOnly and _openAtReadOnly, so the lock
                ' taken next opens the new file for reading and writing; the lock's result is not
                ' part of the return value.
                success = SaveDocument(filePath)
                '
                '開く動作と同様にファイルロックを行う
                LockDocumentFile(filePath)
                '
                EndWaitCursor()
                ' Cleared so that Saved compares against the newly saved file from now on.
                _tempFilePath = ""
            End If
            Return success
        End Function
        '
        Private Function GetDefaultFileName() As String
            ' Falls back to "New Document" only when the text is empty.
            Dim defaultFileName As String = _text
            If defaultFileName.Length = 0 Then
                defaultFileName = "New Document"
            End If
            '
            Return defaultFileName
        End Function
        '
        Public Function GetDefaultSaveFilePath() As String
            ' Example: a document already saved at "C:\a\b.weldatia" gets that path back
            ' unchanged; only a document without a path gets a built name.
            Dim defaultFilePath As String = ""
            If _filePath.Length = 0 Then

                ' The subject name is tried first, then the document text or "New Document", each
                ' passed through TextTools.GetValidateFileName.
                Dim defaultFileName As String = TextTools.GetValidateFileName(_properties.SubjectName)
                If defaultFileName.Length = 0 Then
                    defaultFileName = TextTools.GetValidateFileName(GetDefaultFileName())

                End If
                ' The last fallback uses _text unfiltered, which may itself be empty, leaving the
                ' extension alone as the file name.
                If defaultFileName.Length = 0 Then
                    defaultFileName = _text
                End If
                defaultFilePath = System.IO.Path.Combine(Root.AppConfig.CurrentFolderPath, defaultFileName + DefaultFileExtension)
            Else
                defaultFilePath = _filePath
            End If
            Return defaultFilePath
        End Function

        ''' <summary>
        ''' Uses the same name fallback as GetDefaultSaveFilePath but always builds the path in the
        ''' current folder, even when the document already has a path.
        ''' </summary>
        Public Function GetDefaultSaveExcelFilePath() As String
            Dim defaultFilePath As String = ""

            Dim defaultFileName As String = TextTools.GetValidateFileName(_properties.SubjectName)
            If defaultFileName.Length = 0 Then
                defaultFileName = TextTools.GetValidateFileName(GetDefaultFileName())

            End If
            If defaultFileName.Length = 0 Then
                defaultFileName = _text
            End If
            defaultFilePath = System.IO.Path.Combine(Root.AppConfig.CurrentFolderPath, defaultFileName + DefaultFileExtension)
            Return defaultFilePath
        End Function

        ''' <summary>
        ''' 変更用BELSファイル名を返します
        ''' </summary>
        Public Function GetModifyFileName(ByVal operationMode As MainWindow.OperationModeKeys, ByVal number As Integer) As String
            Dim modifyFilePath As String = ""
            ' Returns "" unless the path is longer than ".weldatia" (9 characters). With subject
            ' "A", number 2 and BELS申請 mode the result is "<folder>\A_変更BELS_2.weldatia". Other
            ' modes return the folder and name with no suffix or extension.
            If _filePath.Length > DefaultFileExtension.Length Then
                ' The new file goes in the same folder as the current one but is named from the
                ' subject name rather than the current file name.
                Dim directoryPath As String = System.IO.Path.GetDirectoryName(_filePath)
                Dim fileName As String = _properties.SubjectName
                ' Example: a document saved as "C:\a\b.weldatia" with no subject name, BELS申請 mode
                ' and number 1 gives "C:\a\無題_変更BELS_1.weldatia".
                If fileName.Length = 0 Then fileName = "無題"
                modifyFilePath = System.IO.Path.Combine(directoryPath, fileName)

                Select Case operationMode
                    Case MainWindow.OperationModeKeys.BELS申請
                        modifyFilePath = modifyFilePath + "_変更BELS_" + number.ToString + DefaultFileExtension
                End Select
            End If
            Return modifyFilePath
        End Function

        ''' <summary>
        ''' 変更用BELSに変換したドキュメントの内容を変更します
        ''' </summary>
        Public Sub ConvertModifyDocument(ByVal operationMode As MainWindow.OperationModeKeys)
            ' Marks the document as a modified BELS and clears both XML-created flags, so the
            ' converted document starts with neither set.
            Properties.IsModifiedBELS = True
            Properties.IsDesignCreatedXML = False
            Properties.IsLongTermCreatedXML = False
        End Sub
        Private Sub SaveFileDialog_FileOk(ByVal sender As Object, ByVal e As CancelEventArgs)
            ' Attached only in SaveAs; the sender is the dialog raising FileOk.
            Dim saveFileDialog As SaveFileDialog = CType(sender, SaveFileDialog)
            Dim filePath As String = saveFileDialog.FileName
            '
            Dim isReadOnly As Boolean = XmlTools.IsFileReadOnly(filePath)
            If isReadOnly Then
                ' Setting Cancel keeps the dialog open with the same name so another can be
                ' chosen.
                e.Cancel = True
                Dim message As String = "'" + filePath + "' は読み取り専用ですので、保存できません。"
                MessageBox.Show(message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        End Sub
        '
        Protected Function LoadDocument(ByVal version As String, ByVal xmlDocument As XmlDocument) As Boolean
            ' Reads only the children of the Datas element under the root; parts absent from the
            ' file keep the values they had, such as those set in the constructor. Each element is
            ' dispatched by name, and unknown names are passed over.
            Dim errorItemNames As New List(Of String)
            For Each modelsElement As XmlElement In xmlDocument.DocumentElement.ChildNodes
                If modelsElement.Name = XmlNodeName.Datas Then
                    For Each modelElement As XmlElement In modelsElement.ChildNodes
                        ' Each model element is loaded inside its own Try, so one bad part is
                        ' recorded by name and the rest still load.
                        Try
                            Select Case modelElement.Name
                                Case XmlNodeName.BasicInfo
                                    _basicInfo.LoadXml(modelElement)
                                Case XmlNodeName.Properties
                                    _properties.LoadXml(modelElement)
                                    ' A file whose mode is 0 or None is treated as a new project.
                                    If _properties.ProjectFileMode = 0 Or _properties.ProjectFileMode = ProjectFileModeKeys.None Then
                                        _properties.ProjectFileMode = ProjectFileModeKeys.新規
                                    End If
                                Case XmlNodeName.基本情報
                                    For Each partsElement As XmlElement In modelElement.ChildNodes
                                        Select Case partsElement.Name
                                            ' Inside 基本情報 and 詳細情報, children are matched against
                                            ' each part's own XmlElementName, the same names
                                            ' SaveDocument uses when writing them.
                                            Case _overview.XmlElementName
                                                _overview.LoadXml(partsElement)
                                            Case _applicationSummary.XmlElementName
                                                _applicationSummary.LoadXml(partsElement)
                                        End Select
                                    Next
                                Case XmlNodeName.詳細情報
                                    For Each partsElement As XmlElement In modelElement.ChildNodes
                                        Select Case partsElement.Name
                                            Case _templateDesign.XmlElementName
                                                _templateDesign.LoadXml(partsElement)
                                        End Select
                                    Next
                                Case XmlNodeName.変更情報
                                    ' 変更情報 is handed over whole, unlike the two containers above
                                    ' whose children are dispatched one by one.
                                    _alteration.LoadXml(modelElement)
                            End Select
                        Catch
                            errorItemNames.Add(modelElement.Name)
                        End Try

                    Next
                End If
            Next
            ' Marked saved even when some parts failed, so the document starts unchanged after
            ' loading.
            Saved = True
            '
            If errorItemNames.Count <> 0 Then
                ' Example: if Properties and 変更情報 both throw, the message lists 'Properties' and
                ' '変更情報' on separate lines after a blank line.
                Dim message As String = "次のデータは読み込めませんでした。" + System.Environment.NewLine + System.Environment.NewLine
                For Each errorItemName As String In errorItemNames
                    message = message + "'" + errorItemName + "'" + System.Environment.NewLine
                Next
                MessageBox.Show(message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
            Return errorItemNames.Count = 0
        End Function
        '
        Protected Function SaveDocument(ByVal filePath As String, Optional ByVal cancelAddHistry As Boolean = False) As Boolean
            ' Builds the whole XML in memory, writes it to a temporary file, then copies that over
            ' filePath. With cancelAddHistry True the document's path, flags and history are left
            ' alone, which the Saved getter relies on when it writes to a scratch file.
            Dim xmlDocument As XmlDocument = XmlTools.CreateXmlDocument()

            ' Example root as written: <Document DataID="WELDATIA" DataVersion="1.00.0000">, which
            ' GetFileDataInfo reads back in Open.
            Dim rootElement As XmlElement = xmlDocument.CreateElement(FileTypes.RootName)
            xmlDocument.AppendChild(rootElement)

            Dim idAttribute As XmlAttribute = xmlDocument.CreateAttribute(FileTypes.IDName)
            idAttribute.Value = FileTypes.ID
            rootElement.Attributes.Append(idAttribute)

            Dim verAttribute As XmlAttribute = xmlDocument.CreateAttribute(FileTypes.VersionName)
            verAttribute.Value = FileTypes.Version
            rootElement.Attributes.Append(verAttribute)

            Dim dataExi As Boolean = True
            Dim dataElement As XmlElement = xmlDocument.CreateElement(XmlNodeName.Datas) '情報
            Dim modelExi As Boolean = True
            ' basic_info is attached through XmlTools.AppendElement, while the other parts are
            ' created first and attached with AppendElementIsChild.
            Dim modelElement As XmlElement = XmlTools.AppendElement(dataElement, XmlNodeName.BasicInfo)
            _basicInfo.AppendXml(modelElement)

            Dim propertiesExi As Boolean = True
            Dim propertiesElement As XmlElement = xmlDocument.CreateElement(XmlNodeName.Properties)
            ' Set before AppendXml so the version doing this save is written into the file.
            _properties.VersionOfLastSaved = Application.ProductVersion
            _properties.AppendXml(propertiesElement)
            XmlTools.AppendElementIsChild(dataElement, propertiesElement)

            Dim basicInfoExi As Boolean = True
            Dim basicInfoElement As XmlElement = xmlDocument.CreateElement(XmlNodeName.基本情報)
            Dim overviewExi As Boolean = True
            Dim overviewElement As XmlElement = xmlDocument.CreateElement(_overview.XmlElementName)
            _overview.AppendXml(overviewElement)
            XmlTools.AppendElementIsChild(basicInfoElement, overviewElement)
            Dim applicationSummaryExi As Boolean = True
            Dim applicationSummaryElement As XmlElement = xmlDocument.CreateElement(_applicationSummary.XmlElementName)
            _applicationSummary.AppendXml(applicationSummaryElement)
            XmlTools.AppendElementIsChild(basicInfoElement, applicationSummaryElement)
            XmlTools.AppendElementIsChild(dataElement, basicInfoElement)

            Dim detailInfoExi As Boolean = True
            Dim detailInfoElement As XmlElement = xmlDocument.CreateElement(XmlNodeName.詳細情報)
            Dim templateDesginExi As Boolean = True
            Dim templateDesginElement As XmlElement = xmlDocument.CreateElement(_templateDesign.XmlElementName)
            _templateDesign.AppendXml(templateDesginElement)
            XmlTools.AppendElementIsChild(detailInfoElement, templateDesginElement)
            XmlTools.AppendElementIsChild(dataElement, detailInfoElement)

            Dim updatePropsExi As Boolean = True
            Dim updatePropsElement As XmlElement = xmlDocument.CreateElement(XmlNodeName.変更情報)
            _alteration.AppendXml(updatePropsElement)
            XmlTools.AppendElementIsChild(dataElement, updatePropsElement)

            ' Datas children are written in this order: basic_info, Properties, 基本情報, 詳細情報, 変更情報.
            XmlTools.AppendElementIsChild(rootElement, dataElement)

            Dim ex As Exception = Nothing
            ' The target is touched only after the full document has been written to the temporary
            ' file, so an error while serializing leaves the existing file as it was.
            Dim fileTemporary As TemporaryFile = Root.TemporaryFiles.AddFile
            If fileTemporary IsNot Nothing Then
                Try
                    xmlDocument.Save(fileTemporary.FullPath)
                    '
                    Dim fileAttributes As System.IO.FileAttributes = IO.FileAttributes.Normal
                    If System.IO.File.Exists(filePath) Then
                        ' The target's attributes are remembered and reset to Normal so a
                        ' read-only or hidden file can be overwritten, and they are restored after
                        ' the copy.
                        fileAttributes = System.IO.File.GetAttributes(filePath)
                        System.IO.File.SetAttributes(filePath, IO.FileAttributes.Normal)
                    End If

                    ' The third argument lets Copy overwrite an existing target.
                    System.IO.File.Copy(fileTemporary.FullPath, filePath, True)
                    ' For a file that did not exist before, this sets Normal.
                    System.IO.File.SetAttributes(filePath, fileAttributes)
                Catch ex2 As Exception
                    ex = ex2
                End Try
                If ex Is Nothing Then
                    If Not cancelAddHistry Then
                        ' When the path changes, setting FilePath marks the document unsaved and
                        ' renames its text to the file name.
                        Me.FilePath = filePath
                        _isReadOnly = False
                        _openAtReadOnly = False
                        If filePath <> _tempFilePath Then
                            _ownerCollection.AddFileAccessHistry(filePath)
                        End If

                    End If
                End If
                If fileTemporary IsNot Nothing Then
                    fileTemporary.OwnerCollection.Remove(fileTemporary)
                    fileTemporary = Nothing
                End If

            Else
                ' Without a temporary file nothing is written, and the save is reported as failed
                ' with this message.
                ex = New Exception("テンポラリファイルの作成失敗")
            End If
            If ex IsNot Nothing Then
                ' The wait cursor is reset before the message box appears, because callers end it
                ' only after this returns.
                EndWaitCursor()
                Dim message As String = "'" + filePath + "' に保存できませんでした。" + System.Environment.NewLine + System.Environment.NewLine + ex.Message
                MessageBox.Show(message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
            Return ex Is Nothing
        End Function
        '
        Public Function LockDocumentFile() As Boolean
            ' Public entry for the current path; an empty path returns True without taking a lock.
            Return LockDocumentFile(FilePath)
        End Function
        '
        Protected Function LockDocumentFile(ByVal filePath As String) As Boolean
            Dim result As Boolean = True
            ' Any lock already held is released first, so locking a new path after SaveAs drops
            ' the lock on the old one.
            UnLockDocumentFile()
            '
            If filePath.Length <> 0 Then
                Try
                    If Not IsReadOnly Then
                        ' FileShare.Read lets other processes read the file but refuses any that
                        ' ask to write, including another instance trying to take the same lock,
                        ' whose Open then falls back to read-only.
                        _documentFileLockFs = New System.IO.FileStream(filePath, IO.FileMode.Open, IO.FileAccess.ReadWrite, IO.FileShare.Read)
                    Else
                        ' For a read-only document the file is only test-opened for reading and
                        ' then closed, so no lock is held.
                        _documentFileLockFs = New System.IO.FileStream(filePath, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.Read)
                        _documentFileLockFs.Close()
                        _documentFileLockFs = Nothing
                    End If
                Catch ex As Exception
                    ' Any failure to open, such as an absent file or a conflicting lock, is
                    ' reported as False rather than thrown.
                    result = False
                End Try
            End If
            Return result
        End Function
        '
        Public Sub UnLockDocumentFile()
            '読み取り専用ではない場合
            If Not _openAtReadOnly Then
                If _documentFileLockFs IsNot Nothing Then
                    ' Errors while closing are swallowed so unlocking never blocks closing the
                    ' document.
                    Try
                        _documentFileLockFs.Close()
                        _documentFileLockFs.Dispose()
                        _documentFileLockFs = Nothing
                    Catch ex As Exception

                    End Try
                End If
            End If
        End Sub
        '
        Protected Function SaveDocument_Error(ByVal filePath As String, Optional ByVal cancelAddHistry As Boolean = False) As Boolean
            Dim xmlDocument As XmlDocument = XmlTools.CreateXmlDocument()

            Dim rootElement As XmlElement = xmlDocument.CreateElement(FileTypes.RootName)
            xmlDocument.AppendChild(rootElement)

            Dim idAttribute As XmlAttribute = xmlDocument.CreateAttribute(FileTypes.IDName)
            idAttribute.Value = FileTypes.ID
            rootElement.Attributes.Append(idAttribute)

            Dim verAttribute As XmlAttribute = xmlDocument.CreateAttribute(FileTypes.VersionName)
            verAttribute.Value = FileTypes.Version
            rootElement.Attributes.Append(verAttribute)

            Dim ex As Exception = Nothing
            Dim fileTemporary As TemporaryFile = Root.TemporaryFiles.AddFile
            If fileTemporary IsNot Nothing Then
                Try
                    xmlDocument.Save(fileTemporary.FullPath)
                    '
                    Dim fileAttributes As System.IO.FileAttributes = IO.FileAttributes.Normal
                    If System.IO.File.Exists(filePath) Then
                        fileAttributes = System.IO.File.GetAttributes(filePath)
                        System.IO.File.SetAttributes(filePath, IO.FileAttributes.Normal)
                    End If
                    System.IO.File.SetAttributes(filePath, fileAttributes)
                Catch ex2 As Exception
                    ex = ex2
                End Try
                If ex Is Nothing Then
                    If Not cancelAddHistry Then
                        Me.FilePath = filePath
                        _isReadOnly = False
                    End If
                End If
                If fileTemporary IsNot Nothing Then
                    fileTemporary.OwnerCollection.Remove(fileTemporary)
                    fileTemporary = Nothing
                End If

            Else
                ex = New Exception("テンポラリファイルの作成失敗")
            End If
            If ex IsNot Nothing Then
                EndWaitCursor()
                Dim message As String = "'" + filePath + "' に保存できませんでした。" + System.Environment.NewLine + System.Environment.NewLine + ex.Message
                MessageBox.Show(message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
            Return ex Is Nothing
        End Function

        '
        Protected Enum OpenErrorType As Integer
            ''' <summary>
            ''' Members take the values 0 to 9 in declaration order, so Success is 0; Open keeps the
            ''' first failure by testing for Success before each later step.
            ''' </summary>
            Success
            NonFileError
            TemporaryCopyError
            LoadError
            FileTypeError
            ConvertError
            OtherProcessUsing
            NonCreateTemporary
            NotSupportedNewerVersion
            NotSupportedOlderVersion
        End Enum
#End Region
        '
        Protected NotInheritable Class FileTypes
            ''' <summary>
            ''' Root element name and attribute names written by SaveDocument and read back in Open.
            ''' </summary>
            Public Shared ReadOnly RootName As String = "Document"                              'XmlDocument.DocumentElement.Name に使用
            '
            Public Shared ReadOnly IDName As String = "DataID"
            Public Shared ReadOnly ID As String = "WELDATIA"
            Public Shared ReadOnly VersionName As String = "DataVersion"
            Public Shared ReadOnly Version As String = Version_1_00_0000
            Private Sub New()
            End Sub
        End Class
        '
#Region "要素名・属性名・属性値 定数クラス"
        Public NotInheritable Class XmlNodeName
            ''' <summary>
            ''' Element names shared by LoadDocument and SaveDocument; a saved file loads back only
            ''' while both use the same names.
            ''' </summary>
            Public Shared ReadOnly Datas As String = "Datas"
            Public Shared ReadOnly ControlConfigs As String = "ControlConfigs"
            Public Shared ReadOnly Properties As String = "Properties"
            Public Shared ReadOnly ModifyStatus As String = "ModifyStatus"
            '
            Public Shared ReadOnly BasicInfo As String = "basic_info"
            Public Shared ReadOnly 基本情報 As String = "基本情報"
            Public Shared ReadOnly 申請者等概要 As String = "申請者等概要"
            Public Shared ReadOnly 評価方法 As String = "評価方法"
            Public Shared ReadOnly 詳細情報 As String = "詳細情報"
            Public Shared ReadOnly 変更情報 As String = "変更情報"
            '
            Public Shared ReadOnly Values As String = "Values"
            Public Shared ReadOnly Items As String = "Items"
            Private Sub New()
            End Sub
        End Class
#End Region
        '
#Region "Saveプロパティ"
        ''' <summary>
        ''' Releases the lock before the save prompt, then closes with saving.
        ''' </summary>
        Public Function Close() As Boolean
            UnLockDocumentFile()
            Return Close(True)
        End Function
        '
        Public Function Close(ByVal saveChanges As Boolean) As Boolean
            ' With saveChanges False nothing is compared or written, and the document is disposed
            ' at once.
            Dim result As Boolean = True
            ' Reading Saved re-serializes the document. If the save fails the document is not
            ' disposed and False is returned.
            If saveChanges AndAlso Not Saved Then result = Save()
            If result Then
                ' Disposing releases the lock, disposes every work page and clears the
                ' collection's active item if it was this document.
                Dispose(True)
            End If
            Return result
        End Function
#End Region
        Public Overridable ReadOnly Property Root() As Root
            Get
                ' Every document uses its collection's Root for the main window, temporary files
                ' and configuration.
                Return _ownerCollection.Root
            End Get
        End Property
        '
        Public ReadOnly Property BasicInfo() As DocumentBasicInfo
            Get
                Return _basicInfo
            End Get
        End Property
        '
        Public ReadOnly Property Properties() As DocumentProperties
            Get
                Return _properties
            End Get
        End Property
        '
        Public ReadOnly Property WorkPages() As WorkPages
            Get
                Return _workPages
            End Get
        End Property
        '
        Public ReadOnly Property ActiveWorkPage() As WorkPage
            Get
                If _workPages Is Nothing Then Return Nothing
                ' Nothing after Dispose or when no page is active; Save, SaveAs and the Saved
                ' getter each check for that before validating the page.
                Return _workPages.ActiveItem
            End Get
        End Property
        '
        Public ReadOnly Property Overview() As DocumentOverview
            Get
                Return _overview
            End Get
        End Property
        '
        Public ReadOnly Property ApplicationSummary() As DocumentApplicationSummary
            Get
                Return _applicationSummary
            End Get
        End Property
        '
        Public ReadOnly Property Alteration() As DocumentAlteration
            Get
                Return _alteration
            End Get
        End Property
        '
        Public ReadOnly Property TemplateDesign() As DocumentTemplateWorkPageDesign
            Get
                Return _templateDesign
            End Get
        End Property
    End Class
End Namespace
#End If
