' Builds an in-memory form layout of cells, borders and mask groups, either from Excel worksheets
' through Office interop or from a saved XML data file, and writes that layout back to XML. On the
' Excel path the ID sheet is read into _idInformations and the optional mask sheet into
' _maskInformations first. LoadWorkSheet then scans the layout sheet, turns keyed cells into
' controls and other text into labels, records every cell edge, merges touching border segments,
' builds the mask groups and recomputes the extents. The XML path checks the root element, then
' replaces _cells, _borders and _maskRangeGroups section by section. Saving writes to a temporary
' file first and then copies it over the target.
Imports Microsoft.Office.Interop
Imports System.Xml
Imports Belsara.Utilitys

Partial Public Class ExcelLayoutManager

#Region "首都圏一括請求データから変換"
    ''' <summary>
    ''' IDシートの読み込み
    ''' </summary>
    ''' <param name="sheet"></param>
    ''' <remarks></remarks>
    Protected Sub LoadIDWorkSheet(sheet As Microsoft.Office.Interop.Excel.Worksheet)
        Dim row As Integer = 0
        ' UsedRange.Value gives a 1-based Object(,) whose indices are relative to the used range,
        ' so the IDSheetCols positions assume that the used range starts at column A.
        Dim array(,) As Object = sheet.UsedRange.Value

        ' Data starts at the fifth array row. A row is taken only when its ID column parses as an
        ' integer, so blank rows and text rows anywhere below are skipped.
        For row = 5 To array.GetLength(0)
            Dim cellKey As Integer = 0
            If array(row, IDSheetCols.ID) IsNot Nothing AndAlso Integer.TryParse(array(row, IDSheetCols.ID).ToString, cellKey) Then

                Dim idInfo As New IdRowInformation
                idInfo.CellKey = cellKey
                idInfo.DataComment = array(row, IDSheetCols.DataComment).ToString

                ' The type name is lower-cased before matching. An unknown name gives CellType
                ' None, and LoadWorkSheet then turns such a key's cell into a plain label.
                Select Case LCase(array(row, IDSheetCols.CellType).ToString)
                    Case LCase(CellTypeNames.LabelCell)
                        idInfo.CellType = ExcelCellTypes.Label
                        ' For a label, a non-empty Items cell becomes its fixed caption.
                        If Not IsNothing(array(row, IDSheetCols.Items)) Then
                            If array(row, IDSheetCols.Items).ToString.Length > 0 Then
                                idInfo.Items.Add(array(row, IDSheetCols.Items).ToString)
                            End If
                        End If

                    Case LCase(CellTypeNames.TextBoxCell)
                        idInfo.CellType = ExcelCellTypes.TextBox
                        idInfo.Items.Clear()
                        If Not IsNothing(array(row, IDSheetCols.Items)) Then
                            If array(row, IDSheetCols.Items).ToString.Length > 0 Then
                                ' Only the exact text <%@> sets MasterInput, and it is then not
                                ' used as initial text; any other non-empty value becomes the
                                ' single initial text item.
                                If array(row, IDSheetCols.Items).ToString = "<%@>" Then
                                    idInfo.MasterInput = True
                                Else
                                    idInfo.Items.Add(array(row, IDSheetCols.Items).ToString)
                                End If
                            End If
                        End If

                    Case LCase(CellTypeNames.CheckBoxCell)
                        idInfo.CellType = ExcelCellTypes.CheckBox

                    Case LCase(CellTypeNames.ComboBoxCell)
                        idInfo.CellType = ExcelCellTypes.ComboBox
                        ' For combo boxes the Editable column sets Editable itself. An empty cell
                        ' keeps the default False, and an unparsable value is set to False.
                        If array(row, IDSheetCols.Editable) IsNot Nothing AndAlso Not Boolean.TryParse(array(row, IDSheetCols.Editable).ToString, idInfo.Editable) Then
                            idInfo.Editable = False
                        End If
                        idInfo.Items.Clear()
                        If array(row, IDSheetCols.Items).ToString.Length > 0 Then
                            ' The choices are one per line within the cell, split on LF: a cell
                            ' holding A, line break, B gives the two items A and B. Blank lines
                            ' become empty items.
                            Dim items() As String = array(row, IDSheetCols.Items).ToString.Split(ControlChars.Lf)
                            For Each item As String In items
                                idInfo.Items.Add(item)
                            Next
                        End If

                    Case LCase(CellTypeNames.DatePickerCell)
                        idInfo.CellType = ExcelCellTypes.DatePicker

                    Case Else
                        idInfo.CellType = ExcelCellTypes.None
                End Select

                ' Each optional column keeps its default when the cell is empty. An unparsable
                ' value falls back to False or 0; TryParse already writes that, because VB copies
                ' a ByRef property argument back after the call.
                If array(row, IDSheetCols.PrintCancel) IsNot Nothing AndAlso Not Boolean.TryParse(array(row, IDSheetCols.PrintCancel).ToString, idInfo.PrintCancel) Then
                    idInfo.PrintCancel = False
                End If
                If array(row, IDSheetCols.Group) IsNot Nothing AndAlso Not Integer.TryParse(array(row, IDSheetCols.Group).ToString, idInfo.Group) Then
                    idInfo.Group = 0
                End If
                If array(row, IDSheetCols.ParentID) IsNot Nothing AndAlso Not Integer.TryParse(array(row, IDSheetCols.ParentID).ToString, idInfo.ParentID) Then
                    idInfo.ParentID = 0
                End If
                If array(row, IDSheetCols.MaxLen) IsNot Nothing AndAlso Not Integer.TryParse(array(row, IDSheetCols.MaxLen).ToString, idInfo.MaxLen) Then
                    idInfo.MaxLen = 0
                End If
                If array(row, IDSheetCols.Note) IsNot Nothing Then
                    idInfo.Note = array(row, IDSheetCols.Note).ToString
                End If
                If array(row, IDSheetCols.LinkParentID) IsNot Nothing AndAlso Not Integer.TryParse(array(row, IDSheetCols.LinkParentID).ToString, idInfo.LinkParentID) Then
                    idInfo.LinkParentID = 0
                End If

                'コンボボックス以外は編集可否から読み取り専用を決定
                If Not idInfo.CellType = ExcelCellTypes.ComboBox Then
                    ' IsReadOnly changes only when the Editable column parses as a Boolean, so an
                    ' empty or invalid value leaves the cell writable.
                    Dim editable As Boolean = False
                    If array(row, IDSheetCols.Editable) IsNot Nothing AndAlso Boolean.TryParse(array(row, IDSheetCols.Editable).ToString, editable) Then
                        idInfo.IsReadOnly = Not editable
                    End If
                End If

                ' Keys must be unique. A repeated ID, or a second load into the same instance,
                ' makes Dictionary.Add throw ArgumentException.
                _idInformations.Add(idInfo.CellKey, idInfo)
            End If
        Next
    End Sub

    ''' <summary>
    ''' マスクシートの読み込み
    ''' </summary>
    ''' <param name="sheet"></param>
    ''' <remarks></remarks>
    Protected Sub LoadMaskWorkSheet(sheet As Microsoft.Office.Interop.Excel.Worksheet)
        Dim row As Integer = 0
        Dim array(,) As Object = sheet.UsedRange.Value

        ' Same fifth-row start as the ID sheet. A row counts only when its group ID column is an
        ' integer.
        For row = 5 To array.GetLength(0)
            Dim maskGroupID As Integer = 0
            If array(row, MaskSheetCols.MaskGroupID) IsNot Nothing AndAlso Integer.TryParse(array(row, MaskSheetCols.MaskGroupID).ToString, maskGroupID) Then

                Dim maskInfo As New MaskRowInformation
                maskInfo.MaskGroupID = maskGroupID

                ' Walks the remaining columns in enum order. The col <= GetLength(1) bound lets a
                ' sheet without trailing columns such as GroupKey still load, with those fields
                ' left at their defaults.
                For col As MaskSheetCols = MaskSheetCols.ConditionID To MaskSheetCols.GroupKey
                    If col <= array.GetLength(1) AndAlso array(row, col) IsNot Nothing Then
                        Select Case col
                            Case MaskSheetCols.ConditionID
                                Integer.TryParse(array(row, col).ToString, maskInfo.ConditionID)

                            Case MaskSheetCols.DataType
                                ' Type text is matched in lower case; any other word leaves
                                ' DataType as None.
                                Select Case LCase(array(row, col).ToString)
                                    Case "numeric"
                                        maskInfo.DataType = MaskConditionTypes.Type_Numeric
                                    Case "string"
                                        maskInfo.DataType = MaskConditionTypes.Type_String
                                    Case "boolean"
                                        maskInfo.DataType = MaskConditionTypes.Type_Boolean
                                End Select

                            Case MaskSheetCols.DataID
                                Integer.TryParse(array(row, col).ToString, maskInfo.DataID)

                            Case MaskSheetCols.[Operator]
                                ' Operator text is matched exactly, with no trimming or case
                                ' change; anything unrecognised leaves ConditionOperator as None.
                                Select Case array(row, col).ToString
                                    Case "="
                                        maskInfo.ConditionOperator = MaskConditionOperators.equal
                                    Case "<>"
                                        maskInfo.ConditionOperator = MaskConditionOperators.not_equal
                                    Case "<"
                                        maskInfo.ConditionOperator = MaskConditionOperators.less_than
                                    Case ">"
                                        maskInfo.ConditionOperator = MaskConditionOperators.grater_than
                                    Case "<="
                                        maskInfo.ConditionOperator = MaskConditionOperators.less_than_or_equal
                                    Case ">="
                                        maskInfo.ConditionOperator = MaskConditionOperators.grater_than_or_equal
                                End Select

                            Case MaskSheetCols.Values
                                maskInfo.Values = array(row, col).ToString

                            Case MaskSheetCols.LogicalCondition
                                Select Case LCase(array(row, col).ToString)
                                    Case "and"
                                        maskInfo.LogicalCondition = LogicConditions.AND
                                    Case "or"
                                        maskInfo.LogicalCondition = LogicConditions.OR
                                End Select

                            Case MaskSheetCols.RangeID
                                Integer.TryParse(array(row, col).ToString, maskInfo.RangeID)

                            Case MaskSheetCols.RangeLeftTop
                                maskInfo.RangeLeftTop = array(row, col).ToString

                            Case MaskSheetCols.RangeRightBottom
                                maskInfo.RangeRightBottom = array(row, col).ToString

                            Case MaskSheetCols.Note
                                maskInfo.Note = array(row, col).ToString

                            Case MaskSheetCols.GroupKey
                                Integer.TryParse(array(row, col).ToString, maskInfo.GroupKey)
                        End Select
                    End If
                Next

                ' Rows are keyed by insertion count 0, 1, 2 and so on, so CreateMaskRangeGroups
                ' can walk them by index in sheet order.
                _maskInformations.Add(_maskInformations.Count, maskInfo)
            End If
        Next
    End Sub

    ''' <summary>
    ''' セル文字列からセルキー（#以降の数値）を取得
    ''' </summary>
    ''' <param name="text"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Protected Function GetCellKey(text As String) As Integer
        ' Returns the integer after the first '#', or 0 when the text is empty, has no '#' or has
        ' a tail that is not an integer. For example, 'Name#12' gives 12, 'Name#12a' gives 0 and
        ' '#99999' gives the end-of-sheet key.
        Dim cellKey As Integer = 0
        If text.Length > 0 Then
            Dim pos As Integer = text.IndexOf("#")
            If pos >= 0 Then
                Dim key As Integer = 0
                If Integer.TryParse(text.Substring(pos + 1), key) Then
                    cellKey = key
                End If
            End If
        End If
        Return cellKey
    End Function

    ''' <summary>
    ''' 首都圏一括請求データファイル用のシート変換
    ''' </summary>
    ''' <param name="sheet"></param>
    ''' <remarks></remarks>
    Public Sub LoadWorkSheet(sheet As Microsoft.Office.Interop.Excel.Worksheet)
        ' The range read below starts at A1 rather than at the used range's corner, so array(r, c)
        ' lines up with sheet.Cells(r, c). For a used range of C3:F10, x = 3 + 4 - 1 = 6 and y = 3
        ' + 8 - 1 = 10.
        Dim left As Integer = sheet.UsedRange.Column
        Dim top As Integer = sheet.UsedRange.Row
        Dim x As Integer = left + sheet.UsedRange.Columns.Count - 1
        Dim y As Integer = top + sheet.UsedRange.Rows.Count - 1

        Dim array(,) As Object
        array = sheet.Range(sheet.Cells(1, 1), sheet.Cells(y, x)).Value
        ' These values are provisional; RefreshMaxRowsAndMaxCols replaces them at the end of the
        ' conversion.
        Me.MaxRows = y
        Me.MaxCols = x
        ' The grid step in pixels is A1's size in points times CellHeightBasePixel, for both width
        ' and height. A height of 13.5 gives 13.5 × 1.3333 ≈ 18.
        Me.BaseCellWidth = CType(sheet.Cells(1, 1), Microsoft.Office.Interop.Excel.Range).Width
        Me._cellWidth = Convert.ToInt32(Me.BaseCellWidth * Me.CellHeightBasePixel)
        Me.BaseCellHeight = CType(sheet.Cells(1, 1), Microsoft.Office.Interop.Excel.Range).Height
        Me._cellHeight = Convert.ToInt32(Me.BaseCellHeight * Me.CellHeightBasePixel)

        Dim text As String = ""
        Dim cellKey As Integer = 0
        Dim dataKey As Integer = 0
        Dim emptyLineCount As Integer = 0    ' 空行カウント用
        Dim lastLineRow As Integer = 0

        ' First pass: find the first row holding the end-of-sheet key, such as text '#99999'. That
        ' row becomes _bottomRow and bounds the second pass, so anything below it is ignored.
        Me._bottomRow = 0
        For r = 1 To array.GetLength(0)
            For c = 1 To array.GetLength(1)

                If array(r, c) IsNot Nothing Then
                    text = array(r, c).ToString

                    If text.Length > 0 Then
                        If GetCellKey(text) = _endOfSheet Then
                            _bottomRow = r
                            Exit For
                        End If
                    End If
                End If
            Next
            If _bottomRow > 0 Then
                Exit For
            End If
        Next

        Dim rows As Integer = If(_bottomRow > 0, _bottomRow, array.GetLength(0))

        For r = 1 To rows

            '進捗状況をドライバーに通知
            Me.InformationText = "Row=" & r.ToString & " を変換中..."
            ' Progress is reported once per row through the class's own PropertyChanged event,
            ' carrying the text.
            RaiseEvent PropertyChanged(Me, Me.InformationText)

            Dim emptyRow As Boolean = True
            For c = 1 To array.GetLength(1)
                ' rng is fetched for every cell, including empty ones, because the border pass at
                ' the end of the column loop needs it.
                Dim rng As Microsoft.Office.Interop.Excel.Range = sheet.Cells(r, c)

                If array(r, c) IsNot Nothing Then

                    text = array(r, c).ToString

                    If text.Length > 0 Then
                        emptyRow = False

                        Dim newCell As CellBase = Nothing

                        Dim agoRng As Microsoft.Office.Interop.Excel.Range

                        Dim agoCellKey As Integer


                        cellKey = Me.GetCellKey(text)
                        ' A cell becomes a control only if its key is positive, is not the end
                        ' marker, is in the ID sheet and has a known type. Otherwise newCell stays
                        ' Nothing and the text becomes a plain label further down.
                        If cellKey > 0 Then
                            If Not cellKey = _endOfSheet AndAlso _idInformations.ContainsKey(cellKey) AndAlso Not _idInformations(cellKey).CellType = ExcelCellTypes.None Then

                                'ID情報取得
                                Dim idInfo As IdRowInformation = _idInformations(cellKey)

                                'キー生成
                                dataKey = Me.GetDataKey(Math.Abs(idInfo.CellKey))

                                '作成セルの決定
                                Select Case idInfo.CellType
                                    ' For a label control, the ID sheet's Items value, when
                                    ' non-empty, replaces the sheet text as its caption.
                                    Case ExcelCellTypes.Label
                                        newCell = New LabelCell
                                        If idInfo.Items.Count > 0 AndAlso idInfo.Items(0).Length > 0 Then
                                            newCell.Text = idInfo.Items(0)
                                        End If

                                    Case ExcelCellTypes.TextBox
                                        Dim txtCell As New TextBoxCell
                                        newCell = txtCell
                                        txtCell.MaxLength = idInfo.MaxLen
                                        If idInfo.Items.Count > 0 Then
                                            txtCell.Text = idInfo.Items(0)
                                        End If
                                        ' MasterInput comes from the <%@> marker in the ID sheet's
                                        ' Items column.
                                        txtCell.MasterInput = idInfo.MasterInput

                                    Case ExcelCellTypes.CheckBox

                                        Dim chkCell As New CheckBoxCell
                                        newCell = chkCell
                                        If idInfo.Group > 0 Then
                                            ' Group numbers are made unique per sheet: SheetID 3
                                            ' with Group 2 gives GroupKey 302. Group 0 leaves the
                                            ' default.
                                            chkCell.GroupKey = Me.SheetID * 100 + idInfo.Group
                                        End If
                                        ' A negative ParentID marks the cell as reversed, while
                                        ' the parent link below uses its absolute value.
                                        chkCell.IsReverse = idInfo.ParentID < 0

                                    Case ExcelCellTypes.ComboBox

                                        Dim cmbCell As New ComboBoxCell
                                        newCell = cmbCell
                                        cmbCell.Editable = idInfo.Editable
                                        cmbCell.IsReverse = idInfo.ParentID < 0
                                        For Each item As String In idInfo.Items
                                            cmbCell.Items.Add(item)
                                        Next

                                    Case ExcelCellTypes.DatePicker

                                        newCell = New DatePickerCell

                                End Select

                                newCell.DataKey = dataKey
                                ' With SheetID 3, ParentID -15 gives ParentDataKey 300015 and
                                ' ParentID 0 gives 0.
                                If Math.Abs(idInfo.ParentID) > 0 Then
                                    newCell.ParentDataKey = Me.GetDataKey(Math.Abs(idInfo.ParentID))
                                Else
                                    newCell.ParentDataKey = 0
                                End If

                                'リンクチェックキー生成
                                If idInfo.LinkParentID > 0 Then
                                    ' Only a positive LinkParentID creates a link; 0 or a negative
                                    ' value gives 0.
                                    newCell.LinkParentDataKey = Me.GetDataKey(idInfo.LinkParentID)
                                Else
                                    newCell.LinkParentDataKey = 0
                                End If

                                newCell.NotPrint = idInfo.PrintCancel

                                ' Combo boxes are excluded because for them the Editable column
                                ' sets Editable instead of IsReadOnly.
                                If Not newCell.CellType = ExcelCellTypes.ComboBox Then
                                    newCell.IsReadOnly = idInfo.IsReadOnly
                                End If

                            End If
                        End If   '  cellKey > 0

                        ' End-marker cells produce no cell, but their edges are still read by the
                        ' border loop.
                        If Not cellKey = _endOfSheet Then

                            Dim supplementSuccess As Boolean = False

                            '文字列検出
                            If text.Length > 0 AndAlso newCell Is Nothing Then
                                ' Text directly right of a CheckBox cell becomes that checkbox's
                                ' caption. The checkbox, added to _cells earlier in this row's
                                ' scan, is found by its DataKey and reused as newCell. A caption
                                ' whose left neighbour is empty, such as a cell inside a merged
                                ' area, stays a separate label.
                                If (c > 1) AndAlso (array(r, c - 1) IsNot Nothing) Then

                                    agoRng = sheet.Cells(r, c - 1)

                                    agoCellKey = Me.GetCellKey(array(r, c - 1).ToString)
                                    If (agoCellKey > 0) AndAlso _idInformations.ContainsKey(agoCellKey) Then
                                        If _idInformations(agoCellKey).CellType = ExcelCellTypes.CheckBox Then

                                            Dim agoDataKey As Integer = Me.GetDataKey(agoCellKey)

                                            For Each cellWk As CellBase In Me._cells

                                                If cellWk.DataKey = agoDataKey Then

                                                    cellWk.Text = text
                                                    supplementSuccess = True
                                                    newCell = cellWk

                                                    Exit For
                                                End If

                                            Next

                                        End If

                                    End If

                                End If

                                ' Text that is not a caption, including keys unknown to the ID
                                ' sheet, becomes a LabelCell that shows the raw text.
                                If Not supplementSuccess Then
                                    newCell = New LabelCell
                                    newCell.Text = text
                                End If

                            End If

                            ' Colours are copied only when Excel returns a value. A DBNull result,
                            ' which Excel gives for mixed formatting, keeps the cell's default
                            ' colour.
                            If TypeOf rng.Font.Color IsNot System.DBNull Then
                                newCell.ForeColor = Me.ConvertExcelColorToColor(rng.Font.Color)
                            End If
                            If TypeOf rng.Interior.Color IsNot System.DBNull Then
                                newCell.BackColor = Me.ConvertExcelColorToColor(rng.Interior.Color)
                            End If

                            ' Bold and italic count as False when Excel returns DBNull, and the
                            ' size falls back to 8.
                            newCell.FontFamily = New Windows.Media.FontFamily(CStr(rng.Font.Name))
                            newCell.FontBold = TypeOf rng.Font.Bold IsNot System.DBNull AndAlso CBool(rng.Font.Bold)
                            newCell.FontItalic = TypeOf rng.Font.Italic IsNot System.DBNull AndAlso CBool(rng.Font.Italic)
                            If TypeOf rng.Font.Size IsNot System.DBNull Then
                                newCell.FontSize = CDbl(rng.Font.Size)
                            Else
                                newCell.FontSize = 8
                            End If

                            ' A new cell gets alignment, text, grid size and position here and is
                            ' added to _cells. A caption folded into a checkbox only enlarges that
                            ' checkbox, in the Else branch.
                            If Not supplementSuccess Then
                                Select Case rng.HorizontalAlignment
                                    Case XlConstants.xlDistributed
                                        newCell.AlignHorizontal = ExcelHorizontalAlignTypes.Distributed
                                    Case XlConstants.xlJustify
                                        newCell.AlignHorizontal = ExcelHorizontalAlignTypes.Justify
                                    ' Excel's Normal alignment maps to Left here and to Center in
                                    ' the vertical mapping.
                                    Case XlConstants.xlLeft,
                                         XlConstants.xlNormal
                                        newCell.AlignHorizontal = ExcelHorizontalAlignTypes.Left
                                    Case XlConstants.xlCenter
                                        newCell.AlignHorizontal = ExcelHorizontalAlignTypes.Center
                                    Case XlConstants.xlRight
                                        newCell.AlignHorizontal = ExcelHorizontalAlignTypes.Right
                                End Select


                                Select Case rng.VerticalAlignment
                                    Case XlConstants.xlTop
                                        newCell.AlignVertical = ExcelVerticalAlignTypes.Top
                                    Case XlConstants.xlCenter,
                                         XlConstants.xlNormal
                                        newCell.AlignVertical = ExcelVerticalAlignTypes.Center
                                    Case XlConstants.xlBottom
                                        newCell.AlignVertical = ExcelVerticalAlignTypes.Bottom
                                    Case XlConstants.xlDistributed
                                        newCell.AlignVertical = ExcelVerticalAlignTypes.Distributed
                                    Case XlConstants.xlJustify
                                        newCell.AlignVertical = ExcelVerticalAlignTypes.Justify
                                End Select


                                ' Value keeps the raw sheet text, including any '#key' marker on a
                                ' control cell.
                                newCell.Value = text
                                newCell.CellHeight = Me.CellHeight
                                newCell.CellWidth = Me.CellWidth
                                newCell.Col = c
                                newCell.Row = r

                                ' A merge of 2 rows × 3 columns whose top-left cell is row 4,
                                ' column 2 gives Row2 = 5 and Col2 = 4, with the size taken from
                                ' the whole merge area.
                                If sheet.Cells(r, c).MergeCells Then
                                    newCell.Width = CInt(rng.MergeArea.Width)
                                    newCell.Height = CInt(rng.MergeArea.Height)
                                    newCell.Row2 = newCell.Row + rng.MergeArea.Rows.Count - 1
                                    newCell.Col2 = newCell.Col + rng.MergeArea.Columns.Count - 1

                                Else
                                    newCell.Width = CInt(rng.Width)
                                    newCell.Height = CInt(rng.Height)
                                    newCell.Row2 = newCell.Row
                                    newCell.Col2 = newCell.Col

                                End If

                                Me._cells.Add(newCell)
                            Else

                                ' The caption adds its own size to the checkbox. Col2 becomes the
                                ' checkbox column plus the caption's column count: a checkbox at
                                ' column 2 with an unmerged caption gives Col2 = 3. Row2 is
                                ' recomputed from the checkbox's Row.
                                If rng.MergeCells Then
                                    newCell.Width += rng.MergeArea.Width
                                    newCell.Height += rng.MergeArea.Height
                                    newCell.Row2 = newCell.Row + rng.MergeArea.Rows.Count - 1
                                    newCell.Col2 = newCell.Col + rng.MergeArea.Columns.Count
                                Else
                                    newCell.Width += rng.Width
                                    newCell.Height += rng.Height
                                    newCell.Row2 = newCell.Row
                                    newCell.Col2 = newCell.Col + 1
                                End If
                            End If
                        End If
                    End If

                End If

                '罫線
                For borderKey As XlBordersIndexTypes = XlBordersIndexTypes.xlEdgeLeft To XlBordersIndexTypes.xlEdgeRight
                    ' Every cell in the scanned rows, empty or not, yields one ExcelBorder per
                    ' edge whose style is not none. Coordinates use the uniform grid step, not
                    ' real column widths or row heights.
                    If rng.Borders(CType(borderKey, Microsoft.Office.Interop.Excel.XlBordersIndex)).LineStyle <> XlLineStyleTypes.xlLineStyleNone Then

                        Dim excelLine As New ExcelBorder
                        excelLine.Col = c
                        excelLine.Row = r
                        excelLine.EdgeKey = borderKey
                        ' LineStyle and Weight come back from interop as objects and are converted
                        ' through Integer into the local enums.
                        excelLine.LineStyle = CType(CInt(rng.Borders(CType(borderKey, Microsoft.Office.Interop.Excel.XlBordersIndex)).LineStyle), XlLineStyleTypes)
                        excelLine.Color = ConvertExcelColorToColor(rng.Borders(CType(borderKey, Microsoft.Office.Interop.Excel.XlBordersIndex)).Color)
                        excelLine.Weight = CType(CInt(rng.Borders(CType(borderKey, Microsoft.Office.Interop.Excel.XlBordersIndex)).Weight), XlBorderWeightTypes)
                        Select Case borderKey
                            ' With a 21 × 21 grid, the cell at r = 2, c = 3 gives a left edge at X
                            ' 42 from Y 21 to Y 42, and its right edge lies at X 63. An edge key
                            ' outside these four cases keeps zero coordinates and is removed by
                            ' OptimizationBorders.
                            Case XlBordersIndexTypes.xlEdgeLeft
                                excelLine.X1 = (c - 1) * Me._cellWidth
                                excelLine.X2 = excelLine.X1
                                excelLine.Y1 = (r - 1) * Me._cellHeight
                                excelLine.Y2 = (r * Me._cellHeight)
                            Case XlBordersIndexTypes.xlEdgeTop
                                excelLine.X1 = (c - 1) * Me._cellWidth
                                excelLine.X2 = (c * Me._cellWidth)
                                excelLine.Y1 = (r - 1) * Me._cellHeight
                                excelLine.Y2 = excelLine.Y1
                            Case XlBordersIndexTypes.xlEdgeBottom
                                excelLine.X1 = (c - 1) * Me._cellWidth
                                excelLine.X2 = (c * Me._cellWidth)
                                excelLine.Y1 = (r * Me._cellHeight)
                                excelLine.Y2 = excelLine.Y1
                            Case XlBordersIndexTypes.xlEdgeRight
                                excelLine.X1 = c * Me._cellWidth
                                excelLine.X2 = excelLine.X1
                                excelLine.Y1 = (r - 1) * Me._cellHeight
                                excelLine.Y2 = (r * Me._cellHeight)
                        End Select

                        Me.Borders.Add(excelLine)
                    End If
                Next


            Next  '列
            ' A row counts as empty when no cell has text, even if it has borders. lastLineRow
            ' remembers the last row that has text.
            If emptyRow Then
                emptyLineCount += 1
            Else    ' 空行がリセットされたら、最終行をキャプッチャ
                If r > lastLineRow Then
                    lastLineRow = r
                End If
                emptyLineCount = 0
            End If

            If _bottomRow = 0 Then
                ' With no end marker and BreakStraightEmptyRows set, the scan stops after 10
                ' consecutive empty rows.
                If BreakStraightEmptyRows AndAlso 10 <= emptyLineCount Then
                    Exit For
                End If
            End If

        Next

        '終端がないときはMAXROWSを設定する
        If _bottomRow = 0 Then
            ' _bottomRow becomes the last row with text, or 0 if there is none, and MaxRows then
            ' reports it.
            _bottomRow = lastLineRow
        End If

        Me.InformationText = "罫線情報の最適化中..."
        RaiseEvent PropertyChanged(Me, Me.InformationText)
        ' The order matters here. Borders are merged before RefreshMaxRowsAndMaxCols reads their Y
        ' extents. Mask groups are built from _maskInformations, so the mask sheet must already be
        ' loaded.
        Me.OptimizationBorders()

        '関連マスク定義情報を生成
        Me.CreateMaskRangeGroups()

        Me.RefreshMaxRowsAndMaxCols()

        Me.InformationText = "変換が終了しました。"
        RaiseEvent PropertyChanged(Me, Me.InformationText)
    End Sub

    ''' <summary>
    ''' マスク情報を設定
    ''' </summary>
    ''' <remarks></remarks>
    Protected Sub CreateMaskRangeGroups()
        ' Rebuilds _maskRangeGroups from scratch out of _maskInformations, so a repeated call
        ' replaces the earlier groups.
        Dim rangeRow As Integer = 0
        Dim nowGroupId As Integer = 0
        Dim nowMaskRangeGroup As MaskRangeGroup = Nothing

        'マスク定義情報のクリア
        Me._maskRangeGroups.Clear()

        For maskRow As Integer = 0 To Me._maskInformations.Count - 1
            Dim mri As MaskRowInformation = Me._maskInformations(maskRow)

            Dim row_groupId As Integer = mri.MaskGroupID

            ' A new group starts whenever the group ID differs from the previous row's, so only
            ' consecutive rows share a group; the same ID reappearing later gives a second group.
            ' GroupKey comes from each group's first row, and rows with group ID 0 each get their
            ' own group.
            If nowGroupId = 0 Or Not row_groupId = nowGroupId Then
                nowMaskRangeGroup = New MaskRangeGroup
                nowMaskRangeGroup.RangeGroupKey = row_groupId
                nowMaskRangeGroup.GroupKey = mri.GroupKey
                Me._maskRangeGroups.Add(nowMaskRangeGroup)
                nowGroupId = row_groupId
            End If

            '条件、範囲チェック
            '条件あり
            If mri.ConditionID > 0 Then
                '条件
                Dim cond As New MaskCondition
                ' DataID goes through GetDataKey, so the condition refers to a cell as keyed with
                ' the current SheetID.
                cond.DataKey = Me.GetDataKey(mri.DataID)
                cond.ConditionType = mri.DataType

                cond.ConditionOperator = mri.ConditionOperator
                cond.LogicCondition = mri.LogicalCondition

                Dim values() As Object = Nothing
                Dim sp As String = ""
                ' A separator counts only after the first character, since IndexOf must be above
                ' 0. '1&&2' gives AND with values 1 and 2, and '1||null' gives OR with '1' and an
                ' empty string.
                If mri.Values.IndexOf("&&") > 0 Then
                    cond.ValuesLogicCondition = LogicConditions.AND
                    sp = "&&"
                End If
                If mri.Values.IndexOf("||") > 0 Then
                    If Not cond.ValuesLogicCondition = LogicConditions.None Then
                        ' The ApplicationException is not caught here and passes out through
                        ' LoadWorkSheet and LoadData.
                        Throw New ApplicationException("Valuesの論理演算子指定にANDとORが混在しています。")
                    End If
                    cond.ValuesLogicCondition = LogicConditions.OR
                    sp = "||"
                End If
                values = mri.Values.Split(sp)
                For Each str As String In values
                    If str.Trim.Length > 0 Then
                        ' The word null, in any case, stands for an empty value. Blank pieces are
                        ' skipped and the others are trimmed.
                        If LCase(str) = "null" Then
                            cond.Values.Add("")
                        Else
                            cond.Values.Add(str.Trim)
                        End If
                    End If
                Next
                nowMaskRangeGroup.Conditions.Add(cond)
            End If

            ' Conditions and ranges are independent, so a single row may add both to the current
            ' group.
            If mri.RangeID > 0 Then

                Dim rng As New MaskRange
                ' Row, Col, Row2 and Col2 are properties passed ByRef; VB copies the results back
                ' into rng after each call.
                ConvertA1toR1C1(mri.RangeLeftTop, rng.Row, rng.Col)
                ConvertA1toR1C1(mri.RangeRightBottom, rng.Row2, rng.Col2)

                nowMaskRangeGroup.Ranges.Add(rng)
            End If
        Next
    End Sub

    ''' <summary>
    ''' 文字型エクセルアドレスをR1C1アドレスへ変更（セル範囲用）
    ''' </summary>
    ''' <param name="source"></param>
    ''' <param name="row"></param>
    ''' <param name="col"></param>
    ''' <remarks></remarks>
    Protected Sub ConvertA1toR1C1(source As String,
                                  ByRef row As Integer,
                                  ByRef col As Integer)
        ' Scans from the second character for the first digit. The letters before it form the
        ' column and the rest the row: 'C12' gives column 3 and row 12, and 'AB5' gives column 28
        ' and row 5. The address must start with a letter and contain digits.
        Dim wLen As Integer = source.Length
        For i = 1 To wLen
            If IsNumeric(source.Substring(i, 1)) Then
                col = Me.ConvertColumn(source.Substring(0, i))
                row = CInt(source.Substring(i))

                Exit For

            End If
        Next
    End Sub

    Private Function ConvertColumn(ByVal colStr As String) As Integer
        ' The letters are queued left to right, so each one knows how many letters follow it.
        Return ConvertString(0, New Queue(Of Char)(colStr.ToCharArray))
    End Function

    Private Function ConvertString(ByVal ret As Integer, ByVal chars As Queue(Of Char)) As Integer
        If chars.Count() = 0 Then
            Return ret
        Else
            Dim c As Char = chars.Dequeue()
            ' Each letter is weighted by 26 to the power of the number of letters still queued
            ' after it, and the results are summed.
            Return ConvertString(Me.CalcDecimal(c, chars.Count) + ret, chars)
        End If
    End Function

    Private Function CalcDecimal(ByVal c As Char, ByVal times As Integer) As Integer
        Dim base As Integer = 26
        Dim init As Integer = 64
        ' Asc(c) - 64 maps 'A' to 1 through 'Z' to 26, so only upper-case letters give valid
        ' columns; 'AB' = 1 × 26 + 2 = 28.
        Return ((base ^ times) * (Asc(c) - init))
    End Function

    ''' <summary>
    ''' 罫線の最適化
    ''' </summary>
    ''' <remarks></remarks>
    Protected Sub OptimizationBorders()

        '最適化考え方』
        'Excel罫線を把握しておかないと混乱するかも。繋がっていればOKで近接している都は連続するように設定されている。
        '各行毎に判断し終了行 => 開始行にするのは、罫線
        'A1-A2、A2-A3と続いた場合タテに繋がった状態になっていることを差す
        'この場合A1のエッジBottomに一本とA2のエッジTopの一本の計二本が実存することとなるので、片方を消す
        '<例>
        'A1
        'A1 +
        'AC +
        'A3
        Dim i As Integer
        ' Walks backwards so that RemoveAt(i) only shifts entries already visited. Borders were
        ' added row by row, so later cells are handled first. A segment's extent is folded into
        ' the one above or to its left, which can then fold into its own neighbour, so a run of
        ' segments collapses into one.
        i = Me.Borders.Count - 1
        While 0 <= i
            Dim lines As ExcelBorder
            lines = Me.Borders(i)

            Select Case lines.EdgeKey
                Case XlBordersIndexTypes.xlEdgeLeft

                    Dim leftCol As Integer
                    Dim topRow As Integer
                    Dim bottomCol As Integer
                    Dim bottomRow As Integer
                    Dim lStyle As XlLineStyleTypes

                    ' Left edge: first look for a right edge on the cell to the left, then for a
                    ' left edge on the cell above.
                    leftCol = lines.Col - 1 '　一つ左のセル位置から検索
                    topRow = lines.Row
                    bottomCol = lines.Col
                    bottomRow = lines.Row - 1  '　一つ上のセル位置から検索
                    lStyle = lines.LineStyle

                    '左側に、右罫線があるかどうか判断
                    Dim beforeLine As Boolean = False
                    For Each checkLine As ExcelBorder In Me.Borders
                        If checkLine.EdgeKey = XlBordersIndexTypes.xlEdgeRight AndAlso checkLine.Row = topRow AndAlso checkLine.Col = leftCol Then
                            If Not checkLine.LineStyle = XlLineStyleTypes.xlLineStyleNone Then
                                'カレント罫線はなくす
                                beforeLine = True
                                Exit For
                            End If
                        End If
                    Next

                    ' A left edge that duplicates the right edge of the cell to its left is
                    ' dropped, so the right edge stands for the shared line.
                    If beforeLine Then
                        Me.Borders.RemoveAt(i)
                        Exit Select
                    End If

                    Dim afterLine As Boolean = False
                    ' ある場合、１つ上のセル位置にある同じ属性で、終了座標が開始座標と一限である。ものを検索
                    For Each upCheckline As ExcelBorder In Me.Borders
                        ' Otherwise the edge joins the left edge of the cell above when style and
                        ' colour match and the upper segment ends where this one starts. With a
                        ' 21-pixel grid, left edges in rows 1 to 3 become a single segment from Y
                        ' 0 to Y 63. Weight is not part of the match.
                        If upCheckline.EdgeKey = lines.EdgeKey AndAlso upCheckline.Row = bottomRow AndAlso upCheckline.Col = bottomCol Then
                            If upCheckline.LineStyle = lStyle AndAlso upCheckline.Color = lines.Color AndAlso upCheckline.Y2 = lines.Y1 Then
                                upCheckline.Y2 = lines.Y2
                                afterLine = True
                                Exit For
                            End If
                        End If
                    Next

                    'あったかどうか見る、あった場合カレント罫線はなくす
                    If afterLine Then
                        Me.Borders.RemoveAt(i)
                    End If

                Case XlBordersIndexTypes.xlEdgeTop

                    Dim leftCol As Integer
                    Dim topRow As Integer
                    Dim bottomCol As Integer
                    Dim bottomRow As Integer
                    Dim lStyle As XlLineStyleTypes

                    leftCol = lines.Col
                    topRow = lines.Row - 1 '　一つ上のセル位置から検索
                    bottomCol = lines.Col - 1 '　一つ左のセル位置から検索
                    bottomRow = lines.Row
                    lStyle = lines.LineStyle

                    '上側に、下罫線があるかどうか判断
                    Dim beforeLine As Boolean = False
                    For Each checkLine As ExcelBorder In Me.Borders
                        ' A top edge is dropped when the cell above has a bottom edge, so the
                        ' bottom edge stands for the shared line.
                        If checkLine.EdgeKey = XlBordersIndexTypes.xlEdgeBottom AndAlso checkLine.Row = topRow AndAlso checkLine.Col = leftCol Then
                            If Not checkLine.LineStyle = XlLineStyleTypes.xlLineStyleNone Then
                                'カレント罫線はなくす
                                beforeLine = True
                                Exit For
                            End If
                        End If
                    Next

                    If beforeLine Then
                        Me.Borders.RemoveAt(i)
                        Exit Select
                    End If

                    Dim afterLine As Boolean = False
                    ' ある場合、１つ左のセル位置にある同じ属性で、終了座標が開始座標と一限である。ものを検索
                    For Each upCheckline As ExcelBorder In Me.Borders
                        ' Otherwise the edge joins the top edge of the cell to its left when style
                        ' and colour match and the X coordinates touch, extending that segment's
                        ' X2.
                        If upCheckline.EdgeKey = lines.EdgeKey AndAlso upCheckline.Row = bottomRow AndAlso upCheckline.Col = bottomCol Then
                            If upCheckline.LineStyle = lStyle AndAlso upCheckline.Color = lines.Color AndAlso upCheckline.X2 = lines.X1 Then
                                upCheckline.X2 = lines.X2
                                afterLine = True
                                Exit For
                            End If
                        End If
                    Next

                    'あったかどうか見る、あった場合カレント罫線はなくす
                    If afterLine Then
                        Me.Borders.RemoveAt(i)
                    End If

                ' Right edges are never dropped as duplicates; they only merge upward into the
                ' right edge of the cell above.
                Case XlBordersIndexTypes.xlEdgeRight

                    Dim leftCol As Integer
                    Dim topRow As Integer
                    Dim lStyle As XlLineStyleTypes

                    leftCol = lines.Col
                    topRow = lines.Row - 1 '　一つ上のセル位置から検索
                    lStyle = lines.LineStyle

                    Dim afterLine As Boolean = False
                    ' ある場合、１つ上のセル位置にある同じ属性で、終了座標が開始座標と一限である。ものを検索
                    For Each upCheckline As ExcelBorder In Me.Borders
                        If upCheckline.EdgeKey = lines.EdgeKey AndAlso upCheckline.Row = topRow AndAlso upCheckline.Col = leftCol Then
                            If upCheckline.LineStyle = lStyle AndAlso upCheckline.Color = lines.Color AndAlso upCheckline.Y2 = lines.Y1 Then
                                upCheckline.Y2 = lines.Y2
                                afterLine = True
                                Exit For
                            End If
                        End If
                    Next

                    If afterLine Then
                        Me.Borders.RemoveAt(i)
                    End If

                ' Bottom edges are likewise kept and only merge leftward into the bottom edge of
                ' the cell to the left.
                Case XlBordersIndexTypes.xlEdgeBottom

                    Dim leftCol As Integer
                    Dim topRow As Integer
                    Dim lStyle As XlLineStyleTypes

                    leftCol = lines.Col - 1  '　一つ左のセル位置から検索
                    topRow = lines.Row
                    lStyle = lines.LineStyle

                    Dim afterLine As Boolean = False
                    ' ある場合、１つ左のセル位置にある同じ属性で、終了座標が開始座標と一限である。ものを検索
                    For Each upCheckline As ExcelBorder In Me.Borders
                        If upCheckline.EdgeKey = lines.EdgeKey AndAlso upCheckline.Row = topRow AndAlso upCheckline.Col = leftCol Then
                            If upCheckline.LineStyle = lStyle AndAlso upCheckline.Color = lines.Color AndAlso upCheckline.X2 = lines.X1 Then
                                upCheckline.X2 = lines.X2
                                afterLine = True
                                Exit For
                            End If
                        End If
                    Next

                    'あったかどうか見る、あった場合カレント罫線はなくす
                    If afterLine Then
                        Me.Borders.RemoveAt(i)
                    End If
                Case Else
                    ' Any other edge key is discarded, since only the four outer edges have
                    ' coordinates.
                    Me.Borders.RemoveAt(i)

            End Select
            i -= 1
        End While

    End Sub

