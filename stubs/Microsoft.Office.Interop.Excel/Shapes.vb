' Stand-in for the Office interop assembly Microsoft.Office.Interop.Excel (not served here):
' pictures placed on a sheet and charts kept with it, held in memory (nothing is drawn).
Public Class Shapes
    Private ReadOnly _sheet As Worksheet

    Friend Sub New(sheet As Worksheet)
        _sheet = sheet
    End Sub

    Public ReadOnly Property Count As Integer
        Get
            Return _sheet.ShapeList.Count
        End Get
    End Property

    Public Function Item(Index As Object) As Shape
        ' Only a number works here; Excel also accepts a shape's name, which fails the integer
        ' conversion in this stub.
        Return _sheet.ShapeList(CInt(Index) - 1)
    End Function

    ''' <summary>The picture file must exist; with SaveWithDocument its bytes are kept, as Excel embeds them.</summary>
    Public Function AddPicture(Filename As Object, LinkToFile As Object, SaveWithDocument As Object, Left As Object, Top As Object, Width As Object, Height As Object) As Shape
        Dim s As New Shape(_sheet) With {.Left = CSng(Left), .Top = CSng(Top), .Width = CSng(Width), .Height = CSng(Height)}
        ' The file is read whatever LinkToFile and SaveWithDocument say, so a missing file always
        ' throws here, whereas Excel can keep just a link to the picture.
        s.Picture = System.IO.File.ReadAllBytes(CStr(Filename))
        _sheet.ShapeList.Add(s)
        Return s
    End Function
End Class

Public Class Shape
    Private ReadOnly _sheet As Worksheet
    Friend Picture As Byte()
    Public Property Left As Object
    Public Property Top As Object
    Public Property Width As Object
    Public Property Height As Object
    Public ReadOnly Property Line As New LineFormat

    Friend Sub New(sheet As Worksheet)
        _sheet = sheet
    End Sub

    Public Sub Delete()
        _sheet.ShapeList.Remove(Me)
    End Sub
End Class

Public Class LineFormat
    Public Property Visible As Object = False
End Class

Public Class ChartObjects
    Private ReadOnly _sheet As Worksheet

    Friend Sub New(sheet As Worksheet)
        _sheet = sheet
    End Sub

    Public ReadOnly Property Count As Integer
        Get
            Return _sheet.ChartList.Count
        End Get
    End Property

    Public Function Item(Index As Object) As ChartObject
        Return _sheet.ChartList(CInt(Index) - 1)
    End Function
End Class

Public Class ChartObject
    Public ReadOnly Property Chart As New Chart
End Class

Public Class Chart
    Public ReadOnly Property SeriesCollection As New SeriesCollection
    Public ReadOnly Property ChartTitle As New ChartTitle
End Class

Public Class ChartTitle
    Public ReadOnly Property Characters As New Characters
End Class

Public Class Characters
    Public Property Text As Object = ""
End Class

Public Class SeriesCollection
    Friend ReadOnly List As New List(Of Series)

    Public ReadOnly Property Count As Integer
        Get
            Return List.Count
        End Get
    End Property

    Public Function Item(Index As Object) As Series
        Return List(CInt(Index) - 1)
    End Function

    Public Function NewSeries() As Series
        Dim s As New Series(Me) With {.Name = "Series" & (List.Count + 1), .PlotOrder = List.Count + 1}
        List.Add(s)
        Return s
    End Function
End Class

Public Class Series
    Private ReadOnly _owner As SeriesCollection
    Public Property Values As Object
    Public Property XValues As Object
    Public Property Name As Object
    Public Property PlotOrder As Object

    Friend Sub New(owner As SeriesCollection)
        _owner = owner
    End Sub

    Public Sub Delete()
        _owner.List.Remove(Me)
    End Sub
End Class
