' Describes one cell, or a rectangular range of merged cells, on an Excel-style layout: its
' position from Row/Col to Row2/Col2, its data keys, text and value, and its font, colour,
' alignment and print flags. Derived cell classes set _cellType in their constructors and extend
' Import, LoadXml and WriteXml by calling the base version first and then handling their own
' members. LoadXml reads back the attribute names that WriteXml writes, so the two must be changed
' together. Pixel positions come from the 1-based Row and Col multiplied by CellWidth and
' CellHeight.
Imports System.Windows
Imports System.Windows.Media
Imports Belsara.Utilitys

Public Class CellBase
    Implements IDisposable

    ''' <summary>DataKey values with a meaning of their own: 0 means the cell holds no data.</summary>
    Public Enum KeyType As Integer
        UNDEFINED = 0
    End Enum

#Region "変数"
    ''' <summary>
    ''' Base cells keep None; derived constructors and LoadXml overwrite it. Import does not copy
    ''' it, so a cell keeps its own type when it imports another.
    ''' </summary>
    Protected _cellType As ExcelCellTypes = ExcelCellTypes.None
#End Region

    Public Sub New()
        ' Every constructor here calls the overridable InitializeCell, so a derived override runs
        ' before the derived class's own field initializers and constructor body.
        InitializeCell()
    End Sub

    Public Sub New(ByVal dataKeyValue As Integer)
        ' DataKey is assigned before InitializeCell runs, so an override can read it; Row, Col,
        ' Row2 and Col2 keep 0.
        DataKey = dataKeyValue
        InitializeCell()
    End Sub

    Public Sub New(ByVal rowValue As Integer, ByVal colValue As Integer)
        Row = rowValue
        Col = colValue
        ' Gives a single-cell range: Row2 and Col2 equal the start, which makes IsMarged False and
        ' RowCount and ColCount 1.
        Row2 = Row
        Col2 = Col
        InitializeCell()
    End Sub

    Public Sub New(ByVal rowValue As Integer, ByVal colValue As Integer, ByVal rowValue2 As Integer, ByVal colValue2 As Integer)
        Row = rowValue
        Col = colValue
        Row2 = rowValue2
        Col2 = colValue2
        InitializeCell()
    End Sub

    Public Sub New(ByVal rowValue As Integer, ByVal colValue As Integer, ByVal textValue As String)
        ' Chaining runs InitializeCell before Text is assigned. A String argument binds to this
        ' overload rather than the Object one below, so it sets Text, not Value.
        Me.New(rowValue, colValue)
        Text = textValue
    End Sub

    Public Sub New(ByVal rowValue As Integer, ByVal colValue As Integer, ByVal valueValue As Object)
        Me.New(rowValue, colValue)
        Value = valueValue
    End Sub

    '初期値設定処理
    Public Overridable Sub InitializeCell()
    End Sub

    Public ReadOnly Property CellType() As ExcelCellTypes
        Get
            Return _cellType
        End Get
    End Property

    Public Property DataKey() As Integer = 0
    Public Property ParentDataKey() As Integer = 0
    Public Property LinkParentDataKey() As Integer = 0

    Public Overridable Property Row() As Integer = 0
    Public Overridable Property Col() As Integer = 0
    Public Overridable Property Row2() As Integer = 0
    Public Overridable Property Col2() As Integer = 0
    Public Overridable Property Text() As String = ""
    Public Overridable Property Value() As Object = Nothing
    Public Overridable Property CellValue() As Object = Nothing

    Public Overridable Property Orientation As Integer = -4128

    ''' <summary>幅</summary>
    Public Property CellWidth() As Integer = 21
    ''' <summary>高さ</summary>
    Public Property CellHeight() As Integer = 21

    ''' <summary>幅</summary>
    Public Property Width() As Integer = _CellWidth
    ''' <summary>高さ</summary>
    Public Property Height() As Integer = _CellHeight

    Public Property FontFamily As FontFamily = Nothing
    Public Property FontSize As Double = 0
    Public Property FontBold As Boolean = False
    Public Property FontItalic As Boolean = False
    Public Property ForeColor As Color = Colors.Black

    Public Property BackColor As Color = Colors.White

    Public Property AlignVertical As ExcelVerticalAlignTypes = ExcelVerticalAlignTypes.Top

    Public Property AlignHorizontal As ExcelHorizontalAlignTypes = ExcelHorizontalAlignTypes.Left

    Public Property NotPrint As Boolean = False

    Public Property IsReadOnly As Boolean = False

    Public Property Tag() As Object = Nothing
    Public ReadOnly Property IsMarged() As Boolean
        Get
            ' Example: Row 2, Col 3 to Row2 2, Col2 5 spans three columns, so this returns True.
            Return Row <> Row2 OrElse Col <> Col2
        End Get
    End Property

    Public ReadOnly Property RowCount() As Integer
        Get
            ' Inclusive count: Row 2 to Row2 4 gives 4 - 2 + 1 = 3; the count assumes Row2 is not
            ' less than Row.
            Return Row2 - Row + 1
        End Get
    End Property

    Public ReadOnly Property ColCount() As Integer
        Get
            Return Col2 - Col + 1
        End Get
    End Property

    Public Function [Left]() As Integer
        ' Reads the CellWidth backing field: Col 3 with the default width 21 gives (3 - 1) * 21 =
        ' 42.
        Return (Col - 1) * _CellWidth
    End Function

    Public Function Top() As Integer
        Return (Row - 1) * _CellHeight
    End Function

    Public Function Right() As Integer
        ' Adds one cell width regardless of ColCount: Col 3 gives 42 + 21 = 63.
        Return [Left]() + _CellWidth
    End Function


    Public Function Bottom() As Integer
        ' Likewise adds a single cell height: Row 1 gives 0 + 21 = 21.
        Return Top() + _CellHeight
    End Function
#Region "Import"
    ''' <summary>指定したアイテムの内容を取り込む</summary>
    Public Overridable Sub Import(ByVal item As CellBase)
        ' Copies every property except CellType, Width and Height, and reference-type values are
        ' shared with item rather than cloned. Any exception ends the copy silently and keeps the
        ' properties already assigned; a Nothing item throws at the first read and leaves the cell
        ' unchanged.
        Try
            DataKey = item.DataKey
            ParentDataKey = item.ParentDataKey
            LinkParentDataKey = item.LinkParentDataKey
            Row = item.Row
            Row2 = item.Row2
            Col = item.Col
            Col2 = item.Col2
            Text = item.Text
            Value = item.Value
            CellValue = item.CellValue
            Orientation = item.Orientation
            NotPrint = item.NotPrint
            Tag = item.Tag
            AlignHorizontal = item.AlignHorizontal
            AlignVertical = item.AlignVertical
            CellHeight = item.CellHeight
            CellWidth = item.CellWidth
            FontBold = item.FontBold
            FontItalic = item.FontItalic
            FontFamily = item.FontFamily
            FontSize = item.FontSize
            ForeColor = item.ForeColor
            BackColor = item.BackColor
            IsReadOnly = item.IsReadOnly
        Catch ex As Exception
            Dim msg As String = ""
        End Try
    End Sub
