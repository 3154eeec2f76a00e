' Main application window, which holds the document workspace and a vertical navigation tool strip
' whose buttons open the document's work pages. Menu items, tool buttons and navigation buttons
' carry a Command object in their Tag, and the click handlers run that command and then refresh
' the title, operation mode and item states. Setting OperationMode saves the current page,
' rebuilds the navigation strip and raises OperationModeChanged, which swaps the document and
' no-document panels. MenuMode then chooses which navigation buttons are visible. OpenDocument
' closes the current document, opens an existing file or makes a new one through a temporary file,
' and resets the window to the BELS申請 mode.
Imports CommonDataObjects
Imports CommandObjects
Imports DocumentObjects
Imports Belsara.FixedDataObjects
Imports Belsara.BaseCollections

Namespace WELDATIA
Partial Public Class MainWindow
    Inherits System.Windows.Forms.Form
    Private Declare Auto Function PostMessage Lib "user32.dll" Alias "PostMessage" ( _
        ByVal hWnd As IntPtr, _
        ByVal Msg As UInteger, _
        ByVal wParam As IntPtr, _
        ByRef lParam As IntPtr _
        ) As Boolean
    Private Const WM_USER As Integer = &H400
    ' WM_APP + 1: the WM_USER range carries messages of the window system itself (Mono's X11 driver
    ' sends WM_USER + 1 when the mouse enters a window), so the window's own message lies above it.
    Private Const WM_OPENDOCUMENT As Integer = &H8000 + 1

    ''' <summary>
    ''' Name strings for the navigation strip items. Each name is the key under which
    ''' InitializeToolStripButtons stores the item in _menuControls, and the key that MenuMode's
    ''' visibility list uses. The private constructor keeps the class from being instantiated.
    ''' </summary>
    Protected NotInheritable Class MenuToolStripKeys
        Public Shared ReadOnly ModeImage As String = "_modeImageToolStripLabel"

        Public Shared ReadOnly DesignHomeTitle As String = "_designHomeTitleLabel"
        Public Shared ReadOnly DesignHome As String = "_designHomeButton"

        Public Shared ReadOnly DesignBasicTitle As String = "_designBasicTitleLabel"
        Public Shared ReadOnly DesignBasicSummary As String = "_designBasicSummaryButton"
        Public Shared ReadOnly DesignBasicBuilding As String = "_designBasicBuildingButton"
        Public Shared ReadOnly DesignBasicSelection As String = "_designBasicSelectionButton"
        Public Shared ReadOnly DesignBasicEvaluation As String = "_designBasicEvaluationButton"
        Public Shared ReadOnly DesignBasicLoadConfirm As String = "_designBasicLoadConfirmButton"

        Public Shared ReadOnly DesignDetailTitle As String = "_designDetailTitleLabel"
        Public Shared ReadOnly DesignDetailApplication As String = "_designDetailApplicationButton"
        Public Shared ReadOnly DesignDetailAttorney As String = "_designDetailAttorneyButton"
        Public Shared ReadOnly DesignDetailEvaluation As String = "_designDetailEvaluationButton"
        Public Shared ReadOnly DesignDetailDesignContents As String = "_designDetailDesignContentsButton"
        Public Shared ReadOnly DesignDetailDesignSubContents As String = "_designDetailDesignSubContentsButton"
        Public Shared ReadOnly DesignDetailOutputXML As String = "_designDetailOutputXMLButton"

        Public Shared ReadOnly BelsDetailApplication As String = "_belsDetailApplicationButton"
        Public Shared ReadOnly BelsDetailDesignContents As String = "_belsDetailDesignContentsButton"
        Public Shared ReadOnly BelsDetailConsent As String = "_belsDetailConsentButton"
        Public Shared ReadOnly BelsDetailZeroEnergy As String = "_belsDetailZeroEnergyButton"
        Public Shared ReadOnly BelsDetailZeb As String = "_belsDetailZebButton"

        Public Shared ReadOnly ResultTitle As String = "_resultTitleLabel"
        Public Shared ReadOnly ResultOutputPDF As String = "_resultOutputPDFButton"
        Public Shared ReadOnly ResultOutputXML As String = "_resultOutputXMLButton"

        Public Shared ReadOnly ModifyTitle As String = "_modifyTitleLabel"
        Public Shared ReadOnly ModifyStart As String = "_modifyStart"

        Private Sub New()

        End Sub

        ''' <summary>
        ''' Maps a work page key to the Name its navigation button gets. Keys without a case return
        ''' "", so 建築確認申請物件読込 gets an empty name. BELS_申請書 and BELS_申込書 share one name, and the name
        ''' is a dictionary key, so only one of those two buttons can be on the strip at a time.
        ''' </summary>
        Public Shared Function GetItem(ByVal workPageKey As WorkPageKeys) As String
            Dim result As String = ""
            Select Case workPageKey
                Case WorkPageKeys.Home
                    result = MenuToolStripKeys.DesignHome
                Case WorkPageKeys.申請物件概要
                    result = MenuToolStripKeys.DesignBasicBuilding
                Case WorkPageKeys.申請者等の概要
                    result = MenuToolStripKeys.DesignBasicSummary
                Case WorkPageKeys.BELS_申請書
                    result = MenuToolStripKeys.BelsDetailApplication
                Case WorkPageKeys.BELS_設計内容説明書
                    result = MenuToolStripKeys.BelsDetailDesignContents
                Case WorkPageKeys.BELS_掲載承諾書
                    result = MenuToolStripKeys.BelsDetailConsent

                Case WorkPageKeys.BELS_ゼロエネ相当計算書
                    result = MenuToolStripKeys.BelsDetailZeroEnergy

                Case WorkPageKeys.BELS_ZEB計算書
                    result = MenuToolStripKeys.BelsDetailZeb

                Case WorkPageKeys.PDF出力
                    result = MenuToolStripKeys.ResultOutputPDF

                Case WorkPageKeys.申請ファイル作成
                    result = MenuToolStripKeys.ResultOutputXML

                Case WorkPageKeys.変更設計の開始
                    result = MenuToolStripKeys.ModifyStart

                Case WorkPageKeys.BELS_申込書
                    result = MenuToolStripKeys.BelsDetailApplication


            End Select
            Return result
        End Function
    End Class

    ''' <summary>
    ''' Entry in the zoom combo box. The combo box shows Text through ToString, and Value holds the
    ''' percentage.
    ''' </summary>
    Protected Class ZoomItem
        Public Text As String = ""
        Public Value As Double = 0

        Public Sub New(ByVal itemText As String)
            Me.Text = itemText
        End Sub

        ''' <summary>
        ''' Chains to the text constructor, so 150 becomes the text "150%" with Value 150.
        ''' </summary>
        Public Sub New(ByVal zoomValue As Double)
            Me.New(zoomValue.ToString & "%")
            Me.Value = zoomValue
        End Sub

        Public Overrides Function ToString() As String
            Return Me.Text
        End Function

        ''' <summary>
        ''' Converts the percentage to a scale factor rounded to one decimal. It formats the number
        ''' as text and parses it back, so 150 becomes "1.5" and then 1.5, and 50 becomes 0.5.
        ''' </summary>
        Public ReadOnly Property ScaleValue() As Double
            Get
                Return CDbl((Me.Value / 100).ToString("0.0"))
            End Get
        End Property
    End Class


    Protected _menuToolStripItemHeight As Integer = 24
    Protected _menuToolStripItemWidth As Integer = 180
    Protected _menuToolStripItemWidth_Unit As Integer = 216
    ''' <summary>
    ''' Padding on all sides of parent buttons and labels. Child buttons use it on three sides and a
    ''' fixed 32 on the left.
    ''' </summary>
    Protected _menuToolStripItemPaddingAll As Integer = 3
    Protected _menuToolStripItemLargeMargin As Integer = 5
    ''' <summary>
    ''' Parent buttons and labels use the label colours. Child navigation buttons use the button
    ''' back colour.
    ''' </summary>
    Protected _menuToolStripLabelForeColor As Color = Color.White
    Protected _menuToolStripLabelBackColor As Color = Color.DimGray
    Protected _menuToolStripButtonBackColor As Color = Color.LightGray
    Protected _menuToolStripActiveButtonBackColor As Color = Color.DarkGray

    ''' <summary>
    ''' The constructor uses the construction colour as the first back colour of the free contents
    ''' panel. The OperationMode setter later replaces it with the strip colour.
    ''' </summary>
    Protected _workPageToolStripBackColor_Design As Color = Color.FromArgb(255, 180, 241, 244)
    Protected _workPageToolStripBackColor_Construction As Color = Color.FromArgb(255, 138, 218, 143)
    Protected _workPageToolStripBackColor_LongTerm As Color = Color.FromArgb(255, 255, 188, 141)


    ''' <summary>
    ''' Loaded from the application config in the constructor but applied only in MainWindow_Shown.
    ''' Until the window is shown it stays Normal, so the size and location set there stay the
    ''' restore bounds.
    ''' </summary>
    Protected startWindowState As FormWindowState = FormWindowState.Normal

    ''' <summary>
    ''' Set in FormClosed. The click handlers check it after running a command, so they skip
    ''' refreshing when that command closed the window.
    ''' </summary>
    Protected _closed As Boolean = False
    Protected _root As Root = Nothing
    ''' <summary>
    ''' MainWindow_Shown reads its Length, so the constructor has to receive a non-Nothing string.
    ''' An empty string means no file was given.
    ''' </summary>
    Protected _commandLineFilePath As String = Nothing
    Protected _documents As Documents = Nothing
    Protected _toolStripItems As List(Of ToolStripItem) = Nothing
    Protected _operationMode As OperationModeKeys = OperationModeKeys.None

    Protected _mainWindowState As MainWindowStateKeys = MainWindowStateKeys.None

    ''' <summary>
    ''' Maps Name to item for every non-separator item on the navigation strip.
    ''' InitializeToolStripButtons clears and refills it whenever the strip is rebuilt.
    ''' </summary>
    Protected _menuControls As Dictionary(Of String, ToolStripItem) = Nothing
    ''' <summary>
    ''' Work page last active in each operation mode. Only modes already present as keys get updated
    ''' when the mode changes. The constructor and OpenDocument seed it with BELS申請 → 申請物件概要.
    ''' </summary>
    Protected _lastSelectedWorkPageKeys As Dictionary(Of OperationModeKeys, WorkPageKeys) = Nothing
    ''' <summary>
    ''' True while the OperationMode setter rebuilds the strip. MenuMode then sets visibility in one
    ''' pass, without the step-by-step redraw.
    ''' </summary>
    Protected _cancelMenuAnimation As Boolean = False

    ''' <summary>
    ''' Result of the last OpenDocument call. toolButton_Click resets it before running a command,
    ''' and the click handlers read it to decide whether to enable the save controls.
    ''' </summary>
    Private isOpenDocument As Boolean = False

    Protected _menuMode As MenuModeKeys = MenuModeKeys.None
    Public Enum MenuModeKeys
        None = -1
        Home = 1
        Basic = 2
        Detail = 3
        Result = 4
        Modify = 5
    End Enum
    ''' <summary>
    ''' Setting the mode builds the list of item names that stay visible. The logo and the five
    ''' group titles are always on it. In BELS申請 the child buttons of the chosen group are added
    ''' too, so picking Result shows the titles plus the PDF and XML buttons and hides every other
    ''' child. Every item in _menuControls not on the list is hidden.
    ''' </summary>
    Public Property MenuMode() As MenuModeKeys
        Get
            Return _menuMode
        End Get
        Set(ByVal value As MenuModeKeys)
            Me._menuMode = value
            Dim items As New List(Of String)
            items.Add(MenuToolStripKeys.ModeImage)
            items.Add(MenuToolStripKeys.DesignHomeTitle)
            items.Add(MenuToolStripKeys.DesignBasicTitle)
            items.Add(MenuToolStripKeys.DesignDetailTitle)
            items.Add(MenuToolStripKeys.ResultTitle)
            items.Add(MenuToolStripKeys.ModifyTitle)
            Select Case _operationMode
                Case OperationModeKeys.BELS申請
                    Select Case _menuMode
                        Case MenuModeKeys.Basic
                            items.Add(MenuToolStripKeys.DesignBasicSummary)
                            items.Add(MenuToolStripKeys.DesignBasicBuilding)
                        Case MenuModeKeys.Detail
                            items.Add(MenuToolStripKeys.BelsDetailApplication)
                            items.Add(MenuToolStripKeys.BelsDetailDesignContents)
                            items.Add(MenuToolStripKeys.BelsDetailConsent)

                            ' The zero-energy page is listed only when the "記載しない" overview value
                            ' is empty and at least one of the four standard flags is "1". This
                            ' reads _root.ActiveDocument, so a document must be open whenever
                            ' Detail is chosen.
                            If (_root.ActiveDocument.Overview.GetValue(DocumentOverviewKeys.ゼロエネ_記載しない) = "") AndAlso _
                               (_root.ActiveDocument.Overview.GetValue(DocumentOverviewKeys.ゼロエネ_H25基準コジェネ有) = "1" OrElse _
                               _root.ActiveDocument.Overview.GetValue(DocumentOverviewKeys.ゼロエネ_H25基準コジェネ無) = "1" OrElse _
                               _root.ActiveDocument.Overview.GetValue(DocumentOverviewKeys.ゼロエネ_H28基準) = "1" OrElse _
                               _root.ActiveDocument.Overview.GetValue(DocumentOverviewKeys.ゼロエネ_H28V26基準) = "1") Then
                                items.Add(MenuToolStripKeys.BelsDetailZeroEnergy)
                            End If

                        Case MenuModeKeys.Result
                            items.Add(MenuToolStripKeys.ResultOutputPDF)
                            items.Add(MenuToolStripKeys.ResultOutputXML)
                        Case MenuModeKeys.Modify
                            items.Add(MenuToolStripKeys.ModifyStart)

                    End Select
            End Select

            '詳細設計関連
            _scaleToolStripLabel.Visible = value = MenuModeKeys.Detail
            ' The zoom label, zoom combo box and single-page PDF button follow the Detail mode
            ' together.
            _scaleToolStripComboBox.Visible = _scaleToolStripLabel.Visible
            _outputPDFToolStripButton.Visible = _scaleToolStripLabel.Visible

            ' Without animation, every item gets its final visibility at once.
            If _cancelMenuAnimation Then
                For Each k In _menuControls
                    _menuControls(k.Key).Visible = items.Contains(k.Key)
                Next
            Else
                ' Hides items first and then shows them, with a short sleep and a repaint after
                ' each change, so the strip visibly collapses and expands. Hiding costs 5 ms per
                ' item and showing 10 ms per item.
                For Each k In _menuControls
                    If Not items.Contains(k.Key) Then
                        _menuControls(k.Key).Visible = False
                        System.Threading.Thread.Sleep(5)
                        Me._workPagesToolStrip.Refresh()
                    End If
                Next
                For Each k In _menuControls
                    If items.Contains(k.Key) Then
                        _menuControls(k.Key).Visible = True
                        System.Threading.Thread.Sleep(10)
                        Me._workPagesToolStrip.Refresh()
                    End If
                Next
            End If
            RefreshToolStripItems()
        End Set
    End Property
    ''' <summary>
    ''' Name comes from MenuToolStripKeys.GetItem and text from the fixed display item table. The
    ''' Tag holds the WorkPageKeys value until InitializeToolStripButtons replaces it with the
    ''' page's WorkPageCommand.
    ''' </summary>
    Protected Function CreateMenuButton(ByVal workPageKey As WorkPageKeys) As ToolStripButton
        Dim result As ToolStripButton = CreateMenuButton(MenuToolStripKeys.GetItem(workPageKey), FixedDatas.DisplayItemTypes.Item(workPageKey).Text)
        result.Tag = workPageKey
        Return result
    End Function

    ''' <summary>
    ''' The left padding of 32 and left margin of 10 indent child buttons under their group title.
    ''' Checked starts False because RefreshButtonChecked sets it later.
    ''' </summary>
    Protected Function CreateMenuButton(ByVal controlName As String, ByVal controlText As String) As ToolStripButton
        Dim result As New ToolStripButton
        result.Text = controlText
        result.Name = controlName
        result.Padding = New Padding(32, Me._menuToolStripItemPaddingAll, Me._menuToolStripItemPaddingAll, Me._menuToolStripItemPaddingAll)
        result.Margin = New Padding(10, 0, 2, result.Margin.Bottom)
        result.TextAlign = ContentAlignment.MiddleLeft
        result.BackColor = _menuToolStripButtonBackColor
        result.Checked = False

        Return result
    End Function
    ''' <summary>
    ''' Styled like a label but built as a button so it raises Click and can be checked.
    ''' CreateToolStripButtons puts the group's first child button in its Tag, and ButtonClicked
    ''' runs that child's command.
    ''' </summary>
    Protected Function CreateMenuParentButton(ByVal controlName As String, ByVal controlText As String) As ToolStripButton
        Dim result As New ToolStripButton
        result.Text = controlText
        result.Name = controlName
        result.TextAlign = ContentAlignment.MiddleLeft
        result.BackColor = Me._menuToolStripLabelBackColor
        result.ForeColor = Me._menuToolStripLabelForeColor
        result.AutoSize = True
        result.Margin = New Padding(result.Margin.Left, 0, result.Margin.Right, result.Margin.Bottom)
        result.Padding = New Padding(Me._menuToolStripItemPaddingAll)

        Return result
    End Function

    ''' <summary>
    ''' Label version of CreateMenuButton. The Tag holds the work page key, which
    ''' InitializeToolStripButtons swaps for a command, and the label then gets ButtonClicked.
    ''' </summary>
    Protected Function CreateMenuLabel(ByVal workPageKey As WorkPageKeys) As ToolStripLabel
        Dim result As ToolStripLabel = CreateMenuLabel(MenuToolStripKeys.GetItem(workPageKey), FixedDatas.DisplayItemTypes.Item(workPageKey).Text)
        result.Tag = workPageKey
        Return result
    End Function

    ''' <summary>
    ''' Label with the group title colours. CreateToolStripButtons uses it for the logo item.
    ''' </summary>
    Protected Function CreateMenuLabel(ByVal controlName As String, ByVal controlText As String) As ToolStripLabel
        Dim result As New ToolStripLabel
        result.Text = controlText
        result.Name = controlName
        result.TextAlign = ContentAlignment.MiddleLeft
        result.BackColor = Me._menuToolStripLabelBackColor
        result.ForeColor = Me._menuToolStripLabelForeColor
        result.AutoSize = True
        result.Margin = New Padding(result.Margin.Left, 0, result.Margin.Right, result.Margin.Bottom)
        result.Padding = New Padding(Me._menuToolStripItemPaddingAll)

        Return result
    End Function


    ''' <summary>
    ''' Zero top and bottom margins keep stacked items close together. Separators are never added to
    ''' _menuControls.
    ''' </summary>
    Protected Sub InsertSeparator()
        Dim label As New ToolStripSeparator
        label.Margin = New Padding(label.Margin.Left, 0, label.Margin.Right, 0)

        Me._workPagesToolStrip.Items.Add(label)

    End Sub


    ''' <summary>
    ''' Rebuilds the navigation strip for the current OperationMode. It clears the items and
    ''' _menuControls, recreates the buttons, and registers each named item with its Tag turned into
    ''' a WorkPageCommand. It then activates the remembered page and sets MenuMode and the checked
    ''' button. Last, it attaches ButtonClicked to every tagged button and label. Layout is
    ''' suspended throughout.
    ''' </summary>
    Public Sub InitializeToolStripButtons()
        Me.SuspendLayout()

        '既存のButtonのイベント登録を削除

        For Each control As ToolStripItem In Me._workPagesToolStrip.Items
            If TypeOf control Is ToolStripButton Then

                If Not control.Tag Is Nothing Then
                    Continue For
                End If

                RemoveHandler control.Click, AddressOf ButtonClicked

            End If
        Next


        '操作領域をクリア
        Me._workPagesToolStrip.Items.Clear()
        ' _menuControls is cleared with the items because the rebuilt items reuse the same names,
        ' and Dictionary.Add would reject a second entry for a name.
        Me._menuControls.Clear()

        '操作領域再構築
        CreateToolStripButtons()

        'コントロール再設置
        For Each control As ToolStripItem In Me._workPagesToolStrip.Items
            ' Parent buttons keep a ToolStripButton Tag and are registered unchanged. A work page
            ' key with no matching command shows a warning and stays in the Tag as a key, so
            ' ButtonClicked will not run anything for it.
            If Not (TypeOf control Is ToolStripSeparator) Then
                _menuControls.Add(control.Name, control)

                If TypeOf control.Tag Is WorkPageKeys Then
                    Dim wok As WorkPageKeys = control.Tag
                    Dim wpc As WorkPageCommand = _root.Commands.GetWorkPageCommandFromWorkPageKey(wok)
                    If Not wpc Is Nothing Then
                        control.Tag = wpc
                    Else
                        MessageBox.Show(wok.ToString & vbTab & control.Name & vbCrLf & "不正なWorkPageKey", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End If
                End If
            End If
        Next

        '直前に選択していたWorkPageをアクティブ
        If (OperationMode = OperationModeKeys.申請対象未選択) OrElse (_lastSelectedWorkPageKeys.ContainsKey(OperationMode)) Then

            ' 申請対象未選択 always opens Home. Other modes reopen their remembered page. Modes with no
            ' remembered page, such as 物件未選択 or None, build the strip but activate nothing. This
            ' branch needs _root.ActiveDocument.
            Dim nextWorkPageKey As WorkPageKeys = WorkPageKeys.None
            If OperationMode = OperationModeKeys.申請対象未選択 Then
                '申請対象未選択の場合はHOME
                nextWorkPageKey = WorkPageKeys.Home
            Else
                nextWorkPageKey = _lastSelectedWorkPageKeys.Item(OperationMode)
            End If

            ' MenuMode is set before the page activates so its buttons are already visible when
            ' RefreshButtonChecked looks for a visible match. GetMenuMode maps Home to Basic
            ' through its Case Else.
            MenuMode = GetMenuMode(nextWorkPageKey)

            Me._root.ActiveDocument.WorkPages.Item(nextWorkPageKey).Activate(True)

            RefreshButtonChecked()

            ' Label8 shows the document's application date style. A style without a case leaves
            ' the earlier text.
            Me.Label7.Text = "申請日が"
            Select Case Me._root.ActiveDocument.Properties.ApplicationDtStyle
                Case DocumentObjects.ApplicationDtStyle.旧基準
                    Me.Label8.Text = "2022年9月30日以前"
                Case DocumentObjects.ApplicationDtStyle.新基準1
                    Me.Label8.Text = "2022年10月1日以降"
                Case DocumentObjects.ApplicationDtStyle.新基準2
                    Me.Label8.Text = "誘導仕様基準施行後"
                Case DocumentObjects.ApplicationDtStyle.新制度2404
                    Me.Label8.Text = "2024-04 新制度"
            End Select

        End If

        ' Parent buttons also have a ToolStripButton Tag, so they get ButtonClicked as well. A
        ' parent click therefore runs OnToolLabelClicked, which was attached first in
        ' CreateToolStripButtons, and then ButtonClicked runs the first child's command. The
        ' untagged logo label gets no handler.
        For Each control As ToolStripItem In Me._workPagesToolStrip.Items

            If TypeOf control Is ToolStripButton Then
                If control.Tag Is Nothing Then
                    Continue For
                Else
                    AddHandler CType(control, ToolStripButton).Click, AddressOf ButtonClicked
                End If
            ElseIf TypeOf control Is ToolStripLabel Then
                If control.Tag Is Nothing Then
                    Continue For
                Else
                    AddHandler CType(control, ToolStripLabel).Click, AddressOf ButtonClicked
                End If
            End If
        Next

        ' Passing True lays the strip out once, after all the items have changed.
        Me.ResumeLayout(True)
    End Sub


    ''' <summary>
    ''' Maps a work page to the group that holds its button. Any page without a case, Home included,
    ''' falls to Basic, so the initial Home value is always overwritten.
    ''' </summary>
    Public Function GetMenuMode(ByVal workPageKey As WorkPageKeys) As MenuModeKeys
        Dim result As MenuModeKeys = MenuModeKeys.Home
        Select Case workPageKey
            Case WorkPageKeys.申請物件概要, WorkPageKeys.申請者等の概要, WorkPageKeys.建築確認申請物件読込
                result = MenuModeKeys.Basic

            Case WorkPageKeys.BELS_申請書, WorkPageKeys.BELS_設計内容説明書, WorkPageKeys.BELS_掲載承諾書, WorkPageKeys.BELS_ゼロエネ相当計算書, WorkPageKeys.BELS_ZEB計算書
                result = MenuModeKeys.Detail

            Case WorkPageKeys.PDF出力, WorkPageKeys.申請ファイル作成
                result = MenuModeKeys.Result
            Case WorkPageKeys.変更設計の開始
                result = MenuModeKeys.Modify
            Case Else
                result = MenuModeKeys.Basic
        End Select
        Return result
    End Function


    ''' <summary>
    ''' Item order is the vertical order on the strip. The logo label must come first because
    ''' RefreshImageLabelSize resizes Items(0). Each ckp.Tag = cb sets the child that a click on the
    ''' group title runs. Modes other than BELS申請 get only the logo and one separator.
    ''' </summary>
    Private Sub CreateToolStripButtons()

        '設計図標ラベル
        Dim imageLabel As ToolStripLabel = CreateMenuLabel(MenuToolStripKeys.ModeImage, "")
        imageLabel.BackColor = Color.Transparent
        imageLabel.BackgroundImage = My.Resources.BELSツリー用ロゴ
        ' When the document is a modified BELS application, the change icon is drawn in the corner
        ' over the logo background.
        If (Not (_root.ActiveDocument) Is Nothing) AndAlso (_root.ActiveDocument.Properties.IsModifiedBELS) Then
            imageLabel.Image = My.Resources.長期_変更_small
        End If

        If Not imageLabel.Image Is Nothing Then
            imageLabel.ImageAlign = ContentAlignment.BottomRight
            imageLabel.ImageScaling = ToolStripItemImageScaling.None
        End If

        ' AutoSize is off so the size set by RefreshImageLabelSize is kept. The stretched
        ' background fills that size.
        imageLabel.BackgroundImageLayout = ImageLayout.Stretch
        imageLabel.AutoSize = False
        imageLabel.Padding = New Padding(3)
        imageLabel.DisplayStyle = ToolStripItemDisplayStyle.Image
        Me._workPagesToolStrip.Items.Add(imageLabel)
        RefreshImageLabelSize()
        InsertSeparator()

        Select Case OperationMode
            Case OperationModeKeys.BELS申請
                InsertSeparator()

                '基本設計情報
                Dim ckp As ToolStripButton = CreateMenuParentButton(MenuToolStripKeys.DesignBasicTitle, "基本情報")
                Me._workPagesToolStrip.Items.Add(ckp)
                AddHandler ckp.Click, AddressOf OnToolLabelClicked

                Dim cb As ToolStripButton = CreateMenuButton(WorkPageKeys.申請物件概要)
                Me._workPagesToolStrip.Items.Add(cb)
                ckp.Tag = cb

                cb = CreateMenuButton(WorkPageKeys.申請者等の概要)
                Me._workPagesToolStrip.Items.Add(cb)

                InsertSeparator()

                ckp = CreateMenuParentButton(MenuToolStripKeys.DesignDetailTitle, "詳細情報")
                Me._workPagesToolStrip.Items.Add(ckp)
                AddHandler ckp.Click, AddressOf OnToolLabelClicked

                ' The zero-energy button is added above 申請書, but the group title's Tag is the 申請書
                ' button. ButtonClicked redirects to the zero-energy button only when the
                ' document's overview calls for it.
                cb = CreateMenuButton(WorkPageKeys.BELS_ゼロエネ相当計算書)
                Me._workPagesToolStrip.Items.Add(cb)
                cb = CreateMenuButton(WorkPageKeys.BELS_申請書)
                Me._workPagesToolStrip.Items.Add(cb)
                ckp.Tag = cb
                cb = CreateMenuButton(WorkPageKeys.BELS_設計内容説明書)
                Me._workPagesToolStrip.Items.Add(cb)
                cb = CreateMenuButton(WorkPageKeys.BELS_掲載承諾書)
                Me._workPagesToolStrip.Items.Add(cb)

                cb = CreateMenuButton(WorkPageKeys.BELS_ZEB計算書)
                Me._workPagesToolStrip.Items.Add(cb)

                InsertSeparator()

                '[結果出力]
                ckp = CreateMenuParentButton(MenuToolStripKeys.ResultTitle, "結果出力")
                Me._workPagesToolStrip.Items.Add(ckp)
                AddHandler ckp.Click, AddressOf OnToolLabelClicked

                cb = CreateMenuButton(WorkPageKeys.PDF出力)
                Me._workPagesToolStrip.Items.Add(cb)
                ckp.Tag = cb

                cb = CreateMenuButton(WorkPageKeys.申請ファイル作成)
                Me._workPagesToolStrip.Items.Add(cb)

                '[変更申請]
                ckp = CreateMenuParentButton(MenuToolStripKeys.ModifyTitle, "変更申請")
                Me._workPagesToolStrip.Items.Add(ckp)
                AddHandler ckp.Click, AddressOf OnToolLabelClicked

                cb = CreateMenuButton(WorkPageKeys.変更設計の開始)
                Me._workPagesToolStrip.Items.Add(cb)
                ckp.Tag = cb

            Case Else

        End Select
    End Sub


    Public Property UseFreeContentsPanel() As Boolean
        Get
            Return Me._freeContentsPanel.Visible
        End Get
        Set(ByVal value As Boolean)
            Me._freeContentsPanel.Visible = value
        End Set
    End Property

    Public ReadOnly Property FreeContentsPanel() As Panel
        Get
            Return Me._freeContentsPanel
        End Get
    End Property


    ''' <summary>
    ''' With no item given, finds the visible page button whose WorkPageCommand key matches the
    ''' active work page. It then checks only that item among the buttons of the same strip. Group
    ''' titles have "Label" in their Name, such as "_designBasicTitleLabel", so they are skipped in
    ''' both loops and are never checked. Passing a group title therefore unchecks every page
    ''' button.
    ''' </summary>
    Public Sub RefreshButtonChecked(Optional ByVal current As ToolStripItem = Nothing)

        If current Is Nothing Then
            If Not (Me._root.ActiveWorkPage Is Nothing) Then
                For Each control As ToolStripItem In Me._workPagesToolStrip.Items
                    If (TypeOf control Is ToolStripButton AndAlso control.Visible = True) Then
                        If (control.Name.IndexOf("Label") < 0) Then

                            Dim tsb As ToolStripButton = CType(control, ToolStripButton)
                            If Not (tsb.Tag Is Nothing) AndAlso TypeOf (tsb.Tag) Is WorkPageCommand Then
                                Dim command As WorkPageCommand = tsb.Tag
                                If command.Key = Me._root.ActiveWorkPage.Key Then
                                    current = tsb
                                    Exit For
                                End If
                            End If
                        End If
                    End If
                Next
            End If
        End If

        If Not (current Is Nothing) Then
            For Each control As ToolStripItem In current.GetCurrentParent().Items()
                If (control.Name.IndexOf("Label") < 0) Then
                    If TypeOf (control) Is ToolStripButton Then
                        CType(control, ToolStripButton).Checked = ((control Is current))
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Resolves the item whose command runs. For a group title that is the child button in its Tag,
    ''' and otherwise the clicked item itself. A click on 基本情報 therefore runs the 申請物件概要 command and
    ''' checks that button.
    ''' </summary>
    Private Sub ButtonClicked(ByVal sender As Object, ByVal e As EventArgs)
        Dim cntl As ToolStripItem = DirectCast(sender, ToolStripItem)

        Dim objCommand As Object = Nothing

        If TypeOf (cntl.Tag) Is System.Windows.Forms.ToolStripButton Then
            objCommand = cntl.Tag()
        Else
            objCommand = cntl
        End If

        ' ToString of a tool strip item returns its Text, so this matches the 詳細情報 group title.
        ' The condition is the same one MenuMode uses to show the zero-energy button, so the
        ' redirect happens only while that button is in the Detail group.
        If cntl.ToString.Equals("詳細情報") AndAlso (_root.ActiveDocument.Overview.GetValue(DocumentOverviewKeys.ゼロエネ_記載しない) = "") AndAlso _
           (_root.ActiveDocument.Overview.GetValue(DocumentOverviewKeys.ゼロエネ_H25基準コジェネ有) = "1" OrElse _
           _root.ActiveDocument.Overview.GetValue(DocumentOverviewKeys.ゼロエネ_H25基準コジェネ無) = "1" OrElse _
           _root.ActiveDocument.Overview.GetValue(DocumentOverviewKeys.ゼロエネ_H28基準) = "1" OrElse _
           _root.ActiveDocument.Overview.GetValue(DocumentOverviewKeys.ゼロエネ_H28V26基準) = "1") Then
            cntl = Me._menuControls.Item(MenuToolStripKeys.BelsDetailZeroEnergy)
            objCommand = cntl
        End If

        ' objCommand is an Object, so reading .Tag is a late-bound call. Items whose Tag is not a
        ' Command, such as a page button left with a bare key, do nothing.
        If TypeOf objCommand.Tag Is CommandObjects.Command Then


            '今クリックしたメニューをCheck
            RefreshButtonChecked(objCommand)

            Dim function_Execute As Boolean = False
            If Not function_Execute Then
                Dim newCommand As CommandObjects.Command = objCommand.Tag
                newCommand.Click()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Finds the clicked group title by reference in _menuControls and opens its group through
    ''' MenuMode. The title's name contains "Label", so RefreshButtonChecked(sender) unchecks every
    ''' page button. For BELS titles, ButtonClicked then checks the child it runs.
    ''' </summary>
    Private Sub OnToolLabelClicked(ByVal sender As Object, ByVal e As EventArgs)

        If sender Is Me._menuControls.Item(MenuToolStripKeys.DesignBasicTitle) Then
            MenuMode = MenuModeKeys.Basic
        ElseIf sender Is Me._menuControls.Item(MenuToolStripKeys.DesignDetailTitle) Then
            MenuMode = MenuModeKeys.Detail
        ElseIf sender Is Me._menuControls.Item(MenuToolStripKeys.ResultTitle) Then
            MenuMode = MenuModeKeys.Result
        ElseIf sender Is Me._menuControls.Item(MenuToolStripKeys.ModifyTitle) Then
            MenuMode = MenuModeKeys.Modify
        End If

        RefreshButtonChecked(sender)
    End Sub
    Public Enum MainWindowStateKeys
        None = -1
        ルート = 1
        ワークページコンテナ = 2
    End Enum
    ''' <summary>
    ''' Stores a new value only when it differs from the current one. The setter has no other
    ''' effect.
    ''' </summary>
    Public Property MainWindowState() As MainWindowStateKeys
        Get
            Return _mainWindowState
        End Get
        Set(ByVal value As MainWindowStateKeys)
            If Not value = Me._mainWindowState Then

                Me._mainWindowState = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' 物件未選択 means no document is open, and 申請対象未選択 means a document without an application target.
    ''' In the shown code only BELS申請 builds page buttons.
    ''' </summary>
    Public Enum OperationModeKeys
        None = -1
        物件未選択 = -2
        申請対象未選択 = 0
        BELS申請 = 1
        設計評価 = 90
        建設評価 = 91
        長期優良 = 92
    End Enum
    ''' <summary>
    ''' Asks OperationModeBeforeChange handlers first, and any handler can cancel. The active page's
    ''' key is remembered for the old mode and the page is stored before the mode changes. The strip
    ''' is then rebuilt and OperationModeChanged is raised. All of this runs even when the new value
    ''' equals the current one.
    ''' </summary>
    Public Property OperationMode() As OperationModeKeys
        Get
            Return _operationMode
        End Get
        Set(ByVal value As OperationModeKeys)
            Dim cancel As Boolean = False
            RaiseEvent OperationModeBeforeChange(cancel)
            If Not cancel Then


                _cancelMenuAnimation = True

                If Not _root.ActiveWorkPage Is Nothing Then
                    If _lastSelectedWorkPageKeys.ContainsKey(_operationMode) Then
                        _lastSelectedWorkPageKeys.Item(_operationMode) = _root.ActiveWorkPage.Key
                    End If
                    _root.ActiveWorkPage.StorePage()
                End If

                Me._operationMode = value


                ' The constructor installs a CustomizedRenderer on this strip, and this cast
                ' relies on that. The free panel and the renderer take the strip's back colour.
                Me._freeContentsPanel.BackColor = Me._workPagesToolStrip.BackColor
                CType(Me._workPagesToolStrip.Renderer, CustomizedRenderer).BackColor = Me._workPagesToolStrip.BackColor

                InitializeToolStripButtons()

                RaiseEvent OperationModeChanged()

                _cancelMenuAnimation = False
            End If
        End Set
    End Property

    Public ReadOnly Property WorkPagePane() As Panel
        Get
            Return Me._workPagePanePanel
        End Get
    End Property
    Public ReadOnly Property StatusLabel() As StatusStrip
        Get
            Return Me._statusStrip
        End Get
    End Property
    Public ReadOnly Property ScaleComboBox() As ToolStripComboBox
        Get
            Return Me._scaleToolStripComboBox
        End Get
    End Property
    ''' <summary>
    ''' For BELS申請 the season depends on the application date style and the modified flag. For
    ''' styles below 4 the getter also clears IsModifiedBELS. In other modes the result stays at the
    ''' enum's default value.
    ''' </summary>
    Public ReadOnly Property Season() As WELDATIAConstants.Season
        Get
            Dim result As WELDATIAConstants.Season

            Select Case OperationMode
                Case OperationModeKeys.BELS申請
                    If _root.ActiveDocument.Properties.ApplicationDtStyle >= 4 Then
                        If _root.ActiveDocument.Properties.IsModifiedBELS Then
                            result = WELDATIAConstants.Season.BELS変更申請
                        Else
                            result = WELDATIAConstants.Season.BELS申請
                        End If

                    Else
                        result = WELDATIAConstants.Season.BELS申請
                        _root.ActiveDocument.Properties.IsModifiedBELS = False
                    End If
                Case Else

            End Select
            Return result
        End Get
    End Property


    Private _isZeroEnergy As Boolean
    Public Property isZeroEnergy As Boolean
        Get
            Return _isZeroEnergy
        End Get
        Set(ByVal value As Boolean)
            _isZeroEnergy = value
        End Set
    End Property


    ''' <summary>
    ''' Cancels the mode change when the active page refuses to be left. The page is not asked while
    ''' the mode is 申請対象未選択 or while no document or page is active.
    ''' </summary>
    Private Sub On_OperationModeBeforeChanged(ByRef cancel As Boolean) Handles Me.OperationModeBeforeChange
        If Not Me._root.ActiveDocument Is Nothing AndAlso Not Me._root.ActiveWorkPage Is Nothing Then
            If Not OperationMode = OperationModeKeys.申請対象未選択 Then
                If Not Me._root.ActiveWorkPage.CanLeave() Then
                    cancel = True
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' The ByRef parameter lets a handler set cancel and stop the OperationMode setter.
    ''' </summary>
    Public Event OperationModeBeforeChange(ByRef cancel As Boolean)
    Public Event OperationModeChanged()
    ''' <summary>
    ''' Moves the panels by reparenting. In 物件未選択 the no-document panel fills the client area.
    ''' Otherwise the document panel fills it, and the active page form is told about the new mode.
    ''' The else branch reads _root.ActiveDocument, so a document must be open in every other mode.
    ''' </summary>
    Private Sub On_OperationModeChanged() Handles Me.OperationModeChanged
        Me.SuspendLayout()
        If Me.OperationMode = OperationModeKeys.物件未選択 Then
            _documentPanel.Parent = Nothing
            _documentPanel.Dock = DockStyle.None
            _documentPanel.Visible = False

            _nonDocumentPanel.Parent = _clientAreaPanePanel
            _nonDocumentPanel.Dock = DockStyle.Fill
            _nonDocumentPanel.Visible = True

        Else
            _nonDocumentPanel.Parent = Nothing
            _nonDocumentPanel.Dock = DockStyle.None
            _nonDocumentPanel.Visible = False


            _documentPanel.Parent = _clientAreaPanePanel
            _documentPanel.Dock = DockStyle.Fill
            _documentPanel.Visible = True

            If Not Me._root.ActiveDocument.ActiveWorkPage Is Nothing Then
                Me._root.ActiveDocument.ActiveWorkPage.WorkPageForm.OperationModeChanged(_operationMode)
            End If

            RefreshButtonChecked()
        End If
        Me.ResumeLayout(True)
    End Sub
    ''' <summary>
    ''' _root, _documents, _toolStripItems and _menuControls must be set before
    ''' InitializeMenuAndToolButtons and InitializeToolStripButtons, because both read them.
    ''' OperationMode is still None here, so the first build creates only the logo and a separator
    ''' and activates no page.
    ''' </summary>
    Public Sub New(ByVal root As Root, ByVal commandLineFilePath As String)
        MyBase.New()

        Me.InitializeComponent()

        Me._freeContentsPanel.BackColor = Me._workPageToolStripBackColor_Construction

        Me._mainToolStrip.RenderMode = ToolStripRenderMode.ManagerRenderMode
        Me._mainToolStrip.Renderer = New CustomizedRenderer(New CustomizedColorTable)

        Me._workPagesToolStrip.RenderMode = ToolStripRenderMode.ManagerRenderMode
        Me._workPagesToolStrip.Renderer = New CustomizedRenderer(New CustomizedColorTable, WELDATIAConstants.MainToolStripBackColor)

        'サイズの初期化
        Dim screenSize As Rectangle = Screen.GetWorkingArea(Me)
        Me.WindowState = FormWindowState.Normal
        Me.Size = New Size(screenSize.Width * 3 \ 4, screenSize.Height * 3 \ 4)
        Me.Size = root.AppConfig.LoadFormSize(Me)
        Me.Location = New Point((screenSize.Width - Me.Size.Width) \ 2, (screenSize.Height - Me.Size.Height) \ 2)
        Me.Location = root.AppConfig.LoadFormLocation(Me)
        ' The designer's CenterScreen would move the window from the location set here when shown.
        Me.StartPosition = FormStartPosition.Manual
        root.AppConfig.SetFormPosInScreen(Me)
        ' A saved Minimized state is replaced by Normal, so the window never starts minimized.
        Me.startWindowState = root.AppConfig.LoadFormWindowState(Me, FormWindowState.Maximized)

        If Me.startWindowState = FormWindowState.Minimized Then
            Me.startWindowState = FormWindowState.Normal
        End If
        _lastSelectedWorkPageKeys = New Dictionary(Of OperationModeKeys, WorkPageKeys)
        _lastSelectedWorkPageKeys.Add(OperationModeKeys.BELS申請, WorkPageKeys.申請物件概要)

        Me._root = root
        Me._commandLineFilePath = commandLineFilePath
        Me._documents = root.Documents
        AddHandler Me._documents.FileAccessHistryChanged, AddressOf documents_FileAccessHistryChanged
        Me._toolStripItems = CommandObjects.Command.GetToolStripItems(Me)
        Me._menuControls = New Dictionary(Of String, ToolStripItem)

        'メニューの初期化
        InitializeMenuAndToolButtons()
        RefreshDocumentFileAccessHistrys()

        InitializeToolStripButtons()

        Me._scaleToolStripComboBox.Items.Clear()
        ' Adds 26 entries from 50% to 300% in 10% steps. 100% is the sixth entry, so index 5 is
        ' selected, which raises SelectedIndexChanged.
        For zoomSize As Integer = 50 To 300 Step 10
            Me._scaleToolStripComboBox.Items.Add(New ZoomItem(CDbl(zoomSize)))
            If zoomSize = 100 Then
                Me._scaleToolStripComboBox.SelectedIndex = Me._scaleToolStripComboBox.Items.Count - 1
            End If
        Next

        ' The navigation strip is 20 darker than the system control colour in each channel, so
        ' (240,240,240) gives (220,220,220).
        Dim c As Color = System.Drawing.Color.FromArgb(255, SystemColors.Control.R - 20, SystemColors.Control.G - 20, SystemColors.Control.B - 20)
        Me._workPagesToolStrip.BackColor = c
        RefreshToolStripItems()
    End Sub

    ''' <summary>
    ''' Refreshes the active page of the active document after a resize. Each level is checked for
    ''' Nothing first.
    ''' </summary>
    Private Sub MainWindow_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        If Not Me._documents Is Nothing Then
            If Not Me._documents.ActiveItem Is Nothing Then
                If Not Me._documents.ActiveItem.WorkPages Is Nothing Then
                    If Not Me._documents.ActiveItem.WorkPages.ActiveItem Is Nothing Then
                        Me._documents.ActiveItem.WorkPages.ActiveItem.Refresh()
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Accepts a drag of any data while the window can take focus. MainWindow_DragDrop then ignores
    ''' anything other than files.
    ''' </summary>
    Private Sub MainWindow_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragEnter
        If Me.CanFocus Then
            e.Effect = DragDropEffects.All
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    Private Sub MainWindow_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragDrop
        If Not e.Data.GetDataPresent(DataFormats.FileDrop) Then
            Exit Sub
        End If
        Dim fileNames() As String = DirectCast(e.Data.GetData(DataFormats.FileDrop), String())

        ' Only the first dropped file is opened.
        If fileNames.Length >= 1 Then
            Me.Activate()
            Me.OpenDocument(fileNames(0), False)
        End If
    End Sub

    Private Sub MainWindow_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Only a close started by the user asks for confirmation. Closes for any other reason skip
        ' the prompt and the save check.
        If e.CloseReason = CloseReason.UserClosing Then
            If Not MessageBox.Show("プログラムを終了しますか?", Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
                e.Cancel = True
                Exit Sub
            End If


            If Not Me._root.ActiveDocument Is Nothing Then
                If Not Me._root.ActiveWorkPage Is Nothing Then
                    ' The page is validated and stored before DocumentCloseValidation so that
                    ' unsaved edits are in the document when its Saved flag is checked.
                    Me._root.ActiveWorkPage.Validate()
                    Me._root.ActiveWorkPage.StorePage()
                End If

                If Not Me.DocumentCloseValidation() Then
                    e.Cancel = True
                End If
            Else
            End If
        Else
        End If

    End Sub
    ''' <summary>
    ''' Saves the window bounds and common data, then sets _closed so click handlers stop
    ''' refreshing.
    ''' </summary>
    Private Sub MainWindow_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Me._root.AppConfig.SaveFormBounds(Me)
        Me._root.CommonData.Save()
        Me._closed = True
    End Sub

    ''' <summary>
    ''' Applies the saved window state. If no document is open, tries the command-line file and
    ''' falls back to a new document. A missing file shows a message and returns False, which leads
    ''' to the new document.
    ''' </summary>
    Private Sub MainWindow_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Me.WindowState = startWindowState
        Me.Refresh()
        If Me._documents.ActiveItem Is Nothing Then
            Dim isOpenCommandLineFilePath As Boolean = False
            If Me._commandLineFilePath.Length <> 0 Then
                isOpenCommandLineFilePath = Me.OpenDocument(_commandLineFilePath, False)
            End If
            If Not isOpenCommandLineFilePath Then
                Me.OpenDocument("", True)
            End If

        End If

        RefreshButtonState()
        Me.Refresh()
    End Sub

    Private Sub documents_FileAccessHistryChanged(ByVal sender As Object, ByVal e As EventArgs)
        RefreshDocumentFileAccessHistrys()
    End Sub


    ''' <summary>
    ''' Removes the history entries between the two separators, walking backwards so the indices
    ''' stay valid. With the start separator at 3 and the end at 6, it removes index 5 and then 4.
    ''' When the separators are adjacent the loop does not run. Each path is then inserted before
    ''' the end separator with an "&amp;n" mnemonic.
    ''' </summary>
    Public Sub RefreshDocumentFileAccessHistrys()
        Dim menuItems As ToolStripItemCollection = CType(Me.accessHistryStartSeparator.OwnerItem, ToolStripMenuItem).DropDownItems
        Dim fileAccessHistryMenuIndex As Integer
        Dim startIndex As Integer = menuItems.IndexOf(Me.accessHistryEndSeparator) - 1
        Dim endIndex As Integer = menuItems.IndexOf(Me.accessHistryStartSeparator) + 1

        Dim i As Integer
        For i = startIndex To endIndex Step -1
            menuItems.RemoveAt(i)
        Next

        fileAccessHistryMenuIndex = 1
        For Each filePath As String In Me._documents.FileAccessHistrys
            Dim menuItem As New ToolStripMenuItem("&" & fileAccessHistryMenuIndex.ToString & " " & System.IO.Path.GetFileName(filePath))
            menuItem.Tag = filePath
            menuItem.ToolTipText = filePath
            AddHandler menuItem.Click, AddressOf fileAccessHistryMenuItem_Click

            menuItem.Visible = True
            menuItems.Insert(menuItems.IndexOf(Me.accessHistryEndSeparator), menuItem)
            fileAccessHistryMenuIndex += 1
        Next
        ' The index starts at 1 and rises once per entry, so a value of 2 or more means at least
        ' one entry and shows the end separator.
        If fileAccessHistryMenuIndex >= 2 Then
            Me.accessHistryEndSeparator.Visible = True
        Else
            Me.accessHistryEndSeparator.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Validates the active page before a menu action, then repaints.
    ''' </summary>
    Protected Sub MenuClickPreRoutine()
        If Not Me._documents.ActiveItem Is Nothing Then
            If Not Me._documents.ActiveItem.ActiveWorkPage Is Nothing Then
                Me._documents.ActiveItem.ActiveWorkPage.Validate()
            End If
        End If
        Me.Refresh()
    End Sub


    ''' <summary>
    ''' Returns True when the caller may close the document. It is True when nothing is open or
    ''' nothing changed, and True after a successful save or a "No". A document with an empty
    ''' subject name is treated as No without a prompt. With yesno True, only Yes and No are offered
    ''' and No returns False, so True then means the document was saved.
    ''' </summary>
    Public Function DocumentCloseValidation(Optional ByVal yesno As Boolean = False) As Boolean
        Dim result As Boolean = True
        If Not Me._documents.ActiveItem Is Nothing Then
            If Me._documents.ActiveItem.Saved = False Then
                Dim dr As DialogResult = Windows.Forms.DialogResult.Cancel
                If Me._root.ActiveDocument.Properties.SubjectName <> "" Then
                    Dim msg As String = "'" & Convert.ToString(Me._documents.ActiveItem.Text) & "' の内容が変更されています。" & Environment.NewLine & Environment.NewLine & "変更を保存しますか?"
                    If yesno = False Then
                        dr = MessageBox.Show(msg, Application.ProductName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Exclamation)
                    Else
                        dr = MessageBox.Show(msg, Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation)
                    End If
                Else
                    dr = Windows.Forms.DialogResult.No
                End If

                Select Case dr
                    Case Windows.Forms.DialogResult.Yes
                        ' The file is unlocked only for the save and locked again afterwards, even
                        ' when the save fails.
                        Me._documents.ActiveItem.UnLockDocumentFile()
                        If Not Me._documents.ActiveItem.Save Then
                            result = False
                        End If
                        Me._documents.ActiveItem.LockDocumentFile()

                    Case Windows.Forms.DialogResult.No
                        If yesno = True Then
                            result = False
                        End If
                    Case Windows.Forms.DialogResult.Cancel
                        result = False
                End Select
            End If
        End If

        Return result
    End Function


    Private Sub fileAccessHistryMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
        MenuClickPreRoutine()
        ' The Tag holds the full path set by RefreshDocumentFileAccessHistrys.
        OpenDocument(DirectCast(sender, ToolStripMenuItem).Tag, False)
    End Sub

    ''' <summary>
    ''' Puts Command objects in the Tags of the menu and tool items and connects the handlers. Menu
    ''' items go to _menuItem_Click, tool buttons to toolButton_Click, and btnNew and btnOpen to
    ''' _menuButton_Click. _toolStripItems comes from Command.GetToolStripItems.
    ''' </summary>
    Protected Sub InitializeMenuAndToolButtons()
        'メニュータグの設定
        Me._newToolStripMenuItem.Tag = Me._root.Commands.New
        Me._openToolStripMenuItem.Tag = Me._root.Commands.Open
        Me._closeToolStripMenuItem.Tag = Me._root.Commands.Close
        Me._saveToolStripButton.Tag = Me._root.Commands.Save
        Me._saveAsToolStripMenuItem.Tag = Me._root.Commands.SaveAs
        Me._exitToolStripMenuItem.Tag = Me._root.Commands.Exit

        Me._optionToolStripMenuItem.Tag = Me._root.Commands.Option

        Me._helpFENLANIXWebsiteToolStripMenuItem.Tag = Me._root.Commands.HomePage
        Me._agencySearchToolStripMenuItem.Tag = Me._root.Commands.AgencySearch
        Me._historyToolStripMenuItem.Tag = Me._root.Commands.History
        Me._manualToolStripMenuItem.Tag = Me._root.Commands.OpenManual
        Me._aboutToolStripMenuItem.Tag = Me._root.Commands.About

        'ツールボタンタグの設定
        Me._newToolStripButton.Tag = Me._root.Commands.New
        Me._openToolStripButton.Tag = Me._root.Commands.Open

        Me._saveToolStripMenuItem.Tag = Me._root.Commands.Save
        Me._referToolStripButton.Tag = Me._root.Commands.Reference
        Me._independentReferToolStripButton.Tag = Me._root.Commands.IndependentReference
        Me._longReferToolStripButton.Tag = Me._root.Commands.LongReference
        Me._ERIENEToolStripButton.Tag = Me._root.Commands.ERIENE

        Me.btnNew.Tag = Me._root.Commands.New
        AddHandler Me.btnNew.Click, AddressOf _menuButton_Click
        Me.btnOpen.Tag = Me._root.Commands.Open
        AddHandler Me.btnOpen.Click, AddressOf _menuButton_Click

        Me._zoomInToolStripButton.Tag = Me._root.Commands.ZoomIn
        Me._zoomOutToolStripButton.Tag = Me._root.Commands.ZoomOut
        Me._outputPDFToolStripButton.Tag = Me._root.Commands.OutputPDFSinglePage

        For Each item As ToolStripItem In Me._toolStripItems
            If TypeOf item Is ToolStripMenuItem Then
                Dim mi As ToolStripMenuItem = DirectCast(item, ToolStripMenuItem)
                AddHandler mi.Click, AddressOf _menuItem_Click
            ElseIf TypeOf item Is ToolStripButton Then
                Dim ti As ToolStripButton = DirectCast(item, ToolStripButton)
                AddHandler ti.Click, AddressOf toolButton_Click
            Else
                Dim tsb As ToolStripSplitButton = TryCast(item, ToolStripSplitButton)
                If TypeOf item Is ToolStripButton OrElse Not tsb Is Nothing Then
                    AddHandler item.Click, AddressOf _menuButton_Click
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Command.RefreshToolStripItems updates the state of every item collected in _toolStripItems.
    ''' </summary>
    Public Sub RefreshToolStripItems()
        CommandObjects.Command.RefreshToolStripItems(Me._toolStripItems)
    End Sub
    ''' <summary>
    ''' Takes the command from the Tag of a Button or a tool strip item. It runs only when the
    ''' command is visible and enabled and the active page allows leaving. After the command, the
    ''' title and item states are refreshed unless the window has closed.
    ''' </summary>
    Private Sub _menuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim command As CommandObjects.Command = Nothing
        'select　1
        If TypeOf (sender) Is System.Windows.Forms.Button Then
            Dim btn As System.Windows.Forms.Button = TryCast(sender, System.Windows.Forms.Button)
            If btn IsNot Nothing AndAlso btn.Tag IsNot Nothing AndAlso TypeOf (btn.Tag) Is CommandObjects.Command Then
                command = DirectCast(btn.Tag, CommandObjects.Command)
            End If
        Else
            Dim item As ToolStripItem = TryCast(sender, ToolStripItem)
            If item IsNot Nothing AndAlso item.Tag IsNot Nothing AndAlso TypeOf (item.Tag) Is CommandObjects.Command Then
                command = DirectCast(item.Tag, CommandObjects.Command)
            End If
        End If


        If Not command Is Nothing AndAlso command.Visible AndAlso command.Enabled Then
            If Not Me.BeforeMoveActiveWorkPage(command) Then
                Exit Sub
            End If

            command.Click()

            If Not Me._closed Then
                RefreshTitle()
                RefreshToolStripItems()
            End If
        End If

        'select 2
        If Not command Is Nothing Then
            ' sender.name is a late-bound read. The save controls are enabled after "新規作成", or
            ' when no document opened since the last tool button, unless the sender is the Save or
            ' Save As menu item. Or and And here evaluate both sides.
            If (command.Text = "新規作成" Or isOpenDocument = False) _
                And (sender.name <> "_saveToolStripMenuItem" _
                And sender.name <> "_saveAsToolStripMenuItem") Then

                '上書きbugによる追加処理
                enableSave(True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Option, About, History and HomePage commands skip the check. Any other command asks the
    ''' active page whether it may be left. With no document or page the answer is True.
    ''' </summary>
    Private Function BeforeMoveActiveWorkPage(ByVal cmd As CommandObjects.Command) As Boolean
        Dim ret As Boolean = True
        If Not TypeOf (cmd) Is CommandObjects.OptionCommand AndAlso Not TypeOf (cmd) Is CommandObjects.AboutCommand Then
            If Not TypeOf (cmd) Is CommandObjects.HistoryCommand AndAlso Not TypeOf (cmd) Is CommandObjects.HomePageCommand Then
                If Not Me._root.ActiveDocument Is Nothing AndAlso Not Me._root.ActiveWorkPage Is Nothing Then
                    If Not Me._root.ActiveWorkPage.CanLeave() Then
                        ret = False
                    End If
                End If
            End If
        End If
        Return ret
    End Function

    ''' <summary>
    ''' isOpenDocument is reset before the command runs. A command that opens a file through
    ''' OpenDocument sets it again, and the save enabling below depends on it. String Tags are
    ''' skipped.
    ''' </summary>
    Private Sub toolButton_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim item As ToolStripItem = TryCast(sender, ToolStripItem)
        If item IsNot Nothing AndAlso item.Tag IsNot Nothing AndAlso Not (item.Tag.GetType() Is GetType(String)) Then
            If Not Me.BeforeMoveActiveWorkPage(DirectCast(item.Tag, CommandObjects.Command)) Then
                Exit Sub
            End If
            isOpenDocument = False
            DirectCast(item.Tag, CommandObjects.Command).Click()

            If Not Me._closed Then
                RefreshTitle()
                RefreshOperationMode()
                RefreshToolStripItems()

                If (sender Is Me._newToolStripButton _
                 Or isOpenDocument = False) _
                And sender IsNot Me._saveToolStripButton Then
                    '上書きbugによる追加処理
                    enableSave(True)
                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' Handles btnNew and btnOpen. Unlike the other handlers, it runs the command without checking
    ''' its enabled state or the active page.
    ''' </summary>
    Private Sub _menuButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim item As System.Windows.Forms.Button = TryCast(sender, System.Windows.Forms.Button)

        If item IsNot Nothing AndAlso item.Tag IsNot Nothing AndAlso Not (item.Tag.GetType() Is GetType(String)) Then

            Dim command As CommandObjects.Command = DirectCast(item.Tag, CommandObjects.Command)

            command.Click()
            If Not Me._closed Then
                RefreshTitle()
                RefreshOperationMode()
                RefreshToolStripItems()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The Save button and the Save and Save As menu items are always enabled or disabled together.
    ''' </summary>
    Private Sub enableSave(ByVal isEnabled As Boolean)
        Me._saveToolStripButton.Enabled = isEnabled
        Me._saveToolStripMenuItem.Enabled = isEnabled
        Me._saveAsToolStripMenuItem.Enabled = isEnabled

    End Sub


    ''' <summary>
    ''' With no document the mode becomes 物件未選択. With a document in any mode other than BELS申請 the
    ''' mode switches to BELS申請, which rebuilds the strip. A document already in BELS申請 keeps its
    ''' strip. The title, project name and save controls are then refreshed.
    ''' </summary>
    Public Sub RefreshOperationMode(Optional ByVal wp As WorkPage = Nothing)

        If Me._root.ActiveDocument Is Nothing Then
            Me.OperationMode = OperationModeKeys.物件未選択
        Else

            Dim updateOK As Boolean = False
            Select Case Me.OperationMode
                Case OperationModeKeys.BELS申請
                    updateOK = False
                Case Else
                    updateOK = True
            End Select
            If updateOK Then
                Me.OperationMode = OperationModeKeys.BELS申請
            End If
        End If
        RefreshTitle()
        RefreshProjectInformation()
        enableSave(True)
    End Sub

    ''' <summary>
    ''' The title is the assembly's product name followed by the application version. The icon
    ''' depends on whether a document is open.
    ''' </summary>
    Public Sub RefreshTitle()
        Dim attrib As System.Reflection.AssemblyProductAttribute = Attribute.GetCustomAttribute(Reflection.Assembly.GetExecutingAssembly, GetType(System.Reflection.AssemblyProductAttribute))
        Dim titleText As String = attrib.Product

        If Not Me._root.ActiveDocument Is Nothing Then
            Me.Icon = My.Resources.WELDATIA_Doc
        Else
            Me.Icon = My.Resources.BELS申請ツール
        End If

        titleText = titleText & " (ver." & Application.ProductVersion & ")"

        Me.Text = titleText
    End Sub

    ''' <summary>
    ''' With no document, the label shows "-" and the mode is set to 物件未選択, which rebuilds the strip
    ''' on every call.
    ''' </summary>
    Private Sub RefreshProjectInformation()
        If Not Me._root.ActiveDocument Is Nothing Then
            Me._projectNameToolStripLabel.Text = Me._root.ActiveDocument.Properties.SubjectName
        Else
            Me._projectNameToolStripLabel.Text = "-"
            Me.OperationMode = OperationModeKeys.物件未選択
        End If
    End Sub


    Public Sub RefreshButtonState()
        RefreshProjectInformation()
    End Sub

    ''' <summary>
    ''' Returns True only when a document was opened and made active. If the path is already open
    ''' and saved, it returns False at once. An open but unsaved copy goes through the close prompt
    ''' and is reopened. If the close prompt is declined, nothing changes. If no new document
    ''' results, the old file is locked again.
    ''' </summary>
    Public Function OpenDocument(ByVal filePath As String, ByVal newFile As Boolean) As Boolean
        Dim result As Boolean = False

        If Not Me._root.ActiveDocument Is Nothing Then
            If Not Me._root.ActiveDocument.ActiveWorkPage Is Nothing Then
                Me._root.ActiveDocument.ActiveWorkPage.StorePage()
            End If
        End If

        If filePath.Length > 0 AndAlso Not Me._root.ActiveDocument Is Nothing Then
            ' LCase makes the path comparison case-insensitive.
            If LCase(Me._root.ActiveDocument.FilePath) = LCase(filePath) Then
                If Me._root.ActiveDocument.Saved = True Then
                    '既に開いている
                    Return False
                End If
            End If

        End If

        If Me.DocumentCloseValidation() Then
            If Not Me._root.ActiveDocument Is Nothing Then
                Me._root.ActiveDocument.UnLockDocumentFile()
            End If

            Dim newItem As Document = Nothing
            Dim tempFile As TemporaryFile = Nothing
            ' A new document is saved once to a temporary file, closed, and reopened from that
            ' file. Its FilePath is then cleared, so it has no user-chosen location. NameNumber is
            ' reduced by one before that save.
            If newFile Then
                newItem = Me._documents.Add()

                '新規ファイルの場合、保存先ファイルを一時ファイルとして作成しLock
                tempFile = Me._root.TemporaryFiles.AddFile()

                If Not tempFile Is Nothing Then
                    Me._documents.NameNumber = Me._documents.NameNumber - 1

                    newItem.FilePath = tempFile.FullPath
                    newItem.TempFilePath = tempFile.FullPath
                    newItem.Save()
                    newItem.Close(False)
                    '実際に開くのは一時ファイル、参照ファイル名はDocument追加時に設定したを使用
                    newItem.TempFilePath = tempFile.FullPath
                    newItem = Me._documents.Open(tempFile.FullPath, tempFile.FullPath)
                    newItem.FilePath = ""
                End If

            Else
                ' An empty path passes to Documents.Open. A result without a FilePath then goes
                ' through the same temporary-file steps as a new document.
                If filePath = "" Or System.IO.File.Exists(filePath) Then
                    newItem = Me._documents.Open(filePath, "")

                    If Not IsNothing(newItem) AndAlso newItem.FilePath.Length = 0 Then

                        '新規ファイルの場合、保存先ファイルを一時ファイルとして作成しLock
                        tempFile = Me._root.TemporaryFiles.AddFile()

                        If Not tempFile Is Nothing Then
                            Me._documents.NameNumber = Me._documents.NameNumber - 1

                            newItem.FilePath = tempFile.FullPath
                            newItem.TempFilePath = tempFile.FullPath
                            newItem.Save()
                            newItem.Close(False)
                            '実際に開くのは一時ファイル、参照ファイル名はDocument追加時に設定したを使用
                            newItem.TempFilePath = tempFile.FullPath
                            newItem = Me._documents.Open(tempFile.FullPath, tempFile.FullPath)
                            newItem.FilePath = ""

                        End If
                    End If

                Else
                    MessageBox.Show("ファイルが見つかりません。" & Environment.NewLine & Environment.NewLine & "ファイル名: '" & filePath & "'", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            End If

            If Not newItem Is Nothing Then

                Me.Cursor = Cursors.WaitCursor

                ' The old page form is closed and the old document unlocked and closed first. The
                ' mode then drops to 物件未選択, so the next RefreshOperationMode rebuilds the strip
                ' for BELS申請 and opens 申請物件概要.
                If Not Me._documents.ActiveItem Is Nothing Then
                    If Not Me._root.ActiveDocument.ActiveWorkPage Is Nothing Then
                        Me._root.ActiveDocument.ActiveWorkPage.WorkPageForm.Close()
                    End If

                    Me._root.ActiveDocument.UnLockDocumentFile()
                    Me._root.ActiveDocument.Close(False)


                    MainWindowState = MainWindowStateKeys.ルート
                    Me.OperationMode = OperationModeKeys.物件未選択
                End If

                Me._documents.ActiveItem = newItem
                Me._documents.ActiveItem.Saved = True

                ' The remembered pages are reset so the new document starts on 申請物件概要.
                Me._lastSelectedWorkPageKeys.Clear()
                Me._lastSelectedWorkPageKeys.Add(OperationModeKeys.BELS申請, WorkPageKeys.申請物件概要)
                RefreshOperationMode()
                RefreshToolStripItems()


                enableSave(True)
                RefreshButtonState()

                result = True


                Me.Cursor = Cursors.Default
            ElseIf Not Me._root.ActiveDocument Is Nothing Then
                Me._root.ActiveDocument.LockDocumentFile()
            End If
        End If
        isOpenDocument = result

        Return result

    End Function


    Public Sub SwitchMainMenu(ByVal isMainMenu As Boolean)
    End Sub

    ''' <summary>
    ''' Checking a "Modify" radio button disables the quality group, or for quality inspection the
    ''' two evaluation groups. Unchecking it does not enable them again here.
    ''' </summary>
    Private Sub EnableControl(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim rb As RadioButton = CType(sender, RadioButton)
        Dim c As Boolean = rb.Checked
        Select Case rb.Name
            Case rdoPlanning.Name

            Case rdoPlanningModify.Name
                If c Then
                    Me._qualityGroupBox.Enabled = False
                End If
            Case rdoBuilding.Name

            Case rdoBuildingModify.Name
                If c Then
                    Me._qualityGroupBox.Enabled = False
                End If
            Case rdoQualityInspect.Name

            Case rdoQualityInspectModify.Name
                If c Then
                    Me._evalPlanningGroupBox.Enabled = False
                    Me._evalBildingGroupBox.Enabled = False
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Needs an application file created beforehand. While the document has no path, it asks and
    ''' calls SaveAs, and repeats if SaveAs leaves the path empty. After a final confirmation it
    ''' sets IsModifiedBELS and shows the change icon.
    ''' </summary>
    Private Sub _designStartModifyButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Not Me._root.ActiveDocument.Properties.IsDesignCreatedXML Then
            MessageBox.Show("申請ファイルが作成されていません。" + ControlChars.NewLine + "変更設計申請は設計評価の申請ファイルを作成後に開始してください。", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            '変更設計申請開始同時に保存
            While Me._root.ActiveDocument.FilePath.Length = 0
                If MessageBox.Show("変更設計を開始するには物件ファイルを保存してください。", Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) <> Windows.Forms.DialogResult.Yes Then
                    Exit Sub
                End If
                Me._root.ActiveDocument.SaveAs()
            End While

            '変更設計をするか最終確認
            If MessageBox.Show(Me._root.ActiveDocument.FilePath + ControlChars.NewLine + "をコピーして変更設計申請用の物件ファイルを作成します。" + ControlChars.NewLine + "よろしいですか?", Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Information) <> Windows.Forms.DialogResult.Yes Then
                Exit Sub
            End If
            '変更設計フラグON
            Me._root.ActiveDocument.Properties.IsModifiedBELS = True

            '変更アイコンを表示
            Me._modifyPictureBox.Visible = True

        End If
    End Sub

    ''' <summary>
    ''' The new scale goes only to pages built on AutoGenerateWorkPageBase. Other pages ignore zoom.
    ''' </summary>
    Private Sub _scaleToolStripComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _scaleToolStripComboBox.SelectedIndexChanged
        '変更後の処理

        If Not Me._root.ActiveWorkPage Is Nothing AndAlso TypeOf (Me._root.ActiveWorkPage.WorkPageForm) Is AutoGenerateWorkPageBase Then
            CType(Me._root.ActiveWorkPage.WorkPageForm, AutoGenerateWorkPageBase).ScaleValue = Me.ScaleValue
            RefreshToolStripItems()
        End If
    End Sub

    ''' <summary>
    ''' Returns the selected entry's factor, so "150%" gives 1.5. With no entry selected, or a
    ''' non-ZoomItem selected, it returns 1.0.
    ''' </summary>
    Public ReadOnly Property ScaleValue() As Double
        Get
            Dim selectedZoomItem As ZoomItem

            Dim result As Double = 1.0

            If Not Me._scaleToolStripComboBox.SelectedItem Is Nothing AndAlso TypeOf (Me._scaleToolStripComboBox.SelectedItem) Is ZoomItem Then

                selectedZoomItem = CType(Me._scaleToolStripComboBox.SelectedItem, ZoomItem)
                result = selectedZoomItem.ScaleValue
            End If

            Return result
        End Get
    End Property
    Public ReadOnly Property ZoomComboBox() As ToolStripComboBox
        Get
            Return Me._scaleToolStripComboBox
        End Get
    End Property

    ''' <summary>
    ''' Path handed from PostOpenDocument to WndProc. WndProc clears it after use.
    ''' </summary>
    Protected Property NextOpenFilePath() As String = ""
    ''' <summary>
    ''' BeginInvoke returns at once, so the file opens only after the current event handling has
    ''' finished, through the window's own message loop.
    ''' </summary>
    Public Sub PostOpenDocument(ByVal filePath As String)
        Me._root.MainWindow.NextOpenFilePath = filePath
        ' The delegate calls WndProc directly with a built message. The message does not travel
        ' through the window's queue, so the form's handle must already exist.
        Me.BeginInvoke(New MethodInvoker(Sub() Me.WndProc(Message.Create(Me.Handle, WM_OPENDOCUMENT, IntPtr.Zero, IntPtr.Zero))))

    End Sub
    ''' <summary>
    ''' Handles the open-document message here and returns without calling the base procedure. The
    ''' mode is reset to 物件未選択 before opening. If opening fails, RefreshOperationMode restores the
    ''' mode from whichever document is still active. Every other message goes to the base form.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As Message)
        Select Case m.Msg
            Case WM_OPENDOCUMENT
                Me.MainWindowState = MainWindowStateKeys.ルート
                Me.OperationMode = OperationModeKeys.物件未選択
                If Not Me.OpenDocument(Me.NextOpenFilePath, False) Then
                    RefreshOperationMode()
                End If
                Me.NextOpenFilePath = ""

                Return
        End Select

        MyBase.WndProc(m)
    End Sub


    Private Sub _mainSpritContainer_SplitterMoved(ByVal sender As Object, ByVal e As System.Windows.Forms.SplitterEventArgs) Handles _mainSpritContainer.SplitterMoved
        RefreshImageLabelSize()
    End Sub

    ''' <summary>
    ''' Makes the first strip item, which is the logo label, as wide as the strip and keeps the
    ''' aspect ratio of the 設計住宅性能評価 resource. For a 400×100 image and a 200-wide strip the label
    ''' becomes 200×50.
    ''' </summary>
    Protected Sub RefreshImageLabelSize()
        If Me._workPagesToolStrip.Items.Count > 0 Then
            Dim labelSize As New Size(My.Resources.設計住宅性能評価.Size)
            labelSize.Width = Me._workPagesToolStrip.Width
            labelSize.Height = CInt(labelSize.Width * (My.Resources.設計住宅性能評価.Height / My.Resources.設計住宅性能評価.Width))
            Me._workPagesToolStrip.Items(0).Size = labelSize
        End If
    End Sub
End Class
End Namespace
