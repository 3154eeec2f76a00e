' Stand-in for the Office interop assembly Microsoft.Office.Interop.Excel (not served here):
' a rectangle of cells on a Worksheet. Reading a format gives the top-left cell's; writing one sets every cell.
Public Class Range
    Friend Enum Modes
        Cells
        Rows
        Columns
    End Enum

    Friend ReadOnly Sheet As Worksheet
    Friend ReadOnly Row1 As Integer, Column1 As Integer, Row2 As Integer, Column2 As Integer
    Friend ReadOnly Mode As Modes

    Friend Sub New(sheet As Worksheet, row1 As Integer, column1 As Integer, row2 As Integer, column2 As Integer, Optional mode As Modes = Modes.Cells)
        Me.Sheet = sheet
        Me.Row1 = Math.Min(row1, row2) : Me.Row2 = Math.Max(row1, row2)
        Me.Column1 = Math.Min(column1, column2) : Me.Column2 = Math.Max(column1, column2)
        Me.Mode = mode
    End Sub

    ''' <summary>Parses "B2", "$A$1:C3", "3:10" (rows) or "A:C" (columns).</summary>
    Friend Shared Function Parse(sheet As Worksheet, address As String) As Range
        Dim parts() As String = address.Replace("$", "").ToUpperInvariant().Split(":"c)
        Dim r(1) As Integer, c(1) As Integer
        For i As Integer = 0 To 1
            Dim p As String = parts(Math.Min(i, parts.Length - 1))
            Dim letters As Integer = 0
            While letters < p.Length AndAlso Char.IsLetter(p(letters))
                c(i) = c(i) * 26 + (AscW(p(letters)) - AscW("A"c) + 1)
                letters += 1
            End While
            If letters < p.Length Then r(i) = Integer.Parse(p.Substring(letters))
        Next
        If c(0) = 0 Then Return New Range(sheet, r(0), 1, r(1), Worksheet.MaxColumns, Modes.Rows)
        If r(0) = 0 Then Return New Range(sheet, 1, c(0), Worksheet.MaxRows, c(1), Modes.Columns)
        Return New Range(sheet, r(0), c(0), r(1), c(1))
    End Function

    Friend Iterator Function EachCell() As IEnumerable(Of CellData)
        For r As Integer = Row1 To Row2
            For c As Integer = Column1 To Column2
                Yield Sheet.GetData(r, c, True)
            Next
        Next
    End Function

    Friend Function First() As CellData
        Return If(Sheet.GetData(Row1, Column1, False), CellData.Blank)
    End Function

    Friend Function Intersects(other As Range) As Boolean
        Return other.Sheet Is Sheet AndAlso other.Row1 <= Row2 AndAlso other.Row2 >= Row1 AndAlso other.Column1 <= Column2 AndAlso other.Column2 >= Column1
    End Function

    ''' <summary>The n-th cell (row by row), or in Rows / Columns mode the n-th row / column.</summary>
    Default Public ReadOnly Property Item(RowIndex As Object) As Object
        Get
            Select Case Mode
                Case Modes.Rows
                    Dim r As Integer = Row1 + CInt(RowIndex) - 1
                    Return New Range(Sheet, r, Column1, r, Column2)
                Case Modes.Columns
                    Dim c As Integer = Column1 + CInt(RowIndex) - 1
                    Return New Range(Sheet, Row1, c, Row2, c)
                Case Else
                    Dim width As Integer = Column2 - Column1 + 1
                    Dim i As Integer = CInt(RowIndex) - 1
                    Return New Range(Sheet, Row1 + i \ width, Column1 + i Mod width, Row1 + i \ width, Column1 + i Mod width)
            End Select
        End Get
    End Property

    ''' <summary>The cell (r, c) counted from this range's top-left cell.</summary>
    Default Public ReadOnly Property Item(RowIndex As Object, ColumnIndex As Object) As Object
        Get
            If RowIndex Is Nothing Then Return Me.Item(ColumnIndex)
            Dim r As Integer = Row1 + CInt(RowIndex) - 1, c As Integer = Column1 + CInt(ColumnIndex) - 1
            Return New Range(Sheet, r, c, r, c)
        End Get
    End Property

    Public ReadOnly Property Cells() As Range
        Get
            Return New Range(Sheet, Row1, Column1, Row2, Column2)
        End Get
    End Property

    Public ReadOnly Property Cells(RowIndex As Object, ColumnIndex As Object) As Range
        Get
            Return Me.Cells.Item(RowIndex, ColumnIndex)
        End Get
    End Property

    Public ReadOnly Property Rows() As Range
        Get
            Return New Range(Sheet, Row1, Column1, Row2, Column2, Modes.Rows)
        End Get
    End Property

    Public ReadOnly Property Rows(RowIndex As Object) As Range
        Get
            Return Me.Rows.Item(RowIndex)
        End Get
    End Property

    Public ReadOnly Property Columns() As Range
        Get
            Return New Range(Sheet, Row1, Column1, Row2, Column2, Modes.Columns)
        End Get
    End Property

    Public ReadOnly Property Columns(ColumnIndex As Object) As Range
        Get
            Return Me.Columns.Item(ColumnIndex)
        End Get
    End Property

    Public ReadOnly Property Count As Integer
        Get
            Select Case Mode
                Case Modes.Rows : Return Row2 - Row1 + 1
                Case Modes.Columns : Return Column2 - Column1 + 1
                ' Caps the count at Integer.MaxValue for a huge range, whereas Excel raises an
                ' overflow error from Count on such a range and offers CountLarge instead.
                Case Else : Return CInt(Math.Min(CLng(Row2 - Row1 + 1) * (Column2 - Column1 + 1), Integer.MaxValue))
            End Select
        End Get
    End Property

    Public ReadOnly Property Row As Integer
        Get
            Return Row1
        End Get
    End Property

    Public ReadOnly Property Column As Integer
        Get
            Return Column1
        End Get
    End Property

    ''' <summary>Points; a column of width w characters is Truncate(7w + 5) pixels of 0.75 points.</summary>
    Public ReadOnly Property Width As Object
        Get
            Dim w As Double = 0
            For c As Integer = Column1 To Column2
                Dim chars As Double
                If Not Sheet.ColumnWidths.TryGetValue(c, chars) Then chars = Worksheet.StandardWidth
                If chars > 0 Then w += Math.Truncate(chars * 7 + 5) * 0.75
            Next
            Return w
        End Get
    End Property

    Public ReadOnly Property Height As Object
        Get
            Dim h As Double = CDbl(Row2 - Row1 + 1) * Worksheet.StandardHeight
            For Each kv As KeyValuePair(Of Integer, Double) In Sheet.RowHeights
                If kv.Key >= Row1 AndAlso kv.Key <= Row2 Then h += kv.Value - Worksheet.StandardHeight
            Next
            Return h
        End Get
    End Property

    ''' <summary>Width in characters of the first column.</summary>
    Public Property ColumnWidth As Object
        Get
            Dim chars As Double
            If Not Sheet.ColumnWidths.TryGetValue(Column1, chars) Then chars = Worksheet.StandardWidth
            Return chars
        End Get
        Set(value As Object)
            For c As Integer = Column1 To Column2 : Sheet.ColumnWidths(c) = CDbl(value) : Next
            Sheet.Parent.Saved = False
        End Set
    End Property

    ''' <summary>Height in points of the first row.</summary>
    Public Property RowHeight As Object
        Get
            Dim h As Double
            If Not Sheet.RowHeights.TryGetValue(Row1, h) Then h = Worksheet.StandardHeight
            Return h
        End Get
        Set(value As Object)
            For r As Integer = Row1 To Row2 : Sheet.RowHeights(r) = CDbl(value) : Next
            Sheet.Parent.Saved = False
        End Set
    End Property

    ''' <summary>One cell: its value (Nothing when empty). Several: a 1-based Object(,).</summary>
    Public Property Value As Object
        Get
            If Row1 = Row2 AndAlso Column1 = Column2 Then Return First().Value
            Dim a As Array = Array.CreateInstance(GetType(Object), {Row2 - Row1 + 1, Column2 - Column1 + 1}, {1, 1})
            For Each kv As KeyValuePair(Of Long, CellData) In Sheet.Data
                Dim r As Integer = CInt(kv.Key \ (Worksheet.MaxColumns + 1)), c As Integer = CInt(kv.Key Mod (Worksheet.MaxColumns + 1))
                If r >= Row1 AndAlso r <= Row2 AndAlso c >= Column1 AndAlso c <= Column2 Then a.SetValue(kv.Value.Value, r - Row1 + 1, c - Column1 + 1)
            Next
            Return a
        End Get
        Set(value As Object)
            ' A 1-D array is stored whole in every cell, and a 2-D array smaller than the range
            ' throws here, whereas Excel spreads a 1-D array along a row and fills surplus cells
            ' with #N/A.
            Dim a As Array = TryCast(value, Array)
            For r As Integer = Row1 To Row2
                For c As Integer = Column1 To Column2
                    Dim v As Object = value
                    If a IsNot Nothing AndAlso a.Rank = 2 Then
                        v = a.GetValue(a.GetLowerBound(0) + r - Row1, a.GetLowerBound(1) + c - Column1)
                    End If
                    ' Excel keeps every number as a Double.
                    If v IsNot Nothing AndAlso TypeOf v IsNot Boolean AndAlso TypeOf v IsNot String AndAlso TypeOf v IsNot Date AndAlso IsNumeric(v) Then v = CDbl(v)
                    ' Strings are kept as given, so a leading = makes no formula and numeric text
                    ' stays text, unlike Excel; nor does setting a value mark the workbook unsaved
                    ' here, as Excel does on any change.
                    Dim d As CellData = Sheet.GetData(r, c, True)
                    d.Value = v
                Next
            Next
        End Set
    End Property

    Public Property HorizontalAlignment As Object
        Get
            ' Gives the top-left cell's setting even when the cells differ, whereas Excel returns
            ' Null for a mixed range; the other format getters below do the same.
            Return First().HorizontalAlignment
        End Get
        Set(value As Object)
            For Each d As CellData In EachCell() : d.HorizontalAlignment = CInt(value) : Next
        End Set
    End Property

    Public Property VerticalAlignment As Object
        Get
            Return First().VerticalAlignment
        End Get
        Set(value As Object)
            For Each d As CellData In EachCell() : d.VerticalAlignment = CInt(value) : Next
        End Set
    End Property

    Public Property WrapText As Object
        Get
            Return First().WrapText
        End Get
        Set(value As Object)
            For Each d As CellData In EachCell() : d.WrapText = CBool(value) : Next
        End Set
    End Property

    Public Property ShrinkToFit As Object
        Get
            Return First().ShrinkToFit
        End Get
        Set(value As Object)
            For Each d As CellData In EachCell() : d.ShrinkToFit = CBool(value) : Next
        End Set
    End Property

    Public Property Locked As Object
        Get
            Return First().Locked
        End Get
        Set(value As Object)
            For Each d As CellData In EachCell() : d.Locked = CBool(value) : Next
        End Set
    End Property

    ''' <summary>The defined name that refers to exactly this range (Nothing if none); setting one defines it.</summary>
    Public Property Name As Object
        Get
            ' Returns the name as a string, while Excel's Range.Name returns a Name object.
            For Each kv As KeyValuePair(Of String, Range) In Sheet.Names
                If kv.Value.Row1 = Row1 AndAlso kv.Value.Column1 = Column1 AndAlso kv.Value.Row2 = Row2 AndAlso kv.Value.Column2 = Column2 Then Return kv.Key
            Next
            Return Nothing
        End Get
        Set(value As Object)
            Sheet.Names(CStr(value)) = Cells
        End Set
    End Property

    ''' <summary>xlPageBreakManual (-4135) above a row that has one, else xlPageBreakNone (-4142).</summary>
    Public Property PageBreak As Object
        Get
            Return If(Sheet.PageBreaks.Contains(Row1), -4135, -4142)
        End Get
        Set(value As Object)
            If CInt(value) = -4142 Then Sheet.PageBreaks.Remove(Row1) Else Sheet.PageBreaks.Add(Row1)
        End Set
    End Property

    Friend Function FindMergeArea() As Range
        For Each m As Range In Sheet.MergeAreas
            If Row1 >= m.Row1 AndAlso Row1 <= m.Row2 AndAlso Column1 >= m.Column1 AndAlso Column1 <= m.Column2 Then Return m
        Next
        Return Nothing
    End Function

    Public Property MergeCells As Object
        Get
            ' Looks only at the top-left cell, whereas Excel returns Null when a range is only
            ' partly merged.
            Return FindMergeArea() IsNot Nothing
        End Get
        Set(value As Object)
            If CBool(value) Then
                Merge()
            Else
                Sheet.MergeAreas.RemoveAll(Function(m) Intersects(m))
            End If
        End Set
    End Property

    ''' <summary>The merged area holding the top-left cell, or that cell alone.</summary>
    Public ReadOnly Property MergeArea As Range
        Get
            Return If(FindMergeArea(), New Range(Sheet, Row1, Column1, Row1, Column1))
        End Get
    End Property

    Public Sub Merge()
        MergeCells = False
        ' Values in the other cells of the area are kept, while Excel keeps only the top-left
        ' cell's value.
        Sheet.MergeAreas.Add(Cells)
        Sheet.Parent.Saved = False
    End Sub

    ''' <summary>Values and formats go to the same-sized block at the destination's top-left cell.</summary>
    Public Sub Copy(Destination As Object)
        Dim dest As Range = DirectCast(Destination, Range)
        Dim copied As New List(Of KeyValuePair(Of Long, CellData))
        For r As Integer = Row1 To Row2
            For c As Integer = Column1 To Column2
                Dim d As CellData = Sheet.GetData(r, c, False)
                copied.Add(New KeyValuePair(Of Long, CellData)(Worksheet.Key(dest.Row1 + r - Row1, dest.Column1 + c - Column1), If(d Is Nothing, Nothing, d.Clone())))
            Next
        Next
        For Each kv As KeyValuePair(Of Long, CellData) In copied
            dest.Sheet.Data.Remove(kv.Key)
            If kv.Value IsNot Nothing Then dest.Sheet.Data.Add(kv.Key, kv.Value)
        Next
        dest.Sheet.Parent.Saved = False
    End Sub

    ''' <summary>Whole columns shift right and widths go with them; anything else shifts cells down (with row heights for whole rows).</summary>
    Public Sub Insert()
        Shift(Me, If(Mode = Modes.Columns, Column2 - Column1 + 1, Row2 - Row1 + 1), Mode = Modes.Columns)
    End Sub

    ''' <summary>Clears the cells and closes the gap: whole columns shift left, anything else shifts up.</summary>
    Public Sub Delete()
        For r As Integer = Row1 To Row2
            For c As Integer = Column1 To Column2
                Sheet.Data.Remove(Worksheet.Key(r, c))
            Next
        Next
        Shift(Me, -If(Mode = Modes.Columns, Column2 - Column1 + 1, Row2 - Row1 + 1), Mode = Modes.Columns)
    End Sub

    ''' <summary>Moves the cells at and beyond the range (in its columns, or rows when sideways) by n.</summary>
    Private Shared Sub Shift(rg As Range, n As Integer, sideways As Boolean)
        ' Merge areas, names and page breaks stay where they are, whereas Excel moves them with
        ' the shifted cells.
        Dim sheet As Worksheet = rg.Sheet
        Dim moved As New Dictionary(Of Long, CellData)
        For Each kv As KeyValuePair(Of Long, CellData) In sheet.Data
            Dim r As Integer = CInt(kv.Key \ (Worksheet.MaxColumns + 1)), c As Integer = CInt(kv.Key Mod (Worksheet.MaxColumns + 1))
            If sideways AndAlso r >= rg.Row1 AndAlso r <= rg.Row2 AndAlso c >= rg.Column1 Then
                c += n
            ElseIf Not sideways AndAlso c >= rg.Column1 AndAlso c <= rg.Column2 AndAlso r >= rg.Row1 Then
                r += n
            End If
            If r >= 1 AndAlso c >= 1 AndAlso r <= Worksheet.MaxRows AndAlso c <= Worksheet.MaxColumns Then moved(Worksheet.Key(r, c)) = kv.Value
        Next
        sheet.Data.Clear()
        For Each kv As KeyValuePair(Of Long, CellData) In moved : sheet.Data.Add(kv.Key, kv.Value) : Next
        If rg.Mode <> Modes.Cells Then
            Dim sizes As Dictionary(Of Integer, Double) = If(sideways, sheet.ColumnWidths, sheet.RowHeights)
            Dim start As Integer = If(sideways, rg.Column1, rg.Row1)
            Dim kept As New Dictionary(Of Integer, Double)
            For Each kv As KeyValuePair(Of Integer, Double) In sizes
                Dim i As Integer = If(kv.Key >= start, kv.Key + n, kv.Key)
                If i >= 1 AndAlso (n > 0 OrElse kv.Key < start OrElse kv.Key >= start - n) Then kept(i) = kv.Value
            Next
            sizes.Clear()
            For Each kv As KeyValuePair(Of Integer, Double) In kept : sizes.Add(kv.Key, kv.Value) : Next
        End If
        sheet.Parent.Saved = False
    End Sub

    Public Sub [Select]()
        ' Activates the sheet first, whereas Excel fails when selecting a range on a sheet that is
        ' not active.
        Sheet.Activate()
        Sheet.Selection = Me
    End Sub

    Public ReadOnly Property Font As Excel.Font
        Get
            Return New Excel.Font(AddressOf EachCell, AddressOf First)
        End Get
    End Property

    Public ReadOnly Property Interior As Excel.Interior
        Get
            Return New Excel.Interior(AddressOf EachCell, AddressOf First)
        End Get
    End Property

    Public ReadOnly Property Borders As Excel.Borders
        Get
            Return New Excel.Borders(Me)
        End Get
    End Property

    Public ReadOnly Property Validation As Excel.Validation
        Get
            Return New Excel.Validation(Me)
        End Get
    End Property

    Public ReadOnly Property FormatConditions As Excel.FormatConditions
        Get
            Return New Excel.FormatConditions(Me)
        End Get
    End Property
End Class
