Namespace WELDATIA
Partial Class AboutBuildingWorkPage
    Inherits WELDATIA.WorkPageFormBase

    '''<summary>
    '''Windows フォーム デザイナー サポートに必要なメソッドです。
    '''このメソッドの内容をコード エディターで変更しないでください。
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me._blankPanel = New System.Windows.Forms.Panel()
        Me.pnlOldBELS = New System.Windows.Forms.Panel()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.dtpKOUFU_DT = New System.Windows.Forms.DateTimePicker()
        Me.txtKoufuNO = New System.Windows.Forms.MaskedTextBox()
        Me.Label275 = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.pnlHyouka2 = New System.Windows.Forms.Panel()
        Me._chkOther2 = New System.Windows.Forms.CheckBox()
        Me._chkYudo2 = New System.Windows.Forms.CheckBox()
        Me._chkSiyou2 = New System.Windows.Forms.CheckBox()
        Me._chkSeinou2 = New System.Windows.Forms.CheckBox()
        Me.txtHyouka2 = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.pnlHyouka = New System.Windows.Forms.Panel()
        Me._chkOther = New System.Windows.Forms.CheckBox()
        Me._chkYudo = New System.Windows.Forms.CheckBox()
        Me._chkSiyou = New System.Windows.Forms.CheckBox()
        Me._chkSeinou = New System.Windows.Forms.CheckBox()
        Me.txtHyouka = New System.Windows.Forms.TextBox()
        Me.lblpnlHyouka = New System.Windows.Forms.Label()
        Me.pnlLink = New System.Windows.Forms.Panel()
        Me.lnkUrl3 = New System.Windows.Forms.LinkLabel()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me._rdoNinDt4 = New System.Windows.Forms.RadioButton()
        Me.btnShinseiQu = New System.Windows.Forms.Button()
        Me.Label24 = New System.Windows.Forms.Label()
        Me._rdoNinDt3 = New System.Windows.Forms.RadioButton()
        Me._rdoNinDt2 = New System.Windows.Forms.RadioButton()
        Me._rdoNinDt1 = New System.Windows.Forms.RadioButton()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.lnkUrl2 = New System.Windows.Forms.LinkLabel()
        Me.Label23 = New System.Windows.Forms.Label()
        Me._Plate = New System.Windows.Forms.RadioButton()
        Me._NoPlate = New System.Windows.Forms.RadioButton()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.lnkUrl = New System.Windows.Forms.LinkLabel()
        Me.Label20 = New System.Windows.Forms.Label()
        Me._NenpiBook = New System.Windows.Forms.RadioButton()
        Me._NenpiNoBook = New System.Windows.Forms.RadioButton()
        Me.Label6 = New System.Windows.Forms.Label()
        Me._zeroEneContainer = New System.Windows.Forms.Panel()
        Me._zeroEneBook = New System.Windows.Forms.RadioButton()
        Me._zeroEnePanel = New System.Windows.Forms.Panel()
        Me.pnlH26V33 = New System.Windows.Forms.Panel()
        Me._chkZeroene = New System.Windows.Forms.CheckBox()
        Me._chkZehOriented = New System.Windows.Forms.CheckBox()
        Me._chkNearlyZeh = New System.Windows.Forms.CheckBox()
        Me._chkZeh = New System.Windows.Forms.CheckBox()
        Me.pnlChkOri = New System.Windows.Forms.Panel()
        Me._chkZehOriented4 = New System.Windows.Forms.CheckBox()
        Me._chkZehOriented3 = New System.Windows.Forms.CheckBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label28 = New System.Windows.Forms.Label()
        Me._chkBaiden = New System.Windows.Forms.CheckBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me._zeroEnePanel3 = New System.Windows.Forms.Panel()
        Me.pnlZehOriented = New System.Windows.Forms.Panel()
        Me._chkZehOriented2 = New System.Windows.Forms.CheckBox()
        Me._chkZehOriented1 = New System.Windows.Forms.CheckBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me._pdfdatadFunction = New System.Windows.Forms.Button()
        Me.Label17 = New System.Windows.Forms.Label()
        Me._zeroEnePanel2 = New System.Windows.Forms.Panel()
        Me._zeroEneH28V33 = New System.Windows.Forms.RadioButton()
        Me._zeroEneH28V26 = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me._zeroEneH28 = New System.Windows.Forms.RadioButton()
        Me._zeroEneH25Cogen = New System.Windows.Forms.RadioButton()
        Me._zeroEneH25CogenNone = New System.Windows.Forms.RadioButton()
        Me._zeroEneNoBook = New System.Windows.Forms.RadioButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me._part = New ComboBoxEx()
        Me._structure = New ComboBoxEx()
        Me._scopeIsDetached = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me._projectName = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me._lowerFloor = New TextBoxEx()
        Me._upperFloor = New TextBoxEx()
        Me._totalArea = New TextBoxEx()
        Me._tailSpace = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me._addressPref = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me._addressCity = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me._addressTown = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me._addressNumber = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me._thermalRegion = New System.Windows.Forms.ComboBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me._regionButton = New System.Windows.Forms.Button()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me._noBook = New System.Windows.Forms.CheckBox()
        Me._ZEBReady = New System.Windows.Forms.CheckBox()
        Me._NearlyZEB = New System.Windows.Forms.CheckBox()
        Me._ZEB = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me._othersFloor5 = New TextBoxEx()
        Me._othersFloor4 = New TextBoxEx()
        Me._othersFloor3 = New TextBoxEx()
        Me._othersFloor2 = New TextBoxEx()
        Me._othersFloor1 = New TextBoxEx()
        Me._tenantFloor5 = New TextBoxEx()
        Me._tenantFloor4 = New TextBoxEx()
        Me._tenantFloor3 = New TextBoxEx()
        Me._tenantFloor2 = New TextBoxEx()
        Me._tenantFloor1 = New TextBoxEx()
        Me._floorFloor5 = New TextBoxEx()
        Me._floorFloor4 = New TextBoxEx()
        Me._floorFloor3 = New TextBoxEx()
        Me._floorFloor2 = New TextBoxEx()
        Me._floorFloor1 = New TextBoxEx()
        Me.Label8 = New System.Windows.Forms.Label()
        Me._dueToOthers = New System.Windows.Forms.CheckBox()
        Me._dueToTenant = New System.Windows.Forms.CheckBox()
        Me._dueToFloor = New System.Windows.Forms.CheckBox()
        Me._scopeIsDwellingUnit = New System.Windows.Forms.CheckBox()
        Me._scopeIsWholeConstruct = New System.Windows.Forms.CheckBox()
        Me._scopeIsapartment = New System.Windows.Forms.CheckBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me._targetUnit = New System.Windows.Forms.TextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me._totalUnit = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me._blankPanel.SuspendLayout()
        Me.pnlOldBELS.SuspendLayout()
        Me.pnlHyouka2.SuspendLayout()
        Me.pnlHyouka.SuspendLayout()
        Me.pnlLink.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me._zeroEneContainer.SuspendLayout()
        Me._zeroEnePanel.SuspendLayout()
        Me.pnlH26V33.SuspendLayout()
        Me.pnlChkOri.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me._zeroEnePanel3.SuspendLayout()
        Me.pnlZehOriented.SuspendLayout()
        Me._zeroEnePanel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        '_blankPanel
        '
        Me._blankPanel.AutoScroll = True
        Me._blankPanel.Controls.Add(Me.pnlOldBELS)
        Me._blankPanel.Controls.Add(Me.pnlHyouka2)
        Me._blankPanel.Controls.Add(Me.pnlHyouka)
        Me._blankPanel.Controls.Add(Me.pnlLink)
        Me._blankPanel.Controls.Add(Me.GroupBox3)
        Me._blankPanel.Controls.Add(Me.Panel3)
        Me._blankPanel.Controls.Add(Me.Label21)
        Me._blankPanel.Controls.Add(Me.Panel2)
        Me._blankPanel.Controls.Add(Me.Label6)
        Me._blankPanel.Controls.Add(Me._zeroEneContainer)
        Me._blankPanel.Controls.Add(Me._part)
        Me._blankPanel.Controls.Add(Me._structure)
        Me._blankPanel.Controls.Add(Me._scopeIsDetached)
        Me._blankPanel.Controls.Add(Me.Label7)
        Me._blankPanel.Controls.Add(Me._projectName)
        Me._blankPanel.Controls.Add(Me.Label5)
        Me._blankPanel.Controls.Add(Me.Label1)
        Me._blankPanel.Controls.Add(Me._lowerFloor)
        Me._blankPanel.Controls.Add(Me._upperFloor)
        Me._blankPanel.Controls.Add(Me._totalArea)
        Me._blankPanel.Controls.Add(Me._tailSpace)
        Me._blankPanel.Controls.Add(Me.Label11)
        Me._blankPanel.Controls.Add(Me.Label12)
        Me._blankPanel.Controls.Add(Me._addressPref)
        Me._blankPanel.Controls.Add(Me.Label13)
        Me._blankPanel.Controls.Add(Me._addressCity)
        Me._blankPanel.Controls.Add(Me.Label14)
        Me._blankPanel.Controls.Add(Me._addressTown)
        Me._blankPanel.Controls.Add(Me.Label15)
        Me._blankPanel.Controls.Add(Me.Label32)
        Me._blankPanel.Controls.Add(Me._addressNumber)
        Me._blankPanel.Controls.Add(Me.Label33)
        Me._blankPanel.Controls.Add(Me.Label16)
        Me._blankPanel.Controls.Add(Me._thermalRegion)
        Me._blankPanel.Controls.Add(Me.Label34)
        Me._blankPanel.Controls.Add(Me._regionButton)
        Me._blankPanel.Controls.Add(Me.Label56)
        Me._blankPanel.Controls.Add(Me.Label58)
        Me._blankPanel.Controls.Add(Me.Label62)
        Me._blankPanel.Controls.Add(Me.Label59)
        Me._blankPanel.Controls.Add(Me.Label61)
        Me._blankPanel.Controls.Add(Me.Label57)
        Me._blankPanel.Controls.Add(Me.Label60)
        Me._blankPanel.Controls.Add(Me.Panel1)
        Me._blankPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me._blankPanel.Location = New System.Drawing.Point(0, 0)
        Me._blankPanel.Name = "_blankPanel"
        Me._blankPanel.Size = New System.Drawing.Size(805, 822)
        Me._blankPanel.TabIndex = 0
        '
        'pnlOldBELS
        '
        Me.pnlOldBELS.BackColor = System.Drawing.Color.White
        Me.pnlOldBELS.Controls.Add(Me.Label25)
        Me.pnlOldBELS.Controls.Add(Me.dtpKOUFU_DT)
        Me.pnlOldBELS.Controls.Add(Me.txtKoufuNO)
        Me.pnlOldBELS.Controls.Add(Me.Label275)
        Me.pnlOldBELS.Controls.Add(Me.Label75)
        Me.pnlOldBELS.Controls.Add(Me.Label66)
        Me.pnlOldBELS.Controls.Add(Me.Label54)
        Me.pnlOldBELS.Location = New System.Drawing.Point(12, 579)
        Me.pnlOldBELS.Name = "pnlOldBELS"
        Me.pnlOldBELS.Size = New System.Drawing.Size(781, 90)
        Me.pnlOldBELS.TabIndex = 128
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Location = New System.Drawing.Point(5, 22)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(462, 13)
        Me.Label25.TabIndex = 63
        Me.Label25.Text = "※旧制度のBELS評価書を取得しており、新制度のBELS評価書を取得する場合"
        '
        'dtpKOUFU_DT
        '
        Me.dtpKOUFU_DT.Checked = False
        Me.dtpKOUFU_DT.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpKOUFU_DT.Location = New System.Drawing.Point(139, 65)
        Me.dtpKOUFU_DT.Name = "dtpKOUFU_DT"
        Me.dtpKOUFU_DT.ShowCheckBox = True
        Me.dtpKOUFU_DT.Size = New System.Drawing.Size(120, 19)
        Me.dtpKOUFU_DT.TabIndex = 62
        '
        'txtKoufuNO
        '
        Me.txtKoufuNO.Location = New System.Drawing.Point(139, 39)
        Me.txtKoufuNO.Mask = "00-0000-00000"
        Me.txtKoufuNO.Name = "txtKoufuNO"
        Me.txtKoufuNO.Size = New System.Drawing.Size(120, 19)
        Me.txtKoufuNO.TabIndex = 61
        '
        'Label275
        '
        Me.Label275.AutoSize = True
        Me.Label275.Location = New System.Drawing.Point(107, 42)
        Me.Label275.Name = "Label275"
        Me.Label275.Size = New System.Drawing.Size(29, 12)
        Me.Label275.TabIndex = 54
        Me.Label275.Text = "001-"
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Location = New System.Drawing.Point(19, 68)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(77, 12)
        Me.Label75.TabIndex = 53
        Me.Label75.Text = "評価書交付日"
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(7, 42)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(89, 12)
        Me.Label66.TabIndex = 52
        Me.Label66.Text = "評価書交付番号"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("MS UI Gothic", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label54.ForeColor = System.Drawing.Color.Red
        Me.Label54.Location = New System.Drawing.Point(5, 5)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(699, 13)
        Me.Label54.TabIndex = 51
        Me.Label54.Text = "2024年3月31日までにERIへBELS申請を行い、旧BELS制度による評価書を取得している場合は、以下を記載して下さい。"
        '
        'pnlHyouka2
        '
        Me.pnlHyouka2.Controls.Add(Me._chkOther2)
        Me.pnlHyouka2.Controls.Add(Me._chkYudo2)
        Me.pnlHyouka2.Controls.Add(Me._chkSiyou2)
        Me.pnlHyouka2.Controls.Add(Me._chkSeinou2)
        Me.pnlHyouka2.Controls.Add(Me.txtHyouka2)
        Me.pnlHyouka2.Controls.Add(Me.Label26)
        Me.pnlHyouka2.Location = New System.Drawing.Point(12, 429)
        Me.pnlHyouka2.Name = "pnlHyouka2"
        Me.pnlHyouka2.Size = New System.Drawing.Size(756, 63)
        Me.pnlHyouka2.TabIndex = 33
        '
        '_chkOther2
        '
        Me._chkOther2.AutoSize = True
        Me._chkOther2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._chkOther2.Location = New System.Drawing.Point(123, 38)
        Me._chkOther2.Name = "_chkOther2"
        Me._chkOther2.Size = New System.Drawing.Size(233, 16)
        Me._chkOther2.TabIndex = 4
        Me._chkOther2.Text = "国土交通大臣が認める方法（自由記入欄）"
        Me._chkOther2.UseVisualStyleBackColor = True
        '
        '_chkYudo2
        '
        Me._chkYudo2.AutoSize = True
        Me._chkYudo2.Enabled = False
        Me._chkYudo2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._chkYudo2.Location = New System.Drawing.Point(335, 19)
        Me._chkYudo2.Name = "_chkYudo2"
        Me._chkYudo2.Size = New System.Drawing.Size(96, 16)
        Me._chkYudo2.TabIndex = 3
        Me._chkYudo2.Text = "誘導仕様基準"
        Me._chkYudo2.UseVisualStyleBackColor = True
        '
        '_chkSiyou2
        '
        Me._chkSiyou2.AutoSize = True
        Me._chkSiyou2.Enabled = False
        Me._chkSiyou2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._chkSiyou2.Location = New System.Drawing.Point(225, 19)
        Me._chkSiyou2.Name = "_chkSiyou2"
        Me._chkSiyou2.Size = New System.Drawing.Size(72, 16)
        Me._chkSiyou2.TabIndex = 2
        Me._chkSiyou2.Text = "仕様基準"
        Me._chkSiyou2.UseVisualStyleBackColor = True
        '
        '_chkSeinou2
        '
        Me._chkSeinou2.AutoSize = True
        Me._chkSeinou2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._chkSeinou2.Location = New System.Drawing.Point(123, 19)
        Me._chkSeinou2.Name = "_chkSeinou2"
        Me._chkSeinou2.Size = New System.Drawing.Size(72, 16)
        Me._chkSeinou2.TabIndex = 1
        Me._chkSeinou2.Text = "性能基準"
        Me._chkSeinou2.UseVisualStyleBackColor = True
        '
        'txtHyouka2
        '
        Me.txtHyouka2.Enabled = False
        Me.txtHyouka2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtHyouka2.Location = New System.Drawing.Point(359, 36)
        Me.txtHyouka2.Name = "txtHyouka2"
        Me.txtHyouka2.Size = New System.Drawing.Size(291, 19)
        Me.txtHyouka2.TabIndex = 5
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(0, 2)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(184, 12)
        Me.Label26.TabIndex = 124
        Me.Label26.Text = "評価手法 【一次エネルギー消費量】："
        '
        'pnlHyouka
        '
        Me.pnlHyouka.Controls.Add(Me._chkOther)
        Me.pnlHyouka.Controls.Add(Me._chkYudo)
        Me.pnlHyouka.Controls.Add(Me._chkSiyou)
        Me.pnlHyouka.Controls.Add(Me._chkSeinou)
        Me.pnlHyouka.Controls.Add(Me.txtHyouka)
        Me.pnlHyouka.Controls.Add(Me.lblpnlHyouka)
        Me.pnlHyouka.Location = New System.Drawing.Point(12, 360)
        Me.pnlHyouka.Name = "pnlHyouka"
        Me.pnlHyouka.Size = New System.Drawing.Size(756, 63)
        Me.pnlHyouka.TabIndex = 32
        Me.pnlHyouka.Visible = False
        '
        '_chkOther
        '
        Me._chkOther.AutoSize = True
        Me._chkOther.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._chkOther.Location = New System.Drawing.Point(123, 38)
        Me._chkOther.Name = "_chkOther"
        Me._chkOther.Size = New System.Drawing.Size(233, 16)
        Me._chkOther.TabIndex = 4
        Me._chkOther.Text = "国土交通大臣が認める方法（自由記入欄）"
        Me._chkOther.UseVisualStyleBackColor = True
        '
        '_chkYudo
        '
        Me._chkYudo.AutoSize = True
        Me._chkYudo.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._chkYudo.Location = New System.Drawing.Point(335, 19)
        Me._chkYudo.Name = "_chkYudo"
        Me._chkYudo.Size = New System.Drawing.Size(96, 16)
        Me._chkYudo.TabIndex = 3
        Me._chkYudo.Text = "誘導仕様基準"
        Me._chkYudo.UseVisualStyleBackColor = True
        '
        '_chkSiyou
        '
        Me._chkSiyou.AutoSize = True
        Me._chkSiyou.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._chkSiyou.Location = New System.Drawing.Point(225, 19)
        Me._chkSiyou.Name = "_chkSiyou"
        Me._chkSiyou.Size = New System.Drawing.Size(72, 16)
        Me._chkSiyou.TabIndex = 2
        Me._chkSiyou.Text = "仕様基準"
        Me._chkSiyou.UseVisualStyleBackColor = True
        '
        '_chkSeinou
        '
        Me._chkSeinou.AutoSize = True
        Me._chkSeinou.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._chkSeinou.Location = New System.Drawing.Point(123, 19)
        Me._chkSeinou.Name = "_chkSeinou"
        Me._chkSeinou.Size = New System.Drawing.Size(72, 16)
        Me._chkSeinou.TabIndex = 1
        Me._chkSeinou.Text = "性能基準"
        Me._chkSeinou.UseVisualStyleBackColor = True
        '
        'txtHyouka
        '
        Me.txtHyouka.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtHyouka.Location = New System.Drawing.Point(359, 36)
        Me.txtHyouka.Name = "txtHyouka"
        Me.txtHyouka.Size = New System.Drawing.Size(291, 19)
        Me.txtHyouka.TabIndex = 5
        '
        'lblpnlHyouka
        '
        Me.lblpnlHyouka.AutoSize = True
        Me.lblpnlHyouka.Location = New System.Drawing.Point(0, 2)
        Me.lblpnlHyouka.Name = "lblpnlHyouka"
        Me.lblpnlHyouka.Size = New System.Drawing.Size(99, 12)
        Me.lblpnlHyouka.TabIndex = 124
        Me.lblpnlHyouka.Text = "評価手法 【外皮】："
        '
        'pnlLink
        '
        Me.pnlLink.BackColor = System.Drawing.SystemColors.Control
        Me.pnlLink.Controls.Add(Me.lnkUrl3)
        Me.pnlLink.Controls.Add(Me.Label37)
        Me.pnlLink.Location = New System.Drawing.Point(12, 772)
        Me.pnlLink.Name = "pnlLink"
        Me.pnlLink.Size = New System.Drawing.Size(781, 50)
        Me.pnlLink.TabIndex = 127
        Me.pnlLink.Visible = False
        '
        'lnkUrl3
        '
        Me.lnkUrl3.AutoSize = True
        Me.lnkUrl3.Location = New System.Drawing.Point(16, 29)
        Me.lnkUrl3.Name = "lnkUrl3"
        Me.lnkUrl3.Size = New System.Drawing.Size(260, 12)
        Me.lnkUrl3.TabIndex = 126
        Me.lnkUrl3.TabStop = True
        Me.lnkUrl3.Text = "https://www.certbody.example/gyoumu/bels/shoruidl.html" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label37.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label37.Location = New System.Drawing.Point(7, 7)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(651, 13)
        Me.Label37.TabIndex = 127
        Me.Label37.Text = "H28年基準（V3.3以降）のZEH計算は、以下のリンク先の「省エネ性能判定計算書」を使用して下さい。"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me._rdoNinDt4)
        Me.GroupBox3.Controls.Add(Me.btnShinseiQu)
        Me.GroupBox3.Controls.Add(Me.Label24)
        Me.GroupBox3.Controls.Add(Me._rdoNinDt3)
        Me.GroupBox3.Controls.Add(Me._rdoNinDt2)
        Me.GroupBox3.Controls.Add(Me._rdoNinDt1)
        Me.GroupBox3.Location = New System.Drawing.Point(668, 17)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(8)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(100, 88)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "申請予定時期を選択してください"
        Me.GroupBox3.Visible = False
        '
        '_rdoNinDt4
        '
        Me._rdoNinDt4.AutoSize = True
        Me._rdoNinDt4.Checked = True
        Me._rdoNinDt4.Location = New System.Drawing.Point(185, 22)
        Me._rdoNinDt4.Margin = New System.Windows.Forms.Padding(12, 3, 3, 3)
        Me._rdoNinDt4.Name = "_rdoNinDt4"
        Me._rdoNinDt4.Size = New System.Drawing.Size(134, 16)
        Me._rdoNinDt4.TabIndex = 67
        Me._rdoNinDt4.TabStop = True
        Me._rdoNinDt4.Text = "2024年4月以降に申請"
        Me._rdoNinDt4.UseVisualStyleBackColor = True
        '
        'btnShinseiQu
        '
        Me.btnShinseiQu.Image = My.Resources.Resources.Question
        Me.btnShinseiQu.Location = New System.Drawing.Point(335, 11)
        Me.btnShinseiQu.Name = "btnShinseiQu"
        Me.btnShinseiQu.Size = New System.Drawing.Size(44, 44)
        Me.btnShinseiQu.TabIndex = 66
        Me.btnShinseiQu.UseVisualStyleBackColor = True
        '
        'Label24
        '
        Me.Label24.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label24.AutoSize = True
        Me.Label24.ForeColor = System.Drawing.Color.Red
        Me.Label24.Location = New System.Drawing.Point(-96, 93)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(193, 12)
        Me.Label24.TabIndex = 64
        Me.Label24.Text = "※認定申請予定日を確認してください。"
        Me.Label24.Visible = False
        '
        '_rdoNinDt3
        '
        Me._rdoNinDt3.AutoSize = True
        Me._rdoNinDt3.Location = New System.Drawing.Point(15, 22)
        Me._rdoNinDt3.Margin = New System.Windows.Forms.Padding(12, 3, 3, 3)
        Me._rdoNinDt3.Name = "_rdoNinDt3"
        Me._rdoNinDt3.Size = New System.Drawing.Size(141, 16)
        Me._rdoNinDt3.TabIndex = 2
        Me._rdoNinDt3.Text = "2024年3月末までに申請"
        Me._rdoNinDt3.UseVisualStyleBackColor = True
        '
        '_rdoNinDt2
        '
        Me._rdoNinDt2.AutoSize = True
        Me._rdoNinDt2.Location = New System.Drawing.Point(178, 56)
        Me._rdoNinDt2.Margin = New System.Windows.Forms.Padding(12, 3, 3, 3)
        Me._rdoNinDt2.Name = "_rdoNinDt2"
        Me._rdoNinDt2.Size = New System.Drawing.Size(286, 16)
        Me._rdoNinDt2.TabIndex = 1
        Me._rdoNinDt2.Text = "申請日 2022年10月1日から誘導仕様基準施行前まで"
        Me._rdoNinDt2.UseVisualStyleBackColor = True
        Me._rdoNinDt2.Visible = False
        '
        '_rdoNinDt1
        '
        Me._rdoNinDt1.AutoSize = True
        Me._rdoNinDt1.Location = New System.Drawing.Point(11, 56)
        Me._rdoNinDt1.Margin = New System.Windows.Forms.Padding(12, 5, 3, 3)
        Me._rdoNinDt1.Name = "_rdoNinDt1"
        Me._rdoNinDt1.Size = New System.Drawing.Size(165, 16)
        Me._rdoNinDt1.TabIndex = 0
        Me._rdoNinDt1.Text = "申請日 2022年9月30日以前"
        Me._rdoNinDt1.UseVisualStyleBackColor = True
        Me._rdoNinDt1.Visible = False
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.lnkUrl2)
        Me.Panel3.Controls.Add(Me.Label23)
        Me.Panel3.Controls.Add(Me._Plate)
        Me.Panel3.Controls.Add(Me._NoPlate)
        Me.Panel3.Location = New System.Drawing.Point(12, 499)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(756, 26)
        Me.Panel3.TabIndex = 34
        '
        'lnkUrl2
        '
        Me.lnkUrl2.AutoSize = True
        Me.lnkUrl2.Location = New System.Drawing.Point(346, 0)
        Me.lnkUrl2.Name = "lnkUrl2"
        Me.lnkUrl2.Size = New System.Drawing.Size(241, 12)
        Me.lnkUrl2.TabIndex = 3
        Me.lnkUrl2.TabStop = True
        Me.lnkUrl2.Text = "https://www.certbody.example/gyoumu/bels/seal.html"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(0, 2)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(118, 12)
        Me.Label23.TabIndex = 124
        Me.Label23.Text = "ＢＥＬＳプレート・シール："
        '
        '_Plate
        '
        Me._Plate.AutoSize = True
        Me._Plate.Location = New System.Drawing.Point(123, 0)
        Me._Plate.Name = "_Plate"
        Me._Plate.Size = New System.Drawing.Size(66, 16)
        Me._Plate.TabIndex = 1
        Me._Plate.TabStop = True
        Me._Plate.Text = "希望する"
        Me._Plate.UseVisualStyleBackColor = True
        '
        '_NoPlate
        '
        Me._NoPlate.AutoSize = True
        Me._NoPlate.Location = New System.Drawing.Point(225, 0)
        Me._NoPlate.Name = "_NoPlate"
        Me._NoPlate.Size = New System.Drawing.Size(76, 16)
        Me._NoPlate.TabIndex = 2
        Me._NoPlate.TabStop = True
        Me._NoPlate.Text = "希望しない"
        Me._NoPlate.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Red
        Me.Label21.Location = New System.Drawing.Point(445, 146)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(461, 12)
        Me.Label21.TabIndex = 124
        Me.Label21.Text = "※地域選択ボタンによる参照結果は、改正建築物省エネ法の地域の区分となります。"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.lnkUrl)
        Me.Panel2.Controls.Add(Me.Label20)
        Me.Panel2.Controls.Add(Me._NenpiBook)
        Me.Panel2.Controls.Add(Me._NenpiNoBook)
        Me.Panel2.Location = New System.Drawing.Point(681, 319)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(87, 26)
        Me.Panel2.TabIndex = 35
        Me.Panel2.Visible = False
        '
        'lnkUrl
        '
        Me.lnkUrl.AutoSize = True
        Me.lnkUrl.Location = New System.Drawing.Point(346, 0)
        Me.lnkUrl.Name = "lnkUrl"
        Me.lnkUrl.Size = New System.Drawing.Size(314, 12)
        Me.lnkUrl.TabIndex = 3
        Me.lnkUrl.TabStop = True
        Me.lnkUrl.Text = "http://www.certbody.example/gyoumu/nempitsushimbo/goannai.html"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(0, 2)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(112, 12)
        Me.Label20.TabIndex = 124
        Me.Label20.Text = "住まいの燃費通信簿："
        '
        '_NenpiBook
        '
        Me._NenpiBook.AutoSize = True
        Me._NenpiBook.Location = New System.Drawing.Point(123, 0)
        Me._NenpiBook.Name = "_NenpiBook"
        Me._NenpiBook.Size = New System.Drawing.Size(66, 16)
        Me._NenpiBook.TabIndex = 1
        Me._NenpiBook.TabStop = True
        Me._NenpiBook.Text = "希望する"
        Me._NenpiBook.UseVisualStyleBackColor = True
        '
        '_NenpiNoBook
        '
        Me._NenpiNoBook.AutoSize = True
        Me._NenpiNoBook.Location = New System.Drawing.Point(225, 0)
        Me._NenpiNoBook.Name = "_NenpiNoBook"
        Me._NenpiNoBook.Size = New System.Drawing.Size(76, 16)
        Me._NenpiNoBook.TabIndex = 2
        Me._NenpiNoBook.TabStop = True
        Me._NenpiNoBook.Text = "希望しない"
        Me._NenpiNoBook.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Red
        Me.Label6.Location = New System.Drawing.Point(157, 332)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(317, 12)
        Me.Label6.TabIndex = 122
        Me.Label6.Text = "※当申請ツールは、戸建住宅のみの対応となっています。"
        '
        '_zeroEneContainer
        '
        Me._zeroEneContainer.Controls.Add(Me._zeroEneBook)
        Me._zeroEneContainer.Controls.Add(Me._zeroEnePanel)
        Me._zeroEneContainer.Controls.Add(Me._zeroEneNoBook)
        Me._zeroEneContainer.Controls.Add(Me.Label4)
        Me._zeroEneContainer.Location = New System.Drawing.Point(12, 536)
        Me._zeroEneContainer.Name = "_zeroEneContainer"
        Me._zeroEneContainer.Size = New System.Drawing.Size(756, 382)
        Me._zeroEneContainer.TabIndex = 69
        '
        '_zeroEneBook
        '
        Me._zeroEneBook.AutoSize = True
        Me._zeroEneBook.Location = New System.Drawing.Point(123, 19)
        Me._zeroEneBook.Name = "_zeroEneBook"
        Me._zeroEneBook.Size = New System.Drawing.Size(66, 16)
        Me._zeroEneBook.TabIndex = 1
        Me._zeroEneBook.TabStop = True
        Me._zeroEneBook.Text = "記載する"
        Me._zeroEneBook.UseVisualStyleBackColor = True
        '
        '_zeroEnePanel
        '
        Me._zeroEnePanel.Controls.Add(Me.pnlH26V33)
        Me._zeroEnePanel.Controls.Add(Me._zeroEnePanel3)
        Me._zeroEnePanel.Controls.Add(Me._zeroEnePanel2)
        Me._zeroEnePanel.Location = New System.Drawing.Point(135, 41)
        Me._zeroEnePanel.Name = "_zeroEnePanel"
        Me._zeroEnePanel.Size = New System.Drawing.Size(609, 256)
        Me._zeroEnePanel.TabIndex = 2
        Me._zeroEnePanel.Visible = False
        '
        'pnlH26V33
        '
        Me.pnlH26V33.Controls.Add(Me._chkZeroene)
        Me.pnlH26V33.Controls.Add(Me._chkZehOriented)
        Me.pnlH26V33.Controls.Add(Me._chkNearlyZeh)
        Me.pnlH26V33.Controls.Add(Me._chkZeh)
        Me.pnlH26V33.Controls.Add(Me.pnlChkOri)
        Me.pnlH26V33.Controls.Add(Me.Panel4)
        Me.pnlH26V33.Location = New System.Drawing.Point(10, 20)
        Me.pnlH26V33.Name = "pnlH26V33"
        Me.pnlH26V33.Size = New System.Drawing.Size(552, 192)
        Me.pnlH26V33.TabIndex = 126
        Me.pnlH26V33.Visible = False
        '
        '_chkZeroene
        '
        Me._chkZeroene.AutoSize = True
        Me._chkZeroene.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._chkZeroene.Location = New System.Drawing.Point(210, 20)
        Me._chkZeroene.Name = "_chkZeroene"
        Me._chkZeroene.Size = New System.Drawing.Size(86, 16)
        Me._chkZeroene.TabIndex = 73
        Me._chkZeroene.Text = "ゼロエネ相当"
        Me._chkZeroene.UseVisualStyleBackColor = True
        Me._chkZeroene.Visible = False
        '
        '_chkZehOriented
        '
        Me._chkZehOriented.AutoSize = True
        Me._chkZehOriented.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._chkZehOriented.Location = New System.Drawing.Point(10, 20)
        Me._chkZehOriented.Name = "_chkZehOriented"
        Me._chkZehOriented.Size = New System.Drawing.Size(108, 16)
        Me._chkZehOriented.TabIndex = 72
        Me._chkZehOriented.Text = "ＺＥＨ　Ｏｒｉｅｎｔｅｄ"
        Me._chkZehOriented.UseVisualStyleBackColor = True
        '
        '_chkNearlyZeh
        '
        Me._chkNearlyZeh.AutoSize = True
        Me._chkNearlyZeh.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._chkNearlyZeh.Location = New System.Drawing.Point(210, 0)
        Me._chkNearlyZeh.Name = "_chkNearlyZeh"
        Me._chkNearlyZeh.Size = New System.Drawing.Size(95, 16)
        Me._chkNearlyZeh.TabIndex = 71
        Me._chkNearlyZeh.Text = "Ｎｅａｒｌｙ　ＺＥＨ"
        Me._chkNearlyZeh.UseVisualStyleBackColor = True
        '
        '_chkZeh
        '
        Me._chkZeh.AutoSize = True
        Me._chkZeh.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._chkZeh.Location = New System.Drawing.Point(10, 0)
        Me._chkZeh.Name = "_chkZeh"
        Me._chkZeh.Size = New System.Drawing.Size(62, 16)
        Me._chkZeh.TabIndex = 70
        Me._chkZeh.Text = "『ＺＥＨ』"
        Me._chkZeh.UseVisualStyleBackColor = True
        '
        'pnlChkOri
        '
        Me.pnlChkOri.Controls.Add(Me._chkZehOriented4)
        Me.pnlChkOri.Controls.Add(Me._chkZehOriented3)
        Me.pnlChkOri.Controls.Add(Me.Label29)
        Me.pnlChkOri.Location = New System.Drawing.Point(8, 127)
        Me.pnlChkOri.Name = "pnlChkOri"
        Me.pnlChkOri.Size = New System.Drawing.Size(522, 44)
        Me.pnlChkOri.TabIndex = 129
        Me.pnlChkOri.Visible = False
        '
        '_chkZehOriented4
        '
        Me._chkZehOriented4.AutoSize = True
        Me._chkZehOriented4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._chkZehOriented4.Location = New System.Drawing.Point(210, 18)
        Me._chkZehOriented4.Name = "_chkZehOriented4"
        Me._chkZehOriented4.Size = New System.Drawing.Size(72, 16)
        Me._chkZehOriented4.TabIndex = 74
        Me._chkZehOriented4.Text = "多雪地域"
        Me._chkZehOriented4.UseVisualStyleBackColor = True
        '
        '_chkZehOriented3
        '
        Me._chkZehOriented3.AutoSize = True
        Me._chkZehOriented3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._chkZehOriented3.Location = New System.Drawing.Point(56, 18)
        Me._chkZehOriented3.Name = "_chkZehOriented3"
        Me._chkZehOriented3.Size = New System.Drawing.Size(96, 16)
        Me._chkZehOriented3.TabIndex = 73
        Me._chkZehOriented3.Text = "都市部狭小地"
        Me._chkZehOriented3.UseVisualStyleBackColor = True
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label29.ForeColor = System.Drawing.Color.Black
        Me.Label29.Location = New System.Drawing.Point(0, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(522, 19)
        Me.Label29.TabIndex = 17
        Me.Label29.Text = "ZEH Orientedの表示を希望する場合、建設地が該当する地域を以下より選択してください。"
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Label28)
        Me.Panel4.Controls.Add(Me._chkBaiden)
        Me.Panel4.Controls.Add(Me.Label27)
        Me.Panel4.Location = New System.Drawing.Point(8, 54)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(486, 59)
        Me.Panel4.TabIndex = 127
        Me.Panel4.Visible = False
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.Red
        Me.Label28.Location = New System.Drawing.Point(0, 37)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(401, 12)
        Me.Label28.TabIndex = 123
        Me.Label28.Text = "※全量売電を行っている場合は再生可能エネルギー等を加えた計算は不可" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        '_chkBaiden
        '
        Me._chkBaiden.AutoSize = True
        Me._chkBaiden.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._chkBaiden.Location = New System.Drawing.Point(0, 17)
        Me._chkBaiden.Name = "_chkBaiden"
        Me._chkBaiden.Size = New System.Drawing.Size(140, 16)
        Me._chkBaiden.TabIndex = 74
        Me._chkBaiden.Text = "全量売電を行っていない"
        Me._chkBaiden.UseVisualStyleBackColor = True
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(0, 0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(336, 12)
        Me.Label27.TabIndex = 69
        Me.Label27.Text = "太陽光発電設備を設置する場合は、以下を確認しチェックして下さい。"
        '
        '_zeroEnePanel3
        '
        Me._zeroEnePanel3.Controls.Add(Me.pnlZehOriented)
        Me._zeroEnePanel3.Controls.Add(Me.Label19)
        Me._zeroEnePanel3.Controls.Add(Me._pdfdatadFunction)
        Me._zeroEnePanel3.Controls.Add(Me.Label17)
        Me._zeroEnePanel3.Location = New System.Drawing.Point(10, 20)
        Me._zeroEnePanel3.Name = "_zeroEnePanel3"
        Me._zeroEnePanel3.Size = New System.Drawing.Size(552, 233)
        Me._zeroEnePanel3.TabIndex = 18
        Me._zeroEnePanel3.Visible = False
        '
        'pnlZehOriented
        '
        Me.pnlZehOriented.Controls.Add(Me._chkZehOriented2)
        Me.pnlZehOriented.Controls.Add(Me._chkZehOriented1)
        Me.pnlZehOriented.Controls.Add(Me.Label22)
        Me.pnlZehOriented.Location = New System.Drawing.Point(0, 151)
        Me.pnlZehOriented.Name = "pnlZehOriented"
        Me.pnlZehOriented.Size = New System.Drawing.Size(522, 44)
        Me.pnlZehOriented.TabIndex = 125
        Me.pnlZehOriented.Visible = False
        '
        '_chkZehOriented2
        '
        Me._chkZehOriented2.AutoSize = True
        Me._chkZehOriented2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._chkZehOriented2.Location = New System.Drawing.Point(210, 18)
        Me._chkZehOriented2.Name = "_chkZehOriented2"
        Me._chkZehOriented2.Size = New System.Drawing.Size(72, 16)
        Me._chkZehOriented2.TabIndex = 74
        Me._chkZehOriented2.Text = "多雪地域"
        Me._chkZehOriented2.UseVisualStyleBackColor = True
        '
        '_chkZehOriented1
        '
        Me._chkZehOriented1.AutoSize = True
        Me._chkZehOriented1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._chkZehOriented1.Location = New System.Drawing.Point(56, 18)
        Me._chkZehOriented1.Name = "_chkZehOriented1"
        Me._chkZehOriented1.Size = New System.Drawing.Size(96, 16)
        Me._chkZehOriented1.TabIndex = 73
        Me._chkZehOriented1.Text = "都市部狭小地"
        Me._chkZehOriented1.UseVisualStyleBackColor = True
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Red
        Me.Label22.Location = New System.Drawing.Point(0, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(522, 19)
        Me.Label22.TabIndex = 17
        Me.Label22.Text = "※ZEH Orientedの表示を希望する場合、建設地が該当する地域を以下より選択してください。"
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.Red
        Me.Label19.Location = New System.Drawing.Point(119, 42)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(414, 106)
        Me.Label19.TabIndex = 16
        Me.Label19.Text = "【データ反映ボタンとは】" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "　詳細情報の「ＺＥＨ・ゼロエネ相当計算書」に一次エネルギー消費量等を自動" &
            "入力します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "【データ反映ボタンの使用方法】" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "　① 一次エネルギ" &
            "ー消費量計算結果(住宅)のPDF全体を選択する(Ctr+A)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "　② PDF全体をコピーする(Ctr+C)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "　③ データ反映ボタンを押下する"
        '
        '_pdfdatadFunction
        '
        Me._pdfdatadFunction.Location = New System.Drawing.Point(8, 42)
        Me._pdfdatadFunction.Name = "_pdfdatadFunction"
        Me._pdfdatadFunction.Size = New System.Drawing.Size(96, 33)
        Me._pdfdatadFunction.TabIndex = 15
        Me._pdfdatadFunction.Text = "データ反映"
        Me._pdfdatadFunction.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Red
        Me.Label17.Location = New System.Drawing.Point(0, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(522, 39)
        Me.Label17.TabIndex = 14
        Me.Label17.Text = "※詳細情報の「ＺＥＨ・ゼロエネ相当計算書」を作成することで、申請書及び設計内容説明書の  " &
            " ＺＥＨマーク・ゼロエネ相当に関する表示についての選択や数値記入が自動的に行われます。"
        '
        '_zeroEnePanel2
        '
        Me._zeroEnePanel2.Controls.Add(Me._zeroEneH28V33)
        Me._zeroEnePanel2.Controls.Add(Me._zeroEneH28V26)
        Me._zeroEnePanel2.Controls.Add(Me.Label2)
        Me._zeroEnePanel2.Controls.Add(Me._zeroEneH28)
        Me._zeroEnePanel2.Controls.Add(Me._zeroEneH25Cogen)
        Me._zeroEnePanel2.Controls.Add(Me._zeroEneH25CogenNone)
        Me._zeroEnePanel2.Location = New System.Drawing.Point(3, 0)
        Me._zeroEnePanel2.Name = "_zeroEnePanel2"
        Me._zeroEnePanel2.Size = New System.Drawing.Size(603, 18)
        Me._zeroEnePanel2.TabIndex = 17
        '
        '_zeroEneH28V33
        '
        Me._zeroEneH28V33.AutoSize = True
        Me._zeroEneH28V33.Location = New System.Drawing.Point(293, 0)
        Me._zeroEneH28V33.Name = "_zeroEneH28V33"
        Me._zeroEneH28V33.Size = New System.Drawing.Size(145, 16)
        Me._zeroEneH28V33.TabIndex = 21
        Me._zeroEneH28V33.TabStop = True
        Me._zeroEneH28V33.Text = "H28年基準(V3.3以降用)"
        Me._zeroEneH28V33.UseVisualStyleBackColor = True
        '
        '_zeroEneH28V26
        '
        Me._zeroEneH28V26.AutoSize = True
        Me._zeroEneH28V26.Location = New System.Drawing.Point(139, 0)
        Me._zeroEneH28V26.Name = "_zeroEneH28V26"
        Me._zeroEneH28V26.Size = New System.Drawing.Size(145, 16)
        Me._zeroEneH28V26.TabIndex = 20
        Me._zeroEneH28V26.TabStop = True
        Me._zeroEneH28V26.Text = "H28年基準(V2.6以降用)"
        Me._zeroEneH28V26.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(7, 19)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(227, 12)
        Me.Label2.TabIndex = 19
        Me.Label2.Text = "※H28年基準のみ作成と変更が可能です。"
        Me.Label2.Visible = False
        '
        '_zeroEneH28
        '
        Me._zeroEneH28.AutoSize = True
        Me._zeroEneH28.Location = New System.Drawing.Point(12, 0)
        Me._zeroEneH28.Name = "_zeroEneH28"
        Me._zeroEneH28.Size = New System.Drawing.Size(121, 16)
        Me._zeroEneH28.TabIndex = 17
        Me._zeroEneH28.TabStop = True
        Me._zeroEneH28.Text = "H28年基準(V2.5用)"
        Me._zeroEneH28.UseVisualStyleBackColor = True
        '
        '_zeroEneH25Cogen
        '
        Me._zeroEneH25Cogen.AutoSize = True
        Me._zeroEneH25Cogen.Enabled = False
        Me._zeroEneH25Cogen.Location = New System.Drawing.Point(382, 19)
        Me._zeroEneH25Cogen.Name = "_zeroEneH25Cogen"
        Me._zeroEneH25Cogen.Size = New System.Drawing.Size(134, 16)
        Me._zeroEneH25Cogen.TabIndex = 16
        Me._zeroEneH25Cogen.TabStop = True
        Me._zeroEneH25Cogen.Text = "H25年基準(コジェネ有)"
        Me._zeroEneH25Cogen.UseVisualStyleBackColor = True
        Me._zeroEneH25Cogen.Visible = False
        '
        '_zeroEneH25CogenNone
        '
        Me._zeroEneH25CogenNone.AutoSize = True
        Me._zeroEneH25CogenNone.Enabled = False
        Me._zeroEneH25CogenNone.Location = New System.Drawing.Point(229, 19)
        Me._zeroEneH25CogenNone.Name = "_zeroEneH25CogenNone"
        Me._zeroEneH25CogenNone.Size = New System.Drawing.Size(134, 16)
        Me._zeroEneH25CogenNone.TabIndex = 15
        Me._zeroEneH25CogenNone.TabStop = True
        Me._zeroEneH25CogenNone.Text = "H25年基準(コジェネ無)"
        Me._zeroEneH25CogenNone.UseVisualStyleBackColor = True
        Me._zeroEneH25CogenNone.Visible = False
        '
        '_zeroEneNoBook
        '
        Me._zeroEneNoBook.AutoSize = True
        Me._zeroEneNoBook.Location = New System.Drawing.Point(225, 19)
        Me._zeroEneNoBook.Name = "_zeroEneNoBook"
        Me._zeroEneNoBook.Size = New System.Drawing.Size(76, 16)
        Me._zeroEneNoBook.TabIndex = 2
        Me._zeroEneNoBook.TabStop = True
        Me._zeroEneNoBook.Text = "記載しない"
        Me._zeroEneNoBook.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(0, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(168, 12)
        Me.Label4.TabIndex = 68
        Me.Label4.Text = "住宅の｢ZEHマーク｣に関する表示："
        '
        '_part
        '
        Me._part.FormattingEnabled = True
        Me._part.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me._part.Location = New System.Drawing.Point(410, 257)
        Me._part.Name = "_part"
        Me._part.Size = New System.Drawing.Size(136, 20)
        Me._part.TabIndex = 29
        '
        '_structure
        '
        Me._structure.FormattingEnabled = True
        Me._structure.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me._structure.Location = New System.Drawing.Point(167, 257)
        Me._structure.Name = "_structure"
        Me._structure.Size = New System.Drawing.Size(136, 20)
        Me._structure.TabIndex = 27
        '
        '_scopeIsDetached
        '
        Me._scopeIsDetached.AutoSize = True
        Me._scopeIsDetached.Checked = True
        Me._scopeIsDetached.CheckState = System.Windows.Forms.CheckState.Checked
        Me._scopeIsDetached.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._scopeIsDetached.Location = New System.Drawing.Point(135, 312)
        Me._scopeIsDetached.Name = "_scopeIsDetached"
        Me._scopeIsDetached.Size = New System.Drawing.Size(103, 16)
        Me._scopeIsDetached.TabIndex = 31
        Me._scopeIsDetached.Text = "一戸建ての住宅"
        Me._scopeIsDetached.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 313)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(120, 12)
        Me.Label7.TabIndex = 30
        Me.Label7.Text = "申請の対象とする範囲："
        '
        '_projectName
        '
        Me._projectName.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me._projectName.Location = New System.Drawing.Point(137, 17)
        Me._projectName.Name = "_projectName"
        Me._projectName.Size = New System.Drawing.Size(516, 19)
        Me._projectName.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 20)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(71, 12)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "建築物名称："
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(192, 115)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(425, 12)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "※住所は都道府県、市区郡、区町村、番地それぞれの欄に入力してください。"
        '
        '_lowerFloor
        '
        Me._lowerFloor.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me._lowerFloor.Location = New System.Drawing.Point(354, 227)
        Me._lowerFloor.Name = "_lowerFloor"
        Me._lowerFloor.Size = New System.Drawing.Size(27, 19)
        Me._lowerFloor.TabIndex = 24
        Me._lowerFloor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_upperFloor
        '
        Me._upperFloor.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me._upperFloor.Location = New System.Drawing.Point(231, 227)
        Me._upperFloor.Name = "_upperFloor"
        Me._upperFloor.Size = New System.Drawing.Size(27, 19)
        Me._upperFloor.TabIndex = 21
        Me._upperFloor.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_totalArea
        '
        Me._totalArea.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me._totalArea.Location = New System.Drawing.Point(137, 199)
        Me._totalArea.Name = "_totalArea"
        Me._totalArea.Size = New System.Drawing.Size(126, 19)
        Me._totalArea.TabIndex = 16
        Me._totalArea.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_tailSpace
        '
        Me._tailSpace.Location = New System.Drawing.Point(12, 694)
        Me._tailSpace.Name = "_tailSpace"
        Me._tailSpace.Size = New System.Drawing.Size(13, 12)
        Me._tailSpace.TabIndex = 120
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(12, 40)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(47, 12)
        Me.Label11.TabIndex = 2
        Me.Label11.Text = "建設地："
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(135, 43)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(53, 12)
        Me.Label12.TabIndex = 3
        Me.Label12.Text = "都道府県"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_addressPref
        '
        Me._addressPref.FormattingEnabled = True
        Me._addressPref.Location = New System.Drawing.Point(194, 40)
        Me._addressPref.Name = "_addressPref"
        Me._addressPref.Size = New System.Drawing.Size(101, 20)
        Me._addressPref.TabIndex = 4
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(319, 43)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(41, 12)
        Me.Label13.TabIndex = 5
        Me.Label13.Text = "市区郡"
        '
        '_addressCity
        '
        Me._addressCity.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me._addressCity.Location = New System.Drawing.Point(366, 40)
        Me._addressCity.Name = "_addressCity"
        Me._addressCity.Size = New System.Drawing.Size(233, 19)
        Me._addressCity.TabIndex = 6
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(135, 67)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(53, 12)
        Me.Label14.TabIndex = 7
        Me.Label14.Text = "区町村"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        '_addressTown
        '
        Me._addressTown.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me._addressTown.Location = New System.Drawing.Point(194, 67)
        Me._addressTown.Name = "_addressTown"
        Me._addressTown.Size = New System.Drawing.Size(459, 19)
        Me._addressTown.TabIndex = 8
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(135, 93)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(53, 12)
        Me.Label15.TabIndex = 9
        Me.Label15.Text = "番地"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(295, 202)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(91, 12)
        Me.Label32.TabIndex = 18
        Me.Label32.Text = "(小数点以下2桁)"
        '
        '_addressNumber
        '
        Me._addressNumber.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me._addressNumber.Location = New System.Drawing.Point(194, 93)
        Me._addressNumber.Name = "_addressNumber"
        Me._addressNumber.Size = New System.Drawing.Size(459, 19)
        Me._addressNumber.TabIndex = 10
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(269, 202)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(17, 12)
        Me.Label33.TabIndex = 17
        Me.Label33.Text = "㎡"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(118, 141)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(122, 12)
        Me.Label16.TabIndex = 12
        Me.Label16.Text = "省エネルギー　地域区分"
        '
        '_thermalRegion
        '
        Me._thermalRegion.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._thermalRegion.FormattingEnabled = True
        Me._thermalRegion.Location = New System.Drawing.Point(246, 138)
        Me._thermalRegion.Name = "_thermalRegion"
        Me._thermalRegion.Size = New System.Drawing.Size(101, 20)
        Me._thermalRegion.TabIndex = 13
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(12, 202)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(57, 12)
        Me.Label34.TabIndex = 15
        Me.Label34.Text = "延べ面積："
        '
        '_regionButton
        '
        Me._regionButton.Location = New System.Drawing.Point(355, 138)
        Me._regionButton.Name = "_regionButton"
        Me._regionButton.Size = New System.Drawing.Size(84, 24)
        Me._regionButton.TabIndex = 14
        Me._regionButton.Text = "地域選択..."
        Me._regionButton.UseVisualStyleBackColor = True
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(135, 230)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(29, 12)
        Me.Label56.TabIndex = 19
        Me.Label56.Text = "階数"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(198, 231)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(29, 12)
        Me.Label58.TabIndex = 20
        Me.Label58.Text = "地上"
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(375, 261)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(29, 12)
        Me.Label62.TabIndex = 28
        Me.Label62.Text = "一部"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(264, 231)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(17, 12)
        Me.Label59.TabIndex = 22
        Me.Label59.Text = "階"
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(319, 231)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(29, 12)
        Me.Label61.TabIndex = 23
        Me.Label61.Text = "地下"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(135, 260)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(29, 12)
        Me.Label57.TabIndex = 26
        Me.Label57.Text = "構造"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(387, 231)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(17, 12)
        Me.Label60.TabIndex = 25
        Me.Label60.Text = "階"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me._noBook)
        Me.Panel1.Controls.Add(Me._ZEBReady)
        Me.Panel1.Controls.Add(Me._NearlyZEB)
        Me.Panel1.Controls.Add(Me._ZEB)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label38)
        Me.Panel1.Controls.Add(Me.Label18)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me._othersFloor5)
        Me.Panel1.Controls.Add(Me._othersFloor4)
        Me.Panel1.Controls.Add(Me._othersFloor3)
        Me.Panel1.Controls.Add(Me._othersFloor2)
        Me.Panel1.Controls.Add(Me._othersFloor1)
        Me.Panel1.Controls.Add(Me._tenantFloor5)
        Me.Panel1.Controls.Add(Me._tenantFloor4)
        Me.Panel1.Controls.Add(Me._tenantFloor3)
        Me.Panel1.Controls.Add(Me._tenantFloor2)
        Me.Panel1.Controls.Add(Me._tenantFloor1)
        Me.Panel1.Controls.Add(Me._floorFloor5)
        Me.Panel1.Controls.Add(Me._floorFloor4)
        Me.Panel1.Controls.Add(Me._floorFloor3)
        Me.Panel1.Controls.Add(Me._floorFloor2)
        Me.Panel1.Controls.Add(Me._floorFloor1)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me._dueToOthers)
        Me.Panel1.Controls.Add(Me._dueToTenant)
        Me.Panel1.Controls.Add(Me._dueToFloor)
        Me.Panel1.Controls.Add(Me._scopeIsDwellingUnit)
        Me.Panel1.Controls.Add(Me._scopeIsWholeConstruct)
        Me.Panel1.Controls.Add(Me._scopeIsapartment)
        Me.Panel1.Controls.Add(Me.Label49)
        Me.Panel1.Controls.Add(Me._targetUnit)
        Me.Panel1.Controls.Add(Me.Label50)
        Me.Panel1.Controls.Add(Me._totalUnit)
        Me.Panel1.Controls.Add(Me.Label42)
        Me.Panel1.Location = New System.Drawing.Point(127, 823)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(629, 311)
        Me.Panel1.TabIndex = 121
        Me.Panel1.Visible = False
        '
        '_noBook
        '
        Me._noBook.AutoSize = True
        Me._noBook.Checked = True
        Me._noBook.CheckState = System.Windows.Forms.CheckState.Checked
        Me._noBook.Location = New System.Drawing.Point(402, 292)
        Me._noBook.Name = "_noBook"
        Me._noBook.Size = New System.Drawing.Size(77, 16)
        Me._noBook.TabIndex = 98
        Me._noBook.Text = "記載しない"
        Me._noBook.UseVisualStyleBackColor = True
        '
        '_ZEBReady
        '
        Me._ZEBReady.AutoSize = True
        Me._ZEBReady.Enabled = False
        Me._ZEBReady.Location = New System.Drawing.Point(313, 292)
        Me._ZEBReady.Name = "_ZEBReady"
        Me._ZEBReady.Size = New System.Drawing.Size(82, 16)
        Me._ZEBReady.TabIndex = 97
        Me._ZEBReady.Text = "ZEB Ready"
        Me._ZEBReady.UseVisualStyleBackColor = True
        '
        '_NearlyZEB
        '
        Me._NearlyZEB.AutoSize = True
        Me._NearlyZEB.Enabled = False
        Me._NearlyZEB.Location = New System.Drawing.Point(211, 292)
        Me._NearlyZEB.Name = "_NearlyZEB"
        Me._NearlyZEB.Size = New System.Drawing.Size(83, 16)
        Me._NearlyZEB.TabIndex = 96
        Me._NearlyZEB.Text = "Nearly ZEB"
        Me._NearlyZEB.UseVisualStyleBackColor = True
        '
        '_ZEB
        '
        Me._ZEB.AutoSize = True
        Me._ZEB.Enabled = False
        Me._ZEB.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._ZEB.Location = New System.Drawing.Point(140, 292)
        Me._ZEB.Name = "_ZEB"
        Me._ZEB.Size = New System.Drawing.Size(58, 16)
        Me._ZEB.TabIndex = 95
        Me._ZEB.Text = "『ZEB』"
        Me._ZEB.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(17, 292)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(33, 12)
        Me.Label3.TabIndex = 94
        Me.Label3.Text = "ZEB："
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Enabled = False
        Me.Label38.Location = New System.Drawing.Point(75, 219)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(17, 12)
        Me.Label38.TabIndex = 81
        Me.Label38.Text = "階"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Enabled = False
        Me.Label18.Location = New System.Drawing.Point(75, 194)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(17, 12)
        Me.Label18.TabIndex = 79
        Me.Label18.Text = "階"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Enabled = False
        Me.Label10.Location = New System.Drawing.Point(75, 169)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(17, 12)
        Me.Label10.TabIndex = 77
        Me.Label10.Text = "階"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Enabled = False
        Me.Label9.Location = New System.Drawing.Point(75, 144)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(17, 12)
        Me.Label9.TabIndex = 75
        Me.Label9.Text = "階"
        '
        '_othersFloor5
        '
        Me._othersFloor5.Enabled = False
        Me._othersFloor5.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me._othersFloor5.Location = New System.Drawing.Point(271, 219)
        Me._othersFloor5.Name = "_othersFloor5"
        Me._othersFloor5.Size = New System.Drawing.Size(58, 19)
        Me._othersFloor5.TabIndex = 93
        Me._othersFloor5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_othersFloor4
        '
        Me._othersFloor4.Enabled = False
        Me._othersFloor4.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me._othersFloor4.Location = New System.Drawing.Point(271, 194)
        Me._othersFloor4.Name = "_othersFloor4"
        Me._othersFloor4.Size = New System.Drawing.Size(58, 19)
        Me._othersFloor4.TabIndex = 92
        Me._othersFloor4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_othersFloor3
        '
        Me._othersFloor3.Enabled = False
        Me._othersFloor3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me._othersFloor3.Location = New System.Drawing.Point(271, 169)
        Me._othersFloor3.Name = "_othersFloor3"
        Me._othersFloor3.Size = New System.Drawing.Size(58, 19)
        Me._othersFloor3.TabIndex = 91
        Me._othersFloor3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_othersFloor2
        '
        Me._othersFloor2.Enabled = False
        Me._othersFloor2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me._othersFloor2.Location = New System.Drawing.Point(271, 144)
        Me._othersFloor2.Name = "_othersFloor2"
        Me._othersFloor2.Size = New System.Drawing.Size(58, 19)
        Me._othersFloor2.TabIndex = 90
        Me._othersFloor2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_othersFloor1
        '
        Me._othersFloor1.Enabled = False
        Me._othersFloor1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me._othersFloor1.Location = New System.Drawing.Point(271, 119)
        Me._othersFloor1.Name = "_othersFloor1"
        Me._othersFloor1.Size = New System.Drawing.Size(58, 19)
        Me._othersFloor1.TabIndex = 89
        Me._othersFloor1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_tenantFloor5
        '
        Me._tenantFloor5.Enabled = False
        Me._tenantFloor5.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me._tenantFloor5.Location = New System.Drawing.Point(150, 219)
        Me._tenantFloor5.Name = "_tenantFloor5"
        Me._tenantFloor5.Size = New System.Drawing.Size(58, 19)
        Me._tenantFloor5.TabIndex = 87
        Me._tenantFloor5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_tenantFloor4
        '
        Me._tenantFloor4.Enabled = False
        Me._tenantFloor4.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me._tenantFloor4.Location = New System.Drawing.Point(150, 194)
        Me._tenantFloor4.Name = "_tenantFloor4"
        Me._tenantFloor4.Size = New System.Drawing.Size(58, 19)
        Me._tenantFloor4.TabIndex = 86
        Me._tenantFloor4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_tenantFloor3
        '
        Me._tenantFloor3.Enabled = False
        Me._tenantFloor3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me._tenantFloor3.Location = New System.Drawing.Point(150, 169)
        Me._tenantFloor3.Name = "_tenantFloor3"
        Me._tenantFloor3.Size = New System.Drawing.Size(58, 19)
        Me._tenantFloor3.TabIndex = 85
        Me._tenantFloor3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_tenantFloor2
        '
        Me._tenantFloor2.Enabled = False
        Me._tenantFloor2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me._tenantFloor2.Location = New System.Drawing.Point(150, 144)
        Me._tenantFloor2.Name = "_tenantFloor2"
        Me._tenantFloor2.Size = New System.Drawing.Size(58, 19)
        Me._tenantFloor2.TabIndex = 84
        Me._tenantFloor2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_tenantFloor1
        '
        Me._tenantFloor1.Enabled = False
        Me._tenantFloor1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me._tenantFloor1.Location = New System.Drawing.Point(150, 119)
        Me._tenantFloor1.Name = "_tenantFloor1"
        Me._tenantFloor1.Size = New System.Drawing.Size(58, 19)
        Me._tenantFloor1.TabIndex = 83
        Me._tenantFloor1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_floorFloor5
        '
        Me._floorFloor5.Enabled = False
        Me._floorFloor5.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me._floorFloor5.Location = New System.Drawing.Point(14, 216)
        Me._floorFloor5.Name = "_floorFloor5"
        Me._floorFloor5.Size = New System.Drawing.Size(58, 19)
        Me._floorFloor5.TabIndex = 80
        Me._floorFloor5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_floorFloor4
        '
        Me._floorFloor4.Enabled = False
        Me._floorFloor4.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me._floorFloor4.Location = New System.Drawing.Point(14, 191)
        Me._floorFloor4.Name = "_floorFloor4"
        Me._floorFloor4.Size = New System.Drawing.Size(58, 19)
        Me._floorFloor4.TabIndex = 78
        Me._floorFloor4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_floorFloor3
        '
        Me._floorFloor3.Enabled = False
        Me._floorFloor3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me._floorFloor3.Location = New System.Drawing.Point(14, 166)
        Me._floorFloor3.Name = "_floorFloor3"
        Me._floorFloor3.Size = New System.Drawing.Size(58, 19)
        Me._floorFloor3.TabIndex = 76
        Me._floorFloor3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_floorFloor2
        '
        Me._floorFloor2.Enabled = False
        Me._floorFloor2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me._floorFloor2.Location = New System.Drawing.Point(14, 141)
        Me._floorFloor2.Name = "_floorFloor2"
        Me._floorFloor2.Size = New System.Drawing.Size(58, 19)
        Me._floorFloor2.TabIndex = 74
        Me._floorFloor2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        '_floorFloor1
        '
        Me._floorFloor1.Enabled = False
        Me._floorFloor1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me._floorFloor1.Location = New System.Drawing.Point(14, 116)
        Me._floorFloor1.Name = "_floorFloor1"
        Me._floorFloor1.Size = New System.Drawing.Size(58, 19)
        Me._floorFloor1.TabIndex = 72
        Me._floorFloor1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Enabled = False
        Me.Label8.Location = New System.Drawing.Point(75, 119)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(17, 12)
        Me.Label8.TabIndex = 73
        Me.Label8.Text = "階"
        '
        '_dueToOthers
        '
        Me._dueToOthers.AutoSize = True
        Me._dueToOthers.Enabled = False
        Me._dueToOthers.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._dueToOthers.Location = New System.Drawing.Point(254, 94)
        Me._dueToOthers.Name = "_dueToOthers"
        Me._dueToOthers.Size = New System.Drawing.Size(106, 16)
        Me._dueToOthers.TabIndex = 88
        Me._dueToOthers.Text = "その他部分による"
        Me._dueToOthers.UseVisualStyleBackColor = True
        '
        '_dueToTenant
        '
        Me._dueToTenant.AutoSize = True
        Me._dueToTenant.Enabled = False
        Me._dueToTenant.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._dueToTenant.Location = New System.Drawing.Point(136, 94)
        Me._dueToTenant.Name = "_dueToTenant"
        Me._dueToTenant.Size = New System.Drawing.Size(87, 16)
        Me._dueToTenant.TabIndex = 82
        Me._dueToTenant.Text = "テナントによる"
        Me._dueToTenant.UseVisualStyleBackColor = True
        '
        '_dueToFloor
        '
        Me._dueToFloor.AutoSize = True
        Me._dueToFloor.Enabled = False
        Me._dueToFloor.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._dueToFloor.Location = New System.Drawing.Point(0, 94)
        Me._dueToFloor.Name = "_dueToFloor"
        Me._dueToFloor.Size = New System.Drawing.Size(77, 16)
        Me._dueToFloor.TabIndex = 71
        Me._dueToFloor.Text = "フロアによる"
        Me._dueToFloor.UseVisualStyleBackColor = True
        '
        '_scopeIsDwellingUnit
        '
        Me._scopeIsDwellingUnit.AutoSize = True
        Me._scopeIsDwellingUnit.Enabled = False
        Me._scopeIsDwellingUnit.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._scopeIsDwellingUnit.Location = New System.Drawing.Point(0, 51)
        Me._scopeIsDwellingUnit.Name = "_scopeIsDwellingUnit"
        Me._scopeIsDwellingUnit.Size = New System.Drawing.Size(278, 16)
        Me._scopeIsDwellingUnit.TabIndex = 65
        Me._scopeIsDwellingUnit.Text = "住戸（共同住宅等・複合建築物の住戸部分の場合）"
        Me._scopeIsDwellingUnit.UseVisualStyleBackColor = True
        '
        '_scopeIsWholeConstruct
        '
        Me._scopeIsWholeConstruct.AutoSize = True
        Me._scopeIsWholeConstruct.Enabled = False
        Me._scopeIsWholeConstruct.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._scopeIsWholeConstruct.Location = New System.Drawing.Point(0, 25)
        Me._scopeIsWholeConstruct.Name = "_scopeIsWholeConstruct"
        Me._scopeIsWholeConstruct.Size = New System.Drawing.Size(336, 16)
        Me._scopeIsWholeConstruct.TabIndex = 64
        Me._scopeIsWholeConstruct.Text = "建築物全体（非住宅建築物の全体・複合建築物の全体の場合）"
        Me._scopeIsWholeConstruct.UseVisualStyleBackColor = True
        '
        '_scopeIsapartment
        '
        Me._scopeIsapartment.AutoSize = True
        Me._scopeIsapartment.Enabled = False
        Me._scopeIsapartment.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._scopeIsapartment.Location = New System.Drawing.Point(0, 0)
        Me._scopeIsapartment.Name = "_scopeIsapartment"
        Me._scopeIsapartment.Size = New System.Drawing.Size(118, 16)
        Me._scopeIsapartment.TabIndex = 63
        Me._scopeIsapartment.Text = "共同住宅等の住棟"
        Me._scopeIsapartment.UseVisualStyleBackColor = True
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Enabled = False
        Me.Label49.Location = New System.Drawing.Point(391, 72)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(17, 12)
        Me.Label49.TabIndex = 70
        Me.Label49.Text = "戸"
        '
        '_targetUnit
        '
        Me._targetUnit.BackColor = System.Drawing.SystemColors.Window
        Me._targetUnit.Enabled = False
        Me._targetUnit.Location = New System.Drawing.Point(325, 69)
        Me._targetUnit.Name = "_targetUnit"
        Me._targetUnit.Size = New System.Drawing.Size(58, 19)
        Me._targetUnit.TabIndex = 69
        Me._targetUnit.Text = "1"
        Me._targetUnit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Enabled = False
        Me.Label50.Location = New System.Drawing.Point(160, 72)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(159, 12)
        Me.Label50.TabIndex = 68
        Me.Label50.Text = "戸    のうち 評価申請対象住戸"
        '
        '_totalUnit
        '
        Me._totalUnit.BackColor = System.Drawing.SystemColors.Window
        Me._totalUnit.Enabled = False
        Me._totalUnit.Location = New System.Drawing.Point(93, 69)
        Me._totalUnit.Name = "_totalUnit"
        Me._totalUnit.Size = New System.Drawing.Size(58, 19)
        Me._totalUnit.TabIndex = 67
        Me._totalUnit.Text = "1"
        Me._totalUnit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Enabled = False
        Me.Label42.Location = New System.Drawing.Point(0, 72)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(69, 12)
        Me.Label42.TabIndex = 66
        Me.Label42.Text = "建築物全体 "
        '
        'AboutBuildingWorkPage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(805, 822)
        Me.Controls.Add(Me._blankPanel)
        Me.Name = "AboutBuildingWorkPage"
        Me.Text = "AboutBuildingWorkPage"
        Me._blankPanel.ResumeLayout(False)
        Me._blankPanel.PerformLayout()
        Me.pnlOldBELS.ResumeLayout(False)
        Me.pnlOldBELS.PerformLayout()
        Me.pnlHyouka2.ResumeLayout(False)
        Me.pnlHyouka2.PerformLayout()
        Me.pnlHyouka.ResumeLayout(False)
        Me.pnlHyouka.PerformLayout()
        Me.pnlLink.ResumeLayout(False)
        Me.pnlLink.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me._zeroEneContainer.ResumeLayout(False)
        Me._zeroEneContainer.PerformLayout()
        Me._zeroEnePanel.ResumeLayout(False)
        Me.pnlH26V33.ResumeLayout(False)
        Me.pnlH26V33.PerformLayout()
        Me.pnlChkOri.ResumeLayout(False)
        Me.pnlChkOri.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me._zeroEnePanel3.ResumeLayout(False)
        Me.pnlZehOriented.ResumeLayout(False)
        Me.pnlZehOriented.PerformLayout()
        Me._zeroEnePanel2.ResumeLayout(False)
        Me._zeroEnePanel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
