' Stand-in for the Office interop assembly Microsoft.Office.Interop.Excel (not served here):
' a worksheet whose cells, column widths, row heights, merged areas and page setup live in memory.
Public Class Worksheet
    Friend Const MaxRows As Integer = 1048576
    Friend Const MaxColumns As Integer = 16384
    Friend Const StandardWidth As Double = 8.43     ' characters
    Friend Const StandardHeight As Double = 15.0    ' points

    Friend ReadOnly Parent As Workbook
    Friend ReadOnly Data As New Dictionary(Of Long, CellData)
    Friend ReadOnly ColumnWidths As New Dictionary(Of Integer, Double)
    Friend ReadOnly RowHeights As New Dictionary(Of Integer, Double)
    Friend ReadOnly MergeAreas As New List(Of Excel.Range)
    Friend ReadOnly PageBreaks As New HashSet(Of Integer)
    Friend ReadOnly Names As New Dictionary(Of String, Excel.Range)
    Friend ReadOnly Validations As New List(Of Excel.Validation)
    Friend ReadOnly Conditions As New List(Of FormatCondition)
    Friend ReadOnly ShapeList As New List(Of Shape)
    Friend ReadOnly ChartList As New List(Of ChartObject)
    Friend ProtectContents As Boolean = False
    Friend Selection As Excel.Range
    Private _name As String
    Private _pageSetup As New PageSetup

    Friend Sub New(parent As Workbook, name As String)
        Me.Parent = parent
        _name = name
    End Sub

    Friend Shared Function Key(row As Integer, column As Integer) As Long
        Return CLng(row) * (MaxColumns + 1) + column
    End Function

    Friend Function GetData(row As Integer, column As Integer, create As Boolean) As CellData
        Dim d As CellData = Nothing
        If Not Data.TryGetValue(Key(row, column), d) AndAlso create Then
            d = New CellData
            Data.Add(Key(row, column), d)
        End If
        If create Then Parent.Saved = False
        Return d
    End Function

    Public Property Name As String
        Get
            Return _name
        End Get
        Set(value As String)
            ' Any string is taken, where Excel raises an error for an empty, too long, duplicate
            ' or badly charactered sheet name.
            _name = value
        End Set
    End Property

    Public ReadOnly Property Cells() As Excel.Range
        Get
            Return New Excel.Range(Me, 1, 1, MaxRows, MaxColumns)
        End Get
    End Property

    Public ReadOnly Property Cells(RowIndex As Object, ColumnIndex As Object) As Excel.Range
        Get
            Return Me.Cells.Item(RowIndex, ColumnIndex)
        End Get
    End Property

    Public ReadOnly Property Rows() As Excel.Range
        Get
            Return New Excel.Range(Me, 1, 1, MaxRows, MaxColumns, Excel.Range.Modes.Rows)
        End Get
    End Property

    ''' <summary>Row n, or rows by address ("3:10").</summary>
    Public ReadOnly Property Rows(RowIndex As Object) As Excel.Range
        Get
            If TypeOf RowIndex Is String Then Return Excel.Range.Parse(Me, CStr(RowIndex))
            Return Me.Rows.Item(RowIndex)
        End Get
    End Property

    Public ReadOnly Property Columns() As Excel.Range
        Get
            Return New Excel.Range(Me, 1, 1, MaxRows, MaxColumns, Excel.Range.Modes.Columns)
        End Get
    End Property

    ''' <summary>Column n, or columns by address ("A:C").</summary>
    Public ReadOnly Property Columns(ColumnIndex As Object) As Excel.Range
        Get
            If TypeOf ColumnIndex Is String Then Return Excel.Range.Parse(Me, CStr(ColumnIndex))
            Return Me.Columns.Item(ColumnIndex)
        End Get
    End Property

    ''' <summary>An address such as "B2", "A1:C3", "3:10" or "A:C", or a defined name.</summary>
    Public ReadOnly Property Range(Cell1 As Object) As Excel.Range
        Get
            If TypeOf Cell1 Is Excel.Range Then Return DirectCast(Cell1, Excel.Range)
            Dim named As Excel.Range = Nothing
            If Names.TryGetValue(CStr(Cell1), named) Then Return named
            Return Excel.Range.Parse(Me, CStr(Cell1))
        End Get
    End Property

    ''' <summary>The rectangle spanning both ranges, whichever corners they are.</summary>
    Public ReadOnly Property Range(Cell1 As Object, Cell2 As Object) As Excel.Range
        Get
            Dim a As Excel.Range = Me.Range(Cell1), b As Excel.Range = Me.Range(Cell2)
            Return New Excel.Range(Me, Math.Min(a.Row1, b.Row1), Math.Min(a.Column1, b.Column1), Math.Max(a.Row2, b.Row2), Math.Max(a.Column2, b.Column2))
        End Get
    End Property

    ''' <summary>The smallest rectangle holding every cell that has a value or a format; A1 on an empty sheet.</summary>
    Public ReadOnly Property UsedRange As Excel.Range
        Get
            If Data.Count = 0 Then Return New Excel.Range(Me, 1, 1, 1, 1)
            Dim r1 As Integer = MaxRows, c1 As Integer = MaxColumns, r2 As Integer = 1, c2 As Integer = 1
            For Each k As Long In Data.Keys
                Dim r As Integer = CInt(k \ (MaxColumns + 1)), c As Integer = CInt(k Mod (MaxColumns + 1))
                r1 = Math.Min(r1, r) : r2 = Math.Max(r2, r) : c1 = Math.Min(c1, c) : c2 = Math.Max(c2, c)
            Next
            Return New Excel.Range(Me, r1, c1, r2, c2)
        End Get
    End Property

    Public ReadOnly Property PageSetup As PageSetup
        Get
            Return _pageSetup
        End Get
    End Property

    Public ReadOnly Property Shapes As Excel.Shapes
        Get
            Return New Excel.Shapes(Me)
        End Get
    End Property

    ''' <summary>Charts this stand-in only keeps; nothing in it draws or adds one.</summary>
    Public ReadOnly Property ChartObjects As Excel.ChartObjects
        Get
            Return New Excel.ChartObjects(Me)
        End Get
    End Property

    Public Sub Activate()
        Parent.ActiveSheet = Me
    End Sub

    Public Sub [Select](Replace As Object)
        ' Replace is ignored and the sheet is only made active; in Excel, False adds the sheet to
        ' the current group of selected sheets.
        Activate()
    End Sub

    ''' <summary>There is no printer behind this stand-in.</summary>
    Public Sub PrintOut()
        Throw New NotSupportedException("The Excel stand-in cannot print.")
    End Sub

    Public Sub PrintOut(From As Object, [To] As Object, Copies As Object, Preview As Object, ActivePrinter As Object, PrintToFile As Object, Collate As Object, PrToFileName As Object)
        PrintOut()
    End Sub

    ''' <summary>A copy of the sheet (cells, sizes, merges, page setup), named "Name (2)", before or after the given sheet.</summary>
    Public Sub Copy(Optional Before As Object = Nothing, Optional After As Object = Nothing)
        Dim n As Integer = 2
        While Parent.SheetList.Any(Function(s) String.Equals(s.Name, _name & " (" & n & ")", StringComparison.OrdinalIgnoreCase))
            n += 1
        End While
        Dim copied As New Worksheet(Parent, _name & " (" & n & ")")
        For Each kv As KeyValuePair(Of Long, CellData) In Data : copied.Data.Add(kv.Key, kv.Value.Clone()) : Next
        For Each kv As KeyValuePair(Of Integer, Double) In ColumnWidths : copied.ColumnWidths.Add(kv.Key, kv.Value) : Next
        For Each kv As KeyValuePair(Of Integer, Double) In RowHeights : copied.RowHeights.Add(kv.Key, kv.Value) : Next
        For Each m As Excel.Range In MergeAreas : copied.MergeAreas.Add(New Excel.Range(copied, m.Row1, m.Column1, m.Row2, m.Column2)) : Next
        copied._pageSetup = _pageSetup.Clone()
        ' Defined names, validations, conditional formats, shapes, charts, page breaks and
        ' protection stay behind, and the copy is not activated, while Excel's copy carries these
        ' along and becomes the active sheet.
        Parent.SheetList.Insert(Excel.Sheets.Position(Parent, Before, After), copied)
        Parent.Saved = False
    End Sub

    Public Sub Delete()
        ' The sheet is removed without any prompt; Excel asks for confirmation unless alerts are
        ' off, and refuses to delete the last visible sheet.
        Parent.SheetList.Remove(Me)
        If Parent.ActiveSheet Is Me Then Parent.ActiveSheet = Parent.SheetList(0)
        Parent.Saved = False
    End Sub

    Public Sub Protect()
        ProtectContents = True
    End Sub

    Public Sub UnProtect()
        ProtectContents = False
    End Sub
End Class