#End Region

#Region "XMLファイルからシート変換"
    Public Function LoadXml(filePath As String) As Boolean

        ' errorType records the first failing step, and each later step runs only while it is
        ' still Success. The function returns True only if every step passed.
        Dim errorType As OpenErrorTypes = OpenErrorTypes.Success
        Dim errorMessage As String = ""

        '存在チェック
        If Not System.IO.File.Exists(filePath) Then
            errorType = OpenErrorTypes.NonExistsFile

        End If

        'XML読込
        Dim xmlDocument As System.Xml.XmlDocument = Nothing
        If errorType = OpenErrorTypes.Success Then
            Dim xmlPath As String
            ' Path.Combine with one argument returns filePath unchanged.
            xmlPath = System.IO.Path.Combine(filePath)
            xmlDocument = New XmlDocument
            ' With no resolver, external DTDs and entities that the file references are not
            ' fetched.
            xmlDocument.XmlResolver = Nothing
            Try
                xmlDocument.Load(xmlPath)

            Catch ex As Exception
                xmlDocument = Nothing
                errorType = OpenErrorTypes.NonLoad

            End Try

        End If

        'ファイルバージョン取得
        Dim docInfo As DocumentXmlFileInfo = Nothing
        ' The file must have the expected root element, DataID equal to FileConstants.XmlFileID
        ' and a version no newer than LatestVersion; otherwise the result is NonAppFile.
        If errorType = OpenErrorTypes.Success Then

            'XMLからファイル情報を取得
            docInfo = GetXmlFileInfo(xmlDocument)
            If docInfo Is Nothing Then
                'XMLが一覧シートのフォーマットでない場合、失敗
                errorType = OpenErrorTypes.NonAppFile
            ElseIf Not docInfo.DataIDValue = FileConstants.XmlFileID Then
                'XMLが一覧シートのフォーマットでない場合、失敗
                errorType = OpenErrorTypes.NonAppFile
            ElseIf docInfo.Version > XmlFileVersions.LatestVersion Then
                'XMLバージョンが新しい場合、失敗
                errorType = OpenErrorTypes.NonAppFile
            End If

        End If
        Dim errors As New List(Of String)
        If errorType = OpenErrorTypes.Success Then
            ' Any entry in errors turns the result into NonLoad, but sections that did load remain
            ' in the manager.
            If Not LoadDocument(filePath, docInfo, xmlDocument, errors) Then
                errorType = OpenErrorTypes.NonLoad
            End If
        End If

        Return errorType = OpenErrorTypes.Success
    End Function

    ''' <summary>
    ''' ファイルの詳細を求めます。
    ''' </summary>
    ''' <param name="xmlDocument"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Protected Function GetXmlFileInfo(xmlDocument As System.Xml.XmlDocument) As DocumentXmlFileInfo
        ' Returns Nothing unless the root element has the expected name and carries both the
        ' DataID and Version attributes. Any exception while building the info also yields
        ' Nothing.
        Dim info As DocumentXmlFileInfo = Nothing
        Try
            If xmlDocument.DocumentElement.Name = DocumentXmlFileInfo.RootElementName Then
                If Belsara.Utilitys.XmlTools.ContainsAttribute(xmlDocument.DocumentElement, DocumentXmlFileInfo.DataIDAttrName) AndAlso
                    Belsara.Utilitys.XmlTools.ContainsAttribute(xmlDocument.DocumentElement, DocumentXmlFileInfo.VersionAttrName) Then
                    info = New DocumentXmlFileInfo(xmlDocument.DocumentElement.Attributes(DocumentXmlFileInfo.DataIDAttrName).Value,
                                                    xmlDocument.DocumentElement.Attributes(DocumentXmlFileInfo.VersionAttrName).Value)
                End If
            End If
        Catch ex As Exception
            info = Nothing
        End Try
        Return info
    End Function

    ''' <summary>
    ''' 読み込み処理
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Protected Function LoadDocument(folderPath As String,
                                    xmlFileInfo As DocumentXmlFileInfo,
                                    xmlDocumentOfData As System.Xml.XmlDocument,
                                    loadXmlErrors As List(Of String)) As Boolean

        ' A version newer than LatestVersion adds a message instead of loading; LoadXml has
        ' already rejected such files earlier.
        If xmlFileInfo.Version <= XmlFileVersions.LatestVersion Then
            Dim xmlIOArgs As New XmlIOArgs(folderPath)
            LoadDocumentXml(xmlDocumentOfData, xmlIOArgs, loadXmlErrors)

        Else
            loadXmlErrors.Add("ファイル内容が新しい形式になっています。現在のプログラムでは開けません。")
        End If


        ' Success means that no errors were collected, including any added by the section loaders.
        Return If(loadXmlErrors.Count = 0, True, False)
    End Function

    ''' <summary>
    ''' XML形式データファイルからのロード処理
    ''' </summary>
    ''' <param name="xmlDocument">ロード対象のXmlDocument</param>
    ''' <param name="xmlIOArgs">ロードにあたっての必要情報</param>
    ''' <remarks></remarks>
    Protected Sub LoadDocumentXml(xmlDocument As System.Xml.XmlDocument, xmlIOArgs As XmlIOArgs, errors As List(Of String))

        ' Only Datas children of the root are read. Each known section is loaded in its own Try,
        ' so a failing section is recorded by its element name and the rest still load. Unknown
        ' section names are ignored.
        For Each datasNode As XmlElement In xmlDocument.DocumentElement.ChildNodes
            If datasNode.Name = XmlNodeName.Datas Then

                For Each dataNode As XmlElement In datasNode.ChildNodes
                    Try
                        Select Case dataNode.Name
                            Case XmlNodeName.General
                                LoadGeneral(dataNode, xmlIOArgs)
                            Case XmlNodeName.Cells
                                LoadCells(dataNode, xmlIOArgs)
                            Case XmlNodeName.Borders
                                LoadBorders(dataNode, xmlIOArgs)
                            Case XmlNodeName.MaskGroups
                                LoadMaskGroups(dataNode, xmlIOArgs)
                        End Select

                    Catch ex As Exception
                        errors.Add(dataNode.Name)
                    End Try
                Next

                '最大列を検出・設定する
                Me.RefreshMaxRowsAndMaxCols()
            End If
        Next

    End Sub

    ''' <summary>
    ''' Reads the four attributes that SaveDocumentXmlOfData writes into General. BottomRow also
    ''' decides what MaxRows reports whenever it is positive.
    ''' </summary>
    Protected Sub LoadGeneral(parent As System.Xml.XmlElement, args As XmlIOArgs)
        SheetID = XmlTools.GetAttributeValueInteger(parent, "SheetID")
        CellWidth = XmlTools.GetAttributeValueInteger(parent, "CellWidth")
        CellHeight = XmlTools.GetAttributeValueInteger(parent, "CellHeight")
        BottomRow = XmlTools.GetAttributeValueInteger(parent, "BottomRow")

    End Sub

    Protected Sub LoadCells(parent As System.Xml.XmlElement, args As XmlIOArgs)
        ' Replaces the existing cells. Only Item children whose CellType attribute names a known
        ' type are kept, and FrameLabel is loaded as a LabelCell.
        _cells.Clear()

        For Each node As XmlElement In parent.ChildNodes
            Select Case node.Name
                Case XmlNodeName.Item

                    Dim type As ExcelCellTypes = ExcelCellTypes.None
                    If XmlTools.ContainsAttribute(node, "CellType") Then
                        ' CellType is stored as the enum's integer value, so renumbering
                        ' ExcelCellTypes changes how saved files load.
                        type = CType(XmlTools.GetAttributeValueInteger(node, "CellType"), ExcelCellTypes)
                    End If

                    If Not type = ExcelCellTypes.None Then
                        Dim newCell As CellBase = Nothing
                        Select Case type
                            Case ExcelCellTypes.Label, ExcelCellTypes.FrameLabel
                                Dim label As New LabelCell
                                label.LoadXml(node)
                                newCell = label

                            Case ExcelCellTypes.TextBox
                                Dim txt As New TextBoxCell
                                txt.LoadXml(node)
                                newCell = txt

                            Case ExcelCellTypes.CheckBox
                                Dim chk As New CheckBoxCell
                                chk.LoadXml(node)
                                newCell = chk

                            Case ExcelCellTypes.ComboBox
                                Dim cmb As New ComboBoxCell
                                cmb.LoadXml(node)
                                newCell = cmb

                            Case ExcelCellTypes.DatePicker
                                Dim datePicker As New DatePickerCell
                                datePicker.LoadXml(node)
                                newCell = datePicker

                        End Select
                        If newCell IsNot Nothing Then
                            _cells.Add(newCell)
                        End If
                    End If
            End Select
        Next
    End Sub

    Protected Sub LoadBorders(parent As System.Xml.XmlElement, args As XmlIOArgs)
        ' Replaces the border list. Each Item element restores its own coordinates and style
        ' through ExcelBorder.LoadXml.
        _borders.Clear()

        For Each node As XmlElement In parent.ChildNodes
            Select Case node.Name
                Case XmlNodeName.Item
                    Dim excelBorder As New ExcelBorder
                    excelBorder.LoadXml(node)

                    _borders.Add(excelBorder)

            End Select
        Next

    End Sub

    Protected Sub LoadMaskGroups(parent As System.Xml.XmlElement, args As XmlIOArgs)

        ' Replaces the mask groups, each rebuilt from its Item element by MaskRangeGroup.LoadXml.
        _maskRangeGroups.Clear()

        For Each node As XmlElement In parent.ChildNodes

            Select Case node.Name
                Case XmlNodeName.Item

                    Dim maskRangeGroup As New MaskRangeGroup
                    maskRangeGroup.LoadXml(node)
                    _maskRangeGroups.Add(maskRangeGroup)
            End Select
        Next
    End Sub

