' Renders spreadsheet-style form layouts onto an A4 PDF with iTextSharp, drawing on the writer's
' direct content in absolute page coordinates. A caller opens the file with StartOutputPDF, sizes
' the cell grid with SetInitialSettings or SetPageSettings, stacks layouts and title rows down the
' page with AddLayout and InsertTitleRow, moves on with NextPage and finishes with EndOutputPDF.
' Each layout's cells go through DrawControls to a drawing routine for their type, and the
' routines that print text hand it to the shared label drawer. That drawer wraps the text and
' switches to character-by-character output when private-use or surrogate characters appear. Cell
' values come from two dictionaries keyed by DataKey, the first taking precedence. The shared
' state LastBottomRow, PDF_CellWidth and PDF_CellHeight turns layout rows and columns into page
' points.
Imports System.IO
Imports System.Windows
Imports System.Windows.Media
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports ExcelElements

Namespace ExcelToWPF
    ''' <summary>
    ''' Apart from AddLayout, the drawing methods dereference _pdfDocument and _pdfCanvas directly,
    ''' so StartOutputPDF must have created them before anything is drawn.
    ''' </summary>
    Public Class OutputPDF
        Implements IDisposable

#Region " Constants/Enums "
        ''' <summary>
        ''' Font family names that GetFontPath maps to a face inside msmincho.ttc or msgothic.ttc; a
        ''' cell's FontFamily must match one of these strings exactly, or GetFontPath shows a
        ''' message and uses the default family.
        ''' </summary>
        Protected Class OutputPDFConstants
            Public Shared ReadOnly FontName_MS_P_Mincho As String = "ＭＳ Ｐ明朝"
            Public Shared ReadOnly FontName_MS_Mincho As String = "ＭＳ 明朝"
            Public Shared ReadOnly FontName_MS_P_Gothic As String = "ＭＳ Ｐゴシック"
            Public Shared ReadOnly FontName_MS_Gothic As String = "ＭＳ ゴシック"
            Public Shared ReadOnly FontName_MS_UI_Gothic As String = "MS UI Gothic"
        End Class
        Protected Enum FontFamilyTypes
            明朝 = 1
            ゴシック = 2
        End Enum
        Protected Enum FontStyleTypes
            固定幅 = 1
            可変幅 = 2
            UI = 3
        End Enum

        ''' <summary>
        ''' The margins here are PDF points and become the Margin thickness in the constructor; the
        ''' three ratio defaults of 1 hold only until SetPageSettings replaces them.
        ''' </summary>
        Protected Class GeneralOptions
            Public Shared ReadOnly TopMargin As Integer = 48
            Public Shared ReadOnly LeftMargin As Integer = 64
            Public Shared ReadOnly BottomMargin As Integer = 0
            Public Shared ReadOnly RightMargin As Integer = 0
            Public Shared ReadOnly TextBoxForeground As System.Windows.Media.Brush = System.Windows.Media.Brushes.Black
            Public Shared ReadOnly TextBoxBackground As System.Windows.Media.Brush = System.Windows.Media.Brushes.LightYellow
            Public Shared ReadOnly CheckBoxLabelForeground As System.Windows.Media.Brush = System.Windows.Media.Brushes.Navy
            Public Shared ReadOnly CheckBoxLabelBackground As System.Windows.Media.Brush = System.Windows.Media.Brushes.White
            Public Shared ReadOnly ComboBoxListForeground As System.Windows.Media.Brush = System.Windows.Media.Brushes.Navy
            Public Shared ReadOnly ComboBoxListBackground As System.Windows.Media.Brush = System.Windows.Media.Brushes.White
            Public Shared ReadOnly DatePickerForeground As System.Windows.Media.Brush = System.Windows.Media.Brushes.Navy
            Public Shared ReadOnly DatePickerBackground As System.Windows.Media.Brush = System.Windows.Media.Brushes.White
            Public Shared ReadOnly DefaultFontRatio As Decimal = 1D
            Public Shared ReadOnly DefaultXRatio As Decimal = 1D
            Public Shared ReadOnly DefaultYRatio As Decimal = 1D
        End Class
#End Region

#Region " Public Properties "
        ''' <summary>
        ''' Six optional texts for WriteHeaderFooter; a slot left Nothing or empty is not drawn.
        ''' </summary>
        Public Structure HeaderFooterInfo
            Public LeftHeader As String
            Public CenterHeader As String
            Public RightHeader As String
            Public LeftFooter As String
            Public CenterFooter As String
            Public RightFooter As String
        End Structure

        ''' <summary>
        ''' Layouts placed on the current page, in the order AddLayout drew them; RefreshMask reads
        ''' the last one, and ClearExcelCellManagers disposes them all when NextPage runs.
        ''' </summary>
        Protected _excelCellManagers As List(Of ExcelLayoutManager) = Nothing
        Public ReadOnly Property ExcelCellManagers As List(Of ExcelLayoutManager)
            Get
                Return _excelCellManagers
            End Get
        End Property

        Protected _checkGroupManagers As Dictionary(Of Integer, CheckGroupManager) = Nothing
        Public ReadOnly Property CheckGroupManagers As Dictionary(Of Integer, CheckGroupManager)
            Get
                Return _checkGroupManagers
            End Get
        End Property

        ''' <summary>
        ''' Number of grid rows already used on the current page; each layout or title row is drawn
        ''' starting at this row and then advances it, and NextPage resets it to zero.
        ''' </summary>
        Public Property LastBottomRow As Integer = 0
        ''' <summary>
        ''' Grid size that divides the drawing area in SetPageSettings; SetInitialSettings raises
        ''' MaxRows to MinRows when it is smaller.
        ''' </summary>
        Public Property MaxCols As Integer = 41
        Public Property MaxRows As Integer = 62
        Public ReadOnly MinRows As Integer = 35
        Protected ReadOnly DefaultFontFamily As String = OutputPDFConstants.FontName_MS_P_Gothic
        ''' <summary>
        ''' Cell size in the layout's own units, which are also the units of border coordinates, as
        ''' opposed to the PDF_ sizes in points that SetPageSettings derives; their ratio gives
        ''' X_Ratio and Y_Ratio.
        ''' </summary>
        Public Property CellWidth As Integer = 21
        Public Property CellHeight As Integer = 21
        ''' <summary>
        ''' Cell size in points; zero until SetPageSettings runs, so every position computed before
        ''' then collapses onto the page edge.
        ''' </summary>
        Public Property PDF_CellWidth As Single = 0
        Public Property PDF_CellHeight As Single = 0
        Public Property PDFFilePath As String = ""
        Protected _pdfDocument As Document = Nothing
        Protected _pdfCanvas As PdfContentByte = Nothing
        ''' <summary>
        ''' Path of the copy made by the root-taking constructor, or empty when no font file was
        ''' found; the external-character drawer falls back to the cell font when it is empty.
        ''' </summary>
        Protected _externalCharacterFontFilePath As String = ""
        Public Property Margin As Thickness = Nothing
        ''' <summary>
        ''' FontRatio scales every cell font size, while X_Ratio and Y_Ratio map border coordinates
        ''' to points in GetPDF_X and GetPDF_Y.
        ''' </summary>
        Public Property FontRatio As Decimal = GeneralOptions.DefaultFontRatio
        Public Property X_Ratio As Decimal = GeneralOptions.DefaultXRatio
        Public Property Y_Ratio As Decimal = GeneralOptions.DefaultYRatio
        ''' <summary>
        ''' Built by SetPageSettings from corner coordinates (left, top, width minus right and left,
        ''' height minus bottom and top); only its Width and Height are read, to size the cells.
        ''' </summary>
        Public Property DrawArea As iTextSharp.text.Rectangle = Nothing

        ''' <summary>
        ''' Cell values by DataKey. Every cell-value lookup in the drawing methods tries this
        ''' dictionary first and reads SecondaryDataDictionary only when the key is absent here, so
        ''' a key present here wins even when its value is empty.
        ''' </summary>
        Protected _dataDictionary As Dictionary(Of Integer, String) = Nothing
        Public Property DataDictionary As Dictionary(Of Integer, String)
            Get
                Return _dataDictionary
            End Get
            Set(value As Dictionary(Of Integer, String))
                _dataDictionary = value
            End Set
        End Property

        ''' <summary>
        ''' Fallback values; may be Nothing, which each reader checks before use.
        ''' </summary>
        Protected _secondaryDataDictionary As Dictionary(Of Integer, String) = Nothing
        Public Property SecondaryDataDictionary As Dictionary(Of Integer, String)
            Get
                Return _secondaryDataDictionary
            End Get
            Set(value As Dictionary(Of Integer, String))
                _secondaryDataDictionary = value
            End Set
        End Property

        ''' <summary>
        ''' Stored for callers; the check-box drawer reads the page key from the root's active work
        ''' page instead.
        ''' </summary>
        Protected _workPageKey As WELDATIA.WorkPageKeys = Nothing
        Public Property WorkPageKey As WELDATIA.WorkPageKeys
            Get
                Return _workPageKey
            End Get
            Set(value As WELDATIA.WorkPageKeys)
                _workPageKey = value
            End Set
        End Property

        Protected _PDFTitle As String = ""
        Public Property PDFTitle As String
            Get
                Return _PDFTitle
            End Get
            Set(value As String)
                _PDFTitle = value
            End Set
        End Property
#End Region

#Region " Constructor/Destructor "
        ''' <summary>
        ''' Set only by the root-taking constructor; the date-picker and check-box drawers
        ''' dereference it, so they need an instance built that way.
        ''' </summary>
        Private _root As WELDATIA.Root = Nothing

        ''' <summary>
        ''' Prepares the external-character font. The part of CombinedExternalCharacterFontFileNames
        ''' before the first '#' is taken as a file path. With no '#' the path stays empty,
        ''' File.Exists is false and nothing is copied. When the file exists, it is copied,
        ''' overwriting, to the root's usable file name, and the drawers load that copy.
        ''' </summary>
        Sub New(ByVal root As WELDATIA.Root, Optional ByVal maxColValue As Integer = 0)
            ' Me.New runs first so the collections and margins exist before the font setup.
            Me.New(maxColValue)
            Me._root = root
            Dim combinedExternalCharacterFontPath As String = ""

            If root.CombinedExternalCharacterFontFileNames.IndexOf("#") >= 0 Then
                combinedExternalCharacterFontPath = root.CombinedExternalCharacterFontFileNames.Substring(0, root.CombinedExternalCharacterFontFileNames.IndexOf("#"))
            End If

            If System.IO.File.Exists(combinedExternalCharacterFontPath) Then
                Dim fontusableUsablePath As String = root.GetUsableExternalCharacterFontFileName
                System.IO.File.Copy(combinedExternalCharacterFontPath, fontusableUsablePath, True)
                Me._externalCharacterFontFilePath = fontusableUsablePath
            End If

        End Sub

        ''' <summary>
        ''' Starts each instance with empty manager collections and the GeneralOptions margins; a
        ''' maxColValue of zero or less keeps the default of 41 columns.
        ''' </summary>
        Sub New(Optional ByVal maxColValue As Integer = 0)
            _excelCellManagers = New List(Of ExcelLayoutManager)
            _checkGroupManagers = New Dictionary(Of Integer, CheckGroupManager)
            LastBottomRow = 0
            If maxColValue > 0 Then MaxCols = maxColValue
            ' Thickness takes left, top, right, bottom, so this is 64 points on the left and 48 on
            ' top.
            Margin = New Thickness(GeneralOptions.LeftMargin, GeneralOptions.TopMargin, GeneralOptions.RightMargin, GeneralOptions.BottomMargin)
        End Sub
#End Region

#Region " Public Methods "
        ''' <summary>
        ''' Copies the grid size from a layout, enforces the minimum row count and recomputes the
        ''' point sizes; the document must already be open because SetPageSettings reads its page
        ''' size.
        ''' </summary>
        Public Sub SetInitialSettings(ByVal em As ExcelLayoutManager, ByVal maxRows As Integer, ByVal contentRows As Integer)
            MaxCols = em.MaxCols
            Me.MaxRows = maxRows
            ' Example: maxRows 30 becomes 35, while 62 stays 62.
            If Me.MaxRows < MinRows Then Me.MaxRows = MinRows
            CellWidth = em.CellWidth
            CellHeight = em.CellHeight
            SetPageSettings()
        End Sub

        ''' <summary>
        ''' Derives the point size of one grid cell and the scaling ratios from the page size,
        ''' margins and grid size. With A4 (595 × 842 points) and the default margins, the rectangle
        ''' spans 64 to 531 across and 48 to 794 down, so Width is 467 and Height 746. With 41
        ''' columns and 62 rows, a cell is about 11.39 by 12.03 points.
        ''' </summary>
        Public Sub SetPageSettings()
            DrawArea = New iTextSharp.text.Rectangle(CSng(Margin.Left), _
                                     CSng(Margin.Top), _
                                     CSng(_pdfDocument.PageSize.Width - Margin.Right - Margin.Left), _
                                     CSng(_pdfDocument.PageSize.Height - Margin.Bottom - Margin.Top))
            ' A layout whose cells are 22 units high and whose row count is exactly 35 is given 50
            ' rows instead, which makes each cell shorter.
            If CellHeight = 22 AndAlso MaxRows = 35 Then MaxRows = 50
            PDF_CellWidth = CSng(DrawArea.Width / MaxCols)
            PDF_CellHeight = CSng(DrawArea.Height / MaxRows)

            ' Continuing the example with 21-unit cells: X_Ratio ≈ 11.39 / 21 ≈ 0.542 and Y_Ratio
            ' ≈ 12.03 / 21 ≈ 0.573.
            X_Ratio = CDec(PDF_CellWidth / CellWidth)
            Y_Ratio = CDec(PDF_CellHeight / CellHeight)
            Dim isWidthFontSetting As Boolean = True
            ' Font sizes shrink by the width-to-height ratio, about 0.946 in the example. A ratio
            ' above 1 or below 0.7 falls back to 1, so FontRatio always ends between 0.7 and 1.
            FontRatio = X_Ratio / Y_Ratio
            If CDbl(FontRatio) > 1 Then FontRatio = 1
            If CDbl(FontRatio) < 0.7 Then FontRatio = 1

        End Sub

        ''' <summary>
        ''' Records the path and opens the document through BeginMultiPDFPages; an empty path leaves
        ''' no document open.
        ''' </summary>
        Public Function StartOutputPDF(ByVal path As String) As Boolean
            Dim result As Boolean = False
            PDFFilePath = path
            If Not BeginMultiPDFPages(PDFFilePath) Then Return result

            Return result
        End Function


        ''' <summary>
        ''' Starts a fresh page and returns placement to row 0; the finished page's layouts are
        ''' disposed even when no document is open.
        ''' </summary>
        Public Sub NextPage()
            If _pdfDocument IsNot Nothing Then

                _pdfDocument.NewPage()
                LastBottomRow = 0

            End If
            ClearExcelCellManagers()

        End Sub

        ''' <summary>
        ''' Each manager is removed from the list before it is disposed, so the list never holds a
        ''' disposed entry.
        ''' </summary>
        Public Sub ClearExcelCellManagers()

            Do While _excelCellManagers.Count > 0
                Dim em As ExcelLayoutManager = _excelCellManagers(0)
                _excelCellManagers.RemoveAt(0)
                em.Dispose()
            Loop
            _excelCellManagers.Clear()

        End Sub

        ''' <summary>
        ''' Closing the iTextSharp document writes out the content and closes the file stream given
        ''' to the writer. It returns False only when no document was ever opened, and Dispose does
        ''' not do this step.
        ''' </summary>
        Public Function EndOutputPDF() As Boolean
            Dim result As Boolean = False
            If _pdfDocument IsNot Nothing Then
                _pdfDocument.Close()
                result = True
            End If

            Return result
        End Function

        ''' <summary>
        ''' An empty path returns True without creating anything. Otherwise this creates an A4
        ''' document, applies the margins (SetMargins takes left, right, top, bottom) and binds a
        ''' writer to a new file stream that truncates any existing file. It then opens the document
        ''' and keeps the writer's direct content as the canvas. Drawing on direct content uses
        ''' absolute coordinates that the document margins don't move, so the drawers add Margin
        ''' themselves as an offset.
        ''' </summary>
        Protected Function BeginMultiPDFPages(ByVal pdfFilePath As String) As Boolean
            Dim result As Boolean = True
            If pdfFilePath = "" Then Return result

            Try
                _pdfDocument = New Document(PageSize.A4)
                Me._pdfDocument.SetMargins(CSng(Margin.Left), CSng(Margin.Right), CSng(Margin.Top), CSng(Margin.Bottom))
                ' GetInstance ties the writer to the document before Open, as iTextSharp requires;
                ' the stream is closed later together with the document.
                Dim writer As iTextSharp.text.pdf.PdfWriter = iTextSharp.text.pdf.PdfWriter.GetInstance(_pdfDocument, New System.IO.FileStream(pdfFilePath, IO.FileMode.Create))
                _pdfDocument.Open()
                _pdfCanvas = writer.DirectContent
            Catch ex As Exception
                ' Any failure, for example the target file being held open elsewhere, shows an
                ' exclamation message and returns False.
                System.Windows.MessageBox.Show("指定したファイル名のPDFが使用中の可能性があります。", "Error", MessageBoxButton.OK, MessageBoxImage.Exclamation)
                result = False
            End Try
            Return result
        End Function

        ''' <summary>
        ''' Draws up to six single-line labels in 9-point Mincho: headers in row 0, one row above
        ''' the grid, and footers in row MaxRows + 1, one row below it. Left slots sit in column 1,
        ''' center slots in column MaxCols \ 2 (20 for 41 columns) and right slots in column
        ''' MaxCols, each aligned toward its side. The offset is the plain margin without
        ''' LastBottomRow, so positions are relative to the page, not to the layouts drawn so far.
        ''' </summary>
        Public Sub WriteHeaderFooter(ByVal info As OutputPDF.HeaderFooterInfo)
            For col As Integer = 0 To 5
                Dim text As String = ""
                Dim em As New ExcelElements.LabelCell
                Select Case col
                    Case 0
                        em.Text = info.LeftHeader
                        em.Col = 1
                        em.Row = 0
                        em.AlignHorizontal = ExcelHorizontalAlignTypes.Left
                        em.AlignVertical = ExcelVerticalAlignTypes.Top
                    Case 1
                        em.Text = info.CenterHeader
                        em.Col = MaxCols \ 2
                        em.Row = 0
                        em.AlignHorizontal = ExcelHorizontalAlignTypes.Center
                        em.AlignVertical = ExcelVerticalAlignTypes.Top
                    Case 2
                        em.Text = info.RightHeader
                        em.Col = MaxCols
                        em.Row = 0
                        em.AlignHorizontal = ExcelHorizontalAlignTypes.Right
                        em.AlignVertical = ExcelVerticalAlignTypes.Top
                    Case 3
                        em.Text = info.LeftFooter
                        em.Col = 1
                        em.Row = MaxRows + 1
                        em.AlignHorizontal = ExcelHorizontalAlignTypes.Left
                        em.AlignVertical = ExcelVerticalAlignTypes.Bottom
                    Case 4
                        em.Text = info.CenterFooter
                        em.Col = MaxCols \ 2
                        em.Row = MaxRows + 1
                        em.AlignHorizontal = ExcelHorizontalAlignTypes.Center
                        em.AlignVertical = ExcelVerticalAlignTypes.Bottom
                    Case 5
                        em.Text = info.RightFooter
                        em.Col = MaxCols
                        em.Row = MaxRows + 1
                        em.AlignHorizontal = ExcelHorizontalAlignTypes.Right
                        em.AlignVertical = ExcelVerticalAlignTypes.Bottom
                End Select
                ' Empty slots are skipped. The span is a single cell, and text wider than that
                ' cell is not wrapped because multiline is False; readData is False, so only the
                ' info text is shown.
                If em.Text IsNot Nothing AndAlso em.Text.Length > 0 Then
                    em.Col2 = em.Col
                    em.Row2 = em.Row
                    em.FontSize = 9.0
                    em.FontFamily = New System.Windows.Media.FontFamily(OutputPDFConstants.FontName_MS_P_Mincho)
                    PDF_DrawLabel(em, Margin, New Windows.Point(Margin.Left, Margin.Top), False, False)
                End If
            Next
        End Sub

        ''' <summary>
        ''' Draws one layout below what is already on the page. The two guards show a message and
        ''' draw nothing when StartOutputPDF hasn't created the document or canvas. Masks are
        ''' painted before the cells, so cells and borders land on top of the gray. RefreshMask must
        ''' run before LastBottomRow advances because it takes its vertical offset from it.
        ''' </summary>
        Public Overridable Sub AddLayout(ByVal em As ExcelLayoutManager)
            Dim assembly As System.Reflection.Assembly = System.Reflection.Assembly.GetExecutingAssembly()
            Dim assemblyName As String = assembly.GetName().Name
            If _pdfDocument Is Nothing Then
                System.Windows.MessageBox.Show("iText.Documentが生成されていません。", assemblyName, MessageBoxButton.OK, MessageBoxImage.Exclamation)
                Return
            End If
            If _pdfCanvas Is Nothing Then
                System.Windows.MessageBox.Show("DirectContentが生成されていません。", assemblyName, MessageBoxButton.OK, MessageBoxImage.Exclamation)
                Return
            End If

            ' MaxCols only grows here, which affects later title-row widths and header positions;
            ' the point cell width changes only when SetPageSettings runs again.
            If em.MaxCols > MaxCols Then
                MaxCols = em.MaxCols
            End If
            ExcelCellManagers.Add(em)
            If em.MaskRangeGroups.Count > 0 Then RefreshMask()
            DrawControls(em, LastBottomRow)
            ' Example: two layouts of 20 rows each occupy page rows 0–19 and 20–39.
            LastBottomRow += em.MaxRows
        End Sub

        'タイトル行
        Public Overridable Sub InsertTitleRow(ByVal titleText As String)

            ' The offset puts row 1 of the title box at the next free row of the page.
            Dim drawOffset As New System.Windows.Point(Margin.Left, Margin.Top + LastBottomRow * PDF_CellHeight)

            '罫線
            For i As Integer = 0 To 3
                ' Four medium black edges form a box one cell high and MaxCols cells wide, in
                ' layout units that PDF_DrawLine scales by X_Ratio and Y_Ratio; with 41 columns of
                ' 21 units, the top edge spans 861 units, about 467 points.
                Dim bd As New ExcelBorder
                bd.LineStyle = XlLineStyleTypes.xlContinuous
                Select Case i
                    Case 0  '左線
                        bd.EdgeKey = XlBordersIndexTypes.xlEdgeLeft
                        bd.X1 = 0
                        bd.X2 = 0
                        bd.Y1 = 0
                        bd.Y2 = bd.Y1 + CellHeight
                    Case 1  '上線
                        bd.EdgeKey = XlBordersIndexTypes.xlEdgeTop
                        bd.X1 = 0
                        bd.X2 = MaxCols * CellWidth
                        bd.Y1 = 0
                        bd.Y2 = bd.Y1
                    Case 2  '右線
                        bd.EdgeKey = XlBordersIndexTypes.xlEdgeRight
                        bd.X1 = MaxCols * CellWidth
                        bd.X2 = bd.X1
                        bd.Y1 = 0
                        bd.Y2 = bd.Y1 + CellHeight
                    Case 3  '下線
                        bd.EdgeKey = XlBordersIndexTypes.xlEdgeBottom
                        bd.X1 = 0
                        bd.X2 = MaxCols * CellWidth
                        bd.Y1 = CellHeight
                        bd.Y2 = bd.Y1
                End Select
                bd.Weight = XlBorderWeightTypes.xlMedium
                bd.Color = Colors.Black
                PDF_DrawLine(bd, drawOffset)
            Next


            '表題
            Dim em As New ExcelElements.LabelCell
            ' The title is a bold, italic 10-point label spanning every column of the box's row,
            ' left aligned and vertically centered, drawn after the edges.
            em.Text = titleText
            em.Row = 1
            em.Row2 = em.Row
            em.Col = 1
            em.Col2 = MaxCols
            em.Width = MaxCols * CellWidth
            em.AlignHorizontal = ExcelHorizontalAlignTypes.Left
            em.AlignVertical = ExcelVerticalAlignTypes.Center
            em.FontFamily = New System.Windows.Media.FontFamily(DefaultFontFamily)
            em.FontSize = 10
            em.FontBold = True
            em.FontItalic = True
            em.ForeColor = Colors.Black

            PDF_DrawLabel(em, Margin, drawOffset)

            ' The title consumes exactly one grid row.
            LastBottomRow = LastBottomRow + 1

        End Sub