#End Region

#Region "Xml入出力"
    ''' <summary>Xml入力処理</summary>
    Public Overridable Sub LoadXml(ByVal parent As System.Xml.XmlElement)
        Dim setValue As Boolean = True

        ' The stored integer becomes the cell type directly, so the type set by a derived
        ' constructor is replaced by whatever the XML holds.
        Dim setV As Integer = XmlTools.GetAttributeValueInteger(parent, "CellType")
        _cellType = setV

        DataKey = XmlTools.GetAttributeValueInteger(parent, "DataKey")
        ParentDataKey = XmlTools.GetAttributeValueInteger(parent, "ParentDataKey")
        LinkParentDataKey = XmlTools.GetAttributeValueInteger(parent, "LinkParentDataKey")

        CellHeight = XmlTools.GetAttributeValueInteger(parent, "CellHeight")
        CellWidth = XmlTools.GetAttributeValueInteger(parent, "CellWidth")
        Row = XmlTools.GetAttributeValueInteger(parent, "Row")
        Col = XmlTools.GetAttributeValueInteger(parent, "Col")
        Row2 = XmlTools.GetAttributeValueInteger(parent, "Row2")
        Col2 = XmlTools.GetAttributeValueInteger(parent, "Col2")
        Text = XmlTools.GetAttributeValueString(parent, "Text")

        ' Orientation is read as a string and converted implicitly to Integer on assignment.
        Me.Orientation = XmlTools.GetAttributeValueString(parent, "Orientation")

        Dim tFontFamily As FontFamily = New FontFamily(XmlTools.GetAttributeValueString(parent, "FontFamily"))
        If tFontFamily IsNot Nothing Then
            FontFamily = tFontFamily
        Else
            Beep()
        End If

        ' Only a positive size replaces the current FontSize; zero or a negative value keeps what
        ' the cell already had.
        Dim tFontSize As Double = XmlTools.GetAttributeValueDouble(parent, "FontSize")
        If tFontSize > 0 Then
            FontSize = tFontSize
        Else
            Beep()
        End If

        FontBold = XmlTools.GetAttributeValueBoolean(parent, "FontBold")
        FontItalic = XmlTools.GetAttributeValueBoolean(parent, "FontItalic")

        setValue = True
        ' WriteXml stores Color.ToString(), for example Black as #FF000000, which ColorConverter
        ' parses back. An absent attribute falls back to "0", and the colour becomes Red.
        Dim tForeColor As String = XmlTools.GetAttributeValue(parent, "ForeColor", "0")
        If tForeColor <> "0" Then
            ForeColor = CType(ColorConverter.ConvertFromString(tForeColor), Color)
        Else
            ForeColor = Colors.Red
        End If

        setValue = True
        Dim tBackColor As String = XmlTools.GetAttributeValue(parent, "BackColor", "0")
        If tBackColor <> "0" Then
            BackColor = CType(ColorConverter.ConvertFromString(tBackColor), Color)
        Else
            BackColor = Colors.Red
        End If

        setValue = True
        ' The alignments round-trip as the integer values of their enums, as WriteXml writes them.
        setV = XmlTools.GetAttributeValueInteger(parent, "AlignVertical")
        AlignVertical = setV
        setValue = True
        setV = XmlTools.GetAttributeValueInteger(parent, "AlignHorizontal")
        AlignHorizontal = setV

        NotPrint = XmlTools.GetAttributeValueBoolean(parent, "NotPrint")
        IsReadOnly = XmlTools.GetAttributeValueBoolean(parent, "IsReadOnly")
    End Sub

    ''' <summary>Xml出力処理</summary>
    Public Overridable Sub WriteXml(ByVal writer As System.Xml.XmlWriter, ByVal args As ExcelLayoutManager.XmlIOArgs)
        ' Writes attributes only, so derived classes can still add their own attributes. Width,
        ' Height, Value, CellValue and Tag are not stored, so they take their defaults after a
        ' reload.
        XmlTools.WriteAttribute(writer, "CellType", CInt(CellType).ToString())
        XmlTools.WriteAttribute(writer, "DataKey", DataKey.ToString())
        XmlTools.WriteAttribute(writer, "ParentDataKey", ParentDataKey.ToString())
        XmlTools.WriteAttribute(writer, "LinkParentDataKey", LinkParentDataKey.ToString())
        XmlTools.WriteAttribute(writer, "CellHeight", CellHeight.ToString())
        XmlTools.WriteAttribute(writer, "CellWidth", CellWidth.ToString())
        XmlTools.WriteAttribute(writer, "Row", Row.ToString())
        XmlTools.WriteAttribute(writer, "Col", Col.ToString())
        XmlTools.WriteAttribute(writer, "Row2", Row2.ToString())
        XmlTools.WriteAttribute(writer, "Col2", Col2.ToString())
        XmlTools.WriteAttribute(writer, "Text", Text)
        XmlTools.WriteAttribute(writer, "Orientation", Orientation)

        ' FontFamily defaults to Nothing; an unassigned family is written as an empty string.
        XmlTools.WriteAttribute(writer, "FontFamily", If(FontFamily Is Nothing, "", FontFamily.ToString()))
        XmlTools.WriteAttribute(writer, "FontSize", FontSize.ToString())
        XmlTools.WriteAttribute(writer, "FontBold", FontBold.ToString())
        XmlTools.WriteAttribute(writer, "FontItalic", FontItalic.ToString())
        XmlTools.WriteAttribute(writer, "ForeColor", ForeColor.ToString())
        XmlTools.WriteAttribute(writer, "BackColor", BackColor.ToString())

        XmlTools.WriteAttribute(writer, "AlignVertical", CInt(AlignVertical))
        XmlTools.WriteAttribute(writer, "AlignHorizontal", CInt(AlignHorizontal))

        XmlTools.WriteAttribute(writer, "NotPrint", NotPrint.ToString())
        XmlTools.WriteAttribute(writer, "IsReadOnly", IsReadOnly.ToString())
    End Sub
#End Region

#Region "IDisposable Support"
    Private disposedValue As Boolean ' 重複する呼び出しを検出するには

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' Nothing is released at this level; the only effect is marking the cell disposed, and
        ' repeated calls leave the flag set.
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        Me.disposedValue = True
    End Sub

    ' このコードは、破棄可能なパターンを正しく実装できるように Visual Basic によって追加されたものです。
    Public Sub Dispose() Implements IDisposable.Dispose
        ' このコードを変更しないでください。クリーンアップ コードを上の Dispose(disposing As Boolean) に記述します。
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region
End Class