#End Region

#Region "XMLファイルへエクスポート"
    ''' <summary>
    ''' ファイルバージョンアップ
    ''' </summary>
    ''' <param name="xmlFileInfo"></param>
    ''' <remarks></remarks>
    Protected Function VersionUpDocument(xmlFileInfo As DocumentXmlFileInfo) As String
        Dim errorText As String = ""


        Return errorText
    End Function


    ''' <summary>
    ''' 書き込み処理
    ''' </summary>
    ''' <remarks></remarks>
    Public Function SaveDocument(filePath As String) As Exception
        ' Failures are returned as an Exception instead of thrown; Nothing means the file was
        ' written.
        Dim result As Exception = Nothing

        ' The XML goes to a temporary file first, so a failure while writing leaves the existing
        ' target untouched.
        Dim tempFile As TemporaryFile = Me.CreateTemporaryFile()
        If tempFile Is Nothing Then
            result = New Exception("テンポラリファイルが作成できませんでした。")
        End If

        If result Is Nothing Then
            Try
                'テンポラリファイルに書き込み
                Me.SaveDocumentXml(tempFile.FullPath)

            Catch ex As Exception
                result = ex
            End Try
        End If

        If result Is Nothing Then
            Try
                ' The target is deleted first because File.Copy without the overwrite flag fails
                ' when the destination exists.
                If System.IO.File.Exists(filePath) Then
                    System.IO.File.Delete(filePath)
                End If
                System.IO.File.Copy(tempFile.FullPath, filePath)

            Catch ex As Exception
                result = ex
            End Try
        End If
        ' When a temporary file was created, it is unregistered and disposed on every path.
        If tempFile IsNot Nothing Then
            Me.RemoveTemporaryFileOrFolder(tempFile)
        End If

        Return result
    End Function

    ''' <summary>
    ''' XML形式での保存処理
    ''' </summary>
    ''' <param name="filePath">保存先フォルダ一物理パス</param>
    ''' <remarks></remarks>
    Protected Sub SaveDocumentXml(filePath As String)

        ' XmlIOArgs carries the output file path to each cell, border and group's WriteXml.
        Dim xmlArgs As New XmlIOArgs(filePath)

        Dim result As Boolean = True

        ' Failures from creating, writing, ending or closing the writer reach SaveDocument. Once
        ' created, the writer is closed on every path.
        Dim writer As XmlWriter = Me.SaveDocumentXmlOfWriteStart(filePath)
        Try
            Me.SaveDocumentXmlOfData(writer, xmlArgs)
            Me.SaveDocumentXmlOfWriteEnd(writer)
        Finally
            writer.Close()
        End Try
    End Sub

    Protected Function SaveDocumentXmlOfWriteStart(filePath As String) As XmlWriter
        ' Opens the root element with its DataID and Version attributes, then the Datas element,
        ' and leaves both open. SaveDocumentXmlOfData must write inside Datas before
        ' SaveDocumentXmlOfWriteEnd closes them.
        Dim settings = New System.Xml.XmlWriterSettings()
        'エンコーディングを指定する
        settings.Encoding = System.Text.Encoding.UTF8
        '改行、インデントする
        settings.Indent = True
        Dim writer As XmlWriter = System.Xml.XmlWriter.Create(filePath, settings)
        writer.WriteStartDocument()
        writer.WriteStartElement(DocumentXmlFileInfo.RootElementName)
        XmlTools.WriteAttribute(writer, DocumentXmlFileInfo.DataIDAttrName, FileConstants.XmlFileID)
        ' Files are always stamped with LatestVersion, so a file written here passes LoadXml's
        ' version check.
        XmlTools.WriteAttribute(writer, DocumentXmlFileInfo.VersionAttrName, XmlFileVersions.LatestVersion.ToString)
        writer.WriteStartElement(XmlNodeName.Datas)

        Return writer
    End Function

    ''' <summary>
    ''' Closes Datas and then the root, in the reverse order of SaveDocumentXmlOfWriteStart, ends
    ''' the document and closes the writer.
    ''' </summary>
    Protected Sub SaveDocumentXmlOfWriteEnd(writer As XmlWriter)
        writer.WriteEndElement()    'Datas
        writer.WriteEndElement()    'root
        writer.WriteEndDocument()
        writer.Close()

    End Sub

    ''' <summary>
    ''' データファイルの書き出し
    ''' </summary>
    ''' <param name="writer"></param>
    ''' <remarks></remarks>
    Protected Sub SaveDocumentXmlOfData(writer As XmlWriter, xmlIOArgs As XmlIOArgs)

        Dim result As Boolean = False
        Try

            ' Writes the General, Cells, Borders and MaskGroups sections that LoadDocumentXml
            ' reads back. Each entry is an 'Item' element whose content the item writes itself,
            ' and that literal must match XmlNodeName.Item for loading to find the entries.
            writer.WriteStartElement(XmlNodeName.General)

            XmlTools.WriteAttribute(writer, "SheetID", Me.SheetID.ToString)
            XmlTools.WriteAttribute(writer, "CellWidth", Me.CellWidth.ToString)
            XmlTools.WriteAttribute(writer, "CellHeight", Me.CellHeight.ToString)
            ' BottomRow is taken from _bottomRow itself, not from MaxRows.
            XmlTools.WriteAttribute(writer, "BottomRow", Me._bottomRow.ToString)

            writer.WriteEndElement()

            writer.WriteStartElement(XmlNodeName.Cells)
            For Each cell As CellBase In _cells
                writer.WriteStartElement("Item")
                cell.WriteXml(writer, xmlIOArgs)
                writer.WriteEndElement()

            Next
            writer.WriteEndElement()

            writer.WriteStartElement(XmlNodeName.Borders)
            For Each border As ExcelBorder In _borders
                writer.WriteStartElement("Item")
                border.WriteXml(writer, xmlIOArgs)
                writer.WriteEndElement()
            Next
            writer.WriteEndElement()

            writer.WriteStartElement(XmlNodeName.MaskGroups)
            For Each item As MaskRangeGroup In _maskRangeGroups
                writer.WriteStartElement("Item")
                item.WriteXml(writer, xmlIOArgs)
                writer.WriteEndElement()
            Next
            writer.WriteEndElement()


            result = True

        Catch ex As Exception
            result = False
            ' Throw rethrows with the original stack, so SaveDocument receives the exception.
            Throw

        End Try
    End Sub

    ''' <summary>
    ''' エクスポート時に必要なテンポラリα時フォルダの作成
    ''' </summary>
    ''' <param name="folder"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function CreateTemporaryFile() As TemporaryFile
        ' A Nothing folder is passed to TemporaryFiles.AddFile.
        Return CreateTemporaryFile(Nothing)
    End Function
    Public Function CreateTemporaryFile(folder As TemporaryFile) As TemporaryFile
        ' The file is registered in TemporaryFiles, so RemoveTemporaryFileOrFolder can find it and
        ' unregister it later.
        Dim file As TemporaryFile = Me.TemporaryFiles.AddFile(folder, Nothing)
        Return file
    End Function
    Public Function CreateTemporaryFolder() As TemporaryFile
        Dim folder As TemporaryFile = Me.TemporaryFiles.AddFolder()
        Return folder
    End Function

    ''' <summary>
    ''' テンポラリファイルとして登録されている場合にそのファイルを削除します。
    ''' </summary>
    ''' <param name="item">テンポラリファイルオブジェクト</param>
    ''' <remarks></remarks>
    Public Sub RemoveTemporaryFileOrFolder(item As TemporaryFile)
        ' Nothing is ignored. An item not registered in TemporaryFiles is still disposed.
        If item Is Nothing Then
            Exit Sub
        End If

        If Me.TemporaryFiles.Contains(item) Then
            Me.TemporaryFiles.Remove(item)
        End If
        item.Dispose()

    End Sub

