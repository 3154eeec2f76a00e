' Stand-in for the Office interop assembly Microsoft.Office.Interop.Excel (not served here):
' a font kept in the cells of a Range (or in a format condition's own format).
Public Class Font
    Private ReadOnly _each As Func(Of IEnumerable(Of CellData))
    Private ReadOnly _first As Func(Of CellData)

    Friend Sub New(cells As Func(Of IEnumerable(Of CellData)), first As Func(Of CellData))
        _each = cells
        _first = first
    End Sub

    Public Property Name As Object
        Get
            ' Reads the top-left cell only, so a range with mixed fonts gives that cell's value,
            ' whereas Excel returns Null for a mixed range.
            Return _first().FontName
        End Get
        Set(value As Object)
            For Each d As CellData In _each() : d.FontName = CStr(value) : Next
        End Set
    End Property

    Public Property Size As Object
        Get
            Return _first().FontSize
        End Get
        Set(value As Object)
            For Each d As CellData In _each() : d.FontSize = CDbl(value) : Next
        End Set
    End Property

    Public Property Color As Object
        Get
            Return _first().FontColor
        End Get
        Set(value As Object)
            For Each d As CellData In _each() : d.FontColor = CDbl(value) : Next
        End Set
    End Property

    Public Property Bold As Object
        Get
            Return _first().FontBold
        End Get
        Set(value As Object)
            For Each d As CellData In _each() : d.FontBold = CBool(value) : Next
        End Set
    End Property

    Public Property Italic As Object
        Get
            Return _first().FontItalic
        End Get
        Set(value As Object)
            For Each d As CellData In _each() : d.FontItalic = CBool(value) : Next
        End Set
    End Property
End Class
