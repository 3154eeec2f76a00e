' Turns spreadsheet-style layouts into a WPF page on a Canvas. AddLayout stacks each
' ExcelLayoutManager below the rows already used, and CreateControls turns its cells into labels,
' text boxes, checkboxes, combo boxes and date pickers placed by row and column. Controls with a
' positive DataKey are kept in Controls, and SaveData and LoadData copy values through it to and
' from Dictionary(Of Integer, String) data sets. Refresh saves the screen, re-evaluates mask
' conditions and redraws gray masks that disable the controls beneath them. Parent checkboxes
' linked by RelationSetting enable, disable and clear related cells, and two flags mute handlers
' during loading and nested changes.
Imports System.IO
Imports System.Globalization
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Input
Imports System.Windows.Media
Imports System.Windows.Shapes
Imports ExcelElements
Imports WELDATIA


Namespace ExcelToWPF
Partial Public Class WorkPageWindow
    Implements IDisposable

#Region "クラス変数"

    'Root
    Private _root As Root = Nothing

    'Canvasへの参照
    Protected _canvas As Canvas = Nothing

    'Excelで管理されたセルリスト
    Protected _excelCellManagers As List(Of ExcelLayoutManager) = Nothing

    'チェックグループマネージャー（CheckGroupKey:ワークページでチェックボックスグループを管理するマネージャーリスト）
    Protected _checkGroupManagers As Dictionary(Of Integer, CheckGroupManager) = Nothing

    'リレーションリスト（Integer:親チェックボックスのDataKey、List(Of CellBase):子チェックボックスデータ）
    ' 子チェックボックスは、親の選択状況でチェック状態が連動するもの
    Protected _relationLists As Dictionary(Of Integer, List(Of ExcelElements.CellBase)) = Nothing
    ''' <summary>データのリスト（load毎に積み上がる）</summary>
    Protected _dataDictionaries As List(Of Dictionary(Of Integer, String)) = Nothing

#End Region

#Region "プロパティ"

    '描画対象のコンテナ（セクションをコンテナ内に合成）
    Public ReadOnly Property ContainerCanvas() As Object
        Get
            ' ContainerCanvas is typed Object but returns the Canvas given to the constructor.
            ' After Dispose it returns Nothing, because Dispose clears _canvas.
            Return _canvas
        End Get
    End Property

    'Excelシートの設定を管理するクラスリスト
    Public ReadOnly Property ExcelCellManagers() As List(Of ExcelLayoutManager)
        Get
            Return _excelCellManagers
        End Get
    End Property

    'チェックグループマネージャー（CheckGroupKey:ワークページでチェックボックスグループを管理するマネージャーリスト）
    Public ReadOnly Property CheckGroupManagers() As Dictionary(Of Integer, CheckGroupManager)
        Get
            Return _checkGroupManagers
        End Get
    End Property

    'リレーションリスト（Integer:親チェックボックスのDataKey、List(Of CellBase):関連コントロールのリスト）
    '関連コントロールは、親の選択状況でチェック状態が連動するもの
    Public ReadOnly Property RelationLists() As Dictionary(Of Integer, List(Of ExcelElements.CellBase))
        Get
            Return _relationLists
        End Get
    End Property

    'データのリスト（load毎に積み上がる）
    Public ReadOnly Property DataDictionaries() As List(Of Dictionary(Of Integer, String))
        Get
            Return _dataDictionaries
        End Get
    End Property

    Public Property FillCellBackground As Boolean

    ''' <summary>
    ''' LastBottomRow counts the grid rows already used on the canvas. AddLayout starts the next
    ''' layout at this row and then adds the layout's MaxRows, InsertTitleRow adds one, ClearLayout
    ''' resets it to 0, and AddOutline uses it for the sheet height. For example, layouts of 40 and
    ''' 30 rows put the second one at row 40 and leave the value at 70.
    ''' </summary>
    Public Property LastBottomRow As Integer
    ''' <summary>
    ''' MaxCols only grows in AddLayout, but SetInitialSettings overwrites it. InsertTitleRow uses
    ''' it for the width of the title frame and label.
    ''' </summary>
    Public Property MaxCols As Integer

    Public Property MaxRows As Integer = 62

    ''' <summary>
    ''' Only the title label built by InsertTitleRow uses this font; cell controls take their family
    ''' from each cell.
    ''' </summary>
    Protected ReadOnly DefaultFontFamily As String = "ＭＳ Ｐゴシック"

    ''' <summary>
    ''' Stays empty unless the Root constructor copied the external character font file. A non-empty
    ''' value makes GetExternalCharacterSupportedFontFamily append the extra font names to every
    ''' text control's family.
    ''' </summary>
    Protected Property ExternalCharacterFileName As String = ""

    ''' <summary>
    ''' CreateControls raises these counters just before each Create call, and they feed the control
    ''' Name suffixes; ClearLayout sets them back to 0.
    ''' </summary>
    Protected Property TextBoxCount As Integer
    Protected Property CheckBoxCount As Integer
    Protected Property LabelCount As Integer
    Protected Property ComboBoxCount As Integer
    Protected Property DatePickerCount As Integer


    ''' <summary>
    ''' Maps a DataKey to the first control created for it. Only keys above 0 are added. A later
    ''' cell with the same key is drawn but not registered, so SaveData, LoadData and the relation
    ''' logic never see it.
    ''' </summary>
    Protected _controls As Dictionary(Of Integer, FrameworkElement)
    Public ReadOnly Property Controls As Dictionary(Of Integer, FrameworkElement)
        Get
            Return _controls
        End Get
    End Property

    ''' <summary>
    ''' These are the defaults that apply before SetInitialSettings. Within this class only
    ''' InsertTitleRow reads them; CreateControls and RefreshMask use the metrics of each
    ''' ExcelLayoutManager instead.
    ''' </summary>
    Public Property CellWidth As Integer = 21
    Public Property CellHeight As Integer = 21

    'コントロール作成時に直接指定する位置・サイズ
    Protected _directLocation As Point = New Point(0, 0)
    ''' <summary>
    ''' CreateControls resets _directLocation and _directSize to zero before each cell.
    ''' CreateCheckBox and CreateLabel may set them, and a nonzero value then replaces the
    ''' grid-derived position or size. A coordinate of zero is read as "not set".
    ''' </summary>
    Protected _directSize As Size = New Size(0, 0)

    'イベント処理の抑止フラグ
    Protected _checkedEventCancel As Boolean = False
    ''' <summary>
    ''' _checkedEventCancel is raised while a handler changes checkboxes itself (Refresh from a
    ''' checkbox, CheckData), and _dataLoading is raised while LoadData fills controls. The checkbox
    ''' and focus handlers return at once while either flag is True, so programmatic changes do not
    ''' cascade.
    ''' </summary>
    Protected _dataLoading As Boolean = False

    'マスク用の矩形リスト
    Protected _maskRectangles As List(Of System.Windows.Shapes.Rectangle) = New List(Of System.Windows.Shapes.Rectangle)

    ''' <summary>
    ''' Dispose(Boolean) sets this so that a second call releases nothing again.
    ''' </summary>
    Private disposedValue As Boolean
#End Region