#End Region


    Private Function ConvertExcelColorToColor(sourceColor As Object) As Windows.Media.Color
        Dim wk As String
        Dim red As Byte
        Dim green As Byte
        Dim blue As Byte

        ' Excel colour integers hold red in the low byte and blue in the high byte. Padding the
        ' hex text to six digits lets each byte be read by position: 255 gives '0000ff', which is
        ' red 255, green 0, blue 0, and 0xFF0000 gives blue 255. Alpha is always 255.
        wk = "000000" & Convert.ToString(Convert.ToInt32(sourceColor), 16)
        wk = wk.Substring(wk.Length - 6, 6)

        red = Convert.ToInt32(wk.Substring(4, 2), 16)
        green = Convert.ToInt32(wk.Substring(2, 2), 16)
        blue = Convert.ToInt32(wk.Substring(0, 2), 16)

        Return Windows.Media.Color.FromArgb(255, red, green, blue)
    End Function

#Region "IDisposable Support"
    Private disposedValue As Boolean ' 重複する呼び出しを検出するには

    ' IDisposable
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' Each list is emptied front to back, removing each item before disposing it, so the lists
        ' end up empty. disposedValue makes later calls do nothing.
        If Not Me.disposedValue Then
            If disposing Then
                While 0 < _cells.Count
                    Dim c As CellBase = _cells(0)
                    _cells.Remove(c)
                    c.Dispose()
                End While
                While 0 < _borders.Count
                    Dim b As ExcelBorder = _borders(0)
                    _borders.Remove(b)
                    b.Dispose()
                End While
                While 0 < _maskRangeGroups.Count
                    Dim item As MaskRangeGroup = _maskRangeGroups(0)
                    _maskRangeGroups.Remove(item)
                    item.Dispose()
                End While
            End If


        End If
        Me.disposedValue = True
    End Sub

    ' このコードは、破棄可能なパターンを正しく実装できるように Visual Basic によって追加されました。
    Public Sub Dispose() Implements IDisposable.Dispose
        ' このコードを変更しないでください。クリーンアップ コードを上の Dispose( disposing As Boolean) に記述します。
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
