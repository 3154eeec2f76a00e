' Stand-in for the Office interop assembly Microsoft.Office.Interop.Excel (not served here):
' the value and formats one cell keeps in memory. Fields start at Excel's defaults.
Friend Class CellData
    Friend Shared ReadOnly Blank As New CellData

    Friend Value As Object = Nothing
    Friend FontName As Object = "Calibri"
    Friend FontSize As Object = 11.0R
    Friend FontColor As Object = 0.0R
    Friend FontBold As Object = False
    Friend FontItalic As Object = False
    Friend InteriorColor As Object = 16777215.0R
    Friend Pattern As Object = -4142                ' xlNone
    Friend PatternColor As Object = 0.0R
    Friend HorizontalAlignment As Object = 1        ' xlGeneral
    Friend VerticalAlignment As Object = -4107      ' xlBottom
    Friend WrapText As Object = False
    Friend ShrinkToFit As Object = False
    Friend Locked As Object = True
    ' Keyed by XlBordersIndex; a missing edge has line style xlLineStyleNone.
    Friend Edges As New Dictionary(Of Integer, BorderData)

    Friend Function Clone() As CellData
        Dim c As CellData = DirectCast(MemberwiseClone(), CellData)
        c.Edges = New Dictionary(Of Integer, BorderData)
        For Each kv As KeyValuePair(Of Integer, BorderData) In Edges
            c.Edges.Add(kv.Key, DirectCast(kv.Value.Clone(), BorderData))
        Next
        Return c
    End Function
End Class

Friend Class BorderData
    Friend Shared ReadOnly None As New BorderData
    Friend LineStyle As Object = -4142              ' xlLineStyleNone
    Friend Color As Object = 0.0R
    Friend Weight As Object = 2                     ' xlThin

    Friend Function Clone() As Object
        Return MemberwiseClone()
    End Function
End Class
