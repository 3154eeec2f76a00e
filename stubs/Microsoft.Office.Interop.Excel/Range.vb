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

    ''' <summary>Cells(r, c) relative to the top-left cell; in Rows / Columns mode, the n-th row / column.</summary>
    Default Public ReadOnly Property Item(RowIndex As Object, Optional ColumnIndex As Object = Nothing) As Object
        Get
            Select Case Mode
                Case Modes.Rows
                    Dim r As Integer = Row1 + CInt(RowIndex) - 1
                    Return New Range(Sheet, r, Column1, r, Column2)
                Case Modes.Columns
                    Dim c As Integer = Column1 + CInt(If(ColumnIndex, RowIndex)) - 1
                    Return New Range(Sheet, Row1, c, Row2, c)
                Case Else
                    If ColumnIndex Is Nothing Then
                        Dim width As Integer = Column2 - Column1 + 1
                        Dim i As Integer = CInt(RowIndex) - 1
                        Return New Range(Sheet, Row1 + i \ width, Column1 + i Mod width, Row1 + i \ width, Column1 + i Mod width)
                    End If
                    Dim r As Integer = Row1 + CInt(RowIndex) - 1, c As Integer = Column1 + CInt(ColumnIndex) - 1
                    Return New Range(Sheet, r, c, r, c)
            End Select
        End Get
    End Property

    Public ReadOnly Property Cells() As Range
        Get
            Return New Range(Sheet, Row1, Column1, Row2, Column2)
        End Get
    End Property

    Public ReadOnly Property Cells(RowIndex As Object, ColumnIndex As Object) As Range
        Get
            Return Cells.Item(RowIndex, ColumnIndex)
        End Get
    End Property

    Public ReadOnly Property Rows() As Range
        Get
            Return New Range(Sheet, Row1, Column1, Row2, Column2, Modes.Rows)
        End Get
    End Property

    Public ReadOnly Property Rows(RowIndex As Object) As Range
        Get
            Return Rows.Item(RowIndex)
        End Get
    End Property

    Public ReadOnly Property Columns() As Range
        Get
            Return New Range(Sheet, Row1, Column1, Row2, Column2, Modes.Columns)
        End Get
    End Property

    Public ReadOnly Property Columns(RowIndex As Object, Optional ColumnIndex As Object = Nothing) As Range
        Get
            Return Columns.Item(RowIndex, ColumnIndex)
        End Get
    End Property

    Public ReadOnly Property Count As Integer
        Get
            Select Case Mode
                Case Modes.Rows : Return Row2 - Row1 + 1
                Case Modes.Columns : Return Column2 - Column1 + 1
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
                Dim chars As Double = Worksheet.StandardWidth
                Sheet.ColumnWidths.TryGetValue(c, chars)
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
            Dim a As Array = TryCast(value, Array)
            For r As Integer = Row1 To Row2
                For c As Integer = Column1 To Column2
                    Dim v As Object = value
                    If a IsNot Nothing AndAlso a.Rank = 2 Then
                        v = a.GetValue(a.GetLowerBound(0) + r - Row1, a.GetLowerBound(1) + c - Column1)
                    End If
                    ' Excel keeps every number as a Double.
                    If v IsNot Nothing AndAlso TypeOf v IsNot Boolean AndAlso TypeOf v IsNot String AndAlso TypeOf v IsNot Date AndAlso IsNumeric(v) Then v = CDbl(v)
                    Sheet.GetData(r, c, True).Value = v
                Next
            Next
        End Set
    End Property

    Public Property HorizontalAlignment As Object
        Get
            Return First().HorizontalAlignment
        End Get
        Set(value As Object)
            For Each d As CellData In EachCell() : d.HorizontalAlignment = value : Next
        End Set
    End Property

    Public Property VerticalAlignment As Object
        Get
            Return First().VerticalAlignment
        End Get
        Set(value As Object)
            For Each d As CellData In EachCell() : d.VerticalAlignment = value : Next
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
            Return FindMergeArea() IsNot Nothing
        End Get
        Set(value As Object)
            If CBool(value) Then
                Merge()
            Else
                Sheet.MergeAreas.RemoveAll(Function(m) m.Row1 <= Row2 AndAlso m.Row2 >= Row1 AndAlso m.Column1 <= Column2 AndAlso m.Column2 >= Column1)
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
        Sheet.MergeAreas.Add(New Range(Sheet, Row1, Column1, Row2, Column2))
    End Sub

    Public ReadOnly Property Font As Font
        Get
            Return New Font(Me)
        End Get
    End Property

    Public ReadOnly Property Interior As Interior
        Get
            Return New Interior(Me)
        End Get
    End Property

    Public ReadOnly Property Borders As Borders
        Get
            Return New Borders(Me)
        End Get
    End Property
End Class
