' Holds the per-document settings of a project file and stores them as attributes of one XML
' element. Also keeps the list of open documents and the recently used file history.
' DocumentProperties is filled with defaults by Initialize during construction; LoadXml then
' overwrites them, and AppendXml writes the same attribute names back. Documents creates Document
' items, names new or temporary ones, tracks the active one and raises events on changes. Its
' history list is loaded from Root.AppConfig at construction and written back to it on every
' change, capped at ten entries.
Imports System.Xml
Imports Belsara.BaseCollections
Imports Belsara.Utilitys
Namespace DocumentObjects
<Serializable()> _
Public Class DocumentProperties
	Implements IDisposable

	Protected disposed As Boolean = False
	<NonSerialized()> _
	Protected document As Document = Nothing
	''' <summary>
	''' Initialize runs before the document field is assigned, so an override of Initialize sees
	''' document as Nothing.
	''' </summary>
	Public Sub New(ByVal document As Document)
		MyBase.new()
		Initialize()
		Me.document = document
	End Sub
	Protected Overrides Sub Finalize()
		Dispose(False)
	End Sub
	Public Sub Dispose() Implements IDisposable.Dispose
		Dispose(True)
		GC.SuppressFinalize(Me)
	End Sub
	Protected Overridable Sub Dispose(ByVal disposing As Boolean)
		If Not disposed Then
			If disposing Then
			End If
			document = Nothing
			disposed = True
		End If
	End Sub
	''' <summary>
	''' Clears the name, note, receipt number and check count, and stamps the receipt date as today.
	''' It then picks ApplicationDtStyle from that date: a date before the cutoff literal gets 旧基準,
	''' and any later date gets 新制度2404. Because this runs in the constructor after the property
	''' initializers, its choice replaces the 新基準1 default.
	''' </summary>
	Public Overridable Sub Initialize()
		_SubjectName = ""
		_subjectNote = ""
		_receiptDate = Date.Today()
		_designReceiptNumber = ""
		_checkCount = 0
		If _receiptDate < #10/1/2022# Then
			Me.ApplicationDtStyle = ApplicationDtStyle.旧基準
		Else
            Me.ApplicationDtStyle = ApplicationDtStyle.新制度2404
		End If

	End Sub
#Region " イベント "
	Public Event BuildUseTypeChanged As EventHandler
#End Region
#Region " 保存・作成情報 "
	''' <summary>
	''' Evaluated once, when the instance is created, from the current time. DateFormatString can be
	''' used here even though it is declared below, because it is a constant.
	''' </summary>
	Protected _applyDate As String = Format(Now, DateFormatString)
	Protected Const DateFormatString As String = "yyyy/MM/dd"
	Protected _classification As String = ""
	Protected _subjectNote As String = ""
	Protected _memo As String = ""
	Protected _totalFloorArea As String = ""
	Protected _receiptDate As Date = Date.Today
	Protected _marginTop As Decimal = 15D
	Protected _marginBottom As Decimal = 15D
	Protected _marginLeft As Decimal = 15D
	Protected _marginRight As Decimal = 15D
	Protected _mapPaperSize As String = "A3"
	Protected _mapOrientation As String = "Landscape"
	Protected _evalPaperSize As String = "A3"
	Protected _submissionCode As String = ""
	Protected _saveCount As Integer = 0
	Protected _betweenCheckCount As Integer = 0
	Protected _modifyCount As Integer = 0
	Protected _modifyConstructionCount As Integer = 0
	Protected _updateSubmissionCode As Boolean = False
	Protected _projectUniqueNumberText As String = ""
	Protected _evaluated As Boolean = False
	Protected _roomDecided As Boolean = False
	Protected _excelExportFolder As String = ""
	Protected _constructionApplicationReportImported As Boolean = False
	Protected _versionOfLastSaved As String = ""
	Protected _projectFileMode As ProjectFileModeKeys = ProjectFileModeKeys.None
	Protected _roomOrderType As RoomOrderTypeKeys = RoomOrderTypeKeys.住戸番号
	Public Overridable Property Saved() As Boolean
	''' <summary>
	''' 物件名
	''' </summary>
	Public Property SubjectName() As String

	''' <summary>
	''' モデル版本タイプ
	''' </summary>
	Public Property ModelType() As String