#End Region

#Region " Protected Methods "
        ''' <summary>
        ''' Draws every printable cell of one layout with its top row at topRow, then all of its
        ''' borders, so borders always lie over cell content. The local margin of zero shadows the
        ''' Margin property, so the page margin enters only through drawOffset.
        ''' </summary>
        Protected Overridable Sub DrawControls(ByVal em As ExcelLayoutManager, ByVal topRow As Integer)
            Dim drawOffset As New Windows.Point(Margin.Left, Margin.Top + topRow * PDF_CellHeight)

            For Each item As CellBase In em.Cells
                If item.NotPrint = False Then
                    Dim margin As New Thickness(0)
                    ' Cell types other than these five are not drawn.
                    Select Case item.CellType
                        Case ExcelCellTypes.Label, ExcelCellTypes.Merged
                            ' Labels pass readData True so that a label with a DataKey shows its
                            ' stored value; the input types fetch their own values.
                            PDF_DrawLabel(DirectCast(item, LabelCell), margin, drawOffset, True)
                        Case ExcelCellTypes.TextInput
                            PDF_DrawTextBox(item, margin, drawOffset)
                        Case ExcelCellTypes.CheckBox
                            PDF_DrawCheckBox(DirectCast(item, CheckBoxCell), margin, drawOffset)
                        Case ExcelCellTypes.ComboBox
                            PDF_DrawComboBox(DirectCast(item, ComboBoxCell), margin, drawOffset)
                        Case ExcelCellTypes.DatePicker
                            PDF_DrawDatePicker(item, margin, drawOffset)
                    End Select
                End If
            Next
            '罫線描画
            For Each bd As ExcelBorder In em.Borders
                PDF_DrawLine(bd, drawOffset)
            Next
        End Sub

        ''' <summary>
        ''' Fills the cell's span with its BackColor, stroking the edge at zero width in the same
        ''' color so the outline doesn't differ from the fill. The bottom is recomputed as RowCount
        ''' cell heights below the top of the span.
        ''' </summary>
        Protected Sub PDF_DrawCellBackground(ByVal item As CellBase, ByVal margin As Thickness, ByVal offset As Windows.Point)
            'セルの背景色を描画
            Dim rect As iTextSharp.text.Rectangle = Nothing
            rect = GetCellRect(item.Row, item.Col, item.Row2, item.Col2)
            Dim CellRect As New iTextSharp.text.Rectangle(rect)
            CellRect.Left = rect.Left
            CellRect.Top = rect.Top
            CellRect.Right = rect.Right
            CellRect.Bottom = rect.Top - (PDF_CellHeight * item.RowCount)
            _pdfCanvas.SaveState()
            _pdfCanvas.SetLineWidth(0F)
            _pdfCanvas.SetRGBColorFill(item.BackColor.R, item.BackColor.G, item.BackColor.B)
            ' Page coordinates: x moves right by the offset and y moves down by it, because PDF y
            ' grows upward.
            _pdfCanvas.Rectangle(CSng(CellRect.Left + offset.X), CSng(CellRect.Bottom - offset.Y), CellRect.Width, CellRect.Height)
            _pdfCanvas.SetRGBColorStroke(item.BackColor.R, item.BackColor.G, item.BackColor.B)
            _pdfCanvas.FillStroke()
            _pdfCanvas.RestoreState()

        End Sub

        ''' <summary>
        ''' Prints a date picker's value as a Japanese year-month-day line in the column after the
        ''' picker, keeping a blank template when there is no value or it can't be parsed. Whether
        ''' an era year or a Western year appears depends on both the stored text and the document's
        ''' wareki setting. The method changes the thread's CurrentCulture while it parses and
        ''' formats.
        ''' </summary>
        Protected Sub PDF_DrawDatePicker(ByVal item As CellBase, ByVal margin As Thickness, ByVal offset As Windows.Point)
            Dim rect As iTextSharp.text.Rectangle = Nothing
            rect = GetCellRect(item.Row, item.Col, item.Row2, item.Col2)

            Dim dataText As String = ""
            If _dataDictionary IsNot Nothing AndAlso _dataDictionary.ContainsKey(item.DataKey) Then
                dataText = _dataDictionary(item.DataKey)
            ElseIf _secondaryDataDictionary IsNot Nothing AndAlso _secondaryDataDictionary.ContainsKey(item.DataKey) Then
                dataText = _secondaryDataDictionary(item.DataKey)
            End If

            Dim tempItem As New ExcelElements.LabelCell
            tempItem.Import(item)
            ' The date is printed one column to the right of the picker's own cell. A picker of
            ' one column gets that next column.
            tempItem.Col += 1
            tempItem.Col2 = Math.Max(tempItem.Col, tempItem.Col2)
            ' Blank template with full-width spaces where the numbers go; it stays when the value
            ' is empty or can't be parsed.
            tempItem.Text = "　　 年　　月　　日"

            If dataText.Length > 0 Then
                Dim datValue As Date = Nothing
                Dim yearText As String = ""
                Dim monthText As String = ""
                Dim dayText As String = ""

                ' ja-JP with user overrides enabled; its calendar is swapped before each parse or
                ' format so that parsing and the "ggy" and "yyyy" patterns follow the intended
                ' calendar.
                Dim ci As New System.Globalization.CultureInfo("ja-JP", True)

                ' A value whose first two characters are "20" is treated as a Western date. With
                ' wareki on, it is parsed under the Gregorian calendar and formatted with "ggy"
                ' under the Japanese calendar, which gives the era name and era year; with wareki
                ' off, the year stays numeric.
                If Mid(dataText, 1, 2) = "20" Then
                    If Me._root.ActiveDocument.Properties.IsWarekiDate Then
                        If IsDate(dataText) Then
                            ci.DateTimeFormat.Calendar = New System.Globalization.GregorianCalendar()
                            System.Threading.Thread.CurrentThread.CurrentCulture = ci
                            datValue = CDate(dataText)
                            ci.DateTimeFormat.Calendar = New System.Globalization.JapaneseCalendar()
                            System.Threading.Thread.CurrentThread.CurrentCulture = ci
                            yearText = Format(datValue, "ggy")
                        End If
                    Else
                        ci.DateTimeFormat.Calendar = New System.Globalization.GregorianCalendar()
                        System.Threading.Thread.CurrentThread.CurrentCulture = ci
                        If Date.TryParse(dataText, datValue) Then
                            yearText = datValue.Year.ToString()
                        End If
                    End If
                Else
                    ' Any other value is treated as an era date and parsed under the Japanese
                    ' calendar. With wareki off it is written as a four-digit Western year; with
                    ' wareki on it keeps the era name and year.
                    If Me._root.ActiveDocument.Properties.IsWarekiDate = False Then
                        If IsDate(dataText) Then
                            ci.DateTimeFormat.Calendar = New System.Globalization.JapaneseCalendar()
                            System.Threading.Thread.CurrentThread.CurrentCulture = ci
                            datValue = CDate(dataText)
                            ci.DateTimeFormat.Calendar = New System.Globalization.GregorianCalendar()
                            System.Threading.Thread.CurrentThread.CurrentCulture = ci
                            yearText = Format(datValue, "yyyy")
                        End If
                    Else
                        ci.DateTimeFormat.Calendar = New System.Globalization.JapaneseCalendar()
                        System.Threading.Thread.CurrentThread.CurrentCulture = ci
                        If Date.TryParse(dataText, datValue) Then
                            yearText = Format(datValue, "ggy")
                        End If
                    End If
                End If
                ' A failed parse leaves datValue at Nothing, which is Date.MinValue, so the
                ' template stays. Example: "2020/04/01" with wareki off gives "2020 年  4 月  1 日",
                ' with month and day padded to two characters with spaces.
                If datValue <> Nothing Then
                    monthText = datValue.Month.ToString().PadLeft(2)
                    dayText = datValue.Day.ToString().PadLeft(2)
                    tempItem.Text = yearText & " 年 " & monthText & " 月 " & dayText & " 日"
                End If

                ' The thread culture is left as ja-JP with the calendar matching the wareki
                ' setting; this step runs only when a value was present.
                If Me._root.ActiveDocument.Properties.IsWarekiDate Then
                    ci.DateTimeFormat.Calendar = New System.Globalization.JapaneseCalendar()
                Else
                    ci.DateTimeFormat.Calendar = New System.Globalization.GregorianCalendar()
                End If
                System.Threading.Thread.CurrentThread.CurrentCulture = ci
            End If
            ' readData is False, so the label prints tempItem.Text instead of looking up a value
            ' under the picker's key.
            PDF_DrawLabel(tempItem, margin, offset, False)

        End Sub

        ''' <summary>
        ''' Draws a text box's stored value as a label with the box's own position and style;
        ''' nothing is drawn for an empty or missing value.
        ''' </summary>
        Protected Sub PDF_DrawTextBox(ByVal item As CellBase, ByVal margin As Thickness, ByVal offset As Windows.Point)
            Dim rect As iTextSharp.text.Rectangle = Nothing
            rect = GetCellRect(item.Row, item.Col, item.Row2, item.Col2)

            Dim dataText As String = ""
            If _dataDictionary IsNot Nothing AndAlso _dataDictionary.ContainsKey(item.DataKey) Then
                dataText = _dataDictionary(item.DataKey)
            ElseIf _secondaryDataDictionary IsNot Nothing AndAlso _secondaryDataDictionary.ContainsKey(item.DataKey) Then
                dataText = _secondaryDataDictionary(item.DataKey)
            End If

            If dataText.Length > 0 Then
                Dim tempItem As New ExcelElements.LabelCell
                tempItem.Import(item)
                tempItem.Text = dataText
                PDF_DrawLabel(tempItem, margin, offset)
            End If
        End Sub

        ''' <summary>
        ''' Same as the text box: the stored text is drawn as a label over the combo's cells, and
        ''' nothing is drawn when there is no value.
        ''' </summary>
        Protected Sub PDF_DrawComboBox(ByVal item As ComboBoxCell, ByVal margin As Thickness, ByVal offset As Windows.Point)
            Dim rect As iTextSharp.text.Rectangle = Nothing
            rect = GetCellRect(item.Row, item.Col, item.Row2, item.Col2)

            Dim dataText As String = ""
            If _dataDictionary IsNot Nothing AndAlso _dataDictionary.ContainsKey(item.DataKey) Then
                dataText = _dataDictionary(item.DataKey)
            ElseIf _secondaryDataDictionary IsNot Nothing AndAlso _secondaryDataDictionary.ContainsKey(item.DataKey) Then
                dataText = _secondaryDataDictionary(item.DataKey)
            End If
            If dataText.Length > 0 Then
                Dim tempItem As New ExcelElements.LabelCell
                tempItem.Import(item)
                tempItem.Text = dataText
                PDF_DrawLabel(tempItem, margin, offset)
            End If

        End Sub

        ''' <summary>
        ''' Draws a square in the first row of the cell, a tick inside it when the stored value is
        ''' "True", and the cell's caption in the following column.
        ''' </summary>
        Protected Sub PDF_DrawCheckBox(ByVal item As CheckBoxCell, ByVal margin As Thickness, ByVal offset As Windows.Point)
            ' The square is 60 percent of a row's height, or a fixed 8.5 points on the BELS_申請書
            ' work page, and squareMargin centers it in the row. Example: 12-point rows give a
            ' 7.2-point square and a 2.4-point margin.
            Dim squareSize As Single = CSng(PDF_CellHeight * 0.6)

            If _root.ActiveWorkPage.Key = WELDATIA.WorkPageKeys.BELS_申請書 Then

                squareSize = 8.5F

            End If


            Dim squareMargin As Single = CSng((PDF_CellHeight - squareSize) / 2)
            ' In cells more than 1.5 times taller than wide, the square is 80 percent of the width
            ' instead, so it fits across the cell; this also overrides the fixed size.
            If PDF_CellHeight > (PDF_CellWidth * 1.5) Then
                squareSize = CSng(PDF_CellWidth * 0.8)
                squareMargin = CSng((PDF_CellHeight - squareSize) / 2)
            End If

            Dim rect As iTextSharp.text.Rectangle = Nothing
            ' The range passes row twice, so only the first row is used and the square's default
            ' position is inside that row.
            rect = GetCellRect(item.Row, item.Col, item.Row, item.Col2)
            Dim CellRect As New iTextSharp.text.Rectangle(rect)
            CellRect.Left = rect.Left
            CellRect.Top = rect.Top
            CellRect.Right = rect.Right
            CellRect.Bottom = rect.Top - PDF_CellHeight

            'チェックボックスの描画
            'チェックボックス単体描画
            Dim checkSize As Single = CSng(CellRect.Top - offset.Y - squareMargin - (CellRect.Bottom - offset.Y + squareMargin))
            ' checkSize works out to the row height minus two margins, which is squareSize again:
            ' 12 − 2 × 2.4 = 7.2.
            Dim checkSq As New iTextSharp.text.Rectangle(CSng(CellRect.Left + offset.X + squareMargin), CSng(CellRect.Bottom - offset.Y + squareMargin), _
                                                         CSng(CellRect.Left + offset.X + squareMargin + checkSize), CSng(CellRect.Bottom - offset.Y + squareMargin + checkSize))

            ' Top alignment restates the default top position. Center moves the square down by
            ' half of the extra rows plus half a margin: with RowCount 3 and 12-point rows that is
            ' 12 + 1.2 = 13.2 points. Bottom leaves it in the first row.
            Select Case item.AlignVertical
                Case ExcelVerticalAlignTypes.Top
                    If item.RowCount > 0 Then
                        checkSq.Top = CSng(CellRect.Top - offset.Y - squareMargin)
                        checkSq.Bottom = checkSq.Top - checkSize
                    End If
                Case ExcelVerticalAlignTypes.Center
                    If item.RowCount > 0 Then
                        checkSq.Top -= ((item.RowCount * PDF_CellHeight - PDF_CellHeight) / 2 + squareMargin / 2)
                        checkSq.Bottom -= ((item.RowCount * PDF_CellHeight - PDF_CellHeight) / 2 + squareMargin / 2)
                    End If
                Case ExcelVerticalAlignTypes.Bottom
            End Select
            ' A check box without a caption is centered across the cell's full width; with a
            ' caption it stays at the left.
            If item.ColCount > 0 AndAlso item.Text.Trim().Length = 0 Then
                checkSq.Left = CSng(CellRect.Left + (CellRect.Width - checkSize) / 2 + offset.X)
                checkSq.Right = CSng(CellRect.Left + (CellRect.Width - checkSize) / 2 + checkSize + offset.X)
            End If

            _pdfCanvas.SaveState()
            _pdfCanvas.SetLineWidth(0.8F)
            _pdfCanvas.Rectangle(checkSq.Left, checkSq.Bottom, checkSq.Width, checkSq.Height)
            _pdfCanvas.SetRGBColorStroke(0, 0, 0)
            _pdfCanvas.Stroke()

            'チェックが入っている場合中に線を引く
            Dim isChecked As Boolean = False
            ' Checked only when the value equals True.ToString(), that is "True"; a key present in
            ' the first dictionary decides even when the second dictionary holds "True".
            If _dataDictionary IsNot Nothing AndAlso _dataDictionary.ContainsKey(item.DataKey) Then
                If _dataDictionary(item.DataKey) = True.ToString() Then
                    isChecked = True
                End If
            ElseIf _secondaryDataDictionary IsNot Nothing AndAlso _secondaryDataDictionary.ContainsKey(item.DataKey) Then
                If _secondaryDataDictionary(item.DataKey) = True.ToString() Then
                    isChecked = True
                End If
            End If

            If isChecked Then
                ' The tick is a two-segment path. It starts a sixth of the width in from the left
                ' at mid height, runs down to the bottom center a sixth up, then rises to a sixth
                ' inside the top-right corner.
                Dim mCenterX As Single = checkSq.Width / 2
                Dim mCenterY As Single = checkSq.Height / 2

                Dim mLineWidth As Single = checkSq.Width / 6
                _pdfCanvas.SetLineWidth(1.0F)
                _pdfCanvas.SetLineCap(PdfContentByte.LINE_CAP_BUTT)

                _pdfCanvas.MoveTo(checkSq.Left + mLineWidth, checkSq.Bottom + mCenterY)
                _pdfCanvas.LineTo(checkSq.Left + mCenterX, checkSq.Bottom + mLineWidth)
                _pdfCanvas.LineTo(checkSq.Right - mLineWidth, checkSq.Top - mLineWidth)

                _pdfCanvas.SetRGBColorStroke(0, 0, 0)
                _pdfCanvas.Stroke()

            End If
            ' RestoreState undoes the line width, cap and stroke color set above.
            _pdfCanvas.RestoreState()

            '文字が入っている場合、セルの右にテキストを描画
            If item.Text.Length > 0 Then
                ' The caption starts one column right of the box, left and top aligned; a
                ' one-column box gets that next column as its whole span.
                Dim tempItem As New ExcelElements.LabelCell
                tempItem.Import(item)
                tempItem.Col += 1
                tempItem.Col2 = Math.Max(tempItem.Col, tempItem.Col2)
                tempItem.AlignHorizontal = ExcelHorizontalAlignTypes.Left  '左寄せで印字します
                tempItem.AlignVertical = ExcelVerticalAlignTypes.Top
                PDF_DrawLabel(tempItem, margin, offset)
            End If

        End Sub

        ''' <summary>
        ''' Central text drawer. Distributed alignment goes to PDF_DrawLabel_Distributed, and text
        ''' with private-use or surrogate characters goes to
        ''' PDF_DrawLabel_IncludedExternalCharacter. Anything else is wrapped into rows and drawn
        ''' row by row in an embedded font chosen by GetFontPath. With readData and a positive
        ''' DataKey, the dictionary value replaces the cell text; multiline False keeps the whole
        ''' text on one row.
        ''' </summary>
        Protected Sub PDF_DrawLabel(ByVal item As LabelCell, ByVal margin As Thickness, ByVal offset As Windows.Point, Optional readData As Boolean = False, Optional multiline As Boolean = True)
            If item.AlignHorizontal = ExcelHorizontalAlignTypes.Distributed Then
                ' readData isn't passed on, so distributed cells always show their own Text.
                PDF_DrawLabel_Distributed(item, margin, offset, False)
                Return
            End If

            Dim rect As iTextSharp.text.Rectangle = Nothing
            rect = GetCellRect(item.Row, item.Col, item.Row2, item.Col2)
            _pdfCanvas.SaveState()

            Dim fontName As String = GetFontPath(item.FontFamily.ToString())
            ' IDENTITY_H with EMBEDDED embeds the face with Unicode encoding so any glyph the face
            ' contains can be shown; a new BaseFont is created on every call.
            Dim font As BaseFont = BaseFont.CreateFont(fontName, BaseFont.IDENTITY_H, BaseFont.EMBEDDED)

            '文字を描画
            Dim fontSize As Single = CSng(item.FontSize * FontRatio)  'プリンタ用フォントでエミュレーションする場合
            ' Trailing whitespace is trimmed from the cell's own text but not from dictionary
            ' values.
            Dim text As String = item.Text.TrimEnd
            If readData AndAlso item.DataKey > 0 Then
                If _dataDictionary IsNot Nothing AndAlso _dataDictionary.ContainsKey(item.DataKey) Then
                    text = _dataDictionary(item.DataKey)
                ElseIf _secondaryDataDictionary IsNot Nothing AndAlso _secondaryDataDictionary.ContainsKey(item.DataKey) Then
                    text = _secondaryDataDictionary(item.DataKey)
                End If
            End If
            ' The resolved text is written into item.Text before handing over, so the caller's
            ' cell object keeps the data value afterwards.
            If Me.InstrExternalStr(text) >= 0 Then
                item.Text = text
                PDF_DrawLabel_IncludedExternalCharacter(item, margin, offset, readData, multiline)
                Return
            End If
            Dim textWidth As Single = font.GetWidthPoint(text, fontSize)
            Dim textRows As New List(Of String)

            If multiline Then
                Dim checkText As Integer = 1
                Dim haystack = text
                Dim peekText As String = ""
                ' The text is wrapped by growing a prefix one character at a time. Once the prefix
                ' width plus half the font size passes the cell width, the last prefix that fitted
                ' becomes a row, which holds at least one character. The loop stops two characters
                ' short of the end, and the block after it places the remainder.
                While checkText < (haystack.Length - 1)
                    Dim checkTarget = haystack.Substring(0, checkText)
                    Dim checkWidth As Single = font.GetWidthPoint(checkTarget, fontSize)
                    ' Example: in a 50-point cell with 10-point full-width characters, five
                    ' characters measure 50 and 50 + 5 > 50, so the first row gets four
                    ' characters.
                    If (checkWidth + fontSize / 2) > rect.Width AndAlso checkText > 1 Then
                        textRows.Add(peekText)
                        haystack = haystack.Substring(peekText.Length)
                        checkText = 1
                        peekText = ""
                        Continue While
                    End If
                    Dim targetChar As String = checkTarget.Substring(checkText - 1, 1)
                    ' A line feed ends the row at the text before it and is itself dropped.
                    If targetChar = vbLf Then
                        textRows.Add(peekText)
                        haystack = haystack.Substring(peekText.Length + 1)
                        checkText = 1
                        peekText = ""
                        Continue While
                    End If
                    peekText = checkTarget
                    checkText += 1
                End While
                ' The remainder test measures only the first checkText characters. When they
                ' overflow, the last prefix that fitted becomes a row and the rest follows as a
                ' final row. Continuing the example, an eight-character text splits four and four.
                ' Empty text yields no rows and draws nothing.
                If haystack.Length > 0 Then
                    Dim lastTarget = ""
                    lastTarget = haystack.Substring(0, checkText)
                    Dim lastWidth As Single = font.GetWidthPoint(lastTarget, fontSize)
                    If (lastWidth + fontSize / 2) > rect.Width Then
                        If peekText.Length > 0 Then
                            textRows.Add(peekText)
                            haystack = haystack.Substring(peekText.Length)
                        End If
                        textRows.Add(haystack)
                    Else
                        textRows.Add(haystack)
                    End If
                End If
            Else
                textRows.Add(text)
            End If

            'テキスト印字位置（左上)
            Dim lastTopPos As New System.Windows.Point(rect.Left + offset.X, rect.Top - PDF_CellHeight - offset.Y + GetTextBottomMargin(fontSize))
            ' The starting baseline sits GetTextBottomMargin above the lower edge of the span's
            ' first row; with 12-point rows and 10-point text that is (12 − 8) / 2 = 2 points.
            Dim alignType As Integer = 0
            ' Left and right text is inset by a tenth of a cell width; centered and right-aligned
            ' rows are repositioned in the loop below from each row's own width.
            Dim leftMargin As Single = CSng(PDF_CellWidth * 0.1)
            Select Case item.AlignHorizontal
                Case ExcelHorizontalAlignTypes.Center
                    alignType = 1
                    lastTopPos.X = rect.Left + rect.Width / 2 + offset.X
                Case ExcelHorizontalAlignTypes.Right
                    alignType = 2
                    lastTopPos.X = rect.Right + offset.X - leftMargin
                Case Else
                    lastTopPos.X += leftMargin
            End Select
            ' Top keeps the first-row baseline. Center places the block of rows, each one font
            ' size tall, in the middle of the span, but a one-row cell with one text row keeps the
            ' default baseline, which GetTextBottomMargin already centers. Bottom moves the
            ' baseline to the span's last row only for spans of more than one row.
            Select Case item.AlignVertical
                Case ExcelVerticalAlignTypes.Top
                Case ExcelVerticalAlignTypes.Center
                    If item.RowCount > 1 Then
                        lastTopPos.Y = rect.Top - (rect.Height - fontSize * textRows.Count) / 2 - offset.Y - fontSize
                    Else
                        If textRows.Count > 1 Then
                            lastTopPos.Y = rect.Top - (rect.Height - fontSize * textRows.Count) / 2 - offset.Y - fontSize
                        End If
                    End If
                Case ExcelVerticalAlignTypes.Bottom
                    If item.RowCount > 1 Then
                        lastTopPos.Y = rect.Bottom + GetTextBottomMargin(fontSize) - offset.Y
                    End If
            End Select

            Dim rowCnt As Integer = 0
            For Each textRow As String In textRows
                rowCnt += 1
                If rowCnt > textRows.Count Then Exit For
                Dim textRowWidth As Single = font.GetWidthPoint(textRow, fontSize)
                Dim lastLeftPos As Single = CSng(lastTopPos.X)
                Select Case alignType
                    Case 2
                        lastLeftPos = CSng(rect.Right + offset.X - leftMargin - textRowWidth)
                    Case 1
                        lastLeftPos = CSng(rect.Left + rect.Width / 2 + offset.X - textRowWidth / 2)
                End Select
                _pdfCanvas.BeginText()
                ' Bold is imitated by stroking the glyph outlines with 0.2-point lines on top of
                ' the fill.
                If item.FontBold Then
                    _pdfCanvas.SetLineWidth(0.2F)
                    _pdfCanvas.SetTextRenderingMode(PdfContentByte.TEXT_RENDER_MODE_FILL_STROKE)
                End If
                If item.Text.IndexOf("http") > -1 Then
                    _pdfCanvas.MoveTo(lastLeftPos, CSng(lastTopPos.Y - 2))
                    _pdfCanvas.LineTo(lastLeftPos + textRowWidth, CSng(lastTopPos.Y - 2))
                End If

                _pdfCanvas.SetFontAndSize(font, fontSize)
                ' Rows beyond the cell's RowCount are still drawn below it. Only when there are at
                ' least two such extra rows does the last row lose its final character to an
                ' ellipsis. The second check below repeats this, and applied to a row already
                ' ending in the ellipsis it leaves the row unchanged.
                If rowCnt > item.RowCount Then
                    If rowCnt = textRows.Count AndAlso textRows.Count > item.RowCount + 1 AndAlso textRow.Length > 0 Then
                        textRow = textRow.Substring(0, textRow.Length - 1) & "…"
                    End If
                End If

                Select Case rowCnt
                    Case Is = item.RowCount
                    Case Is > item.RowCount
                        If rowCnt = textRows.Count AndAlso textRows.Count > item.RowCount + 1 AndAlso textRow.Length > 0 Then
                            textRow = textRow.Substring(0, textRow.Length - 1) & "…"
                        End If
                End Select
                ' Italic is a text matrix with a horizontal shear of 0.3, which slants the glyphs
                ' to the right.
                If item.FontItalic Then
                    _pdfCanvas.SetTextMatrix(1, 0, 0.3F, 1, lastLeftPos, CSng(lastTopPos.Y))
                    _pdfCanvas.ShowText(textRow)
                Else
                    Dim rotation As Single = 0
                    ' Rows that consist of exactly one of these characters, which happens when
                    ' wrapping leaves one character per row in a narrow cell, are nudged right and
                    ' up. The long-vowel mark and corner brackets are also turned 270 degrees, and
                    ' the mark gets one more point right when its baseline is above 400.
                    Select Case textRow
                        Case "ー"
                            If lastTopPos.Y > 400 Then lastLeftPos += 1
                            lastTopPos.Y += 7
                            rotation = 270
                        Case "|"
                            lastLeftPos += 2
                        Case "「", "」"
                            lastLeftPos += 1
                            lastTopPos.Y += 7
                            rotation = 270
                        Case "、"
                            lastLeftPos += 4
                            lastTopPos.Y += 7

                    End Select


                    _pdfCanvas.ShowTextAligned(PdfContentByte.ALIGN_LEFT, textRow, lastLeftPos, CSng(lastTopPos.Y), rotation)
                End If
                _pdfCanvas.EndText()
                ' Rows are spaced exactly one font size apart, moving down.
                lastTopPos.Y -= fontSize

            Next
            _pdfCanvas.RestoreState()

        End Sub

        ''' <summary>
        ''' Spreads each row across the span so its first character starts a tenth of a cell width
        ''' from the left edge and its last ends the same distance from the right. Rows are wrapped
        ''' as in the plain drawer but without line-feed handling. Each character is a separate text
        ''' object, advanced by its own width plus the common gap.
        ''' </summary>
        Protected Sub PDF_DrawLabel_Distributed(ByVal item As LabelCell, ByVal margin As Thickness, ByVal offset As Windows.Point, Optional readData As Boolean = False)
            Dim rect As iTextSharp.text.Rectangle = Nothing
            rect = GetCellRect(item.Row, item.Col, item.Row2, item.Col2)
            _pdfCanvas.SaveState()

            Dim fontName As String = GetFontPath(item.FontFamily.ToString())
            Dim font As BaseFont = BaseFont.CreateFont(fontName, BaseFont.IDENTITY_H, BaseFont.EMBEDDED)
            '文字を描画
            Dim fontSize As Single = CSng(item.FontSize * FontRatio)  'プリンタ用フォントでエミュレーションする場合

            Dim text As String = item.Text
            If readData AndAlso item.DataKey > 0 Then
                If _dataDictionary IsNot Nothing AndAlso _dataDictionary.ContainsKey(item.DataKey) Then
                    text = _dataDictionary(item.DataKey)
                ElseIf _secondaryDataDictionary IsNot Nothing AndAlso _secondaryDataDictionary.ContainsKey(item.DataKey) Then
                    text = _secondaryDataDictionary(item.DataKey)
                End If
            End If
            Dim textWidth As Single = font.GetWidthPoint(text, fontSize)
            Dim textRows As New List(Of String)

            Dim checkText As Integer = 1
            Dim haystack = text
            Dim peekText As String = ""
            ' Same width test as the plain drawer. After a row is emitted, peekText is not
            ' cleared, but the next pass, at one character, refills it before it can be emitted
            ' again.
            While checkText < (haystack.Length - 1)
                Dim checkTarget = haystack.Substring(0, checkText)
                Dim checkWidth As Single = font.GetWidthPoint(checkTarget, fontSize)
                If (checkWidth + fontSize / 2) > rect.Width AndAlso checkText > 1 Then
                    textRows.Add(peekText)
                    haystack = haystack.Substring(peekText.Length)
                    checkText = 1
                    Continue While
                End If
                peekText = checkTarget
                checkText += 1
            End While
            ' Everything left after the loop becomes the last row, without a width check.
            If haystack.Length > 0 Then
                textRows.Add(haystack)
            End If

            'テキスト印字位置（左上)
            Dim lastTopPos As New System.Windows.Point(rect.Left + offset.X, rect.Top - PDF_CellHeight - offset.Y + GetTextBottomMargin(fontSize))
            Dim alignType As Integer = 0
            Dim leftMargin As Single = CSng(PDF_CellWidth * 0.1)
            lastTopPos.X += leftMargin
            ' Center here measures up from the bottom of the span. A one-row cell keeps its
            ' default baseline whatever the number of text rows.
            Select Case item.AlignVertical
                Case ExcelVerticalAlignTypes.Top
                Case ExcelVerticalAlignTypes.Center
                    If item.RowCount > 1 Then
                        lastTopPos.Y = rect.Bottom + (rect.Height - fontSize * textRows.Count) / 2 - offset.Y
                    End If
                Case ExcelVerticalAlignTypes.Bottom
                    If item.RowCount > 1 Then
                        lastTopPos.Y = rect.Bottom + GetTextBottomMargin(fontSize) - offset.Y
                    End If
            End Select

            For Each textRow As String In textRows
                Dim textRowWidth As Single = font.GetWidthPoint(textRow, fontSize)
                ' The gap is the spare width divided among the spaces between characters. Example:
                ' a 100-point span, 1.2-point insets and four 10-point characters give (100 − 2.4
                ' − 40) / 3 = 19.2 points.
                Dim charMargin As Double = (rect.Width - (leftMargin * 2) - textRowWidth) / (textRow.Length - 1)
                Dim lastLeftPos As Single = CSng(lastTopPos.X)
                For Each textChar As String In textRow
                    _pdfCanvas.BeginText()
                    _pdfCanvas.SetFontAndSize(font, fontSize)
                    ' alignType is 0, left alignment, so each x is the character's left edge.
                    _pdfCanvas.ShowTextAligned(alignType, textChar, lastLeftPos, CSng(lastTopPos.Y), 0)
                    _pdfCanvas.EndText()
                    lastLeftPos = CSng(lastLeftPos + (font.GetWidthPoint(textChar, fontSize) + charMargin))
                Next
                lastTopPos.Y -= fontSize
            Next
            _pdfCanvas.RestoreState()
        End Sub

        ''' <summary>
        ''' Draws text holding private-use characters (U+E000–U+F8FF) or surrogate pairs. When
        ''' multiline is set, rows are wrapped as in the distributed drawer. Each row is drawn one
        ''' piece at a time: private-use characters in the external-character font, other characters
        ''' in the cell font, and surrogate pairs as small images.
        ''' </summary>
        Protected Sub PDF_DrawLabel_IncludedExternalCharacter(ByVal item As LabelCell, ByVal margin As Thickness, ByVal offset As Windows.Point, Optional readData As Boolean = False, Optional multiline As Boolean = True)
            Dim rect As iTextSharp.text.Rectangle = Nothing
            rect = GetCellRect(item.Row, item.Col, item.Row2, item.Col2)
            _pdfCanvas.SaveState()

            Dim fontName As String = GetFontPath(item.FontFamily.ToString())
            Dim font As BaseFont = BaseFont.CreateFont(fontName, BaseFont.IDENTITY_H, BaseFont.EMBEDDED)

            ' The user-defined-character font is loaded from the path copied in the constructor.
            ' If no copy was made, that path is empty and the cell font is used instead.
            Dim externalCharacterFont As BaseFont = If(_externalCharacterFontFilePath.Length = 0, font, BaseFont.CreateFont(_externalCharacterFontFilePath, BaseFont.IDENTITY_H, BaseFont.EMBEDDED))
            '文字を描画
            Dim fontSize As Single = CSng(item.FontSize * FontRatio)  'プリンタ用フォントでエミュレーションする場合
            Dim text As String = item.Text
            If readData AndAlso item.DataKey > 0 Then
                If _dataDictionary IsNot Nothing AndAlso _dataDictionary.ContainsKey(item.DataKey) Then
                    text = _dataDictionary(item.DataKey)
                ElseIf _secondaryDataDictionary IsNot Nothing AndAlso _secondaryDataDictionary.ContainsKey(item.DataKey) Then
                    text = _secondaryDataDictionary(item.DataKey)
                End If
            End If
            Dim textWidth As Single = font.GetWidthPoint(text, fontSize)
            Dim textRows As New List(Of String)

            If multiline Then
                Dim checkText As Integer = 1
                Dim haystack = text
                Dim peekText As String = ""
                While checkText < (haystack.Length - 1)
                    Dim checkTarget = haystack.Substring(0, checkText)
                    Dim checkWidth As Single = font.GetWidthPoint(checkTarget, fontSize)
                    If (checkWidth + fontSize / 2) > rect.Width AndAlso checkText > 1 Then
                        textRows.Add(peekText)
                        haystack = haystack.Substring(peekText.Length)
                        checkText = 1
                        Continue While
                    End If
                    peekText = checkTarget
                    checkText += 1
                End While
                If haystack.Length > 0 Then
                    textRows.Add(haystack)
                End If
            Else
                textRows.Add(text)
            End If


            'テキスト印字位置（左上)
            Dim lastTopPos As New System.Windows.Point(rect.Left + offset.X, rect.Top - PDF_CellHeight - offset.Y + GetTextBottomMargin(fontSize))
            Dim alignType As Integer = 0
            Dim leftMargin As Single = CSng(PDF_CellWidth * 0.1)
            lastTopPos.X += leftMargin
            Select Case item.AlignVertical
                Case ExcelVerticalAlignTypes.Top
                Case ExcelVerticalAlignTypes.Center
                    If item.RowCount > 1 Then
                        lastTopPos.Y = rect.Bottom + (rect.Height - fontSize * textRows.Count) / 2 - offset.Y
                    End If
                Case ExcelVerticalAlignTypes.Bottom
                    If item.RowCount > 1 Then
                        lastTopPos.Y = rect.Bottom + GetTextBottomMargin(fontSize) - offset.Y
                    End If
            End Select

            For Each textRow As String In textRows
                Dim textRowWidth As Single = font.GetWidthPoint(textRow, fontSize)
                ' The gap is kept only for distributed alignment, so other alignments draw
                ' characters back to back. Center and right alignment place the row using its
                ' width in the cell font, although private-use characters advance by the external
                ' font's width.
                Dim charMargin As Double = (rect.Width - (leftMargin * 2) - textRowWidth) / (textRow.Length - 1)
                If item.AlignHorizontal <> ExcelHorizontalAlignTypes.Distributed Then
                    charMargin = 0
                End If
                Dim lastLeftPos As Single = CSng(lastTopPos.X)
                Select Case item.AlignHorizontal
                    Case ExcelHorizontalAlignTypes.Center
                        lastLeftPos = CSng(rect.Left + rect.Width / 2 + offset.X - textRowWidth / 2)
                    Case ExcelHorizontalAlignTypes.Right
                        lastLeftPos = CSng(rect.Right + offset.X - leftMargin - textRowWidth)
                End Select
                Dim excludeText As Boolean = False
                ' StringInfo text elements keep a surrogate pair together as one element. This
                ' first pass only looks for an element starting with a surrogate, which decides
                ' whether the row is drawn element by element or char by char.
                Dim textElem As System.Globalization.TextElementEnumerator = System.Globalization.StringInfo.GetTextElementEnumerator(textRow)
                While textElem.MoveNext()
                    Dim sCompString As String = textElem.GetTextElement()
                    If Char.IsSurrogate(sCompString.Chars(0)) Then
                        excludeText = True
                        Exit While
                    End If
                End While
                If excludeText Then
                    If item.AlignHorizontal <> ExcelHorizontalAlignTypes.Distributed Then
                        charMargin = 0
                    End If
                    textElem.Reset()
                    While textElem.MoveNext()
                        Dim sCompString As String = textElem.GetTextElement()

                        '内部で32bitキャラクタが含まれる
                        If Char.IsSurrogate(sCompString(0)) Then
                            ' A surrogate-pair character is rasterised with GDI+ at 80 points into
                            ' a 100 × 100 bitmap. It is placed as an image whose transparent
                            ' pixels are filled with white, then the pen moves right by exactly one
                            ' font size whatever the glyph width.
                            Dim img As New System.Drawing.Bitmap(100, 100)
                            Using brushFilll As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(img)
                                ' The bitmap face is fixed to one Mincho font whatever the cell
                                ' font, and drawing at (−22, −5) shifts the glyph toward the
                                ' bitmap's top-left corner.
                                Using font2 As New System.Drawing.Font("ＭＳ 明朝", 80.0F)
                                    brushFilll.Clear(System.Drawing.Color.White)
                                    brushFilll.DrawString(sCompString, font2, System.Drawing.Brushes.Black, -22.0F, -5.0F)
                                End Using
                            End Using
                            ' The bitmap is saved as PNG into memory and handed to iTextSharp as
                            ' bytes. With FontSize 10 the scale is about 9.1 percent of the
                            ' image's plain size, and the image's bottom sits a tenth of the font
                            ' size below the baseline.
                            Dim png As New MemoryStream : img.Save(png, System.Drawing.Imaging.ImageFormat.Png)
                            Dim image As iTextSharp.text.Image = iTextSharp.text.Image.GetInstance(png.ToArray())
                            Dim scale As Single = CSng(item.FontSize / 1.1)
                            image.ScalePercent(scale)
                            image.SetAbsolutePosition(lastLeftPos, CSng(lastTopPos.Y - fontSize * 0.1))
                            _pdfCanvas.AddImage(image)
                            lastLeftPos = lastLeftPos + fontSize
                        Else
                            _pdfCanvas.BeginText()
                            Dim ary As Char() = sCompString.ToCharArray()
                            ' Only the element's first char decides which font is used.
                            Dim isExternalCharacter As Boolean = Me.IsExternalChar(ary(0))
                            If isExternalCharacter Then
                                _pdfCanvas.SetFontAndSize(externalCharacterFont, fontSize)
                            Else
                                _pdfCanvas.SetFontAndSize(font, fontSize)
                            End If
                            _pdfCanvas.ShowTextAligned(alignType, sCompString, lastLeftPos, CSng(lastTopPos.Y), 0)
                            _pdfCanvas.EndText()
                            ' The advance uses the width in the font the element was drawn with,
                            ' plus the distributed gap.
                            If isExternalCharacter Then
                                lastLeftPos = CSng(lastLeftPos + (externalCharacterFont.GetWidthPoint(sCompString, fontSize) + charMargin))
                            Else
                                lastLeftPos = CSng(lastLeftPos + (font.GetWidthPoint(sCompString, fontSize) + charMargin))
                            End If
                        End If
                    End While
                Else
                    ' The row has no surrogates, so each Char is drawn and measured on its own.
                    For Each textChar As String In textRow
                        _pdfCanvas.BeginText()
                        Dim ary As Char() = textChar.ToCharArray()
                        Dim isExternalCharacter As Boolean = Me.IsExternalChar(ary(0))
                        If isExternalCharacter Then
                            _pdfCanvas.SetFontAndSize(externalCharacterFont, fontSize)
                        Else
                            _pdfCanvas.SetFontAndSize(font, fontSize)
                        End If
                        _pdfCanvas.ShowTextAligned(alignType, textChar, lastLeftPos, CSng(lastTopPos.Y), 0)
                        _pdfCanvas.EndText()
                        If isExternalCharacter Then
                            lastLeftPos = CSng(lastLeftPos + (externalCharacterFont.GetWidthPoint(textChar, fontSize) + charMargin))
                        Else
                            lastLeftPos = CSng(lastLeftPos + (font.GetWidthPoint(textChar, fontSize) + charMargin))
                        End If
                    Next
                End If
                lastTopPos.Y -= fontSize
            Next
            _pdfCanvas.RestoreState()
        End Sub

        ''' <summary>
        ''' Draws one border from layout units. GetPDF_X scales x by X_Ratio, GetPDF_Y scales y by
        ''' Y_Ratio and flips it against the page height, and the offset then shifts the point right
        ''' and down. Example: (861, 21) with ratios 0.542 and 0.573 and offset (64, 48) lands at
        ''' about (531, 782).
        ''' </summary>
        Protected Sub PDF_DrawLine(ByVal border As ExcelBorder, ByVal offset As Windows.Point)
            Dim lStartX As Single = CSng(GetPDF_X(CSng(border.X1)) + offset.X)
            Dim lStartY As Single = CSng(GetPDF_Y(CSng(border.Y1)) - offset.Y)
            Dim lEndX As Single = CSng(GetPDF_X(CSng(border.X2)) + offset.X)
            Dim lEndY As Single = CSng(GetPDF_Y(CSng(border.Y2)) - offset.Y)
            _pdfCanvas.SaveState()
            ' Continuous lines keep the solid default. Other styles get a dash array in points
            ' with phase 5. Styles without a pattern here, including slant dash-dot and double,
            ' pass an empty array, which PDF treats as solid.
            Select Case border.LineStyle
                Case XlLineStyleTypes.xlContinuous
                Case Else
                    Dim bDashList As New List(Of Single)
                    Select Case border.LineStyle
                        Case XlLineStyleTypes.xlDashDotDot
                            bDashList.Add(3.0F)
                            bDashList.Add(1.0F)
                            bDashList.Add(1.0F)
                            bDashList.Add(1.0F)
                            bDashList.Add(1.0F)
                            bDashList.Add(1.0F)
                        Case XlLineStyleTypes.xlSlantDashDot
                        Case XlLineStyleTypes.xlDash
                            bDashList.Add(3.0F)
                            bDashList.Add(1.0F)
                        Case XlLineStyleTypes.xlDashDot
                            bDashList.Add(3.0F)
                            bDashList.Add(1.0F)
                            bDashList.Add(1.0F)
                            bDashList.Add(1.0F)
                        Case XlLineStyleTypes.xlDot
                            bDashList.Add(1.0F)
                            bDashList.Add(3.0F)
                    End Select
                    _pdfCanvas.SetLineDash(bDashList.ToArray, 5.0F)
            End Select

            ' Double borders are two 0.5-point black lines one point apart: a vertical line gets a
            ' twin one point to the right, and a horizontal line a twin one point higher. A
            ' diagonal double border matches neither test and draws nothing. Weight is not used
            ' for double lines.
            If border.LineStyle = XlLineStyleTypes.xlDouble Then
                Dim dblMargin As Double = 0.5
                If lStartX = lEndX Then
                    _pdfCanvas.SetLineCap(PdfContentByte.LINE_CAP_PROJECTING_SQUARE)
                    _pdfCanvas.SetLineWidth(CSng(dblMargin))
                    _pdfCanvas.MoveTo(lStartX, lStartY)
                    _pdfCanvas.LineTo(lEndX, lEndY)
                    _pdfCanvas.SetRGBColorStroke(0, 0, 0)
                    _pdfCanvas.Stroke()

                    _pdfCanvas.SetLineCap(PdfContentByte.LINE_CAP_PROJECTING_SQUARE)
                    _pdfCanvas.SetLineWidth(CSng(dblMargin))
                    _pdfCanvas.MoveTo(lStartX + 1, lStartY)
                    _pdfCanvas.LineTo(lEndX + 1, lEndY)
                    _pdfCanvas.SetRGBColorStroke(0, 0, 0)
                    _pdfCanvas.Stroke()

                ElseIf lStartY = lEndY Then
                    _pdfCanvas.SetLineCap(PdfContentByte.LINE_CAP_PROJECTING_SQUARE)
                    _pdfCanvas.SetLineWidth(CSng(dblMargin))
                    _pdfCanvas.MoveTo(lStartX, lStartY)
                    _pdfCanvas.LineTo(lEndX, lEndY)
                    _pdfCanvas.SetRGBColorStroke(0, 0, 0)
                    _pdfCanvas.Stroke()

                    _pdfCanvas.SetLineCap(PdfContentByte.LINE_CAP_PROJECTING_SQUARE)
                    _pdfCanvas.SetLineWidth(CSng(dblMargin))
                    _pdfCanvas.MoveTo(lStartX, lStartY + 1)
                    _pdfCanvas.LineTo(lEndX, lEndY + 1)
                    _pdfCanvas.SetRGBColorStroke(0, 0, 0)
                    _pdfCanvas.Stroke()
                End If
            Else
                ' Weights map to 0.3, 0.5, 1 and 1.5 points, and an unlisted weight stays at 1
                ' point. Projecting square caps extend each end by half the width, so edges
                ' meeting at a corner close up. Every border is stroked black whatever its Color.
                Dim lineWidth As Single = 1.0F
                Select Case border.Weight
                    Case XlBorderWeightTypes.xlThick
                        lineWidth = 1.5F
                    Case XlBorderWeightTypes.xlHairline
                        lineWidth = 0.3F
                    Case XlBorderWeightTypes.xlThin
                        lineWidth = 0.5F
                    Case XlBorderWeightTypes.xlMedium
                        lineWidth = 1.0F
                End Select
                _pdfCanvas.SetLineCap(PdfContentByte.LINE_CAP_PROJECTING_SQUARE)
                _pdfCanvas.SetLineWidth(lineWidth)
                _pdfCanvas.MoveTo(lStartX, lStartY)
                _pdfCanvas.LineTo(lEndX, lEndY)
                _pdfCanvas.SetRGBColorStroke(0, 0, 0)
                _pdfCanvas.Stroke()
            End If

            _pdfCanvas.RestoreState()

        End Sub

        ''' <summary>
        ''' Paints light-gray rectangles over those mask ranges of the most recently added layout
        ''' whose conditions the current data satisfies. It must run after that layout is added to
        ''' ExcelCellManagers and before LastBottomRow moves past it, since it takes both the layout
        ''' and the vertical offset from that state. With an empty list, Last throws.
        ''' </summary>
        Public Sub RefreshMask()
            'マスク範囲の設定があればマスク描画
            Dim drawOffset As New System.Windows.Point(Margin.Left, Margin.Top + LastBottomRow * PDF_CellHeight)
            Dim em As ExcelLayoutManager = ExcelCellManagers.Last
            If em.MaskRangeGroups.Count > 0 Then
                Dim doneList As New List(Of Integer)
                For Each grp As MaskRangeGroup In em.MaskRangeGroups
                    ' Each group is reset and refilled from the first dictionary with True, then
                    ' from the second, when present, with False.
                    grp.ResetData()
                    grp.RefreshData(_dataDictionary, True)
                    If _secondaryDataDictionary IsNot Nothing Then
                        grp.RefreshData(_secondaryDataDictionary, False)
                    End If
                    ' Groups with key 0 are always evaluated on their own. Groups sharing a
                    ' nonzero key draw at most once per call: the first fulfilled one records the
                    ' key, and later groups with that key are skipped even if they are also
                    ' fulfilled.
                    If grp.GroupKey = 0 OrElse Not doneList.Contains(grp.GroupKey) Then
                        If grp.IsFulFill Then
                            If grp.GroupKey <> 0 Then
                                doneList.Add(grp.GroupKey)
                            End If
                            For Each rng As MaskRange In grp.Ranges

                                Dim rect As iTextSharp.text.Rectangle = Nothing
                                rect = GetCellRect(rng.Row, rng.Col, rng.Row2, rng.Col2)
                                Dim CellRect As New iTextSharp.text.Rectangle(rect)
                                CellRect.Left = rect.Left
                                CellRect.Top = rect.Top
                                CellRect.Right = rect.Right
                                ' The rectangle reaches RowCount cell heights down from the top of
                                ' the range and is filled gray with a black outline of zero width,
                                ' which PDF renders as its thinnest line.
                                CellRect.Bottom = rect.Top - (PDF_CellHeight * rng.RowCount)

                                _pdfCanvas.SaveState()
                                _pdfCanvas.SetLineWidth(0F)
                                _pdfCanvas.SetColorFill(iTextSharp.text.BaseColor.LightGray)
                                _pdfCanvas.Rectangle(CSng(CellRect.Left + drawOffset.X), CSng(CellRect.Bottom - drawOffset.Y), CellRect.Width, CellRect.Height)

                                _pdfCanvas.SetRGBColorStroke(0, 0, 0)
                                _pdfCanvas.FillStroke()
                                _pdfCanvas.RestoreState()

                            Next
                        End If
                    End If
                Next
            End If
        End Sub
#End Region

#Region " Private Methods "
        ''' <summary>
        ''' Linear search over the layout's cells; returns the first cell with the key, or Nothing.
        ''' </summary>
        Protected Function FindItem(ByVal em As ExcelLayoutManager, ByVal dataKey As Integer) As CellBase
            Dim result As CellBase = Nothing
            For Each item As CellBase In em.Cells
                If item.DataKey = dataKey Then
                    result = item
                    Exit For
                End If
            Next
            Return result
        End Function

        ''' <summary>
        ''' Follows ParentDataKey links upward and returns the first cell without a positive parent
        ''' key. list collects visited cells, and reaching one already in it stops the walk and
        ''' returns that cell, so a cycle ends instead of recursing forever.
        ''' </summary>
        Protected Function FindTopParent(ByVal em As ExcelLayoutManager, ByVal item As CellBase, ByVal list As List(Of CellBase)) As CellBase
            Dim result As CellBase = Nothing
            If item.ParentDataKey > 0 AndAlso Not list.Contains(item) Then
                list.Add(item)
                result = FindTopParent(em, FindItem(em, item.ParentDataKey), list)
            Else
                result = item
            End If
            Return result
        End Function

        Protected Function GetFontSizeRatio() As Double
            Return 1.2
        End Function

        ''' <summary>
        ''' Measures with WPF text layout in the current thread culture, which PDF_DrawDatePicker
        ''' may have changed; the size is in WPF device-independent units, not PDF points.
        ''' </summary>
        Protected Function MeasureString(ByVal text As String, ByVal fontSize As Double, ByVal typeFace As Typeface) As System.Windows.Size
            Dim formattedText As New FormattedText(text, Globalization.CultureInfo.CurrentCulture, System.Windows.FlowDirection.LeftToRight, typeFace, fontSize, System.Windows.Media.Brushes.Black)
            Return New System.Windows.Size(formattedText.Width, formattedText.Height)
        End Function

        ''' <summary>
        ''' Upper-left corner of a cell in page points, without margin; column 1, row 1 gives (0,
        ''' page height).
        ''' </summary>
        Protected Function GetCellPosition(ByVal row As Integer, ByVal col As Integer) As Windows.Point
            Dim p As New Windows.Point((col - 1) * PDF_CellWidth, _pdfDocument.PageSize.Height - (row - 1) * PDF_CellHeight)
            Return p
        End Function

        Protected Function GetCellRect(ByVal row As Integer, ByVal col As Integer) As iTextSharp.text.Rectangle
            Return GetCellRect(row, col, row, col)

        End Function

        ''' <summary>
        ''' Converts an inclusive cell range to page points before offsets. iTextSharp's constructor
        ''' takes lower-left then upper-right, so lTop becomes Bottom and lBottom becomes Top, and
        ''' Bottom is the lower edge in PDF's upward y. Example with 12-point rows on an 842-point
        ''' page: rows 1 to 2 give Bottom 818 and Top 842, a height of two rows.
        ''' </summary>
        Protected Function GetCellRect(ByVal row As Integer, ByVal col As Integer, ByVal row2 As Integer, ByVal col2 As Integer) As iTextSharp.text.Rectangle
            Dim lLeft As Single = (col - 1) * PDF_CellWidth
            Dim lTop As Single = _pdfDocument.PageSize.Height - row2 * PDF_CellHeight
            Dim lRight As Single = col2 * PDF_CellWidth
            Dim lBottom As Single = _pdfDocument.PageSize.Height - (row - 1) * PDF_CellHeight
            Return New iTextSharp.text.Rectangle(lLeft, lTop, lRight, lBottom)

        End Function

        ''' <summary>
        ''' Gap below the baseline that centers text in one row, taking 80 percent of the font size
        ''' as the glyph height; it goes negative when the font is more than 1.25 times the row
        ''' height.
        ''' </summary>
        Protected Function GetTextBottomMargin(ByVal textSize As Single) As Single
            Return CSng((PDF_CellHeight - textSize * 0.8) / 2)
        End Function

        ''' <summary>
        ''' The result has the "path,index" form that iTextSharp uses to pick one face out of a .ttc
        ''' collection. Any name not listed shows a message and gets the path of DefaultFontFamily.
        ''' </summary>
        Protected Function GetFontPath(ByVal fontName As String) As String
            Dim result As String = ""
            Dim fileName As String = ""
            Dim fontNumber As Integer = 0
            Select Case fontName
                Case OutputPDFConstants.FontName_MS_P_Mincho
                    fileName = "msmincho.ttc"
                    fontNumber = 1
                Case OutputPDFConstants.FontName_MS_Mincho
                    fileName = "msmincho.ttc"
                    fontNumber = 0
                Case OutputPDFConstants.FontName_MS_P_Gothic
                    fileName = "msgothic.ttc"
                    fontNumber = 1
                Case OutputPDFConstants.FontName_MS_Gothic
                    fileName = "msgothic.ttc"
                    fontNumber = 0
                Case OutputPDFConstants.FontName_MS_UI_Gothic
                    fileName = "msgothic.ttc"
                    fontNumber = 2

                ' The recursion ends because DefaultFontFamily is one of the listed names.
                Case Else
                    System.Windows.MessageBox.Show("フォント " & fontName & " には対応できません")
                    Return GetFontPath(DefaultFontFamily)
            End Select
            ' Uses the system Fonts folder; for the P Gothic name the result is that folder
            ' combined with msgothic.ttc, followed by ",1" to select the face.
            Dim spath As String = Environment.GetFolderPath(Environment.SpecialFolder.Fonts)
            result = System.IO.Path.Combine(spath, fileName) & "," & fontNumber.ToString()
            Return result
        End Function

        ''' <summary>
        ''' Horizontal layout units to points; for example, 21 units × 0.542 ≈ 11.4 points.
        ''' </summary>
        Protected Function GetPDF_X(ByVal value As Single) As Single
            Return value * CSng(X_Ratio)
        End Function

        ''' <summary>
        ''' Vertical layout units to points measured from the page top, because PDF y grows upward;
        ''' y = 0 maps to the page height.
        ''' </summary>
        Protected Function GetPDF_Y(ByVal value As Single) As Single
            Return _pdfDocument.PageSize.Height - value * CSng(Y_Ratio)
        End Function

#Region "測定単位の処理"
        ''' <summary>
        ''' Uses 72 points per inch and 25.4 mm per inch, so 72 points gives 25.4 mm and MMToPoint
        ''' reverses it.
        ''' </summary>
        Protected Function PointToMM(ByVal pointValue As Single) As Single
            Return CSng((pointValue / 72) * 25.4)
        End Function

        Protected Function MMToPoint(ByVal mmValue As Single) As Single
            Return CSng((mmValue / 25.4) * 72)
        End Function
#End Region

#End Region

#Region " Utility Functions "
        ''' <summary>
        ''' Index of the first private-use or surrogate Char, or −1 when there is none, including
        ''' for an empty string; PDF_DrawLabel only checks whether it is non-negative.
        ''' </summary>
        Protected Function InstrExternalStr(ByVal target As String) As Integer
            Dim start As Integer = -1
            For i As Integer = 0 To target.Length - 1
                If Me.IsExternalChar(target.Chars(i)) Then
                    start = i
                    Exit For
                Else
                    If Char.IsSurrogate(target.Chars(i)) Then
                        start = i
                        Exit For
                    End If
                End If
            Next
            Return start
        End Function

        ''' <summary>
        ''' True for the Private Use Area of Unicode's Basic Multilingual Plane, U+E000 to U+F8FF,
        ''' where user-defined characters are assigned.
        ''' </summary>
        Protected Function IsExternalChar(ByVal target As Char) As Boolean
            Dim result As Boolean = False
            If (target >= ChrW(&HE000) AndAlso
                                    target <= ChrW(&HF8FF)) Then
                result = True
            End If
            Return result
        End Function

#End Region

#Region " IDisposable Support "
        Private disposedValue As Boolean ' 重複する呼び出しを検出するには

        ' IDisposable
        Protected Overridable Sub Dispose(ByVal disposing As Boolean)
            If Not Me.disposedValue Then
                If disposing Then
                End If
            End If
            Me.disposedValue = True
        End Sub

        ' このコードは、破棄可能なパターンを正しく実装できるように Visual Basic によって追加されました。
        Public Sub Dispose() Implements IDisposable.Dispose
            ' このコードを変更しないでください。クリーンアップ コードを上の Dispose(ByVal disposing As Boolean) に記述します。
            Dispose(True)
            GC.SuppressFinalize(Me)
        End Sub
#End Region

    End Class

End Namespace
