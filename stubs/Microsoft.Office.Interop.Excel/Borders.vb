' Stand-in for the Office interop assembly Microsoft.Office.Interop.Excel (not served here):
' the borders of a Range. An edge of a cell is shared with its neighbour (the left edge of B1 is the right edge of A1).
Public Class Borders
    Private ReadOnly _range As Range

    Friend Sub New(range As Range)
        _range = range
    End Sub

    ''' <summary>The edges, diagonals and inside lines: xlDiagonalDown to xlInsideHorizontal.</summary>
    Public ReadOnly Property Count As Integer
        Get
            Return 8
        End Get
    End Property

    Default Public ReadOnly Property Item(Index As Object) As Border
        Get
            Return New Border(_range, CType(CInt(Index), XlBordersIndex))
        End Get
    End Property
End Class

Public Class Border
    Private ReadOnly _range As Range
    Private ReadOnly _index As XlBordersIndex

    Friend Sub New(range As Range, index As XlBordersIndex)
        _range = range
        _index = index
    End Sub

    ''' <summary>
    ''' The edge as the cell along it has it (left / top / inside lines: the top-left cell; right: the top-right;
    ''' bottom: the bottom-left), or as the neighbour across the edge has it when the cell has none.
    ''' </summary>
    Private Function Data() As BorderData
        Dim r As Integer = _range.Row1, c As Integer = _range.Column1, edge As XlBordersIndex = _index
        Select Case _index
            Case XlBordersIndex.xlEdgeRight : c = _range.Column2
            Case XlBordersIndex.xlEdgeBottom : r = _range.Row2
            Case XlBordersIndex.xlInsideVertical : edge = XlBordersIndex.xlEdgeRight
            Case XlBordersIndex.xlInsideHorizontal : edge = XlBordersIndex.xlEdgeBottom
        End Select
        Dim d As BorderData = Nothing
        Dim own As CellData = _range.Sheet.GetData(r, c, False)
        If own IsNot Nothing AndAlso own.Edges.TryGetValue(edge, d) Then Return d
        Dim nr As Integer = r, nc As Integer = c, opposite As XlBordersIndex
        Select Case edge
            Case XlBordersIndex.xlEdgeLeft : nc -= 1 : opposite = XlBordersIndex.xlEdgeRight
            Case XlBordersIndex.xlEdgeRight : nc += 1 : opposite = XlBordersIndex.xlEdgeLeft
            Case XlBordersIndex.xlEdgeTop : nr -= 1 : opposite = XlBordersIndex.xlEdgeBottom
            Case XlBordersIndex.xlEdgeBottom : nr += 1 : opposite = XlBordersIndex.xlEdgeTop
            Case Else : Return BorderData.None
        End Select
        Dim other As CellData = If(nr > 0 AndAlso nc > 0, _range.Sheet.GetData(nr, nc, False), Nothing)
        If other IsNot Nothing AndAlso other.Edges.TryGetValue(opposite, d) Then Return d
        Return BorderData.None
    End Function

    ''' <summary>Sets the edge on the cells it runs along: the outer edges on the outer cells, the inside ones between cells.</summary>
    Private Sub SetEach(setter As Action(Of BorderData))
        Dim rg As Range = _range
        For r As Integer = rg.Row1 To rg.Row2
            For c As Integer = rg.Column1 To rg.Column2
                Dim edge As XlBordersIndex = _index
                Select Case _index
                    Case XlBordersIndex.xlEdgeLeft : If c <> rg.Column1 Then Continue For
                    Case XlBordersIndex.xlEdgeRight : If c <> rg.Column2 Then Continue For
                    Case XlBordersIndex.xlEdgeTop : If r <> rg.Row1 Then Continue For
                    Case XlBordersIndex.xlEdgeBottom : If r <> rg.Row2 Then Continue For
                    Case XlBordersIndex.xlInsideVertical : If c = rg.Column2 Then Continue For
                        edge = XlBordersIndex.xlEdgeRight
                    Case XlBordersIndex.xlInsideHorizontal : If r = rg.Row2 Then Continue For
                        edge = XlBordersIndex.xlEdgeBottom
                End Select
                Dim cell As CellData = rg.Sheet.GetData(r, c, True)
                Dim d As BorderData = Nothing
                If Not cell.Edges.TryGetValue(edge, d) Then
                    d = New BorderData
                    cell.Edges.Add(edge, d)
                End If
                setter(d)
            Next
        Next
    End Sub

    Public Property LineStyle As Object
        Get
            Return Data().LineStyle
        End Get
        Set(value As Object)
            SetEach(Sub(d) d.LineStyle = CInt(value))
        End Set
    End Property

    Public Property Color As Object
        Get
            Return Data().Color
        End Get
        Set(value As Object)
            SetEach(Sub(d) d.Color = CDbl(value))
        End Set
    End Property

    Public Property Weight As Object
        Get
            Return Data().Weight
        End Get
        Set(value As Object)
            SetEach(Sub(d) d.Weight = CInt(value))
        End Set
    End Property
End Class