#End Region
#Region "入力項目グループごとのステータス"
	Public Property IsBELSSelected() As Boolean = False
	Public Property IsModifiedBELS() As Boolean = False

	Public Property IsDesignSelected() As Boolean = False
	Public Property IsDesignCreatedXML() As Boolean = False

	Public Property IsModifiedLontTerm() As Boolean = False
	Public Property IsLongTermCreatedXML() As Boolean = False
#End Region
#Region "出力先"
	Public Property XMLFileOutputFolder() As String = ""
	Public Property PDFFileOutputFolder() As String = ""
#End Region

#Region "住宅形態"
	Public Property ConstructionMethod() As ConstructionMethodKeys = ConstructionMethodKeys.戸建て住宅
#End Region

    Protected _designReceiptNumber As String = ""
	Public Property DesignReceiptNumber() As String
		Get
			Return _designReceiptNumber
		End Get
		Set(ByVal Value As String)
			_designReceiptNumber = Value
		End Set
	End Property

	''' <summary>
	''' True only when the trimmed receipt number has exactly
	''' WELDATIAConstants.DesignReceiptNumberLength characters and IsNumeric accepts it. For
	''' example, " 123 " trims to "123" and passes only if that length is 3. Throws if
	''' DesignReceiptNumber has been set to Nothing.
	''' </summary>
	Public ReadOnly Property IsRegisteredDegignReceiptNumber() As Boolean
		Get
			Dim res As Boolean = False

			Dim str As String = DesignReceiptNumber.Trim()

			If str.Length = WELDATIA.WELDATIAConstants.DesignReceiptNumberLength AndAlso IsNumeric(str) Then
				res = True
			End If

			Return res
		End Get
	End Property

	Public Property ApplyDateDesign() As String


    Protected _checkCount As Integer = 0

    Public Property DeliveryDate() As String

	''' <summary>
	''' ファイルモード
	''' </summary>
	Public Property ProjectFileMode() As ProjectFileModeKeys
		Get
			Return _projectFileMode
		End Get
		Set(ByVal Value As ProjectFileModeKeys)
			_projectFileMode = Value
		End Set
	End Property
	Public Property VersionOfLastSaved() As String
		Get
			Return _versionOfLastSaved
		End Get
		Set(ByVal Value As String)
			_versionOfLastSaved = Value
		End Set
	End Property
	Public Property ExcelExportFolder() As String
		Get
			Return _excelExportFolder
		End Get
		Set(ByVal Value As String)
			_excelExportFolder = Value
		End Set
	End Property
    ''' <summary>
    ''' 和暦表記
    ''' </summary>
    Public Property IsWarekiDate() As Boolean = False


    ''' <summary>
    ''' 申請月による書式区分
    ''' </summary>
    Public Property ApplicationDtStyle() As ApplicationDtStyle = DocumentObjects.ApplicationDtStyle.新基準1
    ''' <summary>
    ''' 旧基準採用時の新基準への移行ファイル
    ''' </summary>
    Public Property OldFileFLG() As Boolean = False


    ''' <summary>
    ''' Reads the attributes in a fixed order. IsModifiedBELS must be read before the
    ''' ApplicationDtStyle check, because that check may change it. ApplicationDtStyle is read
    ''' twice: first as a raw integer for the check, then at the end to set the property. As a
    ''' result, the value chosen by Initialize is always replaced.
    ''' </summary>
    Public Overridable Sub LoadXml(ByVal parent As XmlElement)


        ' _SubjectName is the backing field of the auto-property SubjectName, so this assigns the
        ' value directly without going through the property.
        _SubjectName = XmlTools.GetAttributeValueString(parent, "SubjectName")
        Me.ModelType = XmlTools.GetAttributeValueString(parent, "ModelType")

        Me.IsDesignSelected = XmlTools.GetAttributeValueBoolean(parent, "IsDesignSelected")


        Me.IsModifiedBELS = XmlTools.GetAttributeValueBoolean(parent, "IsModifiedBELS")
        ' When the stored style integer is below 4 and the file is flagged IsModifiedBELS,
        ' OldFileFLG is set and a modal Yes/No box is shown. Loading waits on that box. Yes clears
        ' IsModifiedBELS; No keeps it. OldFileFLG stays True either way, and AppendXml never
        ' writes it.
        If XmlTools.GetAttributeValueInteger(parent, "ApplicationDtStyle") < 4 Then
            If Me.IsModifiedBELS Then
                Me.OldFileFLG = True

                Dim msgresult As MsgBoxResult = MsgBox("変更申請のファイルですが、旧バージョンのツールで作成されたものです。" & vbCrLf & "新規の申請として表示します。よろしいですか？", vbYesNo Or vbInformation, "申請ファイル")

                If msgresult = MsgBoxResult.Yes Then
                    Me.IsModifiedBELS = False
                Else
                    Me.IsModifiedBELS = True
                End If
            End If
        End If

        Me.IsDesignCreatedXML = XmlTools.GetAttributeValueBoolean(parent, "IsDesignCreatedXML")

        Me.IsModifiedLontTerm = XmlTools.GetAttributeValueBoolean(parent, "IsModifiedLontTerm")

        Me.IsLongTermCreatedXML = XmlTools.GetAttributeValueBoolean(parent, "IsLongTermCreatedXML")

        Me.ConstructionMethod = CType(XmlTools.GetAttributeValueInteger(parent, "ConstructionMethod"), ConstructionMethodKeys)

        ' The attribute name ReceiptNubmer must stay identical to the one AppendXml writes, or the
        ' receipt number will not survive a save and load.
        Me.DesignReceiptNumber = XmlTools.GetAttributeValue(parent, "ReceiptNubmer", "")

        Me.ApplyDateDesign = XmlTools.GetAttributeValue(parent, "ApplyDateDesign", "")

        Me.DeliveryDate = XmlTools.GetAttributeValue(parent, "DeliveryDate", "")

        Me.IsWarekiDate = XmlTools.GetAttributeValueBoolean(parent, "IsWarekiDate")

        ' CType does not check the integer against the enum's members, so any stored integer
        ' becomes the property value as is.
        Me.ApplicationDtStyle = CType(XmlTools.GetAttributeValueInteger(parent, "ApplicationDtStyle"), ApplicationDtStyle)



	End Sub
	''' <summary>
	''' Writes the same attribute names LoadXml reads. OldFileFLG, Saved, the output folders,
	''' ExcelExportFolder and the protected fields such as _applyDate or _memo are not written.
	''' ApplicationDtStyle is written as integer text so that LoadXml can read it back as an
	''' integer.
	''' </summary>
	Public Overridable Sub AppendXml(ByVal parent As XmlElement)
		XmlTools.AppendAttribute(parent, "SubjectName", _SubjectName)
		XmlTools.AppendAttribute(parent, "ModelType", Me.ModelType)


		XmlTools.AppendAttribute(parent, "IsDesignSelected", Me.IsDesignSelected())


		XmlTools.AppendAttribute(parent, "IsModifiedBELS", Me.IsModifiedBELS)

		XmlTools.AppendAttribute(parent, "IsDesignCreatedXML", Me.IsDesignCreatedXML)

		XmlTools.AppendAttribute(parent, "IsModifiedLontTerm", Me.IsModifiedLontTerm)

		XmlTools.AppendAttribute(parent, "IsLongTermCreatedXML", Me.IsLongTermCreatedXML)

		XmlTools.AppendAttribute(parent, "ConstructionMethod", CInt(Me.ConstructionMethod))

		XmlTools.AppendAttribute(parent, "ReceiptNubmer", Me.DesignReceiptNumber)
		XmlTools.AppendAttribute(parent, "ApplyDateDesign", Me.ApplyDateDesign)
		XmlTools.AppendAttribute(parent, "DeliveryDate", Me.DeliveryDate)
		XmlTools.AppendAttribute(parent, "IsWarekiDate", Me.IsWarekiDate)
		XmlTools.AppendAttribute(parent, "ApplicationDtStyle", CInt(Me.ApplicationDtStyle).ToString)
	End Sub



