Imports System.Windows.Media
Imports Belsara.Utilitys

''' <summary>
''' One border line of the layout: the edge EdgeKey of the cell Row/Col, drawn from (X1, Y1) to
''' (X2, Y2) in layout pixels.
''' </summary>
Public Class ExcelBorder
    Implements IDisposable

    ''' <summary>
    ''' The cell whose edge this is. X1 to Y2 carry the drawn position separately, so both are
    ''' saved.
    ''' </summary>
    Public Property Col As Integer = 0
    Public Property Row As Integer = 0

    ''' <summary>
    ''' These enums are written as integers by WriteXml and read back as integers by LoadXml.
    ''' </summary>
    Public Property EdgeKey As XlBordersIndexTypes = XlBordersIndexTypes.xlEdgeLeft
    Public Property LineStyle As XlLineStyleTypes = XlLineStyleTypes.xlLineStyleNone
    Public Property Weight As XlBorderWeightTypes = XlBorderWeightTypes.xlThin
    ''' <summary>
    ''' This is the WPF Media colour, per the Imports, not System.Drawing. Black stays in place when
    ''' the Color attribute is empty.
    ''' </summary>
    Public Property Color As Color = Colors.Black

    Public Property X1 As Integer = 0
    Public Property Y1 As Integer = 0
    Public Property X2 As Integer = 0
    Public Property Y2 As Integer = 0

#Region "Xml入出力"
    ''' <summary>Xml入力処理</summary>
    Public Sub LoadXml(ByVal parent As System.Xml.XmlElement)
        Col = XmlTools.GetAttributeValueInteger(parent, "Col")
        Row = XmlTools.GetAttributeValueInteger(parent, "Row")
        ' An integer is assigned to an enum property here, so this relies on Option Strict Off. A
        ' number outside the enum's members is kept as is.
        EdgeKey = XmlTools.GetAttributeValueInteger(parent, "EdgeKey")
        LineStyle = XmlTools.GetAttributeValueInteger(parent, "LineStyle")
        Weight = XmlTools.GetAttributeValueInteger(parent, "Weight")
        ' Same form as the cell colours: the #AARRGGBB text that Color.ToString writes.
        Dim tColor As String = XmlTools.GetAttributeValueString(parent, "Color")
        ' Every other property is overwritten on load, but Color keeps its current value when the
        ' attribute text is empty.
        If tColor.Length > 0 Then
            ' ConvertFromString parses the #AARRGGBB text. Text it cannot parse throws and ends
            ' the load part-way through.
            Color = CType(ColorConverter.ConvertFromString(tColor), Color)
        End If
        X1 = XmlTools.GetAttributeValueInteger(parent, "X1")
        Y1 = XmlTools.GetAttributeValueInteger(parent, "Y1")
        X2 = XmlTools.GetAttributeValueInteger(parent, "X2")
        Y2 = XmlTools.GetAttributeValueInteger(parent, "Y2")
    End Sub

    ''' <summary>Xml出力処理</summary>
    Public Sub WriteXml(ByVal writer As System.Xml.XmlWriter, ByVal args As ExcelLayoutManager.XmlIOArgs)
        ' Only attributes are written here, so the caller must already have started the element.
        XmlTools.WriteAttribute(writer, "Col", Col.ToString())
        XmlTools.WriteAttribute(writer, "Row", Row.ToString())
        XmlTools.WriteAttribute(writer, "EdgeKey", CInt(EdgeKey).ToString())
        XmlTools.WriteAttribute(writer, "LineStyle", CInt(LineStyle).ToString())
        XmlTools.WriteAttribute(writer, "Weight", CInt(Weight).ToString())
        ' Color.ToString gives #AARRGGBB, for example #FF000000 for opaque black, which LoadXml
        ' parses back.
        XmlTools.WriteAttribute(writer, "Color", Color.ToString())
        XmlTools.WriteAttribute(writer, "X1", X1.ToString())
        XmlTools.WriteAttribute(writer, "Y1", Y1.ToString())
        XmlTools.WriteAttribute(writer, "X2", X2.ToString())
        XmlTools.WriteAttribute(writer, "Y2", Y2.ToString())
    End Sub
#End Region

#Region "IDisposable Support"
    ''' <summary>
    ''' Only Dispose(Boolean) sets this, and nothing reads it here.
    ''' </summary>
    Private disposedValue As Boolean ' 重複する呼び出しを検出するには

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' No resources are held; this only records that Dispose ran.
        Me.disposedValue = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Calling Dispose twice only sets the flag again.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region
End Class
