' Stand-in for the Office interop assembly Microsoft.Office.Interop.Excel (not served here):
' a fill kept in the cells of a Range (or in a format condition's own format).
Public Class Interior
    Private ReadOnly _each As Func(Of IEnumerable(Of CellData))
    Private ReadOnly _first As Func(Of CellData)

    Friend Sub New(cells As Func(Of IEnumerable(Of CellData)), first As Func(Of CellData))
        _each = cells
        _first = first
    End Sub

    ''' <summary>Setting a colour makes an unfilled cell solid (xlSolid = 1), as in Excel.</summary>
    Public Property Color As Object
        Get
            Return _first().InteriorColor
        End Get
        Set(value As Object)
            For Each d As CellData In _each()
                d.InteriorColor = CDbl(value)
                If CInt(d.Pattern) = -4142 Then d.Pattern = 1
            Next
        End Set
    End Property

    Public Property Pattern As Object
        Get
            Return _first().Pattern
        End Get
        Set(value As Object)
            For Each d As CellData In _each() : d.Pattern = CInt(value) : Next
        End Set
    End Property

    Public Property PatternColor As Object
        Get
            Return _first().PatternColor
        End Get
        Set(value As Object)
            For Each d As CellData In _each() : d.PatternColor = CDbl(value) : Next
        End Set
    End Property
End Class