End Class
''' <summary>
''' Carries the affected Document, possibly Nothing, for ItemAdded and ActiveItemChanged.
''' </summary>
<Serializable()> _
Public Class DocumentEventArgs
	Inherits EventArgs
	Protected _document As Document = Nothing
	Public Sub New(ByVal document As Document)
		MyBase.new()
		_document = document
	End Sub
	Public ReadOnly Property Document() As Document
		Get
			Return _document
		End Get
	End Property
End Class
<Serializable()> _
Public Class Documents
	Inherits CountKeyCollectionBase(Of Documents, Document)
	Public Event ItemAdded As DocumentsEventHandler
	Protected ReadOnly fileAccessHistryMaxCount As Integer = 10
	Public Event ActiveItemChanged As EventHandler
	Public Event FileAccessHistryChanged As EventHandler
	<NonSerialized()> _
	Protected _root As WELDATIA.Root = Nothing
	Protected _activeItem As Document = Nothing
	Protected _activeItemChanging As Boolean = False
	''' <summary>
	''' The history list must exist before LoadFileAccessHistrys fills it from Root.AppConfig. A
	''' Nothing root makes that call throw.
	''' </summary>
	Public Sub New(ByVal root As WELDATIA.Root)
		MyBase.new()
		_root = root
		_fileAccessHistrys = New List(Of String)()
		Me.LoadFileAccessHistrys()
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
	Protected Overrides Function CreateItem(ByVal key As Integer, ByVal args As Belsara.BaseCollections.ObjectCreateItemArgs) As Object
		Return New Document(Me, key)
	End Function

	Public Overridable ReadOnly Property Root() As WELDATIA.Root
		Get
			Return _root
		End Get
	End Property
	''' <summary>
	''' Ignores a value that is the same reference as the current one. It also ignores any nested
	''' assignment made while a change is in progress, for example from Value.Activate or from an
	''' ActiveItemChanged handler. Activate runs before the field changes, and the event then
	''' reports the new item, which may be Nothing.
	''' </summary>
	Public Overridable Property ActiveItem() As Document
		Get
			Return _activeItem
		End Get
		Set(ByVal Value As Document)
			If _activeItem Is Value Then Return
			If _activeItemChanging Then Return
			_activeItemChanging = True

			If Not (Value Is Nothing) Then
				Value.Activate()
			End If
			_activeItem = Value
			RaiseEvent ActiveItemChanged(Me, New DocumentEventArgs(_activeItem))

			_activeItemChanging = False
		End Set
	End Property
	''' <summary>
	''' An item with no file path, or one opened through a temporary path, gets a generated name of
	''' 物件 plus _nameNumber and is marked Saved, and the counter then advances; the first two such
	''' items become 物件1 and 物件2. _newKey is moved past the added key so that CreateItem in Open
	''' never reuses it.
	''' </summary>
	Protected Overrides Sub Add(ByVal item As Document)
		If (item.FilePath.Length = 0) Or (item.TempFilePath.Length > 0) Then
			item.Text = "物件" & _nameNumber.ToString()
			item.Saved = True
			_nameNumber += 1
		End If
		MyBase.Add(item)
		If item.Key >= MyBase._newKey Then
			Me._newKey = item.Key + 1
		End If
		RaiseEvent ItemAdded(Me, New DocumentEventArgs(item))
	End Sub

	''' <summary>
	''' An empty filePath shows an open dialog with filter index 3, the application's own extension,
	''' preselected. Cancelling leaves the path empty and returns Nothing. The item is created with
	''' the next key but added only when Document.Open returns True; otherwise Nothing is returned.
	''' </summary>
	Public Function Open(ByVal filePath As String, Optional ByVal temporaryFilePath As String = "") As Document
		Dim item As Document = Nothing
		If filePath.Length = 0 Then
			Dim dialog As New OpenFileDialog()
			dialog.Filter = "すべてのファイル (*.*)|*.*|戸建申請ファイル (*.xml)|*.xml|" & Application.ProductName & " ファイル (*" & Document.DefaultFileExtension & ")|*" & Document.DefaultFileExtension
			dialog.FilterIndex = 3
			If dialog.ShowDialog() = DialogResult.OK Then
				filePath = dialog.FileName
			End If
			dialog.Dispose()
			dialog = Nothing
		End If
		If filePath.Length <> 0 Then
			item = DirectCast(Me.CreateItem(Me._newKey, New ObjectCreateItemArgs(Me.ItemType)), Document)
			item.TempFilePath = temporaryFilePath
			If item.Open(filePath) Then
				Me.Add(item)
			Else
				item = Nothing
			End If
		End If
		Return item
	End Function
	Public Function Close() As Boolean
		Dim result As Boolean = True
		' Closed from last to first, stopping at the first document that refuses to close. The
		' collection is then left uncleared, and the result is False.
		For index As Integer = MyBase.Count - 1 To 0 Step -1
			If Not Me.ItemAt(index).Close() Then
				result = False
				Exit For
			End If
		Next
		If result Then
			Me.Clear()
		End If
		Return result
	End Function

	Protected _nameNumber As Integer = 1
	Public Property NameNumber() As Integer
		Get
			Return _nameNumber
		End Get
		Set(ByVal Value As Integer)
			_nameNumber = Value
		End Set
	End Property

	Protected _fileAccessHistrys As List(Of String) = Nothing
	''' <summary>
	''' Reads numbered entries from 1 up to the maximum and stops at the first empty one. For
	''' example, if entries 1, 2 and 4 are set, only two paths are loaded.
	''' </summary>
	Protected Sub LoadFileAccessHistrys()
		_fileAccessHistrys.Clear()
		For number As Integer = 1 To Me.fileAccessHistryMaxCount
			Dim path As String = _root.AppConfig.GetFileAccessHistry(number)
			If path.Length = 0 Then Exit Sub
			_fileAccessHistrys.Add(path)
		Next
	End Sub
	''' <summary>
	''' Clears the stored history, then writes the list back numbered from 1. The check after each
	''' write stops at fileAccessHistryMaxCount entries.
	''' </summary>
	Protected Sub SaveFileAccessHistrys()
		_root.AppConfig.ClearFileAccessHistrys()
		Dim number As Integer = 1
		For Each path As String In _fileAccessHistrys
			_root.AppConfig.SetFileAccessHistry(number, path)
			number = number + 1
			If number > Me.fileAccessHistryMaxCount Then Exit For
		Next
	End Sub
	''' <summary>
	''' ToArray returns a new array, so callers cannot change the internal list through it.
	''' </summary>
	Public ReadOnly Property FileAccessHistrys() As String()
		Get
			Return _fileAccessHistrys.ToArray
		End Get
	End Property
	''' <summary>
	''' Moves addfilePath to the front. Any entry with the same full path is removed first, scanning
	''' backwards so that RemoveAt does not shift entries not yet checked. The list is then trimmed
	''' to ten by dropping the last, oldest entry. For example, adding B to [A, B, C] gives [B, A,
	''' C]. GetFullPath throws on an invalid new or stored path.
	''' </summary>
	Public Sub AddFileAccessHistry(ByVal addfilePath As String)
		For index As Integer = _fileAccessHistrys.Count - 1 To 0 Step -1
			Dim path As String = _fileAccessHistrys(index)
			If System.IO.Path.GetFullPath(path) = System.IO.Path.GetFullPath(addfilePath) Then _
				_fileAccessHistrys.RemoveAt(index)
		Next
		_fileAccessHistrys.Insert(0, addfilePath)
		If _fileAccessHistrys.Count > Me.fileAccessHistryMaxCount Then _
			_fileAccessHistrys.RemoveAt(_fileAccessHistrys.Count - 1)
		Me.SaveFileAccessHistrys()
		Me.OnFileAccessHistryChanged(New EventArgs())
	End Sub
	''' <summary>
	''' Empties the stored history as well, since SaveFileAccessHistrys clears AppConfig before
	''' writing the now empty list.
	''' </summary>
	Public Sub ClearFileAccessHistrys()
		_fileAccessHistrys.Clear()
		Me.SaveFileAccessHistrys()
		Me.OnFileAccessHistryChanged(New EventArgs())
	End Sub
	Public Sub OnFileAccessHistryChanged(ByVal e As EventArgs)
		RaiseEvent FileAccessHistryChanged(Me, e)
	End Sub
End Class
End Namespace
