' Stand-in for the Office interop assembly Microsoft.Office.Interop.Excel (not served here):
' Excel's border index numbers.
Public Enum XlBordersIndex As Integer
    xlDiagonalDown = 5
    xlDiagonalUp = 6
    xlEdgeLeft = 7
    xlEdgeTop = 8
    xlEdgeBottom = 9
    xlEdgeRight = 10
    xlInsideVertical = 11
    xlInsideHorizontal = 12
End Enum