#Region "コンストラクタ"
    ''' <summary>
    ''' Pages with date pickers or relation rules need this constructor, because CreateControls,
    ''' LoadData and OnParentItemChecked read _root.ActiveDocument. The other constructor leaves
    ''' _root as Nothing.
    ''' </summary>
    Sub New(root As Root, targetCanvas As Canvas, maxColValue As Integer)
        Me.New(targetCanvas, maxColValue)
        _root = root

        ' When the configured external character font file exists, it is copied to the path Root
        ' supplies, overwriting any earlier copy, and the path of the copy is kept. If the file is
        ' missing, ExternalCharacterFileName stays empty and fonts are used unchanged.
        If System.IO.File.Exists(root.AppConfig.ExternalCharacterFontFileName) = True Then
            Dim copiedFilePath As String = root.GetUsableExternalCharacterFontFileName
            File.Copy(root.AppConfig.ExternalCharacterFontFileName, copiedFilePath, True)
            Me.ExternalCharacterFileName = copiedFilePath
        End If

    End Sub

    Sub New(targetCanvas As Canvas, maxColValue As Integer)

        '置き換える
        _canvas = targetCanvas

        'ワークページWindowは一つ
        _excelCellManagers = New List(Of ExcelLayoutManager)
        ' All collections start empty and the page starts at row 0. MaxCols begins at the caller's
        ' value and can afterwards only grow through AddLayout.
        _controls = New Dictionary(Of Integer, FrameworkElement)
        _checkGroupManagers = New Dictionary(Of Integer, CheckGroupManager)
        _relationLists = New Dictionary(Of Integer, List(Of ExcelElements.CellBase))

        _dataDictionaries = New List(Of Dictionary(Of Integer, String))

        LastBottomRow = 0
        MaxCols = maxColValue
    End Sub

    ''' <summary>
    ''' Copies the grid metrics of a layout. Calling it before InsertTitleRow makes the title frame
    ''' use the same cell size and width as the layouts added afterwards.
    ''' </summary>
    Public Sub SetInitialSettings(em As ExcelLayoutManager)
        Me.MaxCols = em.MaxCols
        Me.CellWidth = em.CellWidth
        Me.CellHeight = em.CellHeight
    End Sub


    ''' <summary>
    ''' Excelレイアウトを追加する
    ''' </summary>
    ''' <param name="em">追加するExcelレイアウト</param>
    Public Overridable Sub AddLayout(em As ExcelLayoutManager)

        ' The widest layout decides MaxCols, which later title rows use.
        If em.MaxCols > Me.MaxCols Then
            Me.MaxCols = em.MaxCols
        End If

        ExcelCellManagers.Add(em)
        ' The layout's controls are built at the current LastBottomRow, and only then is the
        ' counter advanced, so the order of these two lines decides where the next layout starts.
        ' Example: with LastBottomRow 40 and a 30-row layout, the controls start at row 40 and the
        ' next layout at row 70.
        Me.CreateControls(em, LastBottomRow)
        LastBottomRow = LastBottomRow + em.MaxRows
    End Sub

    ''' <summary>
    ''' タイトル的な行を挿入する
    ''' </summary>
    ''' <param name="titleText"></param>
    Public Overridable Sub InsertTitleRow(titleText As String)

        ' The label's X comes from the left margin. Its Y is replaced below, because the row
        ' offset is already carried by the label cell's Row.
        Dim tbLocation As Point = New Point(GeneralOptions.PaperLeftMargin, GeneralOptions.PaperTopMargin + (LastBottomRow * Me.CellHeight))

        ' Draws a medium black frame around one row at LastBottomRow, one edge per pass. With
        ' LastBottomRow 40, CellHeight 21, MaxCols 30 and CellWidth 21, the top edge runs from x 2
        ' to 630 at y 840 before margins, and the left and right edges span y 840 to 861.
        For i As Integer = 0 To 3

            Dim emBorder As New ExcelBorder
            emBorder.LineStyle = XlLineStyleTypes.xlContinuous

            Select Case i
                Case 0
                    emBorder.EdgeKey = XlBordersIndexTypes.xlEdgeLeft
                    emBorder.X1 = 1
                    emBorder.X2 = 1
                    emBorder.Y1 = (LastBottomRow * Me.CellHeight)
                    emBorder.Y2 = emBorder.Y1 + Me.CellHeight
                Case 1
                    emBorder.EdgeKey = XlBordersIndexTypes.xlEdgeTop
                    emBorder.X1 = 2
                    emBorder.X2 = (MaxCols * Me.CellWidth)
                    emBorder.Y1 = (LastBottomRow * Me.CellHeight)
                    emBorder.Y2 = emBorder.Y1
                Case 2
                    emBorder.EdgeKey = XlBordersIndexTypes.xlEdgeRight
                    emBorder.X1 = (MaxCols * Me.CellWidth)
                    emBorder.X2 = emBorder.X1
                    emBorder.Y1 = (LastBottomRow * Me.CellHeight)
                    emBorder.Y2 = emBorder.Y1 + Me.CellHeight
                Case 3
                    emBorder.EdgeKey = XlBordersIndexTypes.xlEdgeBottom
                    emBorder.X1 = 2
                    emBorder.X2 = (MaxCols * Me.CellWidth)
                    emBorder.Y1 = (LastBottomRow * Me.CellHeight) + Me.CellHeight
                    emBorder.Y2 = emBorder.Y1
            End Select

            ' The paper margins are added here and CreateLine gets a zero offset, so the margin is
            ' applied exactly once. With margins of 15, the top edge above ends at x 645, y 855.
            emBorder.X1 += GeneralOptions.PaperLeftMargin
            emBorder.X2 += GeneralOptions.PaperLeftMargin
            emBorder.Y1 += GeneralOptions.PaperTopMargin
            emBorder.Y2 += GeneralOptions.PaperTopMargin

            emBorder.Weight = XlBorderWeightTypes.xlMedium
            emBorder.Color = Colors.Black

            Dim line As System.Windows.Shapes.Line = CreateLine(emBorder, New Point(0, 0))
            ' ZIndex -1 keeps the frame behind the title text and the other controls.
            Panel.SetZIndex(line, -1)

            _canvas.Children.Add(line)

        Next

        Dim margin As New Thickness

        ' The title is built as a one-row LabelCell spanning columns 1 to MaxCols, so CreateLabel
        ' can size and align it like any layout label.
        Dim emTitle As New ExcelElements.LabelCell
        emTitle.Text = titleText
        emTitle.Row = LastBottomRow + 1
        emTitle.Row2 = emTitle.Row
        emTitle.Col = 1
        emTitle.Col2 = Me.MaxCols
        emTitle.Width = Me.MaxCols * Me.CellWidth
        emTitle.AlignHorizontal = ExcelHorizontalAlignTypes.Left
        emTitle.AlignVertical = ExcelVerticalAlignTypes.Middle
        emTitle.FontFamily = New Media.FontFamily(Me.DefaultFontFamily)
        emTitle.FontSize = 10
        emTitle.FontBold = True
        emTitle.FontItalic = True
        emTitle.ForeColor = Colors.Black
        ' CreateLabel paints the TextBlock background transparent and does not read BackColor, so
        ' only the font and foreground settings appear on screen.
        emTitle.BackColor = Colors.Red

        ' Only the top margin is kept in Y. The row position comes from emTitle.Top(), which
        ' CreateLabel adds to offset.Y.
        tbLocation.Y = GeneralOptions.PaperTopMargin
        Dim tb As TextBlock = CreateLabel(emTitle, margin, tbLocation)

        _canvas.Children.Add(tb)

        ' This replaces the position CreateLabel set. margin is still the zero Thickness declared
        ' above, because CreateLabel receives it by value and its own 3-pixel margin stays inside
        ' that function.
        Canvas.SetLeft(tb, emTitle.Left() + tbLocation.X + margin.Left)
        Canvas.SetTop(tb, emTitle.Top() + tbLocation.Y + margin.Top)

        ' The title occupies one row, so the next AddLayout starts below it.
        LastBottomRow = LastBottomRow + 1
    End Sub

    ''' <summary>
    ''' 用紙のアウトラインを作る
    ''' </summary>
    Public Overridable Sub AddOutline()

        ' The location minus the margins is (0, 0), so the sheet rectangle starts at the canvas
        ' corner and includes the margins on every side.
        Dim tbLocation As Point = New Point(GeneralOptions.PaperLeftMargin, GeneralOptions.PaperTopMargin)

        Dim rect As New Rectangle
        Canvas.SetLeft(rect, tbLocation.X - GeneralOptions.PaperLeftMargin)
        Canvas.SetTop(rect, tbLocation.Y - GeneralOptions.PaperTopMargin)

        ' At least one layout must have been added. The first layout's columns and cell size set
        ' the sheet size, and an empty list throws here.
        Dim em As ExcelLayoutManager = Me.ExcelCellManagers(0)

        ' Example: 30 columns of 21 pixels with margins of 15 give a width of 660, and 70 used
        ' rows of 21 pixels give a height of 1500.
        rect.Width = (em.MaxCols * em.CellWidth) + GeneralOptions.PaperRightMargin + GeneralOptions.PaperLeftMargin
        rect.Height = (Me.LastBottomRow * em.CellHeight) + GeneralOptions.PaperBottomMargin + GeneralOptions.PaperTopMargin

        rect.Fill = New SolidColorBrush(System.Windows.Media.Color.FromRgb(252, 252, 252))
        rect.Stroke = System.Windows.Media.Brushes.DarkGray
        rect.StrokeThickness = 0.5

        _canvas.Children.Add(rect)
        ' ZIndex -99 puts the sheet behind every other element, including background fills (-3)
        ' and masks (-2).
        Panel.SetZIndex(rect, -99)

        ' Draws two 1-pixel black lines along the bottom and right edges of the sheet, each
        ' shortened by one pixel at its start. For a 660 x 1500 sheet they run from (1, 1500) to
        ' (660, 1500) and from (660, 1) to (660, 1500). They sit at ZIndex -100, under the sheet.
        For i As Integer = 0 To 1
            Dim startPoint As New Point
            Dim endPoint As New Point

            Select Case i
                Case 0
                    startPoint.X = tbLocation.X - GeneralOptions.PaperLeftMargin + 1
                    endPoint.X = startPoint.X + rect.Width - 1

                    startPoint.Y = tbLocation.Y - GeneralOptions.PaperTopMargin + rect.Height
                    endPoint.Y = startPoint.Y
                Case 1
                    startPoint.X = tbLocation.X - GeneralOptions.PaperLeftMargin + rect.Width
                    endPoint.X = startPoint.X

                    startPoint.Y = tbLocation.Y - GeneralOptions.PaperTopMargin + 1
                    endPoint.Y = startPoint.Y + rect.Height - 1
            End Select

            Dim line As New System.Windows.Shapes.Line()
            line.X1 = startPoint.X
            line.X2 = endPoint.X
            line.Y1 = startPoint.Y
            line.Y2 = endPoint.Y
            line.Stroke = System.Windows.Media.Brushes.Black
            line.StrokeThickness = 1

            _canvas.Children.Add(line)
            Panel.SetZIndex(line, -100)
        Next

    End Sub

    ''' <summary>
    ''' レイアウトのクリア
    ''' </summary>
    Public Overridable Sub ClearLayout()

        'リレーションリストに設定されているチェックボックスのチェックされたイベントを解除
        For Each item As KeyValuePair(Of Integer, List(Of ExcelElements.CellBase)) In Me.RelationLists
            ' RelationLists keys are parent DataKeys whose controls were registered in
            ' CreateControls, so this lookup finds the checkbox that RelationSetting attached
            ' OnParentItemChecked to.
            Dim ctrl As Control = Me.Controls(item.Key)
            If TypeOf ctrl Is System.Windows.Controls.CheckBox Then
                Dim cb As System.Windows.Controls.CheckBox = ctrl
                RemoveHandler cb.Checked, AddressOf Me.OnParentItemChecked
                RemoveHandler cb.Unchecked, AddressOf Me.OnParentItemChecked
            End If
        Next
        ' The relations are cleared before the canvas loop, so nothing later resolves parents
        ' whose controls are being removed.
        Me.RelationLists.Clear()

        'ワークページコントロールのクリア
        While _canvas.Children.Count > 0
            Dim uie As UIElement = _canvas.Children(0)
            ' Select Case True runs only the first matching case. Shapes such as lines and
            ' rectangles need no handler work.
            Select Case True
                Case TypeOf uie Is Shape

                Case TypeOf uie Is Control
                    Dim ctrl As Control = uie
                    If TypeOf uie Is TextBox Then
                    Else
                        RemoveHandler ctrl.KeyDown, AddressOf Me.OnCells_KeyDown
                    End If
                Case TypeOf uie Is CheckBox
                    Dim cb As CheckBox = uie
                    RemoveHandler cb.Checked, AddressOf Me.OnCheckBox_CheckedChanged
                    RemoveHandler cb.Unchecked, AddressOf Me.OnCheckBox_CheckedChanged
            End Select

            'CanvasをClearしcellManagersをClearすると GC　コレクションで xaml 定義のimage等にアクセスできない問題がおこる
            For Each item In _controls
                ' The entry is removed and the loop is left immediately, because continuing to
                ' enumerate a Dictionary after changing it throws.
                If item.Value Is uie Then
                    _controls.Remove(item.Key)
                    Exit For
                End If
            Next
            _canvas.Children.RemoveAt(0)
            uie = Nothing
        End While

        ' Resetting the row counter and the name counters lets the next AddLayout start at the top
        ' of an empty page.
        Me.LastBottomRow = 0
        Me.LabelCount = 0
        Me.TextBoxCount = 0
        Me.CheckBoxCount = 0
        Me.ComboBoxCount = 0
        Me.DatePickerCount = 0

        ' DataDictionaries is emptied as well, so Refresh does nothing until LoadData registers a
        ' dictionary again.
        Me.ExcelCellManagers.Clear()
        Me.DataDictionaries.Clear()
        Me._maskRectangles.Clear()

    End Sub

    ''' <summary>
    ''' コントロールの作成
    ''' </summary>
    ''' <param name="em">ExcelLayoutManager</param>
    Protected Overridable Sub CreateControls(em As ExcelLayoutManager, topRow As Integer)
        ' This is the layout origin in canvas pixels: the paper margins plus topRow rows. For
        ' topRow 40 and CellHeight 21 with margins of 15, the origin is (15, 855).
        Dim location As Point = New Point(GeneralOptions.PaperLeftMargin, GeneralOptions.PaperTopMargin + (topRow * em.CellHeight))

        ' RefreshMask places mask rectangles relative to this stored origin.
        em.StartUpPositionX = location.X
        em.StartUpPositionY = location.Y

        ' The canvas is resized for every layout. The width follows this layout's MaxCols, and the
        ' height covers all rows from the top through this layout. Example: topRow 40 and 30 rows
        ' of 21 pixels with margins of 15 give a height of 1500.
        Me._canvas.Width = (em.MaxCols * em.CellWidth) + GeneralOptions.PaperLeftMargin + GeneralOptions.PaperRightMargin
        Me._canvas.Height = ((topRow + em.MaxRows) * em.CellHeight) + GeneralOptions.PaperTopMargin + GeneralOptions.PaperBottomMargin

        'セル内容
        For Each item As CellBase In em.Cells

            ' Cells whose BackColor is not white get a filled rectangle at ZIndex -3, beneath
            ' masks (-2) and data-label fills (-1).
            If item.BackColor <> Colors.White Then
                Dim rect As New Rectangle
                Canvas.SetLeft(rect, location.X + item.Left())
                Canvas.SetTop(rect, location.Y + item.Top())
                rect.Width = item.ColCount * item.CellWidth
                rect.Height = item.RowCount * item.CellHeight
                rect.Fill = New SolidColorBrush(item.BackColor)
                rect.Stroke = Brushes.Transparent

                _canvas.Children.Add(rect)
                Panel.SetZIndex(rect, -3)
            End If

            '追加時check用
            Dim ctrl As FrameworkElement = Nothing

            ' These are reset for each cell, so direct values left by the previous cell's
            ' CreateCheckBox or CreateLabel call do not move this one.
            Dim margin As New Thickness(0)
            _directLocation = New Point(0, 0)
            _directSize = New Size(0, 0)

            ' Print cells are drawn like labels. Cell types not listed create nothing, leave ctrl
            ' as Nothing and skip the placement block.
            Select Case item.CellType
                Case ExcelCellTypes.Label, ExcelCellTypes.Print
                    ' Justified text is split into one centered TextBlock per character, and the
                    ' free width is shared evenly between the characters.
                    If item.AlignHorizontal = ExcelHorizontalAlignTypes.Justify Then
                        Dim chars As Char() = item.Text.ToArray
                        Dim charSizes As New List(Of Size)
                        Dim allCharWidth As Double = 0

                        For Each ch As Char In chars
                            ' Each character is measured in the cell's font at its pixel size,
                            ' which is the point size times 96/72.
                            Dim chSize As Size = MeasureString(ch, item.FontSize * GetFontSizeRatio, _
                                                    New Typeface(item.FontFamily.ToString))
                            charSizes.Add(chSize)
                            allCharWidth += chSize.Width

                        Next

                        ' A tenth of a column is left free on each side.
                        Dim marginWidth As Double = item.CellWidth / 10

                        ' This is the gap between characters. Example: 5 columns of 21 pixels
                        ' (105), side margins of 2.1 each and three characters 14 pixels wide give
                        ' (105 - 4.2 - 42) / 2 = 29.4. With one character the divisor is 0; Double
                        ' division then yields infinity instead of an error, and the value only
                        ' moves nextLeft after the last character.
                        Dim chfix As Double = ((item.ColCount * em.CellWidth) - (marginWidth * 2) - allCharWidth) / (chars.Count - 1)

                        Dim nextLeft As Double = item.Left + location.X + margin.Left + marginWidth
                        For i As Integer = 0 To chars.Count - 1

                            Dim nwItem As New ExcelElements.LabelCell()
                            nwItem.Import(item)
                            nwItem.AlignHorizontal = ExcelHorizontalAlignTypes.Center
                            nwItem.AlignVertical = item.AlignVertical
                            nwItem.Text = chars(i)
                            Me.LabelCount += 1
                            Dim ctrl2 As TextBlock = CreateLabel(nwItem, margin, location)

                            ' From the first character on, margin is 3. Each character is
                            ' therefore placed 3 pixels below the cell top, or 3 pixels below the
                            ' Y that CreateLabel stored in _directLocation.
                            Dim margun2 As New Thickness(3)
                            ctrl = ctrl2
                            margin = margun2

                            ctrl2.UseLayoutRounding = True
                            _canvas.Children.Add(ctrl2)
                            Canvas.SetLeft(ctrl, nextLeft)

                            ' CreateLabel sets _directLocation.Y for vertically centered
                            ' single-line text, and the character then follows that row instead of
                            ' the cell top.
                            If _directLocation.Y > 0 Then
                                Canvas.SetTop(ctrl, _directLocation.Y + location.Y + margin.Top)
                            Else
                                Canvas.SetTop(ctrl, item.Top() + location.Y + margin.Top)
                            End If

                            ' Each character gets its measured width and the cell's full height.
                            ctrl.Width = charSizes(i).Width
                            ctrl.Height = item.RowCount * em.CellHeight

                            nextLeft += charSizes(i).Width + chfix
                        Next

                        ' Setting ctrl to Nothing skips the shared placement block, so the
                        ' character labels get no Tag, no KeyDown handler and no Controls entry.
                        ctrl = Nothing
                    Else
                        Me.LabelCount += 1
                        Dim ctrl2 As TextBlock = CreateLabel(item, margin, location)
                        ctrl = ctrl2
                        _canvas.Children.Add(ctrl2)
                    End If

                    'データを持つラベルは背景色を変える
                    If item.DataKey > 0 And item.NotPrint = False Then
                        ' Labels with a positive DataKey and NotPrint False get a pale fill with a
                        ' light gray outline at ZIndex -1, which marks them as data fields.
                        Dim rect As New Rectangle
                        Dim filColor As New SolidColorBrush(Color.FromRgb(244, 244, 255))
                        Canvas.SetLeft(rect, location.X + item.Left())
                        Canvas.SetTop(rect, location.Y + item.Top())
                        rect.Width = item.ColCount * item.CellWidth
                        rect.Height = item.RowCount * item.CellHeight
                        rect.Fill = filColor
                        rect.Stroke = System.Windows.Media.Brushes.LightGray
                        rect.StrokeThickness = 0.5

                        _canvas.Children.Add(rect)
                        Panel.SetZIndex(rect, -1)
                    End If
                Case ExcelCellTypes.TextBox
                    ' Each control type raises its own counter before creation, so the counter
                    ' already includes the new control when its Name is built.
                    Me.TextBoxCount += 1
                    Dim ctrl2 As TextBox = CreateTextBox(item, margin, location)
                    ctrl = ctrl2
                    _canvas.Children.Add(ctrl2)
                Case ExcelCellTypes.CheckBox
                    Me.CheckBoxCount += 1
                    Dim ctrl2 As CheckBox = CreateCheckBox(item, margin, location)
                    ' Checkbox cells end up with two handlers. This one forwards the new state to
                    ' CheckData, and the one attached in CreateCheckBox refreshes masks.
                    AddHandler ctrl2.Checked, AddressOf OnCheckBoxCell_CheckChanged
                    AddHandler ctrl2.Unchecked, AddressOf OnCheckBoxCell_CheckChanged
                    ctrl = ctrl2
                    _canvas.Children.Add(ctrl2)
                Case ExcelCellTypes.ComboBox
                    Me.ComboBoxCount += 1
                    Dim ctrl2 As ComboBox = CreateComboBox(item, margin, location)
                    ctrl = ctrl2
                    _canvas.Children.Add(ctrl2)

                Case ExcelCellTypes.DatePicker
                    Me.DatePickerCount += 1
                    Dim ctrl2 As DatePickerEx = CreateDatePicker(item, margin, location)

                    '年号か西暦かを文書の設定に合わせる
                    Dim cultureInfo = New CultureInfo("ja-JP", True)
                    ' Sets the thread's culture to ja-JP with the Japanese or the Gregorian
                    ' calendar, as the document requests. This affects every later
                    ' culture-dependent parse and format on the thread, including MeasureString
                    ' and the dates SaveData writes.
                    If _root.ActiveDocument.Properties.IsWarekiDate Then
                        cultureInfo.DateTimeFormat.Calendar = New JapaneseCalendar()
                    Else
                        cultureInfo.DateTimeFormat.Calendar = New GregorianCalendar()
                    End If
                    System.Threading.Thread.CurrentThread.CurrentCulture = cultureInfo

                    ctrl = ctrl2
                    _canvas.Children.Add(ctrl2)
            End Select

            ' This block does the placement, sizing, handler setup and registration shared by
            ' every single control made above.
            If ctrl IsNot Nothing Then

                'コントロールにItemを紐付ける
                ctrl.Tag = item

                ' A direct location is used only when both coordinates are above 0. Otherwise the
                ' control sits at the cell's grid position plus the layout origin and the margin.
                If _directLocation.X > 0 AndAlso _directLocation.Y > 0 Then

                    Canvas.SetLeft(ctrl, _directLocation.X + location.X + margin.Left)
                    Canvas.SetTop(ctrl, _directLocation.Y + location.Y + margin.Top)
                Else
                    Canvas.SetLeft(ctrl, item.Left() + location.X + margin.Left)
                    Canvas.SetTop(ctrl, item.Top() + location.Y + margin.Top)
                End If

                ' When the cell's left is 0, the test above fails even if CreateLabel or
                ' CreateCheckBox set Y. This branch still applies that Y, provided it differs from
                ' the cell's own top and the cell has text.
                If _directLocation.X = 0 AndAlso _directLocation.Y > 0 AndAlso _directLocation.Y.Equals(item.Top()) = False AndAlso item.Text.Length > 0 Then
                    Canvas.SetLeft(ctrl, _directLocation.X + location.X + margin.Left)
                    Canvas.SetTop(ctrl, _directLocation.Y + location.Y + margin.Top)
                End If

                'DirectSizeがある時はそれを使用
                If _directSize.Width = 0 And _directSize.Height = 0 Then
                    ' Without a direct size the control covers all merged cells; for example, 3
                    ' columns by 2 rows of 21 pixels give 63 x 42. CreateCheckBox sets a direct
                    ' size for empty multi-column checkboxes.
                    ctrl.Width = (item.ColCount * em.CellWidth)
                    ctrl.Height = item.RowCount * em.CellHeight
                Else
                    ctrl.Width = _directSize.Width
                    ctrl.Height = _directSize.Height
                End If

                ' Every control gets the Enter-to-next-field handler.
                AddHandler ctrl.KeyDown, AddressOf Me.OnCells_KeyDown

                ' Cells whose DataKey equals KeyType.UNDEFINED get no LostFocus handler, so
                ' leaving them triggers no document sync.
                Select Case item.DataKey
                    Case ExcelElements.CellBase.KeyType.UNDEFINED
                    Case Else
                        AddHandler ctrl.LostFocus, AddressOf Me.OnCell_LostFocus
                End Select


                ' The first control for a key wins. A duplicate key on a later cell is shown but
                ' stays out of Controls.
                If item.DataKey > 0 AndAlso Not Me.Controls.ContainsKey(item.DataKey) Then
                    Me.Controls.Add(item.DataKey, ctrl)
                End If

                'コントロールにCellを設定
                item.Tag = ctrl

            End If

        Next

        'ボーダー＝罫線
        For Each border As ExcelBorder In em.Borders
            ' Borders take the layout origin as their offset and are drawn at ZIndex 2, above
            ' controls left at the default ZIndex of 0.
            Dim brd As ExcelElements.ExcelBorder = border

            Dim line As System.Windows.Shapes.Line = CreateLine(brd, location)
            Panel.SetZIndex(line, 2)
            _canvas.Children.Add(line)
        Next

        '関連コントロール
        Me.RelationSetting(em)

        '親チェックボックスの状態を関連コントロールに反映
        For Each item As Integer In RelationLists.Keys

            ' Every parent in RelationLists is re-applied, including parents from layouts added
            ' earlier, so each child starts in the state its parent's current check requires.
            Dim cb As CheckBox = Controls(item)
            Me.OnParentItemChecked(cb, New RoutedEventArgs)

        Next
    End Sub

    ''' <summary>
    ''' 外字フォントを含めたFontFamilyを返す
    ''' </summary>
    ''' <param name="baseName"></param>
    ''' <returns>外字フォントを追加したFontFamilyインスタンス</returns>
    Protected Function GetExternalCharacterSupportedFontFamily(baseName As Media.FontFamily) As Media.FontFamily

        Dim retVal As Media.FontFamily = Nothing
        ' WPF accepts a comma-separated family list and falls back along it for missing glyphs.
        ' The external character fonts that Root lists are appended only when the constructor
        ' copied the font file.
        If Me.ExternalCharacterFileName.Length > 0 Then
            retVal = New Media.FontFamily(baseName.Source & ", " & _root.CombinedExternalCharacterFontFileNames)
        Else
            retVal = baseName
        End If
        Return retVal

    End Function

    ''' <summary>
    ''' 日付入力用コントロール作成
    ''' </summary>
    ''' <param name="item"></param>
    ''' <param name="margin"></param>
    ''' <param name="offset"></param>
    ''' <returns></returns>
    Protected Function CreateDatePicker(item As CellBase, margin As Thickness, offset As Point) As DatePickerEx
        ' The picker starts at today's date. The margin and offset parameters are not used.
        Dim ctrl As New DatePickerEx
        ctrl.SelectedDate = Today()

        ' Justify and any other alignment not listed fall back to Left, and a Top alignment keeps
        ' the Top default.
        Dim hAlign As HorizontalAlignment = HorizontalAlignment.Left
        Select Case item.AlignHorizontal
            Case ExcelHorizontalAlignTypes.Left
                hAlign = HorizontalAlignment.Left
            Case ExcelHorizontalAlignTypes.Center
                hAlign = HorizontalAlignment.Center
            Case ExcelHorizontalAlignTypes.Right
                hAlign = HorizontalAlignment.Right
        End Select

        Dim vAlign As VerticalAlignment = VerticalAlignment.Top
        Select Case item.AlignVertical
            Case ExcelVerticalAlignTypes.Top
            Case ExcelVerticalAlignTypes.Middle
                vAlign = VerticalAlignment.Center
            Case ExcelVerticalAlignTypes.Bottom
                vAlign = VerticalAlignment.Bottom
        End Select


        ctrl.FontFamily = New Media.FontFamily("MS UI Gothic")
        ctrl.FontSize = item.FontSize * Me.GetFontSizeRatio()
        ctrl.Foreground = GeneralOptions.DatePickerForeground
        ctrl.Background = GeneralOptions.DatePickerBackground
        ctrl.Padding = New Thickness(5, 0, 0, 0)
        ctrl.HorizontalAlignment = hAlign
        ctrl.HorizontalContentAlignment = HorizontalAlignment.Stretch
        ctrl.VerticalContentAlignment = vAlign
        ctrl.VerticalAlignment = vAlign
        ctrl.Visibility = Visibility.Visible
        ctrl.Name = "_datePicker" & _CheckBoxCount.ToString
        ' Read-only cells give a disabled picker, and RefreshMask keeps read-only pickers
        ' disabled.
        ctrl.IsEnabled = Not item.IsReadOnly
        ' For documents whose ApplicationDtStyle is 4 or above, the two listed keys get a fixed
        ' earliest date. The picker's DisplayDateStart is set to that date, and if today is
        ' earlier, the selected date is moved forward to it.
        If _root.ActiveDocument.Properties.ApplicationDtStyle >= 4 Then
            Select Case item.DataKey
                Case 1010001,
                     20010001
                    If Today < New Date(2024, 4, 1) Then
                        ctrl.SelectedDate = New Date(2024, 4, 1)
                    End If
                    ctrl._datePicker.DisplayDateStart = New Date(2024, 4, 1)
            End Select
        End If

        Return ctrl

    End Function

    ''' <summary>
    ''' TextBoxの作成
    ''' </summary>
    ''' <param name="item"></param>
    ''' <param name="margin"></param>
    ''' <param name="offset"></param>
    ''' <returns></returns>
    Protected Function CreateTextBox(item As ExcelElements.CellBase, margin As Thickness, offset As Point) As TextBox
        Dim ctrl As New TextBox
        ' Assigning margin changes only the local copy, because Thickness is passed by value.
        ' CreateControls therefore keeps positioning text boxes with its own zero margin.
        margin = New Thickness(1)
        ' The cell is treated as a TextBoxCell to read MaxLength and MultiLine. CreateControls
        ' calls this only for TextBox cells.
        Dim myItem As TextBoxCell = item
        Dim hAlign As TextAlignment = TextAlignment.Left
        Select Case item.AlignHorizontal
            Case ExcelHorizontalAlignTypes.Left
                hAlign = TextAlignment.Left
            Case ExcelHorizontalAlignTypes.Center
                hAlign = TextAlignment.Center
            Case ExcelHorizontalAlignTypes.Right
                hAlign = TextAlignment.Right
        End Select

        Dim vAlign As VerticalAlignment = VerticalAlignment.Top
        Select Case item.AlignVertical
            Case ExcelVerticalAlignTypes.Top
            Case ExcelVerticalAlignTypes.Middle
                vAlign = VerticalAlignment.Center
            Case ExcelVerticalAlignTypes.Bottom
                vAlign = VerticalAlignment.Bottom
        End Select

        ctrl.FontFamily = Me.GetExternalCharacterSupportedFontFamily(item.FontFamily)
        ctrl.FontSize = item.FontSize * Me.GetFontSizeRatio()
        ctrl.Foreground = GeneralOptions.TextBoxForeground
        ctrl.Background = GeneralOptions.TextBoxBackground
        ctrl.BorderBrush = Brushes.DarkGray
        ctrl.BorderThickness = New Thickness(1)
        ctrl.TextAlignment = hAlign

        ' The TextBox limit counts characters. SaveData separately trims the stored text to
        ' MaxLength as measured by LenB.
        ctrl.MaxLength = myItem.MaxLength

        ctrl.Text = item.Text

        ' Multi-line cells accept Enter and wrap their text.
        If myItem.MultiLine Then
            ctrl.AcceptsReturn = True
            ctrl.TextWrapping = TextWrapping.Wrap
        End If

        ctrl.Name = "_textBox" & _TextBoxCount.ToString
        ctrl.IsEnabled = Not item.IsReadOnly
        Return ctrl

    End Function

    ''' <summary>
    ''' ComboBoxの作成
    ''' </summary>
    ''' <param name="item"></param>
    ''' <param name="margin"></param>
    ''' <param name="offset"></param>
    ''' <returns></returns>
    Protected Function CreateComboBox(item As ComboBoxCell, margin As Thickness, offset As Point) As ComboBox

        ' The horizontal alignment is applied both to the control and to its content.
        Dim ctrl As New ComboBox

        Dim hAlign As HorizontalAlignment = HorizontalAlignment.Left
        Select Case item.AlignHorizontal
            Case ExcelHorizontalAlignTypes.Left
                hAlign = HorizontalAlignment.Left
            Case ExcelHorizontalAlignTypes.Center
                hAlign = HorizontalAlignment.Center
            Case ExcelHorizontalAlignTypes.Right
                hAlign = HorizontalAlignment.Right
        End Select

        Dim vAlign As VerticalAlignment = VerticalAlignment.Top
        Select Case item.AlignVertical
            Case ExcelVerticalAlignTypes.Top
            Case ExcelVerticalAlignTypes.Middle
                vAlign = VerticalAlignment.Center
            Case ExcelVerticalAlignTypes.Bottom
                vAlign = VerticalAlignment.Bottom
        End Select


        ctrl.FontFamily = Me.GetExternalCharacterSupportedFontFamily(item.FontFamily)
        ctrl.FontSize = item.FontSize * Me.GetFontSizeRatio()
        ctrl.Foreground = GeneralOptions.ComboBoxListForeground
        ctrl.Background = GeneralOptions.ComboBoxListBackground
        ctrl.Padding = New Thickness(5, 0, 0, 0)
        ctrl.HorizontalAlignment = hAlign
        ctrl.HorizontalContentAlignment = hAlign
        ctrl.VerticalContentAlignment = vAlign
        ctrl.VerticalAlignment = vAlign
        ctrl.Visibility = Visibility.Visible

        'List入力
        For Each i In item.Items
            ' Items are copied one by one from the cell. When Editable is True the user can also
            ' type text that is not in the list, and SaveData stores whatever Text holds.
            ctrl.Items.Add(i)
        Next

        ctrl.IsEditable = item.Editable

        ctrl.Name = "_comboBox" & _CheckBoxCount.ToString

        Return ctrl
    End Function

    ''' <summary>
    ''' チェックボックスの作成
    ''' </summary>
    ''' <param name="item"></param>
    ''' <param name="margin"></param>
    ''' <param name="offset"></param>
    ''' <returns></returns>
    Protected Function CreateCheckBox(item As CheckBoxCell, margin As Thickness, offset As Point) As System.Windows.Controls.CheckBox

        Dim ctrl As New System.Windows.Controls.CheckBox

        Dim hAlign As HorizontalAlignment = HorizontalAlignment.Left
        Select Case item.AlignHorizontal
            Case ExcelHorizontalAlignTypes.Left
                hAlign = HorizontalAlignment.Left
            Case ExcelHorizontalAlignTypes.Center
                hAlign = HorizontalAlignment.Center
            Case ExcelHorizontalAlignTypes.Right
                hAlign = HorizontalAlignment.Right
        End Select

        Dim vAlign As VerticalAlignment = VerticalAlignment.Top
        Select Case item.AlignVertical
            Case ExcelVerticalAlignTypes.Top
            Case ExcelVerticalAlignTypes.Middle
                vAlign = VerticalAlignment.Center
            Case ExcelVerticalAlignTypes.Bottom
                vAlign = VerticalAlignment.Bottom
        End Select

        ctrl.FontFamily = Me.GetExternalCharacterSupportedFontFamily(item.FontFamily)
        ctrl.FontSize = item.FontSize * Me.GetFontSizeRatio()
        ctrl.Content = item.Text
        ctrl.Foreground = GeneralOptions.CheckBoxLabelForeground
        ctrl.Background = GeneralOptions.CheckBoxLabelBackground


        ' The height of one measured glyph is used to center the box inside a single cell row: top
        ' margin = (CellHeight - height - 1) / 2, for example (21 - 16 - 1) / 2 = 2.
        Dim sizefont = MeasureString(
               "f", ctrl.FontSize, New Typeface(
                 item.FontFamily.ToString()))

        ctrl.Padding = New Thickness(4, 0, 0, 0)
        ctrl.Margin = New Thickness(4, (item.CellHeight - sizefont.Height - 1) / 2, 0, 0)


        ctrl.HorizontalAlignment = hAlign
        ctrl.HorizontalContentAlignment = HorizontalAlignment.Left
        ctrl.VerticalContentAlignment = VerticalAlignment.Top
        ctrl.VerticalAlignment = VerticalAlignment.Top


        'Textと作成されるコントロールのサイズは等しいものとしている
        If item.RowCount > 1 Then
            ' For multi-row cells the checkbox keeps the cell's left edge. With Middle alignment
            ' it moves down to the middle row; 3 rows of 21 pixels give a shift of (63 - 21) / 2 =
            ' 21.
            _directLocation.X = item.Left()

            If item.AlignVertical = ExcelVerticalAlignTypes.Middle Then
                _directLocation.Y = item.Top + CInt((item.RowCount * item.CellHeight) - item.CellHeight) / 2
            End If

        End If

        ' A multi-column checkbox without text is shrunk to one cell and centered across the
        ' merged width. With 3 columns of 21 pixels it moves right by (63 - 21) / 2 = 21.
        If item.ColCount > 1 AndAlso item.Text.Trim.Length = 0 Then
            'Directの時に作成されるチェックボックスのサイズ
            _directSize = New Size(item.CellWidth, item.CellHeight)

            ' If the multi-row step above did not set a location, X starts at the cell's left and
            ' Y is centered across the rows in the same way.
            If _directLocation.X = 0 Then
                _directLocation.X = item.Left()
                _directLocation.Y = item.Top + ((item.RowCount * item.CellHeight) - item.CellHeight) / 2
            End If

            _directLocation.X = _directLocation.X + ((item.ColCount * item.CellWidth) - item.CellWidth) / 2

        End If


        ctrl.Visibility = Visibility.Visible
        ctrl.Name = "_checkBox" & _CheckBoxCount.ToString

        ' Read-only checkboxes stay enabled but ignore the mouse and tab focus, and their text
        ' turns black. RefreshMask keeps that color.
        If item.IsReadOnly Then
            ctrl.IsHitTestVisible = False
            ctrl.IsTabStop = False
            ctrl.Foreground = System.Windows.Media.Brushes.Black
        End If

        'グループ化項目
        Select Case item.GroupKey
            ' Cells with the two listed group keys are left out. Every other positive group key
            ' gets one shared CheckGroupManager, created on first use, and each checkbox with that
            ' key is handed to it.
            Case 8006,
                 8007
            Case Else
                If item.GroupKey > 0 Then
                    If Me._checkGroupManagers.ContainsKey(item.GroupKey) = False Then
                        Dim m As New CheckGroupManager()
                        Me._checkGroupManagers.Add(item.GroupKey, m)
                    End If
                    Me._checkGroupManagers(item.GroupKey).AddItem(ctrl)
                End If
        End Select

        If item.FontItalic Then
            ctrl.FontStyle = FontStyles.Italic
        End If

        '表示しない項目
        Select Case item.DataKey
            ' Checkboxes with these keys are hidden but are still registered and saved like any
            ' other checkbox.
            Case 8010001,
                 12010102
                ctrl.Visibility = Visibility.Hidden
            Case 7010075
                ctrl.Visibility = Visibility.Hidden
            Case 7010105
                ctrl.Visibility = Visibility.Hidden
            Case 31010210,
                 31010211
                ctrl.Visibility = Visibility.Hidden
            Case 31010221,
                 31010222
                ctrl.Visibility = Visibility.Hidden
            Case 8010510
                ctrl.Visibility = Visibility.Hidden
        End Select

        ' This handler refreshes the masks when a checkbox that appears in a mask condition
        ' changes.
        AddHandler ctrl.Checked, AddressOf OnCheckBox_CheckedChanged
        AddHandler ctrl.Unchecked, AddressOf OnCheckBox_CheckedChanged

        Return ctrl
    End Function

    ''' <summary>
    ''' ラベルの作成（TextBlock）
    ''' </summary>
    ''' <param name="item"></param>
    ''' <param name="margin"></param>
    ''' <param name="offset"></param>
    ''' <returns></returns>
    Protected Function CreateLabel(item As LabelCell, margin As Thickness, offset As Point) As TextBlock

        Dim ctrl As New TextBlock

        Dim hAlign As HorizontalAlignment = HorizontalAlignment.Left
        Select Case item.AlignHorizontal
            Case ExcelHorizontalAlignTypes.Left
                hAlign = HorizontalAlignment.Left
            Case ExcelHorizontalAlignTypes.Center
                hAlign = HorizontalAlignment.Center
            Case ExcelHorizontalAlignTypes.Right
                hAlign = HorizontalAlignment.Right
        End Select

        Dim vAlign As VerticalAlignment = VerticalAlignment.Top
        Select Case item.AlignVertical
            Case ExcelVerticalAlignTypes.Top
            Case ExcelVerticalAlignTypes.Middle
                vAlign = VerticalAlignment.Center
            Case ExcelVerticalAlignTypes.Bottom
                vAlign = VerticalAlignment.Bottom
        End Select

        Dim wrapCtrl As FrameworkElement = Nothing

        'Labelの時のマージン
        margin = New Thickness(3)
        ' Labels use a local 3-pixel margin. The caller's margin is unaffected, because Thickness
        ' is passed by value.
        wrapCtrl = ctrl

        ctrl.Padding = New Thickness(0)
        ctrl.Margin = New Thickness(0, 2, 4, 0)


        ' Sets the font family, with external character fonts appended when available, and the
        ' size converted from points to pixels.
        ctrl.FontFamily = Me.GetExternalCharacterSupportedFontFamily(item.FontFamily)
        ctrl.FontSize = item.FontSize * Me.GetFontSizeRatio()

        Dim rectClip As New Rect(item.Left + margin.Left, item.Top() + offset.Y + margin.Top,
                            item.Width - margin.Left - margin.Right, item.Height - margin.Top - margin.Bottom)

        Dim lblText As String = item.Text
        Dim sizeString = MeasureString(
               lblText, item.FontSize * Me.GetFontSizeRatio,
                 New Typeface(
                 item.FontFamily.ToString()))

        ctrl.Background = Brushes.LightYellow

        If item.ColCount = 1 AndAlso sizeString.Width > ctrl.Width Then
            ctrl.Width = sizeString.Width
        End If

        If item.RowCount = 1 AndAlso sizeString.Height > ctrl.Height Then
            ctrl.Height = sizeString.Height

        End If

        If item.FontBold Then
            ctrl.FontWeight = FontWeights.Bold
        End If

        ' Right-aligned text gets 3 pixels of padding on the right, left-aligned text 2 pixels on
        ' the left, and centered text none.
        ctrl.Padding = New Thickness(0)
        Select Case hAlign
            Case HorizontalAlignment.Right
                ctrl.Padding = New Thickness(0, 0, 3, 0)
            Case HorizontalAlignment.Left
                ctrl.Padding = New Thickness(2, 0, 0, 0)
        End Select


        '横位置決定
        Dim textAlign As TextAlignment = TextAlignment.Left
        ' Center_Selection is drawn as Justify.
        Select Case item.AlignHorizontal
            Case ExcelHorizontalAlignTypes.Left
                textAlign = TextAlignment.Left
            Case ExcelHorizontalAlignTypes.Center
                textAlign = TextAlignment.Center
            Case ExcelHorizontalAlignTypes.Right
                textAlign = TextAlignment.Right
            Case ExcelHorizontalAlignTypes.Justify
                textAlign = TextAlignment.Justify
            Case ExcelHorizontalAlignTypes.Center_Selection '現在未サポート
                textAlign = TextAlignment.Justify
        End Select

        ctrl.HorizontalAlignment = hAlign
        ctrl.TextAlignment = textAlign
        ctrl.VerticalAlignment = vAlign

        Dim linkUri As Uri = Nothing
        If item.Text.IndexOf("http") > -1 AndAlso Uri.TryCreate(item.Text, UriKind.Absolute, linkUri) Then
            ' NavigateUri takes the whole cell text, so the text becomes a link only when it
            ' contains "http" and is an absolute URI; any other text is shown as it is.
            Dim link As New System.Windows.Documents.Hyperlink With {
                .NavigateUri = linkUri
            }
            ' Clicking the link calls RequestNavigate, which opens the address outside the
            ' application.
            AddHandler link.RequestNavigate, AddressOf Me.RequestNavigate

            Dim textLink As New System.Windows.Documents.Run With {
                .Text = item.Text
            }
            link.Inlines.Add(textLink)

            ctrl.Inlines.Add(link)
        Else
            ctrl.Text = item.Text
        End If

        '中央配置でない時、はみ出し部分は折り返して省略表示する
        If item.AlignHorizontal <> ExcelHorizontalAlignTypes.Center Then
            ' And binds tighter than OrElse. The label wraps when it is a data label with no text,
            ' or when its text is wider than the cell.
            If item.DataKey > 0 And ctrl.Text.Length = 0 OrElse sizeString.Width > item.Width Then
                ctrl.TextWrapping = System.Windows.TextWrapping.Wrap
                ctrl.TextTrimming = System.Windows.TextTrimming.CharacterEllipsis
            Else
                ctrl.TextWrapping = System.Windows.TextWrapping.NoWrap
                ctrl.TextTrimming = System.Windows.TextTrimming.None
            End If
        Else
            ctrl.TextWrapping = System.Windows.TextWrapping.NoWrap
            ctrl.TextTrimming = System.Windows.TextTrimming.None
        End If

        ' The name uses the label counter that the caller has already raised.
        ctrl.Name = "_textBlock" & _LabelCount.ToString
        ctrl.Foreground = New Media.SolidColorBrush(item.ForeColor)
        ctrl.Background = Brushes.Transparent

        ctrl.UseLayoutRounding = True
        ' This position leaves out the layout's X offset. CreateControls and InsertTitleRow set
        ' the final position afterwards.
        Canvas.SetLeft(wrapCtrl, item.Left() + margin.Left)
        Canvas.SetTop(wrapCtrl, item.Top() + offset.Y + margin.Top)


        ' This is an interim size: the merged width by one row. CreateControls later sets the full
        ' size, unless the label is one character of a justified split.
        ctrl.Width = item.Width
        ctrl.Height = item.CellHeight

        ' Only unwrapped text is centered by moving the control. For Middle alignment,
        ' _directLocation points to the middle row (for example Top + 21 for 3 rows of 21 pixels),
        ' and CreateControls places the control there.
        If ctrl.TextWrapping = TextWrapping.NoWrap Then
            Select Case vAlign
                Case VerticalAlignment.Top

                Case VerticalAlignment.Center
                    _directLocation.X = item.Left()
                    _directLocation.Y = item.Top + ((item.RowCount * item.CellHeight) - item.CellHeight) / 2

                    Select Case item.Text
                        ' A lone vertical bar is shifted right by the 3-pixel margin.
                        Case "|"
                            _directLocation.X = item.Left() + margin.Left
                    End Select

                    Select Case item.Text
                        Case "ー", "「", "」"
                            ' These three characters are turned 90 degrees about small fixed
                            ' center points. For the first one, the center depends on whether the
                            ' cell's Top is exactly 640.
                            Dim rotate As New RotateTransform(90)

                            Select Case item.Text
                                Case "ー"
                                    Select Case item.Top
                                        Case 640
                                            rotate.CenterX = 10
                                        Case Else
                                            rotate.CenterX = 8
                                    End Select

                                    rotate.CenterY = 5
                                Case "「"
                                    rotate.CenterX = 8
                                    rotate.CenterY = 8
                                Case "」"
                                    rotate.CenterX = 8
                                    rotate.CenterY = 5
                            End Select

                            ctrl.RenderTransform = rotate
                        ' This character is moved 8 pixels right and 10 pixels up from the
                        ' centered position.
                        Case "、"
                            _directLocation.X += 8
                            _directLocation.Y += -10
                    End Select

                    If item.FontItalic Then
                        ctrl.FontStyle = FontStyles.Italic
                    End If

                    '改行を含む場合のセンタリング修正
                    If item.Text.IndexOf(vbLf) > 0 AndAlso item.RowCount > 1 Then
                        '2020/3/23 関連コントロール追加にて複数行から単体表記に変更
                        If item.Text.Replace(vbLf, "").Equals("申請者（届出者）の氏名又は名称") Then
                            ' Exit Select leaves the Select Case on vAlign, so text matching this
                            ' value keeps the plain middle-row position.
                            Exit Select
                        End If

                        ' lineCount is measured in rows: 1 for two-row cells, otherwise half a row
                        ' for each line beyond two. Example: 4 rows and 3 lines give 0.5, so Y =
                        ' Top + (3.5 x 21 - 21) / 2 = Top + 26.25. For 2 rows, Y = Top.
                        Dim lineCount As Double = 1
                        If item.RowCount > 2 Then
                            Dim ar As String() = item.Text.Split(CChar(vbLf))
                            '0.5が1行分に相当
                            lineCount = (ar.Count - 2) * 0.5
                        End If

                        ' A result of 0, such as 2 lines in 3 rows, keeps the middle-row position
                        ' set above.
                        If lineCount > 0 Then
                            _directLocation.Y = item.Top() + (((item.RowCount - lineCount) * item.CellHeight) - item.CellHeight) / 2
                        End If

                    End If

                Case VerticalAlignment.Bottom
            End Select
        End If

        Return ctrl
    End Function

    ''' <summary>
    ''' リンク先へ移動
    ''' </summary>
    ''' <param name="sender">イベント発生源</param>
    ''' <param name="e">RequestNavigateイベントデータ</param>
    Protected Sub RequestNavigate(ByVal sender As Object, ByVal e As System.Windows.Navigation.RequestNavigateEventArgs)
        ' 既定のブラウザで別プロセス起動
        Try
            ' Exceptions from starting the process are ignored, so a failed launch leaves the page
            ' unchanged and shows no message.
            System.Diagnostics.Process.Start(e.Uri.AbsoluteUri)
        Catch
        End Try

    End Sub

    ''' <summary>
    ''' 罫線の作成
    ''' </summary>
    ''' <param name="border"></param>
    ''' <param name="offset"></param>
    ''' <returns></returns>
    Protected Function CreateLine(border As ExcelElements.ExcelBorder, offset As Point) As System.Windows.Shapes.Line

        Dim line As New System.Windows.Shapes.Line

        ' Non-continuous styles get a dash pattern in multiples of the stroke thickness. Styles
        ' with no entries in this table are drawn solid.
        If Not border.LineStyle = XlLineStyleTypes.xlContinuous Then
            Dim dc As New DoubleCollection
            Select Case border.LineStyle

                Case -4115
                    dc.Add(5)
                    dc.Add(2)

                Case 4
                    dc.Add(5)
                    dc.Add(2)
                    dc.Add(2)
                    dc.Add(2)

                Case -4118
                    dc.Add(2)
                    dc.Add(2)

                Case -4119

                Case -4117, -4116

                Case 5
                    dc.Add(5)
                    dc.Add(2)
                    dc.Add(2)
                    dc.Add(2)
                    dc.Add(2)
                    dc.Add(2)

                Case 13

                Case Else
            End Select

            ' An empty collection is not assigned, so the line stays solid.
            If dc.Count > 0 Then
                line.StrokeDashArray = dc
            End If
        End If


        'ブラシ
        Dim br As System.Windows.Media.Brush
        br = New SolidColorBrush(border.Color)

        line.Stroke = br

        '罫線の太さ
        Select Case border.Weight
            ' Medium lines are drawn 1.2 pixels wide, thin and unknown weights 1, thick 2 and
            ' hairline 0.5.
            Case XlBorderWeightTypes.xlMedium
                line.StrokeThickness = 1.2
            Case XlBorderWeightTypes.xlThin
                line.StrokeThickness = 1
            Case XlBorderWeightTypes.xlThick
                line.StrokeThickness = 2
            Case XlBorderWeightTypes.xlHairline
                line.StrokeThickness = 0.5
            Case Else
                line.StrokeThickness = 1
        End Select

        ' A border whose X values are both 0 is drawn one pixel to the right of the offset.
        If border.X1 = 0 AndAlso border.X2 = 0 Then
            line.X1 = 1 + offset.X
            line.X2 = 1 + offset.X
        Else
            line.X1 = border.X1 + offset.X
            line.X2 = border.X2 + offset.X
        End If

        ' The Y values take the offset unchanged.
        line.Y1 = border.Y1 + offset.Y
        line.Y2 = border.Y2 + offset.Y
        Return line

    End Function

    ''' <summary>
    ''' 関連コントロール
    ''' 親が選択されたら子オブジェクトの使用可不可判定にて自身の使用可不可を処理し
    ''' そのうえで 自身の値によって子オブジェクトの値をクリアする
    ''' </summary>
    ''' <param name="em">対象のExcelLayoutManager</param>
    Protected Sub RelationSetting(em As ExcelLayoutManager)

        ' disableList collects the DataKeys already grouped under a parent, so each sibling group
        ' is built once per layout.
        Dim disableList As New List(Of Integer)

        For Each item As ExcelElements.CellBase In em.Cells

            If disableList.Contains(item.DataKey) = False Then

                If item.ParentDataKey > 0 Then

                    ' A cell that names itself as its own parent becomes a fixed checkbox:
                    ' disabled, black and read-only. Controls must hold a CheckBox for its key.
                    If item.DataKey.Equals(item.ParentDataKey) Then
                        Dim ctrl As FrameworkElement = Controls(item.DataKey)
                        ' 親の書式変更
                        With CType(ctrl, CheckBox)
                            .IsEnabled = False
                            item.ForeColor = Colors.Black
                            item.IsReadOnly = True
                        End With

                    Else
                        ' The parent is looked up only in this layout, and only a parent shown as
                        ' a CheckBox gets relations.
                        Dim ci As ExcelElements.CellBase = FindItem(em, item.ParentDataKey)
                        If ci Is Nothing = False Then
                            If ci.Tag IsNot Nothing AndAlso TypeOf ci.Tag Is CheckBox Then
                                ' All cells in the layout that share this ParentDataKey form the
                                ' sibling list, including the current cell.
                                Dim listValue As New List(Of ExcelElements.CellBase)

                                For Each itemEm As ExcelElements.CellBase In em.Cells
                                    If itemEm.ParentDataKey = item.ParentDataKey Then
                                        listValue.Add(itemEm)
                                        disableList.Add(itemEm.DataKey)
                                    End If
                                Next

                                ' A parent's handlers are attached only once. If the parent is
                                ' already known, for example from an earlier layout, the new
                                ' siblings are appended to its list.
                                If Me.RelationLists.ContainsKey(ci.DataKey) = False Then
                                    Me.RelationLists.Add(ci.DataKey, listValue)
                                    Dim cb As CheckBox = ci.Tag
                                    AddHandler cb.Checked, AddressOf Me.OnParentItemChecked
                                    AddHandler cb.Unchecked, AddressOf Me.OnParentItemChecked
                                Else
                                    Dim items As List(Of ExcelElements.CellBase) = Me.RelationLists.Item(ci.DataKey)
                                    items.AddRange(listValue)
                                End If

                            End If

                        End If

                    End If

                End If

            End If

            '関連コントロール
            If disableList.Contains(item.DataKey) = False Then

                ' LinkParentDataKey builds the same kind of parent-to-children lists.
                ' OnParentItemChecked treats these children the opposite way, enabling them while
                ' the parent is unchecked.
                If item.LinkParentDataKey > 0 Then

                    Dim ci As ExcelElements.CellBase = FindItem(em, item.LinkParentDataKey)
                    If ci Is Nothing = False Then
                        If ci.Tag IsNot Nothing AndAlso TypeOf ci.Tag Is CheckBox Then
                            Dim listValue As New List(Of ExcelElements.CellBase)

                            For Each itemEm As ExcelElements.CellBase In em.Cells
                                If itemEm.LinkParentDataKey = item.LinkParentDataKey Then
                                    listValue.Add(itemEm)
                                    disableList.Add(itemEm.DataKey)
                                End If
                            Next

                            If Me.RelationLists.ContainsKey(ci.DataKey) = False Then
                                Me.RelationLists.Add(ci.DataKey, listValue)
                                Dim cb As CheckBox = ci.Tag
                                AddHandler cb.Checked, AddressOf Me.OnParentItemChecked
                                AddHandler cb.Unchecked, AddressOf Me.OnParentItemChecked
                            Else
                                Dim items As List(Of ExcelElements.CellBase) = Me.RelationLists.Item(ci.DataKey)
                                items.AddRange(listValue)
                            End If
                        End If
                    End If
                End If

            End If

        Next

    End Sub

    ''' <summary>
    ''' チェックボックスのチェックイベント
    ''' </summary>
    ''' <param name="sender">イベント発生源</param>
    ''' <param name="e">イベントデータ</param>
    ''' <remarks>関連するマスクを考慮し再描画する</remarks>
    Protected Sub OnCheckBox_CheckedChanged(sender As Object, e As RoutedEventArgs)
        ' Returns during loading or while another handler is changing checkboxes, so programmatic
        ' changes do not trigger another refresh.
        If _checkedEventCancel OrElse _dataLoading Then
            Return
        End If
        Dim dataId As Integer = 0
        If TypeOf sender Is CheckBox Then
            Dim cb As CheckBox = DirectCast(sender, CheckBox)
            If cb.Tag IsNot Nothing AndAlso TypeOf cb.Tag Is CellBase Then
                dataId = DirectCast(cb.Tag, CellBase).DataKey
            End If
        End If
        ' Only checkboxes tagged with a cell that has a non-zero DataKey can match a mask
        ' condition.
        If dataId = 0 Then
            Return
        End If
        Try
            Try
                Dim itemChecked As Boolean = False
                ' Scans every layout's mask groups for a condition on this key and stops at the
                ' first hit. Keys used in no condition cause no redraw.
                For Each em As ExcelLayoutManager In Me.ExcelCellManagers
                    For Each maskGroup In em.MaskRangeGroups
                        For Each cond In maskGroup.Conditions
                            If cond.DataKey = dataId Then
                                itemChecked = True
                                Exit For
                            End If
                        Next
                        If itemChecked Then
                            Exit For
                        End If
                    Next
                    If itemChecked Then
                        'レイアウト単位で条件が設定されているか判定し、再描画対象のExcelLayoutManagerがあれば再描画を行う
                        Exit For
                    End If

                Next
                If itemChecked Then
                    ' The flag stays raised during Refresh, so checkboxes that RefreshMask or the
                    ' relation rules uncheck do not re-enter this handler or CheckData. The inner
                    ' Catch swallows any exception, and Finally clears the flag even when Refresh
                    ' throws.
                    _checkedEventCancel = True
                    Me.Refresh()
                End If
            Catch ex As Exception
            End Try
        Finally
            _checkedEventCancel = False
        End Try

    End Sub

    ''' <summary>
    ''' チェックボックスセルのチェックイベント
    ''' </summary>
    ''' <param name="sender">イベント発生源</param>
    ''' <param name="e">イベントデータ</param>
    ''' <remarks>連動するチェックボックスへ反映する（マスクの再描画は OnCheckBox_CheckedChanged が行う）</remarks>
    Protected Sub OnCheckBoxCell_CheckChanged(sender As Object, e As RoutedEventArgs)
        Dim cb As CheckBox = TryCast(sender, CheckBox)
        If cb IsNot Nothing AndAlso TypeOf cb.Tag Is CellBase Then
            ' An indeterminate checkbox is passed to CheckData as False.
            Me.CheckData(DirectCast(cb.Tag, CellBase).DataKey, cb.IsChecked.GetValueOrDefault())
        End If
    End Sub

    ''' <summary>
    ''' セルのフォーカス喪失イベント
    ''' </summary>
    ''' <param name="sender">イベント発生源</param>
    ''' <param name="e">イベントデータ</param>
    ''' <remarks>入力値を文書へ保存し、文書側の連動（SyncDesignRealtime）の結果を再表示してマスクを最新化する</remarks>
    Protected Sub OnCell_LostFocus(sender As Object, e As RoutedEventArgs)
        ' Does nothing during loading, during nested checkbox changes, or when there is no active
        ' document.
        If _checkedEventCancel OrElse _dataLoading OrElse _root Is Nothing OrElse _root.ActiveDocument Is Nothing Then
            Return
        End If
        ' Only a window showing the document's design data takes part, and only cells with a key.
        Dim dic As Dictionary(Of Integer, String) = _root.ActiveDocument.TemplateDesign.DataDictionary
        ' Only a window that LoadData fed with the document's design dictionary reacts, and only
        ' for a control tagged with a cell.
        Dim fe As FrameworkElement = TryCast(sender, FrameworkElement)
        If Not _dataDictionaries.Contains(dic) OrElse fe Is Nothing OrElse Not TypeOf fe.Tag Is CellBase Then
            Return
        End If
        Dim dataKey As Integer = DirectCast(fe.Tag, CellBase).DataKey
        Try
            ' The screen is saved first, so the sync sees every value and LoadData loses none.
            Me.SaveData(dic)
            ' The value sent to the sync is a Boolean for checkboxes and the just-saved text for
            ' other controls. A key that SaveData removed, such as an empty field or an unchecked
            ' date, is sent as an empty string.
            Dim value As Object = ""
            If TypeOf fe Is CheckBox Then
                value = DirectCast(fe, CheckBox).IsChecked.GetValueOrDefault()
            ElseIf dic.ContainsKey(dataKey) Then
                value = dic(dataKey)
            End If
            _root.ActiveDocument.TemplateDesign.SyncDesignRealtime(dataKey, value)
            ' The dictionary is reloaded after the sync so any values the document changed appear
            ' on screen. Refresh then saves again and re-evaluates the masks. Errors anywhere in
            ' this chain are ignored.
            Me.LoadData(dic)
            Me.Refresh()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' データを保存しマスクを最新化する
    ''' </summary>
    Public Sub Refresh()
        ' Nothing happens until LoadData has registered at least one dictionary.
        If _dataDictionaries.Count = 0 Then
            Return
        End If

        'データのセーブ
        For Each dic In _dataDictionaries
            ' The screen is saved into every registered dictionary, so all of them receive the
            ' same control values.
            Me.SaveData(dic)
        Next

        'マスク条件の再評価
        For Each obj In Me.ExcelCellManagers
            ' Each layout's mask conditions are re-evaluated against each dictionary before the
            ' masks are redrawn.
            For Each dic In _dataDictionaries
                obj.RefreshMaskConditions(dic)
            Next
        Next

        Me.RefreshMask()
    End Sub

    ''' <summary>
    ''' 関連コントロールのチェック状況を更新
    ''' </summary>
    Public Sub RefreshRelatedControlls()
        ' Only enabled parents are re-applied. A parent disabled by a mask or marked as fixed
        ' leaves its children as RefreshMask or OnParentItemChecked last set them.
        For Each item As Integer In Me.RelationLists.Keys
            Dim cb As CheckBox = Me.Controls(item)
            If cb.IsEnabled Then
                Me.OnParentItemChecked(cb, New RoutedEventArgs)
            End If
        Next
    End Sub

    ''' <summary>
    ''' データの保存
    ''' </summary>
    ''' <param name="dataDictionary"></param>
    Public Overridable Sub SaveData(dataDictionary As Dictionary(Of Integer, String))

        ' Keys of 0 or below are skipped. For registered keys, a non-empty value is written and an
        ' empty value removes the key.
        For Each item In Me.Controls
            If item.Key > 0 Then
                Dim fe As FrameworkElement = item.Value
                Dim buf As String = ""
                Dim ignoreRemoveData As Boolean = False
                Select Case GetCellType(fe)

                    ' Labels produce no text here. A label whose design text is empty keeps its
                    ' dictionary entry, since it only displays loaded data; a label with design
                    ' text has its key removed.
                    Case ExcelCellTypes.Print, ExcelCellTypes.Label
                        Dim tb As TextBlock = fe
                        If TypeOf (tb.Tag) Is CellBase Then
                            Dim ci As CellBase = DirectCast(tb.Tag, CellBase)
                            ignoreRemoveData = ci.Text.Length = 0
                        End If
                    Case ExcelCellTypes.TextBox
                        Dim tbs As TextBox = fe
                        ' Trailing spaces are dropped before the byte limit is applied.
                        buf = tbs.Text.TrimEnd
                        If tbs.Tag IsNot Nothing AndAlso TypeOf tbs.Tag Is TextBoxCell Then
                            Dim tci As TextBoxCell = DirectCast(tbs.Tag, TextBoxCell)
                            '制限バイト数を超える分は切り捨てる
                            If tci.MaxLength > 0 Then
                                ' Text longer than MaxLength in LenB terms is cut with
                                ' ByteCutString. A MaxLength of 0 means no limit.
                                If WELDATIAConstants.LenB(buf) > tci.MaxLength Then
                                    buf = WELDATIAConstants.ByteCutString(buf, tci.MaxLength)
                                End If
                            End If
                        End If

                    Case ExcelCellTypes.CheckBox
                        Dim cbs As CheckBox = fe
                        ' Only a checked box stores a value, the text "True". Unchecked or
                        ' indeterminate boxes remove their key.
                        If cbs.IsChecked Then
                            buf = cbs.IsChecked.ToString
                        End If

                    Case ExcelCellTypes.ComboBox
                        Dim cmbx As ComboBox = fe
                        buf = cmbx.Text
                    Case ExcelCellTypes.DatePicker
                        Dim dtpckr As DatePickerEx = fe
                        ' A date is stored only while the picker's check is on. It is formatted
                        ' with the thread's current culture, which CreateDatePicker and LoadData
                        ' set.
                        If dtpckr.IsChecked Then
                            buf = dtpckr.SelectedDate.ToString
                        End If
                End Select

                If buf.Length > 0 Then
                    'データの収集
                    If dataDictionary.ContainsKey(item.Key) Then
                        dataDictionary(item.Key) = buf
                    Else
                        dataDictionary.Add(item.Key, buf)
                    End If
                Else
                    If Not ignoreRemoveData Then
                        If dataDictionary.ContainsKey(item.Key) Then
                            dataDictionary.Remove(item.Key)
                        End If
                    End If

                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' データのロード
    ''' </summary>
    ''' <param name="dataDictionary"></param>
    Public Overridable Sub LoadData(dataDictionary As Dictionary(Of Integer, String))

        Try
            Try
                ' Dictionaries are compared by reference, so the same instance is registered once,
                ' while an equal copy is added again.
                If Not Me.DataDictionaries.Contains(dataDictionary) Then
                    Me.DataDictionaries.Add(dataDictionary)
                End If

                ' The loading flag and CheckCancel on every group manager keep the handlers and
                ' the group logic from reacting to each assigned value.
                _dataLoading = True
                For Each v As CheckGroupManager In Me._checkGroupManagers.Values
                    v.CheckCancel = True
                Next

                For Each item In Me.Controls
                    If item.Key > 0 Then
                        ' Only keys present in the dictionary change their control; other controls
                        ' keep their current values. ClearControlData must therefore run first if
                        ' the load should start from a blank page.
                        If dataDictionary.ContainsKey(item.Key) Then
                            Dim fe As FrameworkElement = item.Value
                            Dim buf As String = dataDictionary(item.Key)

                            Select Case GetCellType(fe)
                                Case ExcelCellTypes.Print, ExcelCellTypes.Label
                                    Dim tb As TextBlock = fe
                                    tb.Text = buf
                                Case ExcelCellTypes.TextBox
                                    Dim tbs As TextBox = fe
                                    tbs.Text = buf
                                Case ExcelCellTypes.CheckBox
                                    Dim cbs As CheckBox = fe
                                    Dim isChecked As Boolean = False
                                    ' Only text that Boolean.TryParse accepts, such as the "True"
                                    ' that SaveData writes, changes the checkbox. Anything else
                                    ' leaves it as it is.
                                    If Boolean.TryParse(buf, isChecked) Then
                                        cbs.IsChecked = isChecked
                                    End If
                                Case ExcelCellTypes.ComboBox
                                    Dim cmbx As ComboBox = fe

                                    ' The two listed stored texts are replaced by shorter texts
                                    ' before being assigned to Text.
                                    Select Case buf
                                        Case "性能向上計画認定（30条）"
                                            buf = "性能向上計画認定"
                                        Case "基準適合認定（36条）"
                                            buf = "基準適合認定"
                                    End Select

                                    cmbx.Text = buf
                                Case ExcelCellTypes.DatePicker
                                    Dim dtpckr As DatePickerEx = fe

                                    'セット前に年号補正の為に設定画面と同じフォーマットしセットする
                                    Dim bufHit As String = If(IsDate(buf), Format(Date.Parse(buf), "yyyy/MM/dd"), "")
                                    ' The value is reformatted as yyyy/MM/dd. When that text
                                    ' starts with "20" it is parsed with the Gregorian calendar,
                                    ' otherwise with the Japanese calendar. A successful parse
                                    ' checks the picker and sets its date.
                                    Dim chk As Date = Date.MinValue
                                    If IsDate(buf) Then
                                        Dim cultureInfo = New CultureInfo("ja-JP", True)
                                        If Mid(bufHit, 1, 2) = "20" Then
                                            cultureInfo.DateTimeFormat.Calendar = New GregorianCalendar()
                                        Else
                                            cultureInfo.DateTimeFormat.Calendar = New JapaneseCalendar()
                                        End If
                                        System.Threading.Thread.CurrentThread.CurrentCulture = cultureInfo
                                        If Date.TryParse(buf, chk) Then
                                            dtpckr.IsChecked = True
                                            dtpckr.SelectedDate = chk

                                        End If

                                        '　復旧（文書の設定に合わせた形式に戻しておく）
                                        If _root.ActiveDocument.Properties.IsWarekiDate Then
                                            ' After parsing, the thread culture is set back to the
                                            ' calendar the document asks for.
                                            cultureInfo.DateTimeFormat.Calendar = New JapaneseCalendar()
                                        Else
                                            cultureInfo.DateTimeFormat.Calendar = New GregorianCalendar()
                                        End If
                                        System.Threading.Thread.CurrentThread.CurrentCulture = cultureInfo
                                    End If

                            End Select
                        End If
                    End If
                Next

            Catch ex As Exception

            End Try

        Finally
            ' This runs even after an error, which the inner Catch swallows. Loading ends, each
            ' group manager resumes, and PerformCheckedChangedEvent runs once per group so its
            ' logic sees the final values.
            _dataLoading = False

            For Each v As CheckGroupManager In Me._checkGroupManagers.Values
                v.CheckCancel = False
                v.PerformCheckedChangedEvent()
            Next
        End Try

    End Sub

    ''' <summary>
    ''' コントロールのデータクリア
    ''' </summary>
    Public Overridable Sub ClearControlData()
        ' Empties the registered controls on screen only; the dictionaries are not touched. Date
        ' pickers are unchecked and reset to DateTime.MinValue.
        For Each item In Me.Controls
            If item.Key > 0 Then
                Dim fe As FrameworkElement = item.Value
                Select Case GetCellType(fe)
                    Case ExcelCellTypes.Label
                        Dim tb As TextBlock = fe
                        tb.Text = ""
                    Case ExcelCellTypes.TextBox
                        Dim tbs As TextBox = fe
                        tbs.Text = ""
                    Case ExcelCellTypes.CheckBox
                        Dim cbs As CheckBox = fe
                        cbs.IsChecked = False
                    Case ExcelCellTypes.ComboBox
                        Dim cmbx As ComboBox = fe
                        cmbx.Text = ""
                    Case ExcelCellTypes.DatePicker
                        Dim dtpckr As DatePickerEx = fe
                        dtpckr.IsChecked = False
                        dtpckr.SelectedDate = DateTime.MinValue

                End Select
            End If
        Next
    End Sub

#End Region

#Region "Mask"
    ' マスク関連
    Public ReadOnly Property MaskRectangles() As List(Of System.Windows.Shapes.Rectangle)
        Get
            Return _maskRectangles
        End Get
    End Property

    ''' <summary>
    ''' 既存マスクの削除
    ''' </summary>
    Public Sub ClearMask()

        ' Each rectangle is removed from both the canvas and the list until the list is empty.
        Do While Me._maskRectangles.Count > 0
            Dim rect As System.Windows.Shapes.Rectangle = Me._maskRectangles(0)
            _canvas.Children.Remove(rect)
            Me._maskRectangles.Remove(rect)
        Loop

        Me._maskRectangles.Clear()

    End Sub

    ''' <summary>
    ''' マスクの再設定
    ''' </summary>
    Public Sub RefreshMask()

        ' The masks are rebuilt from scratch on each call.
        Me.ClearMask()

        Dim brushDisabledControl As System.Windows.Media.SolidColorBrush = Brushes.Gray

        ' Only groups whose IsFulFill is True draw masks. A group with GroupKey 0 always counts.
        ' Among groups in one layout that share a non-zero key, only the first fulfilled one
        ' draws.
        For Each em As ExcelLayoutManager In Me.ExcelCellManagers
            If em.MaskRangeGroups.Count > 0 Then

                Dim keys As New List(Of Integer)
                For Each grp As MaskRangeGroup In em.MaskRangeGroups

                    If (grp.GroupKey = 0 Or keys.Contains(grp.GroupKey) = False) AndAlso grp.IsFulFill Then

                        If grp.GroupKey <> 0 Then
                            keys.Add(grp.GroupKey)
                        End If

                        For Each mr As MaskRange In grp.Ranges

                            Dim rect As New Rectangle
                            Dim rectLocation As New Point(0, 0)

                            ' Mask rows and columns are 1-based. Col 3 and Row 2 in a layout
                            ' starting at (15, 855) with 21-pixel cells put the rectangle at (57,
                            ' 876).
                            Canvas.SetLeft(rect, em.StartUpPositionX + ((mr.Col - 1) * em.CellWidth))
                            Canvas.SetTop(rect, em.StartUpPositionY + ((mr.Row - 1) * em.CellHeight))
                            rect.Width = em.CellWidth * mr.ColCount
                            rect.Height = em.CellHeight * mr.RowCount

                            rect.Fill = Brushes.DarkGray
                            rect.Stroke = Brushes.Black
                            rect.StrokeThickness = 0

                            _canvas.Children.Add(rect)
                            ' ZIndex -2 places the mask above background fills (-3) and below
                            ' data-label fills (-1) and controls.
                            Panel.SetZIndex(rect, -2)

                            Me._maskRectangles.Add(rect)
                        Next
                    End If

                Next
            End If
        Next

        'Maskレイヤーとコントロール（マスク対象コントロールのみ）
        Dim canvasControls As New List(Of FrameworkElement)

        ' The children are copied into a list first, and each one is treated as a
        ' FrameworkElement.
        For Each item As UIElement In _canvas.Children
            canvasControls.Add(item)
        Next

        ' Only text boxes, labels, checkboxes, combo boxes and date pickers take part; lines and
        ' rectangles are skipped.
        For Each ctrl As FrameworkElement In canvasControls

            Dim exec As Boolean = False

            Select Case True
                Case TypeOf ctrl Is System.Windows.Controls.TextBox,
                     TypeOf ctrl Is System.Windows.Controls.TextBlock,
                     TypeOf ctrl Is System.Windows.Controls.CheckBox,
                     TypeOf ctrl Is System.Windows.Controls.ComboBox,
                     TypeOf ctrl Is DatePickerEx
                    exec = True
                Case Else
            End Select

            'コントロールの中心に座標（Margin等見ず）
            If exec Then
                ' A control counts as masked when its center, computed from its canvas position
                ' and its Width and Height, lies inside a mask rectangle.
                Dim controlPoint As New Point(Canvas.GetLeft(ctrl) + (ctrl.Width / 2), Canvas.GetTop(ctrl) + (ctrl.Height / 2))
                Dim existsMask As Boolean = False
                For Each rect As System.Windows.Shapes.Rectangle In Me._maskRectangles
                    Dim rectShape As New Rect(New Point(Canvas.GetLeft(rect), Canvas.GetTop(rect)), New Size(rect.Width, rect.Height))
                    ' Masked controls are disabled and greyed. Checkboxes and date pickers are
                    ' also unchecked, so their values are dropped on the next save.
                    If rectShape.Contains(controlPoint) Then

                        'マスク
                        ctrl.IsEnabled = False
                        If TypeOf ctrl Is System.Windows.Controls.TextBlock Then
                            CType(ctrl, System.Windows.Controls.TextBlock).Foreground = brushDisabledControl
                        ElseIf TypeOf ctrl Is System.Windows.Controls.CheckBox Then
                            Dim cb As System.Windows.Controls.CheckBox = CType(ctrl, System.Windows.Controls.CheckBox)
                            cb.Foreground = brushDisabledControl
                            cb.IsChecked = False
                        ElseIf TypeOf ctrl Is DatePickerEx Then
                            Dim dt As DatePickerEx = CType(ctrl, DatePickerEx)
                            dt.IsChecked = False
                        ElseIf TypeOf ctrl Is System.Windows.Controls.TextBox Then
                            With CType(ctrl, System.Windows.Controls.TextBox)
                                .Background = Brushes.DarkGray
                            End With
                        End If

                        existsMask = True

                        Exit For
                    End If

                Next

                ' Unmasked controls are restored. Only cells without a ParentDataKey get IsEnabled
                ' recomputed here, and they stay disabled only if they are a read-only TextBox or
                ' DatePickerEx. Children are left to RefreshRelatedControlls.
                If Not existsMask Then

                    Dim ci As CellBase = Nothing
                    If ctrl.Tag IsNot Nothing AndAlso TypeOf ctrl.Tag Is CellBase Then
                        ci = DirectCast(ctrl.Tag, CellBase)
                    End If

                    If ci IsNot Nothing AndAlso ci.ParentDataKey = 0 Then
                        ctrl.IsEnabled = Not (ci.IsReadOnly AndAlso (TypeOf ctrl Is System.Windows.Controls.TextBox OrElse TypeOf ctrl Is DatePickerEx))
                    End If

                    ' Labels get back their cell's ForeColor, or the text box foreground when
                    ' untagged. Read-only checkboxes return to black, and other checkboxes to the
                    ' standard checkbox color.
                    If TypeOf ctrl Is System.Windows.Controls.TextBlock Then
                        If ctrl.Tag IsNot Nothing AndAlso TypeOf ctrl.Tag Is CellBase Then
                            Dim ci2 As CellBase = DirectCast(ctrl.Tag, CellBase)
                            CType(ctrl, System.Windows.Controls.TextBlock).Foreground = New SolidColorBrush(ci2.ForeColor)
                        Else
                            CType(ctrl, System.Windows.Controls.TextBlock).Foreground = GeneralOptions.TextBoxForeground
                        End If
                    ElseIf TypeOf ctrl Is System.Windows.Controls.CheckBox Then
                        With CType(ctrl, System.Windows.Controls.CheckBox)
                            Dim isReadOnly As Boolean = False
                            If ctrl.Tag IsNot Nothing AndAlso TypeOf ctrl.Tag Is CheckBoxCell Then
                                isReadOnly = DirectCast(ctrl.Tag, CheckBoxCell).IsReadOnly
                            End If
                            If isReadOnly Then
                                .Foreground = Brushes.Black
                            Else
                                .Foreground = GeneralOptions.CheckBoxLabelForeground
                            End If
                        End With
                    ElseIf TypeOf ctrl Is DatePickerEx Then

                    ElseIf TypeOf ctrl Is System.Windows.Controls.TextBox Then
                        With CType(ctrl, System.Windows.Controls.TextBox)
                            .Background = GeneralOptions.TextBoxBackground
                        End With
                    End If

                End If
            End If
        Next

        ' The parent rules run last, so a child under an unchecked parent stays disabled even
        ' after its mask is lifted.
        Me.RefreshRelatedControlls()

    End Sub

    ''' <summary>
    ''' マスク範囲かどうか
    ''' </summary>
    ''' <param name="ctrl">対象のコントロールオブジェクト</param>
    ''' <returns>マスク範囲ならTrue、でなければFalse</returns>
    Private Function IsMaskedControl(ctrl As FrameworkElement) As Boolean
        ' Uses the same center test as RefreshMask against the rectangles currently drawn, so the
        ' result reflects the last RefreshMask call. OnParentItemChecked uses it.
        Dim retVal As Boolean = False

        Dim _disabledBrush As System.Windows.Media.SolidColorBrush = System.Windows.Media.Brushes.Gray

        Dim controlPoint As New Point(Canvas.GetLeft(ctrl) + (ctrl.Width / 2), Canvas.GetTop(ctrl) + (ctrl.Height / 2))

        Dim existsMask As Boolean = False
        For Each rect As System.Windows.Shapes.Rectangle In Me._maskRectangles

            Dim rectShape As New Rect(New Point(Canvas.GetLeft(rect), Canvas.GetTop(rect)), New Size(rect.Width, rect.Height))

            If rectShape.Contains(controlPoint) Then
                retVal = True
                Exit For

            End If
        Next

        Return retVal

    End Function

