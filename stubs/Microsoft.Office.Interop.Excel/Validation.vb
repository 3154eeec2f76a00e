' Stand-in for the Office interop assembly Microsoft.Office.Interop.Excel (not served here):
' data validation rules and conditional formats of a sheet, kept in memory (nothing evaluates them).
Public Class Validation
    Private ReadOnly _range As Range

    Friend Sub New(range As Range)
        _range = range
    End Sub

    Public Sub Add(Type As Object, AlertStyle As Object, [Operator] As Object, Formula1 As Object, Formula2 As Object)
        ' Every argument is dropped and only the range is recorded; Excel keeps the type, alert
        ' style, operator and formulas as the rule.
        _range.Sheet.Validations.Add(Me)
    End Sub

    Public Sub Delete()
        _range.Sheet.Validations.RemoveAll(Function(v) v._range.Intersects(_range))
    End Sub
End Class

Public Class FormatConditions
    Private ReadOnly _range As Range

    Friend Sub New(range As Range)
        _range = range
    End Sub

    Private Function Mine() As List(Of FormatCondition)
        Return _range.Sheet.Conditions.Where(Function(f) f.AppliesTo.Intersects(_range)).ToList()
    End Function

    Public ReadOnly Property Count As Integer
        Get
            Return Mine().Count
        End Get
    End Property

    Public Function Item(Index As Object) As FormatCondition
        Return Mine()(CInt(Index) - 1)
    End Function

    Public Function Add(Type As Object, [Operator] As Object, Formula1 As Object, Formula2 As Object) As FormatCondition
        ' Operator and Formula2 are not kept, unlike Excel.
        Dim f As New FormatCondition(_range.Cells, Type, Formula1)
        _range.Sheet.Conditions.Add(f)
        Return f
    End Function

    Public Sub Delete()
        _range.Sheet.Conditions.RemoveAll(Function(f) f.AppliesTo.Intersects(_range))
    End Sub
End Class

Public Class FormatCondition
    Private ReadOnly _format As New CellData
    Public ReadOnly Property AppliesTo As Range
    Public ReadOnly Property Type As Object
    Public Property Formula1 As Object
    Public Property NumberFormat As Object = "General"
    Public Property StopIfTrue As Object = False

    Friend Sub New(appliesTo As Range, type As Object, formula1 As Object)
        _AppliesTo = appliesTo : _Type = CInt(type) : Me.Formula1 = formula1
    End Sub

    Public ReadOnly Property Font As Font
        Get
            Return New Font(Function() {_format}, Function() _format)
        End Get
    End Property

    Public ReadOnly Property Interior As Interior
        Get
            Return New Interior(Function() {_format}, Function() _format)
        End Get
    End Property

    Public Sub Modify(Type As Object, [Operator] As Object, Formula1 As Object)
        _Type = CInt(Type) : Me.Formula1 = Formula1
    End Sub

    Public Sub Delete()
        AppliesTo.Sheet.Conditions.Remove(Me)
    End Sub
End Class
