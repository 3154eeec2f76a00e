Namespace WELDATIA
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainWindow
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainWindow))
        Me._statusStrip = New System.Windows.Forms.StatusStrip
        Me._menuStrip = New System.Windows.Forms.MenuStrip
        Me._fileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me._newToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me._openToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me._closeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me._saveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me._saveAsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.accessHistryStartSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.accessHistryEndSeparator = New System.Windows.Forms.ToolStripSeparator
        Me._exitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me._toolToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me._optionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me._helpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me._helpFENLANIXWebsiteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me._agencySearchToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me._helpToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me._manualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me._historyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me._helpToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me._aboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.デバッグDToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me._mainToolStrip = New System.Windows.Forms.ToolStrip
        Me._newToolStripButton = New System.Windows.Forms.ToolStripButton
        Me._openToolStripButton = New System.Windows.Forms.ToolStripButton
        Me._saveToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me._referToolStripButton = New System.Windows.Forms.ToolStripButton
        Me._independentReferToolStripButton = New System.Windows.Forms.ToolStripButton
        Me._longReferToolStripButton = New System.Windows.Forms.ToolStripButton
        Me._clientAreaPanePanel = New System.Windows.Forms.Panel
        Me._dummyTabControl = New System.Windows.Forms.TabControl
        Me.TabPage6 = New System.Windows.Forms.TabPage
        Me._documentPanel = New System.Windows.Forms.Panel
        Me._mainSpritContainer = New System.Windows.Forms.SplitContainer
        Me._workPagesToolStrip = New System.Windows.Forms.ToolStrip
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me._freeContentsPanel = New System.Windows.Forms.Panel
        Me._workPagePanePanel = New System.Windows.Forms.Panel
        Me._projectInformationToolStrip = New System.Windows.Forms.ToolStrip
        Me._projectNameTitleToolStripLabel = New System.Windows.Forms.ToolStripLabel
        Me._projectNameToolStripLabel = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator
        Me._zoomInToolStripButton = New System.Windows.Forms.ToolStripButton
        Me._zoomOutToolStripButton = New System.Windows.Forms.ToolStripButton
        Me._scaleToolStripComboBox = New System.Windows.Forms.ToolStripComboBox
        Me._scaleToolStripLabel = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me._outputPDFToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me._nonDocumentPanel = New System.Windows.Forms.Panel
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me._currentModePictureBox = New System.Windows.Forms.PictureBox
        Me._modifyPictureBox = New System.Windows.Forms.PictureBox
        Me._projectInformationGroupBox = New System.Windows.Forms.GroupBox
        Me._structureTitleLabel = New System.Windows.Forms.Label
        Me._projectNameTitleLabel = New System.Windows.Forms.Label
        Me._constructionMethodTitleLabel = New System.Windows.Forms.Label
        Me._projectNameLabel = New System.Windows.Forms.Label
        Me._constructionMethodLabel = New System.Windows.Forms.Label
        Me._structureLabel = New System.Windows.Forms.Label
        Me._modelTypeLabel = New System.Windows.Forms.Label
        Me._structureTypeLabel = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtNumQuality = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me._documentName = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnOpen = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.btnNew = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me._ERIENEToolStripButton = New System.Windows.Forms.ToolStripButton
        Me._menuStrip.SuspendLayout()
        Me._mainToolStrip.SuspendLayout()
        Me._clientAreaPanePanel.SuspendLayout()
        Me._dummyTabControl.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me._documentPanel.SuspendLayout()
        CType(Me._mainSpritContainer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._mainSpritContainer.Panel1.SuspendLayout()
        Me._mainSpritContainer.Panel2.SuspendLayout()
        Me._mainSpritContainer.SuspendLayout()
        Me._workPagesToolStrip.SuspendLayout()
        Me._projectInformationToolStrip.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        CType(Me._currentModePictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._modifyPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        '_statusStrip
        '
        Me._statusStrip.Location = New System.Drawing.Point(0, 729)
        Me._statusStrip.Name = "_statusStrip"
        Me._statusStrip.Size = New System.Drawing.Size(1008, 22)
        Me._statusStrip.TabIndex = 1
        Me._statusStrip.Text = "StatusStrip1"
        '
        '_menuStrip
        '
        Me._menuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._fileToolStripMenuItem, Me._toolToolStripMenuItem, Me._helpToolStripMenuItem, Me.デバッグDToolStripMenuItem})
        Me._menuStrip.Location = New System.Drawing.Point(0, 0)
        Me._menuStrip.Name = "_menuStrip"
        Me._menuStrip.Size = New System.Drawing.Size(1008, 24)
        Me._menuStrip.TabIndex = 2
        Me._menuStrip.Text = "MenuStrip1"
        '
        '_fileToolStripMenuItem
        '
        Me._fileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._newToolStripMenuItem, Me._openToolStripMenuItem, Me._closeToolStripMenuItem, Me.ToolStripSeparator7, Me._saveToolStripMenuItem, Me._saveAsToolStripMenuItem, Me.accessHistryStartSeparator, Me.accessHistryEndSeparator, Me._exitToolStripMenuItem})
        Me._fileToolStripMenuItem.Name = "_fileToolStripMenuItem"
        Me._fileToolStripMenuItem.Size = New System.Drawing.Size(67, 20)
        Me._fileToolStripMenuItem.Text = "ファイル(&F)"
        '
        '_newToolStripMenuItem
        '
        Me._newToolStripMenuItem.Image = Global.My.Resources.Resources.NewDocument
        Me._newToolStripMenuItem.Name = "_newToolStripMenuItem"
        Me._newToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me._newToolStripMenuItem.Text = "新規作成(&N)..."
        '
        '_openToolStripMenuItem
        '
        Me._openToolStripMenuItem.Image = Global.My.Resources.Resources.Open
        Me._openToolStripMenuItem.Name = "_openToolStripMenuItem"
        Me._openToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me._openToolStripMenuItem.Text = "既存物件を開く(&O)..."
        '
        '_closeToolStripMenuItem
        '
        Me._closeToolStripMenuItem.Name = "_closeToolStripMenuItem"
        Me._closeToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me._closeToolStripMenuItem.Text = "閉じる(&C)..."
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(183, 6)
        '
        '_saveToolStripMenuItem
        '
        Me._saveToolStripMenuItem.Image = Global.My.Resources.Resources.Save
        Me._saveToolStripMenuItem.Name = "_saveToolStripMenuItem"
        Me._saveToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me._saveToolStripMenuItem.Text = "保存(&S)"
        '
        '_saveAsToolStripMenuItem
        '
        Me._saveAsToolStripMenuItem.Image = Global.My.Resources.Resources.SaveDocument
        Me._saveAsToolStripMenuItem.Name = "_saveAsToolStripMenuItem"
        Me._saveAsToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me._saveAsToolStripMenuItem.Text = "名前を付けて保存(&A)..."
        '
        'accessHistryStartSeparator
        '
        Me.accessHistryStartSeparator.Name = "accessHistryStartSeparator"
        Me.accessHistryStartSeparator.Size = New System.Drawing.Size(183, 6)
        '
        'accessHistryEndSeparator
        '
        Me.accessHistryEndSeparator.Name = "accessHistryEndSeparator"
        Me.accessHistryEndSeparator.Size = New System.Drawing.Size(183, 6)
        '
        '_exitToolStripMenuItem
        '
        Me._exitToolStripMenuItem.Name = "_exitToolStripMenuItem"
        Me._exitToolStripMenuItem.Size = New System.Drawing.Size(186, 22)
        Me._exitToolStripMenuItem.Text = "終了(&X)"
        '
        '_toolToolStripMenuItem
        '
        Me._toolToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._optionToolStripMenuItem})
        Me._toolToolStripMenuItem.Name = "_toolToolStripMenuItem"
        Me._toolToolStripMenuItem.Size = New System.Drawing.Size(60, 20)
        Me._toolToolStripMenuItem.Text = "ツール(&T)"
        '
        '_optionToolStripMenuItem
        '
        Me._optionToolStripMenuItem.Name = "_optionToolStripMenuItem"
        Me._optionToolStripMenuItem.Size = New System.Drawing.Size(144, 22)
        Me._optionToolStripMenuItem.Text = "オプション(&O)..."
        '
        '_helpToolStripMenuItem
        '
        Me._helpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me._helpFENLANIXWebsiteToolStripMenuItem, Me._agencySearchToolStripMenuItem, Me._helpToolStripSeparator1, Me._manualToolStripMenuItem, Me._historyToolStripMenuItem, Me._helpToolStripSeparator2, Me._aboutToolStripMenuItem})
        Me._helpToolStripMenuItem.Name = "_helpToolStripMenuItem"
        Me._helpToolStripMenuItem.Size = New System.Drawing.Size(65, 20)
        Me._helpToolStripMenuItem.Text = "ヘルプ(&H)"
        '
        '_helpFENLANIXWebsiteToolStripMenuItem
        '
        Me._helpFENLANIXWebsiteToolStripMenuItem.Name = "_helpFENLANIXWebsiteToolStripMenuItem"
        Me._helpFENLANIXWebsiteToolStripMenuItem.Size = New System.Drawing.Size(258, 22)
        Me._helpFENLANIXWebsiteToolStripMenuItem.Text = "日本ERI株式会社ホームページ(&W)..."
        '
        '_agencySearchToolStripMenuItem
        '
        Me._agencySearchToolStripMenuItem.Name = "_agencySearchToolStripMenuItem"
        Me._agencySearchToolStripMenuItem.Size = New System.Drawing.Size(258, 22)
        Me._agencySearchToolStripMenuItem.Text = "住宅性能評価・表示協会 ホームページ"
        Me._agencySearchToolStripMenuItem.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        '_helpToolStripSeparator1
        '
        Me._helpToolStripSeparator1.Name = "_helpToolStripSeparator1"
        Me._helpToolStripSeparator1.Size = New System.Drawing.Size(255, 6)
        '
        '_manualToolStripMenuItem
        '
        Me._manualToolStripMenuItem.Name = "_manualToolStripMenuItem"
        Me._manualToolStripMenuItem.Size = New System.Drawing.Size(258, 22)
        Me._manualToolStripMenuItem.Text = "操作マニュアル(&M)..."
        '
        '_historyToolStripMenuItem
        '
        Me._historyToolStripMenuItem.Name = "_historyToolStripMenuItem"
        Me._historyToolStripMenuItem.Size = New System.Drawing.Size(258, 22)
        Me._historyToolStripMenuItem.Text = "修正履歴(&R)..."
        '
        '_helpToolStripSeparator2
        '
        Me._helpToolStripSeparator2.Name = "_helpToolStripSeparator2"
        Me._helpToolStripSeparator2.Size = New System.Drawing.Size(255, 6)
        '
        '_aboutToolStripMenuItem
        '
        Me._aboutToolStripMenuItem.Name = "_aboutToolStripMenuItem"
        Me._aboutToolStripMenuItem.Size = New System.Drawing.Size(258, 22)
        Me._aboutToolStripMenuItem.Text = "バージョン情報(&V)..."
        '
        'デバッグDToolStripMenuItem
        '
        Me.デバッグDToolStripMenuItem.Name = "デバッグDToolStripMenuItem"
        Me.デバッグDToolStripMenuItem.Size = New System.Drawing.Size(71, 20)
        Me.デバッグDToolStripMenuItem.Text = "デバッグ(&D)"
        Me.デバッグDToolStripMenuItem.Visible = False
        '
        '_mainToolStrip
        '
        Me._mainToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me._mainToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._newToolStripButton, Me._openToolStripButton, Me._saveToolStripButton, Me.ToolStripSeparator2, Me._referToolStripButton, Me._independentReferToolStripButton, Me._longReferToolStripButton, Me._ERIENEToolStripButton})
        Me._mainToolStrip.Location = New System.Drawing.Point(0, 24)
        Me._mainToolStrip.Name = "_mainToolStrip"
        Me._mainToolStrip.Size = New System.Drawing.Size(1008, 29)
        Me._mainToolStrip.TabIndex = 3
        Me._mainToolStrip.Text = "ToolStrip1"
        '
        '_newToolStripButton
        '
        Me._newToolStripButton.Image = Global.My.Resources.Resources.NewDocument
        Me._newToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me._newToolStripButton.Margin = New System.Windows.Forms.Padding(12, 1, 3, 2)
        Me._newToolStripButton.Name = "_newToolStripButton"
        Me._newToolStripButton.Padding = New System.Windows.Forms.Padding(3)
        Me._newToolStripButton.Size = New System.Drawing.Size(114, 26)
        Me._newToolStripButton.Text = "新規物件を作成"
        '
        '_openToolStripButton
        '
        Me._openToolStripButton.Image = Global.My.Resources.Resources.Open
        Me._openToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me._openToolStripButton.Margin = New System.Windows.Forms.Padding(6, 1, 3, 2)
        Me._openToolStripButton.Name = "_openToolStripButton"
        Me._openToolStripButton.Padding = New System.Windows.Forms.Padding(3)
        Me._openToolStripButton.Size = New System.Drawing.Size(109, 26)
        Me._openToolStripButton.Text = "既存物件を開く"
        '
        '_saveToolStripButton
        '
        Me._saveToolStripButton.Image = Global.My.Resources.Resources.Save
        Me._saveToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me._saveToolStripButton.Margin = New System.Windows.Forms.Padding(6, 1, 3, 2)
        Me._saveToolStripButton.Name = "_saveToolStripButton"
        Me._saveToolStripButton.Padding = New System.Windows.Forms.Padding(3)
        Me._saveToolStripButton.Size = New System.Drawing.Size(57, 26)
        Me._saveToolStripButton.Text = "保存"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Margin = New System.Windows.Forms.Padding(6, 3, 6, 3)
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 23)
        '
        '_referToolStripButton
        '
        Me._referToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me._referToolStripButton.Margin = New System.Windows.Forms.Padding(8, 1, 0, 2)
        Me._referToolStripButton.Name = "_referToolStripButton"
        Me._referToolStripButton.Size = New System.Drawing.Size(131, 26)
        Me._referToolStripButton.Text = "建築確認申請物件読込"
        Me._referToolStripButton.Visible = False
        '
        '_independentReferToolStripButton
        '
        Me._independentReferToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me._independentReferToolStripButton.Margin = New System.Windows.Forms.Padding(8, 1, 0, 2)
        Me._independentReferToolStripButton.Name = "_independentReferToolStripButton"
        Me._independentReferToolStripButton.Size = New System.Drawing.Size(107, 26)
        Me._independentReferToolStripButton.Text = "戸建申請物件読込"
        '
        '_longReferToolStripButton
        '
        Me._longReferToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me._longReferToolStripButton.Margin = New System.Windows.Forms.Padding(8, 1, 0, 2)
        Me._longReferToolStripButton.Name = "_longReferToolStripButton"
        Me._longReferToolStripButton.Size = New System.Drawing.Size(107, 26)
        Me._longReferToolStripButton.Text = "長期申請物件読込"
        '
        '_clientAreaPanePanel
        '
        Me._clientAreaPanePanel.AutoScroll = True
        Me._clientAreaPanePanel.BackColor = System.Drawing.Color.White
        Me._clientAreaPanePanel.Controls.Add(Me._dummyTabControl)
        Me._clientAreaPanePanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me._clientAreaPanePanel.Location = New System.Drawing.Point(0, 53)
        Me._clientAreaPanePanel.Name = "_clientAreaPanePanel"
        Me._clientAreaPanePanel.Size = New System.Drawing.Size(1008, 676)
        Me._clientAreaPanePanel.TabIndex = 44
        '
        '_dummyTabControl
        '
        Me._dummyTabControl.Controls.Add(Me.TabPage6)
        Me._dummyTabControl.Controls.Add(Me.TabPage5)
        Me._dummyTabControl.Location = New System.Drawing.Point(3, 3)
        Me._dummyTabControl.Name = "_dummyTabControl"
        Me._dummyTabControl.SelectedIndex = 0
        Me._dummyTabControl.Size = New System.Drawing.Size(816, 535)
        Me._dummyTabControl.TabIndex = 65
        Me._dummyTabControl.Visible = False
        '
        'TabPage6
        '
        Me.TabPage6.Controls.Add(Me._documentPanel)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(808, 509)
        Me.TabPage6.TabIndex = 5
        Me.TabPage6.Text = "ドキュメント有りベース"
        Me.TabPage6.UseVisualStyleBackColor = True
        '
        '_documentPanel
        '
        Me._documentPanel.Controls.Add(Me._mainSpritContainer)
        Me._documentPanel.Controls.Add(Me._projectInformationToolStrip)
        Me._documentPanel.Location = New System.Drawing.Point(3, 3)
        Me._documentPanel.Name = "_documentPanel"
        Me._documentPanel.Size = New System.Drawing.Size(739, 476)
        Me._documentPanel.TabIndex = 0
        '
        '_mainSpritContainer
        '
        Me._mainSpritContainer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me._mainSpritContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me._mainSpritContainer.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me._mainSpritContainer.Location = New System.Drawing.Point(0, 25)
        Me._mainSpritContainer.Name = "_mainSpritContainer"
        '
        '_mainSpritContainer.Panel1
        '
        Me._mainSpritContainer.Panel1.Controls.Add(Me._workPagesToolStrip)
        Me._mainSpritContainer.Panel1.Controls.Add(Me._freeContentsPanel)
        '
        '_mainSpritContainer.Panel2
        '
        Me._mainSpritContainer.Panel2.Controls.Add(Me._workPagePanePanel)
        Me._mainSpritContainer.Size = New System.Drawing.Size(739, 451)
        Me._mainSpritContainer.SplitterDistance = 200
        Me._mainSpritContainer.SplitterWidth = 3
        Me._mainSpritContainer.TabIndex = 9
        '
        '_workPagesToolStrip
        '
        Me._workPagesToolStrip.BackColor = System.Drawing.Color.LightCyan
        Me._workPagesToolStrip.CanOverflow = False
        Me._workPagesToolStrip.Dock = System.Windows.Forms.DockStyle.Fill
        Me._workPagesToolStrip.Font = New System.Drawing.Font("メイリオ", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._workPagesToolStrip.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me._workPagesToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1})
        Me._workPagesToolStrip.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.VerticalStackWithOverflow
        Me._workPagesToolStrip.Location = New System.Drawing.Point(0, 0)
        Me._workPagesToolStrip.MinimumSize = New System.Drawing.Size(0, 380)
        Me._workPagesToolStrip.Name = "_workPagesToolStrip"
        Me._workPagesToolStrip.Padding = New System.Windows.Forms.Padding(0)
        Me._workPagesToolStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me._workPagesToolStrip.Size = New System.Drawing.Size(198, 380)
        Me._workPagesToolStrip.Stretch = True
        Me._workPagesToolStrip.TabIndex = 3
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.AutoSize = False
        Me.ToolStripLabel1.BackgroundImage = Global.My.Resources.Resources.BELSツリー用ロゴ
        Me.ToolStripLabel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ToolStripLabel1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripLabel1.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.ToolStripLabel1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(197, 50)
        Me.ToolStripLabel1.Text = "ToolStripLabel1"
        '
        '_freeContentsPanel
        '
        Me._freeContentsPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me._freeContentsPanel.Location = New System.Drawing.Point(0, 352)
        Me._freeContentsPanel.Name = "_freeContentsPanel"
        Me._freeContentsPanel.Size = New System.Drawing.Size(198, 97)
        Me._freeContentsPanel.TabIndex = 0
        '
        '_workPagePanePanel
        '
        Me._workPagePanePanel.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me._workPagePanePanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me._workPagePanePanel.Location = New System.Drawing.Point(0, 0)
        Me._workPagePanePanel.Name = "_workPagePanePanel"
        Me._workPagePanePanel.Size = New System.Drawing.Size(534, 449)
        Me._workPagePanePanel.TabIndex = 0
        '
        '_projectInformationToolStrip
        '
        Me._projectInformationToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._projectNameTitleToolStripLabel, Me._projectNameToolStripLabel, Me.ToolStripSeparator5, Me._zoomInToolStripButton, Me._zoomOutToolStripButton, Me._scaleToolStripComboBox, Me._scaleToolStripLabel, Me.ToolStripSeparator1, Me._outputPDFToolStripButton})
        Me._projectInformationToolStrip.Location = New System.Drawing.Point(0, 0)
        Me._projectInformationToolStrip.Name = "_projectInformationToolStrip"
        Me._projectInformationToolStrip.Size = New System.Drawing.Size(739, 25)
        Me._projectInformationToolStrip.TabIndex = 8
        Me._projectInformationToolStrip.Text = "ToolStrip1"
        '
        '_projectNameTitleToolStripLabel
        '
        Me._projectNameTitleToolStripLabel.Name = "_projectNameTitleToolStripLabel"
        Me._projectNameTitleToolStripLabel.Size = New System.Drawing.Size(70, 22)
        Me._projectNameTitleToolStripLabel.Text = "建築物名称:"
        '
        '_projectNameToolStripLabel
        '
        Me._projectNameToolStripLabel.ForeColor = System.Drawing.Color.Blue
        Me._projectNameToolStripLabel.Name = "_projectNameToolStripLabel"
        Me._projectNameToolStripLabel.Size = New System.Drawing.Size(22, 22)
        Me._projectNameToolStripLabel.Text = "???"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Margin = New System.Windows.Forms.Padding(16, 0, 16, 0)
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        '
        '_zoomInToolStripButton
        '
        Me._zoomInToolStripButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me._zoomInToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me._zoomInToolStripButton.Image = Global.My.Resources.Resources.ZoomIn
        Me._zoomInToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me._zoomInToolStripButton.Margin = New System.Windows.Forms.Padding(0, 1, 6, 2)
        Me._zoomInToolStripButton.Name = "_zoomInToolStripButton"
        Me._zoomInToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me._zoomInToolStripButton.Text = ""
        '
        '_zoomOutToolStripButton
        '
        Me._zoomOutToolStripButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me._zoomOutToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me._zoomOutToolStripButton.Image = Global.My.Resources.Resources.ZoomOut
        Me._zoomOutToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me._zoomOutToolStripButton.Name = "_zoomOutToolStripButton"
        Me._zoomOutToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me._zoomOutToolStripButton.Text = ""
        '
        '_scaleToolStripComboBox
        '
        Me._scaleToolStripComboBox.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me._scaleToolStripComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._scaleToolStripComboBox.Margin = New System.Windows.Forms.Padding(1, 0, 6, 0)
        Me._scaleToolStripComboBox.Name = "_scaleToolStripComboBox"
        Me._scaleToolStripComboBox.Size = New System.Drawing.Size(75, 25)
        '
        '_scaleToolStripLabel
        '
        Me._scaleToolStripLabel.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me._scaleToolStripLabel.Name = "_scaleToolStripLabel"
        Me._scaleToolStripLabel.Size = New System.Drawing.Size(46, 22)
        Me._scaleToolStripLabel.Text = "拡大率:"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        '_outputPDFToolStripButton
        '
        Me._outputPDFToolStripButton.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me._outputPDFToolStripButton.Image = Global.My.Resources.Resources.pdficon_small
        Me._outputPDFToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me._outputPDFToolStripButton.Margin = New System.Windows.Forms.Padding(0, 1, 6, 2)
        Me._outputPDFToolStripButton.Name = "_outputPDFToolStripButton"
        Me._outputPDFToolStripButton.Size = New System.Drawing.Size(122, 22)
        Me._outputPDFToolStripButton.Text = "現在のページを印刷"
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me._nonDocumentPanel)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(808, 509)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "ドキュメント無し"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        '_nonDocumentPanel
        '
        Me._nonDocumentPanel.BackColor = System.Drawing.Color.LightGreen
        Me._nonDocumentPanel.Location = New System.Drawing.Point(5, 3)
        Me._nonDocumentPanel.Name = "_nonDocumentPanel"
        Me._nonDocumentPanel.Size = New System.Drawing.Size(591, 472)
        Me._nonDocumentPanel.TabIndex = 63
        Me._nonDocumentPanel.Visible = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "建設住宅性能評価_Small.png")
        Me.ImageList1.Images.SetKeyName(1, "設計住宅性能評価_Small.png")
        Me.ImageList1.Images.SetKeyName(2, "長期優良技術的審査_Small.png")
        '
        '_currentModePictureBox
        '
        Me._currentModePictureBox.Image = Global.My.Resources.Resources.設計住宅性能評価
        Me._currentModePictureBox.Location = New System.Drawing.Point(207, 109)
        Me._currentModePictureBox.Margin = New System.Windows.Forms.Padding(12, 12, 3, 3)
        Me._currentModePictureBox.Name = "_currentModePictureBox"
        Me._currentModePictureBox.Size = New System.Drawing.Size(267, 123)
        Me._currentModePictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me._currentModePictureBox.TabIndex = 61
        Me._currentModePictureBox.TabStop = False
        '
        '_modifyPictureBox
        '
        Me._modifyPictureBox.Image = Global.My.Resources.Resources.設計_変更
        Me._modifyPictureBox.Location = New System.Drawing.Point(256, 247)
        Me._modifyPictureBox.Margin = New System.Windows.Forms.Padding(12, 12, 3, 3)
        Me._modifyPictureBox.Name = "_modifyPictureBox"
        Me._modifyPictureBox.Size = New System.Drawing.Size(181, 72)
        Me._modifyPictureBox.TabIndex = 61
        Me._modifyPictureBox.TabStop = False
        Me._modifyPictureBox.Visible = False
        '
        '_projectInformationGroupBox
        '
        Me._projectInformationGroupBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._projectInformationGroupBox.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._projectInformationGroupBox.Location = New System.Drawing.Point(12, 12)
        Me._projectInformationGroupBox.Margin = New System.Windows.Forms.Padding(12, 12, 3, 3)
        Me._projectInformationGroupBox.Name = "_projectInformationGroupBox"
        Me._projectInformationGroupBox.Size = New System.Drawing.Size(587, 82)
        Me._projectInformationGroupBox.TabIndex = 62
        Me._projectInformationGroupBox.TabStop = False
        '
        '_structureTitleLabel
        '
        Me._structureTitleLabel.AutoSize = True
        Me._structureTitleLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._structureTitleLabel.Location = New System.Drawing.Point(211, 51)
        Me._structureTitleLabel.Name = "_structureTitleLabel"
        Me._structureTitleLabel.Size = New System.Drawing.Size(55, 12)
        Me._structureTitleLabel.TabIndex = 58
        '
        '_projectNameTitleLabel
        '
        Me._projectNameTitleLabel.AutoSize = True
        Me._projectNameTitleLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._projectNameTitleLabel.Location = New System.Drawing.Point(15, 24)
        Me._projectNameTitleLabel.Margin = New System.Windows.Forms.Padding(12, 6, 3, 0)
        Me._projectNameTitleLabel.Name = "_projectNameTitleLabel"
        Me._projectNameTitleLabel.Size = New System.Drawing.Size(43, 12)
        Me._projectNameTitleLabel.TabIndex = 57
        '
        '_constructionMethodTitleLabel
        '
        Me._constructionMethodTitleLabel.AutoSize = True
        Me._constructionMethodTitleLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._constructionMethodTitleLabel.Location = New System.Drawing.Point(15, 51)
        Me._constructionMethodTitleLabel.Margin = New System.Windows.Forms.Padding(12, 12, 3, 0)
        Me._constructionMethodTitleLabel.Name = "_constructionMethodTitleLabel"
        Me._constructionMethodTitleLabel.Size = New System.Drawing.Size(40, 12)
        Me._constructionMethodTitleLabel.TabIndex = 57
        '
        '_projectNameLabel
        '
        Me._projectNameLabel.AutoSize = True
        Me._projectNameLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._projectNameLabel.ForeColor = System.Drawing.Color.Blue
        Me._projectNameLabel.Location = New System.Drawing.Point(80, 24)
        Me._projectNameLabel.Name = "_projectNameLabel"
        Me._projectNameLabel.Size = New System.Drawing.Size(11, 12)
        Me._projectNameLabel.TabIndex = 59
        '
        '_constructionMethodLabel
        '
        Me._constructionMethodLabel.AutoSize = True
        Me._constructionMethodLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._constructionMethodLabel.ForeColor = System.Drawing.Color.Blue
        Me._constructionMethodLabel.Location = New System.Drawing.Point(80, 51)
        Me._constructionMethodLabel.Name = "_constructionMethodLabel"
        Me._constructionMethodLabel.Size = New System.Drawing.Size(11, 12)
        Me._constructionMethodLabel.TabIndex = 59
        '
        '_structureLabel
        '
        Me._structureLabel.AutoSize = True
        Me._structureLabel.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._structureLabel.ForeColor = System.Drawing.Color.Blue
        Me._structureLabel.Location = New System.Drawing.Point(292, 51)
        Me._structureLabel.Name = "_structureLabel"
        Me._structureLabel.Size = New System.Drawing.Size(11, 12)
        Me._structureLabel.TabIndex = 59
        '
        '_modelTypeLabel
        '
        Me._modelTypeLabel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._modelTypeLabel.Location = New System.Drawing.Point(8, 117)
        Me._modelTypeLabel.Name = "_modelTypeLabel"
        Me._modelTypeLabel.Size = New System.Drawing.Size(127, 21)
        Me._modelTypeLabel.TabIndex = 54
        Me._modelTypeLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        '_structureTypeLabel
        '
        Me._structureTypeLabel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me._structureTypeLabel.Location = New System.Drawing.Point(209, 115)
        Me._structureTypeLabel.Name = "_structureTypeLabel"
        Me._structureTypeLabel.Size = New System.Drawing.Size(253, 21)
        Me._structureTypeLabel.TabIndex = 55
        Me._structureTypeLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(0, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(100, 23)
        Me.Label5.TabIndex = 0
        '
        'txtNumQuality
        '
        Me.txtNumQuality.Location = New System.Drawing.Point(0, 0)
        Me.txtNumQuality.Name = "txtNumQuality"
        Me.txtNumQuality.Size = New System.Drawing.Size(100, 19)
        Me.txtNumQuality.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(151, 120)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(53, 12)
        Me.Label4.TabIndex = 56
        '
        '_documentName
        '
        Me._documentName.Location = New System.Drawing.Point(71, 91)
        Me._documentName.Name = "_documentName"
        Me._documentName.ReadOnly = True
        Me._documentName.Size = New System.Drawing.Size(391, 19)
        Me._documentName.TabIndex = 53
        Me._documentName.TabStop = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(21, 94)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 12)
        Me.Label2.TabIndex = 52
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(0, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 23)
        Me.Label3.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 23)
        Me.Label1.TabIndex = 0
        '
        'btnOpen
        '
        Me.btnOpen.BackColor = System.Drawing.Color.LightSkyBlue
        Me.btnOpen.Location = New System.Drawing.Point(233, 5)
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.Size = New System.Drawing.Size(228, 30)
        Me.btnOpen.TabIndex = 45
        Me.btnOpen.Text = "既存物件を開く"
        Me.btnOpen.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.Location = New System.Drawing.Point(295, 401)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(20, 12)
        Me.Label6.TabIndex = 48
        '
        'btnNew
        '
        Me.btnNew.BackColor = System.Drawing.Color.LightSkyBlue
        Me.btnNew.Location = New System.Drawing.Point(8, 5)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(219, 30)
        Me.btnNew.TabIndex = 44
        Me.btnNew.Text = "新規物件を作成"
        Me.btnNew.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.LightGreen
        Me.Panel1.Location = New System.Drawing.Point(7, 41)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(454, 40)
        Me.Panel1.TabIndex = 46
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Location = New System.Drawing.Point(653, 2)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(166, 48)
        Me.Panel2.TabIndex = 71
        Me.Panel2.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label8.Location = New System.Drawing.Point(19, 26)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(138, 15)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "2022年2月20日以降"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("MS UI Gothic", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label7.Location = New System.Drawing.Point(3, 7)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(97, 15)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "申請予定時期"
        '
        '_ERIENEToolStripButton
        '
        Me._ERIENEToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me._ERIENEToolStripButton.Margin = New System.Windows.Forms.Padding(8, 1, 0, 2)
        Me._ERIENEToolStripButton.Name = "_ERIENEToolStripButton"
        Me._ERIENEToolStripButton.Size = New System.Drawing.Size(126, 26)
        Me._ERIENEToolStripButton.Text = "省エネ計画書物件読込"
        '
        'MainWindow
        '
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1008, 751)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me._clientAreaPanePanel)
        Me.Controls.Add(Me._mainToolStrip)
        Me.Controls.Add(Me._statusStrip)
        Me.Controls.Add(Me._menuStrip)
        Me.MinimumSize = New System.Drawing.Size(486, 590)
        Me.Name = "MainWindow"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "BELS申請書作成ツール"
        Me._menuStrip.ResumeLayout(False)
        Me._menuStrip.PerformLayout()
        Me._mainToolStrip.ResumeLayout(False)
        Me._mainToolStrip.PerformLayout()
        Me._clientAreaPanePanel.ResumeLayout(False)
        Me._dummyTabControl.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        Me._documentPanel.ResumeLayout(False)
        Me._documentPanel.PerformLayout()
        Me._mainSpritContainer.Panel1.ResumeLayout(False)
        Me._mainSpritContainer.Panel1.PerformLayout()
        Me._mainSpritContainer.Panel2.ResumeLayout(False)
        CType(Me._mainSpritContainer, System.ComponentModel.ISupportInitialize).EndInit()
        Me._mainSpritContainer.ResumeLayout(False)
        Me._workPagesToolStrip.ResumeLayout(False)
        Me._workPagesToolStrip.PerformLayout()
        Me._projectInformationToolStrip.ResumeLayout(False)
        Me._projectInformationToolStrip.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        CType(Me._currentModePictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._modifyPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents _statusStrip As System.Windows.Forms.StatusStrip

    Friend WithEvents _menuStrip As System.Windows.Forms.MenuStrip
    Friend WithEvents _fileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _newToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _openToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _saveAsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _exitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _toolToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _optionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _helpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _aboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _mainToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents _newToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _openToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _saveToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents accessHistryStartSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _clientAreaPanePanel As System.Windows.Forms.Panel
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _saveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents _nonDocumentPanel As System.Windows.Forms.Panel
    Friend WithEvents _historyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _helpToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _dummyTabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents _helpFENLANIXWebsiteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _helpToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _documentPanel As System.Windows.Forms.Panel
    Friend WithEvents _mainSpritContainer As System.Windows.Forms.SplitContainer
    Friend WithEvents _workPagePanePanel As System.Windows.Forms.Panel
    Friend WithEvents _projectInformationToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents _projectNameTitleToolStripLabel As System.Windows.Forms.ToolStripLabel
    Friend WithEvents _projectNameToolStripLabel As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents _workPagesToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents _freeContentsPanel As System.Windows.Forms.Panel
    Friend WithEvents _closeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _scaleToolStripComboBox As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents _scaleToolStripLabel As System.Windows.Forms.ToolStripLabel
    Friend WithEvents _currentModePictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents _modifyPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents _projectInformationGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents _structureTitleLabel As System.Windows.Forms.Label
    Friend WithEvents _projectNameTitleLabel As System.Windows.Forms.Label
    Friend WithEvents _constructionMethodTitleLabel As System.Windows.Forms.Label
    Friend WithEvents _projectNameLabel As System.Windows.Forms.Label
    Friend WithEvents _constructionMethodLabel As System.Windows.Forms.Label
    Friend WithEvents _structureLabel As System.Windows.Forms.Label
    Friend WithEvents _modelTypeLabel As System.Windows.Forms.Label
    Friend WithEvents _structureTypeLabel As System.Windows.Forms.Label
    Friend WithEvents _qualityGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents rdoQualityInspect As System.Windows.Forms.RadioButton
    Friend WithEvents _qualityButton As System.Windows.Forms.Button
    Friend WithEvents btnNumQuality As System.Windows.Forms.Button
    Friend WithEvents rdoQualityInspectModify As System.Windows.Forms.RadioButton
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtNumQuality As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents _documentName As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents _evalBildingGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents _evalBildingButton As System.Windows.Forms.Button
    Friend WithEvents rdoBuilding As System.Windows.Forms.RadioButton
    Friend WithEvents rdoBuildingModify As System.Windows.Forms.RadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnNumEvaluate As System.Windows.Forms.Button
    Friend WithEvents _evalPlanningGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents _evalPlanningButton As System.Windows.Forms.Button
    Friend WithEvents rdoPlanning As System.Windows.Forms.RadioButton
    Friend WithEvents rdoPlanningModify As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtNumEvaluate As System.Windows.Forms.TextBox
    Friend WithEvents btnOpen As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents デバッグDToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _zoomInToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _zoomOutToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _outputPDFToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents accessHistryEndSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents _manualToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _agencySearchToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _referToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _independentReferToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents _longReferToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents _ERIENEToolStripButton As System.Windows.Forms.ToolStripButton
End Class
End Namespace