#End Region

#Region "共通関数・共通メソッド等"

    ''' <summary>
    ''' システム用のコントロールタイプではなく、ExcelElementに定義している名称を返す
    ''' </summary>
    ''' <param name="ctrl"></param>
    ''' <returns></returns>
    Function GetCellType(ctrl As FrameworkElement) As ExcelElements.ExcelCellTypes
        ' Maps a WPF control back to a cell type. Print is never returned, and any other control
        ' gives -1.
        Dim retVal As Integer = -1

        Select Case True
            Case TypeOf ctrl Is System.Windows.Controls.Label
                retVal = ExcelElements.ExcelCellTypes.Label
            Case TypeOf ctrl Is System.Windows.Controls.TextBlock
                retVal = ExcelElements.ExcelCellTypes.Label
            Case TypeOf ctrl Is System.Windows.Controls.TextBox
                retVal = ExcelElements.ExcelCellTypes.TextBox
            Case TypeOf ctrl Is System.Windows.Controls.CheckBox
                retVal = ExcelElements.ExcelCellTypes.CheckBox
            Case TypeOf ctrl Is System.Windows.Controls.ComboBox
                retVal = ExcelElements.ExcelCellTypes.ComboBox
            Case TypeOf ctrl Is DatePickerEx
                retVal = ExcelElements.ExcelCellTypes.DatePicker
        End Select

        Return retVal

    End Function

    ''' <summary>
    ''' ExcelLayoutの中から、対象のデータキーがもつCellBaseを返す
    ''' </summary>
    ''' <param name="em"></param>
    ''' <param name="dataKey"></param>
    ''' <returns></returns>
    Protected Function FindItem(em As ExcelElements.ExcelLayoutManager, dataKey As Integer) As ExcelElements.CellBase
        ' Returns the first cell with the key in the given layout only, or Nothing when none
        ' matches.
        Dim retVal As ExcelElements.CellBase = Nothing

        For Each item As ExcelElements.CellBase In em.Cells
            If item.DataKey = dataKey Then
                retVal = item
                Exit For
            End If
        Next

        Return retVal

    End Function

    ''' <summary>
    ''' トップの親を返す（関連するCellのトップのCellをリストにして返す）
    ''' </summary>
    ''' <param name="em"></param>
    ''' <param name="item"></param>
    ''' <param name="list"></param>
    ''' <returns></returns>
    Protected Function FindTopParent(em As ExcelElements.ExcelLayoutManager, item As ExcelElements.CellBase, list As List(Of ExcelElements.CellBase)) As ExcelElements.CellBase

        Dim retVal As ExcelElements.CellBase = Nothing

        ' Walks up the ParentDataKey chain, collecting visited cells in list. A cell already in
        ' list ends the walk, so a cell that names itself as parent returns itself.
        If item.ParentDataKey > 0 AndAlso list.Contains(item) = False Then
            list.Add(item)
            retVal = Me.FindTopParent(em, Me.FindItem(em, item.ParentDataKey), list)
        Else
            retVal = item
        End If

        Return retVal

    End Function

    ''' <summary>
    ''' フォントサイズの調整係数
    ''' </summary>
    ''' <returns></returns>
    Protected Function GetFontSizeRatio() As Double

        'pt（1/72インチ）から96dpiのピクセルへの換算
        Return 96 / 72

    End Function

    ''' <summary>
    ''' 文字列のサイズを求める
    ''' </summary>
    ''' <param name="text">文字列</param>
    ''' <param name="fontSize">フォントサイズ</param>
    ''' <param name="typeFace">書体（フォントファミリ）</param>
    ''' <returns>文字列のサイズ</returns>
    Protected Function MeasureString(text As String, fontSize As Double, typeFace As Typeface) As Size
        Dim retVal As Size

        ' The text is measured with the thread's current culture, which the date code may have
        ' switched, at the given pixel size. The result is the laid-out width and height of the
        ' text.
        Dim txt As New FormattedText(text,
            System.Globalization.CultureInfo.CurrentCulture,
                System.Windows.FlowDirection.LeftToRight,
                    typeFace, fontSize, System.Windows.Media.Brushes.Black)

        retVal = New Size(txt.Width, txt.Height)

        Return retVal

    End Function

#End Region

#Region "Event"

    ''' <summary>
    ''' 親のチェックボックスが選択されたときに関連したオブジェクトを制御する
    ''' </summary>
    ''' <param name="sender">System.Windows.Controls.CheckBox</param>
    ''' <param name="e">イベントデータ</param>
    Protected Overridable Sub OnParentItemChecked(sender As Object, e As RoutedEventArgs)


        ' Applies a parent checkbox's state to its related cells. LinkParentDataKey children
        ' mirror the parent; other children are enabled or cleared according to its check state,
        ' with document rules for some keys.
        If TypeOf sender Is CheckBox Then
            Dim cbParent As CheckBox = CType(sender, CheckBox)
            If cbParent.Tag IsNot Nothing AndAlso TypeOf cbParent.Tag Is CheckBoxCell Then
                Dim citem As CheckBoxCell = CType(cbParent.Tag, CheckBoxCell)
                If Me.RelationLists.ContainsKey(citem.DataKey) Then

                    Dim relationControls As List(Of CellBase) = Me.RelationLists.Item(citem.DataKey)
                    For Each item As ExcelElements.CellBase In relationControls

                        ' Cells without a registered control, such as duplicate keys, are skipped.
                        If Me.Controls.ContainsKey(item.DataKey) Then
                            Dim ctrl As FrameworkElement = Me.Controls(item.DataKey)

                            Dim isReverse As Boolean = False

                            ' A masked child is always left disabled, and a masked linked checkbox
                            ' is also unchecked.
                            Dim masked As Boolean = Me.IsMaskedControl(ctrl)

                            If item.LinkParentDataKey > 0 Then
                                '関連コントロールは親コントロールとは逆の使用可否にする
                                If TypeOf ctrl Is CheckBox Then
                                    With CType(ctrl, CheckBox)
                                        ' A linked checkbox copies the parent's check and is
                                        ' usable only while the parent is unchecked. Other control
                                        ' types under LinkParentDataKey are not changed here.
                                        .IsChecked = If(masked, False, cbParent.IsChecked)
                                        .IsEnabled = If(masked, False, Not cbParent.IsChecked)
                                    End With
                                End If

                            Else
                                ' Read-only children are left alone. Several branches below write
                                ' IsReadOnly onto the cell itself, so a child made read-only here
                                ' skips this block on later calls.
                                If item.IsReadOnly = False Then

                                    'チェックボックス、コンボボックスは反転設定を参照
                                    If TypeOf item Is CheckBoxCell Then
                                        isReverse = CType(item, CheckBoxCell).IsReverse
                                    ElseIf TypeOf item Is ComboBoxCell Then
                                        isReverse = CType(item, ComboBoxCell).IsReverse
                                    End If

                                    ' This document flag decides most of the key-specific rules
                                    ' below.
                                    Dim subcheck As Boolean = _root.ActiveDocument.TemplateDesign.GetBoolValue(DocumentObjects.DocumentDesignKeys.フラグ参照_ゼロエネ相当記載する)
                                    Select Case citem.DataKey
                                        ' For this parent, the manual values come from whichever
                                        ' of the two document flags is checked first. If neither
                                        ' is set, they stay empty.
                                        Case 8010001
                                            Dim fromManual As String = String.Empty
                                            Dim fromManualNC As String = String.Empty
                                            Select Case True
                                                Case _root.ActiveDocument.TemplateDesign.GetBoolValue(DocumentObjects.DocumentDesignKeys.フラグ参照_ゼロエネH28)
                                                    fromManual = _root.ActiveDocument.TemplateDesign.GetValue(DocumentObjects.DocumentDesignKeys.ゼロエネH28_ＺＥＨ)
                                                Case _root.ActiveDocument.TemplateDesign.GetBoolValue(DocumentObjects.DocumentDesignKeys.フラグ参照_ゼロエネH28V26)
                                                    fromManual = _root.ActiveDocument.TemplateDesign.GetValue(DocumentObjects.DocumentDesignKeys.ゼロエネH28V26_ＺＥＨ)
                                                    fromManualNC = _root.ActiveDocument.TemplateDesign.GetValue(DocumentObjects.DocumentDesignKeys.ゼロエネH28V26_Nearly_ZEH)
                                            End Select

                                            'マニュアルより制約を自動指定
                                            Select Case item.DataKey

                                                ' These four children are enabled only when the flag
                                                ' is on and the document value chosen for the child
                                                ' equals the fixed text. They remain unclickable
                                                ' unless a manual value also equals that text. In
                                                ' every other case they are unchecked, read-only and
                                                ' disabled.
                                                Case 8210601,
                                                     8210603,
                                                     8210604,
                                                     8210605
                                                    If subcheck Then

                                                        Dim value As String = String.Empty
                                                        Select Case True
                                                            Case _root.ActiveDocument.TemplateDesign.GetBoolValue(DocumentObjects.DocumentDesignKeys.フラグ参照_ゼロエネH28)
                                                                Select Case item.DataKey
                                                                    Case 8210601
                                                                        value = _root.ActiveDocument.TemplateDesign.GetValue(DocumentObjects.DocumentDesignKeys.ゼロエネH28_ゼロエネ相当)
                                                                    Case 8210603
                                                                        value = fromManual
                                                                    Case 8210604
                                                                        value = _root.ActiveDocument.TemplateDesign.GetValue(DocumentObjects.DocumentDesignKeys.ゼロエネH28_Nearly_ZEH)
                                                                    Case 8210605
                                                                        value = _root.ActiveDocument.TemplateDesign.GetValue(DocumentObjects.DocumentDesignKeys.ゼロエネH28_ZEH_Oriented)
                                                                End Select
                                                            Case _root.ActiveDocument.TemplateDesign.GetBoolValue(DocumentObjects.DocumentDesignKeys.フラグ参照_ゼロエネH28V26)
                                                                Select Case item.DataKey
                                                                    Case 8210601
                                                                        value = _root.ActiveDocument.TemplateDesign.GetValue(DocumentObjects.DocumentDesignKeys.ゼロエネH28V26_ゼロエネ相当)
                                                                    Case 8210603
                                                                        value = fromManual
                                                                    Case 8210604
                                                                        value = _root.ActiveDocument.TemplateDesign.GetValue(DocumentObjects.DocumentDesignKeys.ゼロエネH28V26_Nearly_ZEH)
                                                                    Case 8210605
                                                                        value = _root.ActiveDocument.TemplateDesign.GetValue(DocumentObjects.DocumentDesignKeys.ゼロエネH28V26_ZEH_Oriented)
                                                                End Select
                                                        End Select

                                                        If value.Equals("適合") Then
                                                            item.IsReadOnly = False
                                                            ctrl.IsEnabled = True
                                                            If Not fromManual.Equals("適合") AndAlso Not fromManualNC.Equals("適合") Then
                                                                '可視だけど使用はできない
                                                                ctrl.IsHitTestVisible = False
                                                            End If
                                                        Else
                                                            CType(ctrl, CheckBox).IsChecked = False
                                                            item.IsReadOnly = True
                                                            ctrl.IsEnabled = False
                                                        End If
                                                    Else
                                                        CType(ctrl, CheckBox).IsChecked = False
                                                        item.IsReadOnly = True
                                                        ctrl.IsEnabled = False
                                                    End If
                                                ' Under this parent, these four children are always
                                                ' unchecked, read-only and disabled.
                                                Case 8210606,
                                                     8210607,
                                                     8210608,
                                                     8210609
                                                    CType(ctrl, CheckBox).IsChecked = False
                                                    item.IsReadOnly = True
                                                    ctrl.IsEnabled = False

                                                ' With the flag on this child is disabled; without
                                                ' it, it stays enabled but ignores the mouse. Either
                                                ' way it becomes read-only.
                                                Case 8210602
                                                    If subcheck Then
                                                        item.IsReadOnly = True
                                                        ctrl.IsEnabled = False
                                                    Else
                                                        item.IsReadOnly = True
                                                        ctrl.IsHitTestVisible = False
                                                    End If

                                                ' This child follows the flag: read-only and
                                                ' disabled when the flag is on, editable and enabled
                                                ' when it is off.
                                                Case 8010202
                                                    If subcheck Then
                                                        item.IsReadOnly = True
                                                        ctrl.IsEnabled = False
                                                    Else
                                                        item.IsReadOnly = False
                                                        ctrl.IsEnabled = True
                                                    End If

                                            End Select
                                        ' When either of the two document flags is set, the child
                                        ' becomes read-only and disabled.
                                        Case 8010311
                                            If _root.ActiveDocument.TemplateDesign.GetBoolValue(DocumentObjects.DocumentDesignKeys.第四面_一次エネルギー消費量_仕様基準) Or _root.ActiveDocument.TemplateDesign.GetBoolValue(DocumentObjects.DocumentDesignKeys.第四面_一次エネルギー消費量_誘導仕様基準) Then
                                                item.IsReadOnly = True
                                                ctrl.IsEnabled = False
                                            End If

                                        ' With the flag on, these two children become read-only
                                        ' and ignore the mouse, but they stay enabled.
                                        Case 31010001
                                            If subcheck Then
                                                Select Case item.DataKey
                                                    Case 31010044, 31010048
                                                        item.IsReadOnly = True
                                                        ctrl.IsHitTestVisible = False
                                                End Select
                                            End If

                                        ' With the flag on, each child of this parent is disabled
                                        ' and read-only, and isReverse is set for the clearing
                                        ' step below.
                                        Case 31010044
                                            If subcheck Then
                                                ctrl.IsEnabled = False
                                                item.IsReadOnly = True
                                                isReverse = True
                                            End If

                                        ' With the flag on, the listed date picker is checked. The
                                        ' same rule repeats for the four parents below, each with
                                        ' its own child key.
                                        Case 11010160
                                            If subcheck Then
                                                Select Case item.DataKey
                                                    Case 11010162
                                                        CType(ctrl, DatePickerEx).IsChecked = True
                                                End Select
                                            End If

                                        Case 11010110
                                            If subcheck Then
                                                Select Case item.DataKey
                                                    Case 11010112
                                                        CType(ctrl, DatePickerEx).IsChecked = True
                                                End Select
                                            End If

                                        Case 11010120
                                            If subcheck Then
                                                Select Case item.DataKey
                                                    Case 11010122
                                                        CType(ctrl, DatePickerEx).IsChecked = True
                                                End Select
                                            End If

                                        Case 11010130
                                            If subcheck Then
                                                Select Case item.DataKey
                                                    Case 11010132
                                                        CType(ctrl, DatePickerEx).IsChecked = True
                                                End Select
                                            End If

                                        Case 11010140
                                            If subcheck Then
                                                Select Case item.DataKey
                                                    Case 11010142
                                                        CType(ctrl, DatePickerEx).IsChecked = True
                                                End Select
                                            End If

                                    End Select

                                    '親のチェック状態に応じて使用可否を切り替える
                                    If item.IsReadOnly = False Then
                                        ' The remaining editable children follow the parent:
                                        ' enabled while it is checked, or while it is unchecked
                                        ' when isReverse is set. A masked child stays disabled.
                                        If isReverse Then
                                            ctrl.IsEnabled = If(masked, False, Not cbParent.IsChecked)
                                        Else
                                            ctrl.IsEnabled = If(masked, False, cbParent.IsChecked)
                                        End If
                                    End If

                                End If

                                '使用不可になる側の値をクリアする
                                If If(isReverse, cbParent.IsChecked, False) OrElse If(isReverse, False, Not cbParent.IsChecked) Then
                                    ' Values are cleared on the side that becomes unusable: for a
                                    ' normal child when the parent is unchecked, for a reversed
                                    ' child when it is checked. For example, unchecking the parent
                                    ' empties a normal text box child.
                                    If TypeOf ctrl Is CheckBox Then
                                        CType(ctrl, CheckBox).IsChecked = False
                                    ElseIf TypeOf ctrl Is TextBox Then
                                        CType(ctrl, TextBox).Text = ""
                                    ElseIf TypeOf ctrl Is TextBlock Then
                                        CType(ctrl, TextBlock).Text = ""
                                    ElseIf TypeOf ctrl Is ComboBox Then
                                        CType(ctrl, ComboBox).Text = ""
                                    ElseIf TypeOf ctrl Is DatePickerEx Then
                                        CType(ctrl, DatePickerEx).IsChecked = False
                                        ' The five listed date pickers keep their date when
                                        ' unchecked; all others are reset to DateTime.MinValue.
                                        Select Case item.DataKey
                                            Case 11010112, 11010122, 11010132, 11010142, 11010162
                                            Case Else
                                                CType(ctrl, DatePickerEx).SelectedDate = DateTime.MinValue
                                        End Select
                                    End If
                                End If
                            End If
                        End If
                    Next
                End If

            End If

        End If


    End Sub

    ''' <summary>
    ''' コントロールのキー入力（Enterで次のコントロールへ移動）
    ''' </summary>
    ''' <param name="sender">System.Windows.Controls.Control</param>
    ''' <param name="e">イベントデータ</param>
    Protected Overridable Sub OnCells_KeyDown(sender As Object, e As KeyEventArgs)


        Select Case e.Key
            Case Key.Enter
                ' Enter moves focus to the next element in tab order, and e.Handled stays False.
                CType(sender, Control).MoveFocus(New TraversalRequest(FocusNavigationDirection.Next))
        End Select

    End Sub

    ''' <summary>
    ''' データの連携を行う
    ''' </summary>
    ''' <param name="dataKey">対象のDataKey</param>
    ''' <param name="value">値</param>
    Private Sub CheckData(dataKey As Integer, value As Object)
        ' Changes made while loading, or by another handler, do not trigger further links.
        If _dataLoading Then
            Return
        End If
        If _checkedEventCancel Then
            Return
        End If

        Dim baseDataChanged As Boolean = False

        Try

            ' Raising the flag makes the checkbox changes below skip both this method and the mask
            ' refresh in OnCheckBox_CheckedChanged. Finally always lowers it.
            _checkedEventCancel = True

            ' Each key sets one fixed target checkbox. A missing target raises
            ' KeyNotFoundException, which the Catch ignores.
            Select Case dataKey

                ' Unchecking clears the target. Checking sets it only when either document flag is
                ' on.
                Case 8010301
                    If value = False Then
                        CType(Me.Controls(8010341), System.Windows.Controls.CheckBox).IsChecked = value

                    Else
                        'マニュアルより制約を自動指定
                        If _root.ActiveDocument.TemplateDesign.GetBoolValue(DocumentObjects.DocumentDesignKeys.第四面_一次エネルギー消費量_仕様基準) Or _
                            _root.ActiveDocument.TemplateDesign.GetBoolValue(DocumentObjects.DocumentDesignKeys.第四面_一次エネルギー消費量_誘導仕様基準) Then
                            CType(Me.Controls(8010341), System.Windows.Controls.CheckBox).IsChecked = True
                        End If

                    End If
                ' The target copies this checkbox's state.
                Case 8010302
                    CType(Me.Controls(8010341), System.Windows.Controls.CheckBox).IsChecked = value

                ' With either document flag on, the target is checked; otherwise it takes the
                ' opposite of this checkbox.
                Case 8010311
                    If _root.ActiveDocument.TemplateDesign.GetBoolValue(DocumentObjects.DocumentDesignKeys.第四面_一次エネルギー消費量_仕様基準) Or
                       _root.ActiveDocument.TemplateDesign.GetBoolValue(DocumentObjects.DocumentDesignKeys.第四面_一次エネルギー消費量_誘導仕様基準) Then
                        CType(Me.Controls(8010341), System.Windows.Controls.CheckBox).IsChecked = True
                    Else
                        CType(Me.Controls(8010341), System.Windows.Controls.CheckBox).IsChecked = If(value = True, False, True)
                    End If

                ' Checking sets the target. Unchecking clears it only while the other listed
                ' checkbox is enabled.
                Case 8010315
                    If value = True Then
                        CType(Me.Controls(8010512), System.Windows.Controls.CheckBox).IsChecked = value
                    ElseIf CType(Me.Controls(8010511), System.Windows.Controls.CheckBox).IsEnabled Then
                        CType(Me.Controls(8010512), System.Windows.Controls.CheckBox).IsChecked = value
                    End If

            End Select


        Catch ex As Exception
        Finally
            _checkedEventCancel = False
        End Try

    End Sub


    ''' <summary>
    ''' リソースの開放
    ''' </summary>
    ''' <param name="disposing">マネージリソースを解放するかどうか</param>
    Protected Overridable Sub Dispose(disposing As Boolean)
        ' ClearMask runs before ClearLayout, so the mask rectangles are removed while _canvas
        ' still exists. Once _canvas is cleared, any drawing call on this instance fails.
        If Not Me.disposedValue Then
            If disposing Then
                ' マネージ リソースを解放します。

                Me.ClearMask()
                Me.ClearLayout()
                _canvas = Nothing

                ' A full garbage collection is forced after the canvas is released.
                GC.Collect()
            End If
        End If
        ' This is set even when disposing is False, so a later Dispose(True) does nothing.
        Me.disposedValue = True
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' このコードは変更しないでください。クリーンアップ コードを上の Dispose(ByVal disposing As Boolean) に記述します。
        Me.Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region


    ''' <summary>
    ''' 一般的なオプション
    ''' </summary>
    ''' <remarks></remarks>
    Protected Class GeneralOptions

        ''' <summary>
        ''' 用紙の左余白
        ''' </summary>
        ''' <remarks></remarks>
        Public Shared ReadOnly PaperLeftMargin As Integer = 15
        ''' <summary>
        ''' These are the paper margins in pixels around the grid. CreateControls, InsertTitleRow
        ''' and AddOutline add them to every position and to the canvas size.
        ''' </summary>
        Public Shared ReadOnly PaperRightMargin As Integer = 15

        Public Shared ReadOnly PaperTopMargin As Integer = 15
        Public Shared ReadOnly PaperBottomMargin As Integer = 15

        '各コントロールの周辺余白
        Public Shared ReadOnly LeftMargin As Integer = 3
        Public Shared ReadOnly RightMargin As Integer = 3

        Public Shared ReadOnly TopMargin As Integer = 3
        Public Shared ReadOnly BottomMargin As Integer = 3

        ''' <summary>
        ''' These are the colors for each kind of input control. RefreshMask uses TextBoxForeground,
        ''' TextBoxBackground and CheckBoxLabelForeground to restore unmasked controls.
        ''' </summary>
        Public Shared ReadOnly TextBoxForeground As System.Windows.Media.Brush = System.Windows.Media.Brushes.Black
        Public Shared ReadOnly TextBoxBackground As System.Windows.Media.Brush = System.Windows.Media.Brushes.LightYellow
        Public Shared ReadOnly CheckBoxLabelForeground As System.Windows.Media.Brush = System.Windows.Media.Brushes.Navy
        Public Shared ReadOnly CheckBoxLabelBackground As System.Windows.Media.Brush = System.Windows.Media.Brushes.White
        Public Shared ReadOnly ComboBoxListForeground As System.Windows.Media.Brush = System.Windows.Media.Brushes.Navy
        Public Shared ReadOnly ComboBoxListBackground As System.Windows.Media.Brush = System.Windows.Media.Brushes.LightGreen

        Public Shared ReadOnly DatePickerForeground As System.Windows.Media.Brush = System.Windows.Media.Brushes.Navy
        Public Shared ReadOnly DatePickerBackground As System.Windows.Media.Brush = System.Windows.Media.Brushes.White

    End Class

End Class
End Namespace
