Namespace WELDATIA
Partial Public Class AboutPersonsWorkPage
    Inherits WorkPageFormBase

    '注意: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Me.txtIraComp_5 = New System.Windows.Forms.TextBox
        Me.txtIraComp_K_5 = New System.Windows.Forms.TextBox
        Me.Label655 = New System.Windows.Forms.Label
        Me.Label656 = New System.Windows.Forms.Label
        Me.Label657 = New System.Windows.Forms.Label
        Me.Panel22 = New System.Windows.Forms.Panel
        Me.btnIraAddCopy4 = New System.Windows.Forms.Button
        Me._iraSel4 = New System.Windows.Forms.CheckBox
        Me.txtIraTel_4 = New WELDATIA.TextBoxTelEx
        Me.cmbIraAdd_4_1 = New WELDATIA.ComboBoxEx
        Me.txtIraZip_4 = New WELDATIA.MaskedTextBoxEx
        Me.btnIraClear4 = New System.Windows.Forms.Button
        Me.btnIraSave4 = New System.Windows.Forms.Button
        Me.btnIraRef4 = New System.Windows.Forms.Button
        Me.Label658 = New System.Windows.Forms.Label
        Me.Label659 = New System.Windows.Forms.Label
        Me.Label660 = New System.Windows.Forms.Label
        Me.Label661 = New System.Windows.Forms.Label
        Me.Label662 = New System.Windows.Forms.Label
        Me.Label663 = New System.Windows.Forms.Label
        Me.Label664 = New System.Windows.Forms.Label
        Me.Label665 = New System.Windows.Forms.Label
        Me.Label666 = New System.Windows.Forms.Label
        Me.Label667 = New System.Windows.Forms.Label
        Me.txtIraAdd_4_4 = New System.Windows.Forms.TextBox
        Me.txtIraAdd_4_3 = New System.Windows.Forms.TextBox
        Me.txtIraAdd_4_2 = New System.Windows.Forms.TextBox
        Me.txtIraName_4 = New System.Windows.Forms.TextBox
        Me.txtIraName_K_4 = New System.Windows.Forms.TextBox
        Me.txtIraComp_4 = New System.Windows.Forms.TextBox
        Me.txtIraComp_K_4 = New System.Windows.Forms.TextBox
        Me.Label668 = New System.Windows.Forms.Label
        Me.Panel23 = New System.Windows.Forms.Panel
        Me.btnIraAddCopy3 = New System.Windows.Forms.Button
        Me._iraSel3 = New System.Windows.Forms.CheckBox
        Me.txtIraTel_3 = New WELDATIA.TextBoxTelEx
        Me.cmbIraAdd_3_1 = New WELDATIA.ComboBoxEx
        Me.txtIraZip_3 = New WELDATIA.MaskedTextBoxEx
        Me.btnIraClear3 = New System.Windows.Forms.Button
        Me.Label669 = New System.Windows.Forms.Label
        Me.btnIraSave3 = New System.Windows.Forms.Button
        Me.Label670 = New System.Windows.Forms.Label
        Me.btnIraRef3 = New System.Windows.Forms.Button
        Me.Label671 = New System.Windows.Forms.Label
        Me.Label672 = New System.Windows.Forms.Label
        Me.Label673 = New System.Windows.Forms.Label
        Me.Label674 = New System.Windows.Forms.Label
        Me.Label675 = New System.Windows.Forms.Label
        Me.Label676 = New System.Windows.Forms.Label
        Me.Label677 = New System.Windows.Forms.Label
        Me.Label678 = New System.Windows.Forms.Label
        Me.txtIraAdd_3_4 = New System.Windows.Forms.TextBox
        Me.txtIraAdd_3_3 = New System.Windows.Forms.TextBox
        Me.txtIraAdd_3_2 = New System.Windows.Forms.TextBox
        Me.txtIraName_3 = New System.Windows.Forms.TextBox
        Me.txtIraName_K_3 = New System.Windows.Forms.TextBox
        Me.txtIraComp_3 = New System.Windows.Forms.TextBox
        Me.txtIraComp_K_3 = New System.Windows.Forms.TextBox
        Me.Label679 = New System.Windows.Forms.Label
        Me.Label680 = New System.Windows.Forms.Label
        Me.Panel24 = New System.Windows.Forms.Panel
        Me.btnIraAddCopy2 = New System.Windows.Forms.Button
        Me._iraSel2 = New System.Windows.Forms.CheckBox
        Me.txtIraTel_2 = New WELDATIA.TextBoxTelEx
        Me.cmbIraAdd_2_1 = New WELDATIA.ComboBoxEx
        Me.txtIraZip_2 = New WELDATIA.MaskedTextBoxEx
        Me.btnIraClear2 = New System.Windows.Forms.Button
        Me.btnIraSave2 = New System.Windows.Forms.Button
        Me.btnIraRef2 = New System.Windows.Forms.Button
        Me.Label681 = New System.Windows.Forms.Label
        Me.Label682 = New System.Windows.Forms.Label
        Me.Label683 = New System.Windows.Forms.Label
        Me.Label684 = New System.Windows.Forms.Label
        Me.Label685 = New System.Windows.Forms.Label
        Me.Label686 = New System.Windows.Forms.Label
        Me.Label687 = New System.Windows.Forms.Label
        Me.Label688 = New System.Windows.Forms.Label
        Me.Label689 = New System.Windows.Forms.Label
        Me.Label690 = New System.Windows.Forms.Label
        Me.txtIraAdd_2_4 = New System.Windows.Forms.TextBox
        Me.txtIraAdd_2_3 = New System.Windows.Forms.TextBox
        Me.txtIraAdd_2_2 = New System.Windows.Forms.TextBox
        Me.txtIraName_2 = New System.Windows.Forms.TextBox
        Me.txtIraName_K_2 = New System.Windows.Forms.TextBox
        Me.txtIraComp_2 = New System.Windows.Forms.TextBox
        Me.txtIraComp_K_2 = New System.Windows.Forms.TextBox
        Me.Label691 = New System.Windows.Forms.Label
        Me.Label692 = New System.Windows.Forms.Label
        Me.Panel25 = New System.Windows.Forms.Panel
        Me.btnIraAddCopy1 = New System.Windows.Forms.Button
        Me._iraSel1 = New System.Windows.Forms.CheckBox
        Me.txtIraTel_1 = New WELDATIA.TextBoxTelEx
        Me.cmbIraAdd_1_1 = New WELDATIA.ComboBoxEx
        Me.txtIraZip_1 = New WELDATIA.MaskedTextBoxEx
        Me.txtIraComp_K_1 = New System.Windows.Forms.TextBox
        Me.btnIraClear1 = New System.Windows.Forms.Button
        Me.btnIraSave1 = New System.Windows.Forms.Button
        Me.Label693 = New System.Windows.Forms.Label
        Me.btnIraRef1 = New System.Windows.Forms.Button
        Me.Label694 = New System.Windows.Forms.Label
        Me.Label695 = New System.Windows.Forms.Label
        Me.Label696 = New System.Windows.Forms.Label
        Me.Label697 = New System.Windows.Forms.Label
        Me.Label698 = New System.Windows.Forms.Label
        Me.Label699 = New System.Windows.Forms.Label
        Me.Label700 = New System.Windows.Forms.Label
        Me.Label701 = New System.Windows.Forms.Label
        Me.Label702 = New System.Windows.Forms.Label
        Me.txtIraAdd_1_4 = New System.Windows.Forms.TextBox
        Me.txtIraAdd_1_3 = New System.Windows.Forms.TextBox
        Me.txtIraAdd_1_2 = New System.Windows.Forms.TextBox
        Me.txtIraName_1 = New System.Windows.Forms.TextBox
        Me.txtIraName_K_1 = New System.Windows.Forms.TextBox
        Me.txtIraComp_1 = New System.Windows.Forms.TextBox
        Me.Label703 = New System.Windows.Forms.Label
        Me._personTabs.SuspendLayout()
        Me.TabDaihyou.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.pnlKouzi.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.pnlSek.SuspendLayout()
        Me.pnlKen.SuspendLayout()
        Me.pnlDairi.SuspendLayout()
        Me.pnlShin.SuspendLayout()
        Me.TabFukuShin.SuspendLayout()
        Me.pnlFukuShin.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.pnlShin4.SuspendLayout()
        Me.pnlShin5.SuspendLayout()
        Me.pnlShin3.SuspendLayout()
        Me.pnlShin2.SuspendLayout()
        Me.pnlShin1.SuspendLayout()
        Me.TabFukuKen.SuspendLayout()
        Me.pnlFukuKen.SuspendLayout()
        Me.Panel14.SuspendLayout()
        Me.pnlKen5.SuspendLayout()
        Me.pnlKen4.SuspendLayout()
        Me.pnlKen3.SuspendLayout()
        Me.pnlKen2.SuspendLayout()
        Me.pnlKen1.SuspendLayout()
        Me.TabFukuSek.SuspendLayout()
        Me.pnlFukuSek.SuspendLayout()
        Me.Panel15.SuspendLayout()
        Me.pnlSek5.SuspendLayout()
        Me.pnlSek4.SuspendLayout()
        Me.pnlSek3.SuspendLayout()
        Me.pnlSek2.SuspendLayout()
        Me.pnlSek1.SuspendLayout()
        Me.TabFukuKanri.SuspendLayout()
        Me.pnlFukuKouji.SuspendLayout()
        Me.Panel17.SuspendLayout()
        Me.pnlKanri5.SuspendLayout()
        Me.pnlKanri4.SuspendLayout()
        Me.pnlKanri3.SuspendLayout()
        Me.pnlKanri2.SuspendLayout()
        Me.pnlKanri1.SuspendLayout()
        Me.TabFukuSekou.SuspendLayout()
        Me.pnlFukuSekou.SuspendLayout()
        Me.Panel19.SuspendLayout()
        Me.pnlSekou5.SuspendLayout()
        Me.pnlSekou4.SuspendLayout()
        Me.pnlSekou3.SuspendLayout()
        Me.pnlSekou2.SuspendLayout()
        Me.pnlSekou1.SuspendLayout()
        Me.TabFukuIra.SuspendLayout()
        Me.Panel20.SuspendLayout()
        Me.Panel21.SuspendLayout()
        Me.Panel22.SuspendLayout()
        Me.Panel23.SuspendLayout()
        Me.Panel24.SuspendLayout()
        Me.Panel25.SuspendLayout()
        Me.SuspendLayout()
        '
        '_personTabs
        '
        Me._personTabs.Controls.Add(Me.TabDaihyou)
        Me._personTabs.Controls.Add(Me.TabFukuShin)
        Me._personTabs.Controls.Add(Me.TabFukuKen)
        Me._personTabs.Controls.Add(Me.TabFukuSek)
        Me._personTabs.Controls.Add(Me.TabFukuKanri)
        Me._personTabs.Controls.Add(Me.TabFukuSekou)
        Me._personTabs.Controls.Add(Me.TabFukuIra)
        Me._personTabs.Dock = System.Windows.Forms.DockStyle.Fill
        Me._personTabs.Location = New System.Drawing.Point(0, 0)
        Me._personTabs.Name = "_personTabs"
        Me._personTabs.SelectedIndex = 0
        Me._personTabs.Size = New System.Drawing.Size(903, 751)
        Me._personTabs.TabIndex = 7
        Me._personTabs.TabStop = False
        '
        'TabDaihyou
        '
        Me.TabDaihyou.AutoScroll = True
        Me.TabDaihyou.AutoScrollMargin = New System.Drawing.Size(10, 10)
        Me.TabDaihyou.AutoScrollMinSize = New System.Drawing.Size(700, 1100)
        Me.TabDaihyou.BackColor = System.Drawing.SystemColors.Control
        Me.TabDaihyou.Controls.Add(Me.Panel2)
        Me.TabDaihyou.Location = New System.Drawing.Point(4, 22)
        Me.TabDaihyou.Name = "TabDaihyou"
        Me.TabDaihyou.Padding = New System.Windows.Forms.Padding(3)
        Me.TabDaihyou.Size = New System.Drawing.Size(895, 725)
        Me.TabDaihyou.TabIndex = 1
        Me.TabDaihyou.Text = "代表"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.Label94)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.pnlKouzi)
        Me.Panel2.Controls.Add(Me.Label83)
        Me.Panel2.Controls.Add(Me.rdoHojo0)
        Me.Panel2.Controls.Add(Me.rdoHojo1)
        Me.Panel2.Controls.Add(Me.Label60)
        Me.Panel2.Controls.Add(Me.lblSek2)
        Me.Panel2.Controls.Add(Me.Panel11)
        Me.Panel2.Controls.Add(Me.Label485)
        Me.Panel2.Controls.Add(Me.pnlSek)
        Me.Panel2.Controls.Add(Me.Label62)
        Me.Panel2.Controls.Add(Me.lblSek1)
        Me.Panel2.Controls.Add(Me.pnlKen)
        Me.Panel2.Controls.Add(Me.Label43)
        Me.Panel2.Controls.Add(Me.Label484)
        Me.Panel2.Controls.Add(Me.Label32)
        Me.Panel2.Controls.Add(Me.pnlDairi)
        Me.Panel2.Controls.Add(Me.lblShin2)
        Me.Panel2.Controls.Add(Me.lblGaiDaiSek5)
        Me.Panel2.Controls.Add(Me.lblGaiDaiSek4)
        Me.Panel2.Controls.Add(Me.lblGaiDaiSek3)
        Me.Panel2.Controls.Add(Me.lblGaiDaiSek2)
        Me.Panel2.Controls.Add(Me.lblGaiDaiSek1)
        Me.Panel2.Controls.Add(Me.lblShin1)
        Me.Panel2.Controls.Add(Me.pnlShin)
        Me.Panel2.Location = New System.Drawing.Point(12, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(748, 1170)
        Me.Panel2.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Green
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(687, 1097)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(47, 3)
        Me.Label2.TabIndex = 30
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label2.Visible = False
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.BackColor = System.Drawing.SystemColors.Control
        Me.Label94.Location = New System.Drawing.Point(687, 1114)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(193, 12)
        Me.Label94.TabIndex = 25
        Me.Label94.Text = "国庫補助事業への評価書等活用有無"
        Me.Label94.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label94.Visible = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Red
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(716, 1089)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(18, 13)
        Me.Label1.TabIndex = 29
        Me.Label1.Text = "外字あり"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label1.Visible = False
        '
        'pnlKouzi
        '
        Me.pnlKouzi.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlKouzi.Controls.Add(Me.Label50)
        Me.pnlKouzi.Controls.Add(Me.txtComp_Kana_K1)
        Me.pnlKouzi.Controls.Add(Me.txtName_Kana_K1)
        Me.pnlKouzi.Controls.Add(Me.Label49)
        Me.pnlKouzi.Controls.Add(Me.cmbKyoka_K1)
        Me.pnlKouzi.Controls.Add(Me.txtTel_K1)
        Me.pnlKouzi.Controls.Add(Me.cmbAdd_K1_1)
        Me.pnlKouzi.Controls.Add(Me.txtZip_K1)
        Me.pnlKouzi.Controls.Add(Me.Label5)
        Me.pnlKouzi.Controls.Add(Me.Label61)
        Me.pnlKouzi.Controls.Add(Me.Label63)
        Me.pnlKouzi.Controls.Add(Me.Label64)
        Me.pnlKouzi.Controls.Add(Me.txtAdd_K1_4)
        Me.pnlKouzi.Controls.Add(Me.btnClear5)
        Me.pnlKouzi.Controls.Add(Me.btnSave5)
        Me.pnlKouzi.Controls.Add(Me.txtAdd_K1_3)
        Me.pnlKouzi.Controls.Add(Me.Label77)
        Me.pnlKouzi.Controls.Add(Me.btnRefer5)
        Me.pnlKouzi.Controls.Add(Me.txtAdd_K1_2)
        Me.pnlKouzi.Controls.Add(Me.Label78)
        Me.pnlKouzi.Controls.Add(Me.Label79)
        Me.pnlKouzi.Controls.Add(Me.txtKyokaNo_K1)
        Me.pnlKouzi.Controls.Add(Me.Label80)
        Me.pnlKouzi.Controls.Add(Me.Label81)
        Me.pnlKouzi.Controls.Add(Me.Label82)
        Me.pnlKouzi.Controls.Add(Me.txtName_K1)
        Me.pnlKouzi.Controls.Add(Me.Label4)
        Me.pnlKouzi.Controls.Add(Me.txtComp_K1)
        Me.pnlKouzi.Location = New System.Drawing.Point(711, 1057)
        Me.pnlKouzi.Name = "pnlKouzi"
        Me.pnlKouzi.Size = New System.Drawing.Size(37, 23)
        Me.pnlKouzi.TabIndex = 31
        Me.pnlKouzi.Visible = False
        '
        'Label50
        '
        Me.Label50.BackColor = System.Drawing.SystemColors.Control
        Me.Label50.Location = New System.Drawing.Point(2, 47)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(115, 19)
        Me.Label50.TabIndex = 4
        Me.Label50.Text = "氏名のフリガナ(半角)"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtComp_Kana_K1
        '
        Me.txtComp_Kana_K1.BackColor = System.Drawing.Color.White
        Me.txtComp_Kana_K1.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtComp_Kana_K1.Location = New System.Drawing.Point(122, 6)
        Me.txtComp_Kana_K1.Name = "txtComp_Kana_K1"
        Me.txtComp_Kana_K1.Size = New System.Drawing.Size(495, 19)
        Me.txtComp_Kana_K1.TabIndex = 1
        '
        'txtName_Kana_K1
        '
        Me.txtName_Kana_K1.BackColor = System.Drawing.Color.White
        Me.txtName_Kana_K1.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtName_Kana_K1.Location = New System.Drawing.Point(122, 46)
        Me.txtName_Kana_K1.Name = "txtName_Kana_K1"
        Me.txtName_Kana_K1.Size = New System.Drawing.Size(495, 19)
        Me.txtName_Kana_K1.TabIndex = 5
        '
        'Label49
        '
        Me.Label49.BackColor = System.Drawing.SystemColors.Control
        Me.Label49.Location = New System.Drawing.Point(2, 7)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(118, 19)
        Me.Label49.TabIndex = 0
        Me.Label49.Text = "会社名のフリガナ(半角)"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbKyoka_K1
        '
        Me.cmbKyoka_K1.FormattingEnabled = True
        Me.cmbKyoka_K1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmbKyoka_K1.Location = New System.Drawing.Point(122, 86)
        Me.cmbKyoka_K1.Name = "cmbKyoka_K1"
        Me.cmbKyoka_K1.Size = New System.Drawing.Size(106, 20)
        Me.cmbKyoka_K1.TabIndex = 9
        '
        'txtTel_K1
        '
        Me.txtTel_K1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtTel_K1.Location = New System.Drawing.Point(122, 187)
        Me.txtTel_K1.Name = "txtTel_K1"
        Me.txtTel_K1.Size = New System.Drawing.Size(120, 19)
        Me.txtTel_K1.TabIndex = 24
        '
        'cmbAdd_K1_1
        '
        Me.cmbAdd_K1_1.FormattingEnabled = True
        Me.cmbAdd_K1_1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmbAdd_K1_1.Location = New System.Drawing.Point(122, 126)
        Me.cmbAdd_K1_1.Name = "cmbAdd_K1_1"
        Me.cmbAdd_K1_1.Size = New System.Drawing.Size(106, 20)
        Me.cmbAdd_K1_1.TabIndex = 16
        '
        'txtZip_K1
        '
        Me.txtZip_K1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtZip_K1.Location = New System.Drawing.Point(122, 106)
        Me.txtZip_K1.Mask = "000-0000"
        Me.txtZip_K1.Name = "txtZip_K1"
        Me.txtZip_K1.Size = New System.Drawing.Size(85, 19)
        Me.txtZip_K1.TabIndex = 14
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.SystemColors.Control
        Me.Label5.Location = New System.Drawing.Point(2, 188)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(90, 19)
        Me.Label5.TabIndex = 23
        Me.Label5.Text = "電話番号"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label61
        '
        Me.Label61.BackColor = System.Drawing.SystemColors.Control
        Me.Label61.Location = New System.Drawing.Point(2, 168)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(90, 19)
        Me.Label61.TabIndex = 21
        Me.Label61.Text = "番地"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label63
        '
        Me.Label63.BackColor = System.Drawing.SystemColors.Control
        Me.Label63.Location = New System.Drawing.Point(2, 148)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(90, 19)
        Me.Label63.TabIndex = 19
        Me.Label63.Text = "区町村"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label64
        '
        Me.Label64.BackColor = System.Drawing.SystemColors.Control
        Me.Label64.Location = New System.Drawing.Point(240, 128)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(43, 19)
        Me.Label64.TabIndex = 17
        Me.Label64.Text = "市区郡"
        Me.Label64.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtAdd_K1_4
        '
        Me.txtAdd_K1_4.BackColor = System.Drawing.Color.White
        Me.txtAdd_K1_4.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtAdd_K1_4.Location = New System.Drawing.Point(122, 167)
        Me.txtAdd_K1_4.Name = "txtAdd_K1_4"
        Me.txtAdd_K1_4.Size = New System.Drawing.Size(495, 19)
        Me.txtAdd_K1_4.TabIndex = 22
        '
        'btnClear5
        '
        Me.btnClear5.Location = New System.Drawing.Point(622, 47)
        Me.btnClear5.Name = "btnClear5"
        Me.btnClear5.Size = New System.Drawing.Size(75, 23)
        Me.btnClear5.TabIndex = 27
        Me.btnClear5.Text = "クリア"
        Me.btnClear5.UseVisualStyleBackColor = True
        '
        'btnSave5
        '
        Me.btnSave5.Location = New System.Drawing.Point(622, 25)
        Me.btnSave5.Name = "btnSave5"
        Me.btnSave5.Size = New System.Drawing.Size(75, 23)
        Me.btnSave5.TabIndex = 26
        Me.btnSave5.Text = "登録"
        Me.btnSave5.UseVisualStyleBackColor = True
        '
        'txtAdd_K1_3
        '
        Me.txtAdd_K1_3.BackColor = System.Drawing.Color.White
        Me.txtAdd_K1_3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtAdd_K1_3.Location = New System.Drawing.Point(122, 147)
        Me.txtAdd_K1_3.Name = "txtAdd_K1_3"
        Me.txtAdd_K1_3.Size = New System.Drawing.Size(495, 19)
        Me.txtAdd_K1_3.TabIndex = 20
        '
        'Label77
        '
        Me.Label77.BackColor = System.Drawing.SystemColors.Control
        Me.Label77.Location = New System.Drawing.Point(2, 128)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(90, 19)
        Me.Label77.TabIndex = 15
        Me.Label77.Text = "都道府県"
        Me.Label77.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnRefer5
        '
        Me.btnRefer5.Location = New System.Drawing.Point(622, 3)
        Me.btnRefer5.Name = "btnRefer5"
        Me.btnRefer5.Size = New System.Drawing.Size(75, 23)
        Me.btnRefer5.TabIndex = 25
        Me.btnRefer5.Text = "参照"
        Me.btnRefer5.UseVisualStyleBackColor = True
        '
        'txtAdd_K1_2
        '
        Me.txtAdd_K1_2.BackColor = System.Drawing.Color.White
        Me.txtAdd_K1_2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtAdd_K1_2.Location = New System.Drawing.Point(284, 127)
        Me.txtAdd_K1_2.Name = "txtAdd_K1_2"
        Me.txtAdd_K1_2.Size = New System.Drawing.Size(333, 19)
        Me.txtAdd_K1_2.TabIndex = 18
        '
        'Label78
        '
        Me.Label78.BackColor = System.Drawing.SystemColors.Control
        Me.Label78.Location = New System.Drawing.Point(2, 108)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(90, 19)
        Me.Label78.TabIndex = 13
        Me.Label78.Text = "郵便番号"
        Me.Label78.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label79
        '
        Me.Label79.BackColor = System.Drawing.SystemColors.Control
        Me.Label79.Location = New System.Drawing.Point(394, 88)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(25, 19)
        Me.Label79.TabIndex = 12
        Me.Label79.Text = "号"
        Me.Label79.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtKyokaNo_K1
        '
        Me.txtKyokaNo_K1.BackColor = System.Drawing.Color.White
        Me.txtKyokaNo_K1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtKyokaNo_K1.Location = New System.Drawing.Point(284, 87)
        Me.txtKyokaNo_K1.Name = "txtKyokaNo_K1"
        Me.txtKyokaNo_K1.Size = New System.Drawing.Size(106, 19)
        Me.txtKyokaNo_K1.TabIndex = 11
        '
        'Label80
        '
        Me.Label80.BackColor = System.Drawing.SystemColors.Control
        Me.Label80.Location = New System.Drawing.Point(264, 88)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(25, 19)
        Me.Label80.TabIndex = 10
        Me.Label80.Text = "第"
        Me.Label80.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label81
        '
        Me.Label81.BackColor = System.Drawing.SystemColors.Control
        Me.Label81.Location = New System.Drawing.Point(2, 88)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(90, 19)
        Me.Label81.TabIndex = 8
        Me.Label81.Text = "建設業の許可"
        Me.Label81.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label82
        '
        Me.Label82.BackColor = System.Drawing.SystemColors.Control
        Me.Label82.Location = New System.Drawing.Point(2, 67)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(90, 19)
        Me.Label82.TabIndex = 6
        Me.Label82.Text = "氏名"
        Me.Label82.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtName_K1
        '
        Me.txtName_K1.BackColor = System.Drawing.Color.White
        Me.txtName_K1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtName_K1.Location = New System.Drawing.Point(122, 66)
        Me.txtName_K1.Name = "txtName_K1"
        Me.txtName_K1.Size = New System.Drawing.Size(495, 19)
        Me.txtName_K1.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Location = New System.Drawing.Point(2, 27)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(90, 19)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "会社名"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtComp_K1
        '
        Me.txtComp_K1.BackColor = System.Drawing.Color.White
        Me.txtComp_K1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtComp_K1.Location = New System.Drawing.Point(122, 26)
        Me.txtComp_K1.Name = "txtComp_K1"
        Me.txtComp_K1.Size = New System.Drawing.Size(495, 19)
        Me.txtComp_K1.TabIndex = 3
        '
        'Label83
        '
        Me.Label83.BackColor = System.Drawing.SystemColors.Control
        Me.Label83.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label83.ForeColor = System.Drawing.Color.Green
        Me.Label83.Location = New System.Drawing.Point(711, 1079)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(23, 20)
        Me.Label83.TabIndex = 28
        Me.Label83.Text = "5.工事施工者"
        Me.Label83.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label83.Visible = False
        '
        'rdoHojo0
        '
        Me.rdoHojo0.AutoSize = True
        Me.rdoHojo0.Location = New System.Drawing.Point(717, 1125)
        Me.rdoHojo0.Name = "rdoHojo0"
        Me.rdoHojo0.Size = New System.Drawing.Size(44, 16)
        Me.rdoHojo0.TabIndex = 27
        Me.rdoHojo0.TabStop = True
        Me.rdoHojo0.Text = "無し"
        Me.rdoHojo0.UseVisualStyleBackColor = True
        Me.rdoHojo0.Visible = False
        '
        'rdoHojo1
        '
        Me.rdoHojo1.AutoSize = True
        Me.rdoHojo1.Location = New System.Drawing.Point(695, 1126)
        Me.rdoHojo1.Name = "rdoHojo1"
        Me.rdoHojo1.Size = New System.Drawing.Size(110, 16)
        Me.rdoHojo1.TabIndex = 26
        Me.rdoHojo1.TabStop = True
        Me.rdoHojo1.Text = "有り（予定を含む）"
        Me.rdoHojo1.UseVisualStyleBackColor = True
        Me.rdoHojo1.Visible = False
        '
        'Label60
        '
        Me.Label60.BackColor = System.Drawing.Color.Green
        Me.Label60.ForeColor = System.Drawing.Color.White
        Me.Label60.Location = New System.Drawing.Point(14, 1003)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(720, 2)
        Me.Label60.TabIndex = 23
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSek2
        '
        Me.lblSek2.BackColor = System.Drawing.Color.Green
        Me.lblSek2.ForeColor = System.Drawing.Color.White
        Me.lblSek2.Location = New System.Drawing.Point(14, 761)
        Me.lblSek2.Name = "lblSek2"
        Me.lblSek2.Size = New System.Drawing.Size(720, 2)
        Me.lblSek2.TabIndex = 15
        Me.lblSek2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel11
        '
        Me.Panel11.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel11.Controls.Add(Me.txtBikouSek3)
        Me.Panel11.Controls.Add(Me.txtBikouSek2)
        Me.Panel11.Controls.Add(Me.txtBikouSek1)
        Me.Panel11.Location = New System.Drawing.Point(16, 1012)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(623, 68)
        Me.Panel11.TabIndex = 24
        '
        'txtBikouSek3
        '
        Me.txtBikouSek3.BackColor = System.Drawing.Color.White
        Me.txtBikouSek3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtBikouSek3.Location = New System.Drawing.Point(122, 43)
        Me.txtBikouSek3.Name = "txtBikouSek3"
        Me.txtBikouSek3.Size = New System.Drawing.Size(495, 19)
        Me.txtBikouSek3.TabIndex = 77
        '
        'txtBikouSek2
        '
        Me.txtBikouSek2.BackColor = System.Drawing.Color.White
        Me.txtBikouSek2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtBikouSek2.Location = New System.Drawing.Point(122, 23)
        Me.txtBikouSek2.Name = "txtBikouSek2"
        Me.txtBikouSek2.Size = New System.Drawing.Size(495, 19)
        Me.txtBikouSek2.TabIndex = 76
        '
        'txtBikouSek1
        '
        Me.txtBikouSek1.BackColor = System.Drawing.Color.White
        Me.txtBikouSek1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtBikouSek1.Location = New System.Drawing.Point(122, 3)
        Me.txtBikouSek1.Name = "txtBikouSek1"
        Me.txtBikouSek1.Size = New System.Drawing.Size(495, 19)
        Me.txtBikouSek1.TabIndex = 75
        '
        'Label485
        '
        Me.Label485.BackColor = System.Drawing.Color.Green
        Me.Label485.ForeColor = System.Drawing.Color.White
        Me.Label485.Location = New System.Drawing.Point(14, 510)
        Me.Label485.Name = "Label485"
        Me.Label485.Size = New System.Drawing.Size(720, 2)
        Me.Label485.TabIndex = 11
        Me.Label485.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlSek
        '
        Me.pnlSek.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlSek.Controls.Add(Me.btnCopy3)
        Me.pnlSek.Controls.Add(Me.Label48)
        Me.pnlSek.Controls.Add(Me.txtComp_Kana_B1)
        Me.pnlSek.Controls.Add(Me.txtName_Kana_B1)
        Me.pnlSek.Controls.Add(Me.cmbShikakuTouroku_B1)
        Me.pnlSek.Controls.Add(Me.Label47)
        Me.pnlSek.Controls.Add(Me.cmbShikaku_B1)
        Me.pnlSek.Controls.Add(Me.txtTel_B1)
        Me.pnlSek.Controls.Add(Me.cmbAdd_B1_1)
        Me.pnlSek.Controls.Add(Me.txtZip_B1)
        Me.pnlSek.Controls.Add(Me.btnClear4)
        Me.pnlSek.Controls.Add(Me.btnSave4)
        Me.pnlSek.Controls.Add(Me.Label76)
        Me.pnlSek.Controls.Add(Me.btnRefer4)
        Me.pnlSek.Controls.Add(Me.Label59)
        Me.pnlSek.Controls.Add(Me.Label58)
        Me.pnlSek.Controls.Add(Me.Label52)
        Me.pnlSek.Controls.Add(Me.txtAdd_B1_4)
        Me.pnlSek.Controls.Add(Me.txtAdd_B1_3)
        Me.pnlSek.Controls.Add(Me.Label57)
        Me.pnlSek.Controls.Add(Me.txtAdd_B1_2)
        Me.pnlSek.Controls.Add(Me.Label51)
        Me.pnlSek.Controls.Add(Me.Label46)
        Me.pnlSek.Controls.Add(Me.txtName_B1)
        Me.pnlSek.Controls.Add(Me.Label45)
        Me.pnlSek.Controls.Add(Me.txtComp_B1)
        Me.pnlSek.Controls.Add(Me.Label56)
        Me.pnlSek.Controls.Add(Me.txtShikakuNo_B1)
        Me.pnlSek.Controls.Add(Me.Label55)
        Me.pnlSek.Controls.Add(Me.Label44)
        Me.pnlSek.Controls.Add(Me.Label53)
        Me.pnlSek.Location = New System.Drawing.Point(16, 772)
        Me.pnlSek.Name = "pnlSek"
        Me.pnlSek.Size = New System.Drawing.Size(707, 200)
        Me.pnlSek.TabIndex = 16
        '
        'btnCopy3
        '
        Me.btnCopy3.Location = New System.Drawing.Point(450, 167)
        Me.btnCopy3.Name = "btnCopy3"
        Me.btnCopy3.Size = New System.Drawing.Size(166, 22)
        Me.btnCopy3.TabIndex = 27
        Me.btnCopy3.Text = "設計者を工事施工者にコピー"
        Me.btnCopy3.UseVisualStyleBackColor = True
        Me.btnCopy3.Visible = False
        '
        'Label48
        '
        Me.Label48.BackColor = System.Drawing.SystemColors.Control
        Me.Label48.Location = New System.Drawing.Point(2, 65)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(115, 19)
        Me.Label48.TabIndex = 11
        Me.Label48.Text = "氏名のフリガナ(半角)"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtComp_Kana_B1
        '
        Me.txtComp_Kana_B1.BackColor = System.Drawing.Color.White
        Me.txtComp_Kana_B1.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtComp_Kana_B1.Location = New System.Drawing.Point(122, 24)
        Me.txtComp_Kana_B1.Name = "txtComp_Kana_B1"
        Me.txtComp_Kana_B1.Size = New System.Drawing.Size(495, 19)
        Me.txtComp_Kana_B1.TabIndex = 8
        '
        'txtName_Kana_B1
        '
        Me.txtName_Kana_B1.BackColor = System.Drawing.Color.White
        Me.txtName_Kana_B1.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtName_Kana_B1.Location = New System.Drawing.Point(122, 64)
        Me.txtName_Kana_B1.Name = "txtName_Kana_B1"
        Me.txtName_Kana_B1.Size = New System.Drawing.Size(495, 19)
        Me.txtName_Kana_B1.TabIndex = 12
        '
        'cmbShikakuTouroku_B1
        '
        Me.cmbShikakuTouroku_B1.FormattingEnabled = True
        Me.cmbShikakuTouroku_B1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmbShikakuTouroku_B1.Location = New System.Drawing.Point(318, 3)
        Me.cmbShikakuTouroku_B1.Name = "cmbShikakuTouroku_B1"
        Me.cmbShikakuTouroku_B1.Size = New System.Drawing.Size(106, 20)
        Me.cmbShikakuTouroku_B1.TabIndex = 3
        '
        'Label47
        '
        Me.Label47.BackColor = System.Drawing.SystemColors.Control
        Me.Label47.Location = New System.Drawing.Point(2, 25)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(118, 19)
        Me.Label47.TabIndex = 7
        Me.Label47.Text = "会社名のフリガナ(半角)"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbShikaku_B1
        '
        Me.cmbShikaku_B1.FormattingEnabled = True
        Me.cmbShikaku_B1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmbShikaku_B1.Location = New System.Drawing.Point(122, 3)
        Me.cmbShikaku_B1.Name = "cmbShikaku_B1"
        Me.cmbShikaku_B1.Size = New System.Drawing.Size(106, 20)
        Me.cmbShikaku_B1.TabIndex = 1
        '
        'txtTel_B1
        '
        Me.txtTel_B1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtTel_B1.Location = New System.Drawing.Point(122, 169)
        Me.txtTel_B1.Name = "txtTel_B1"
        Me.txtTel_B1.Size = New System.Drawing.Size(120, 19)
        Me.txtTel_B1.TabIndex = 26
        Me.txtTel_B1.Visible = False
        '
        'cmbAdd_B1_1
        '
        Me.cmbAdd_B1_1.FormattingEnabled = True
        Me.cmbAdd_B1_1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmbAdd_B1_1.Location = New System.Drawing.Point(122, 104)
        Me.cmbAdd_B1_1.Name = "cmbAdd_B1_1"
        Me.cmbAdd_B1_1.Size = New System.Drawing.Size(106, 20)
        Me.cmbAdd_B1_1.TabIndex = 18
        '
        'txtZip_B1
        '
        Me.txtZip_B1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtZip_B1.Location = New System.Drawing.Point(318, 170)
        Me.txtZip_B1.Mask = "000-0000"
        Me.txtZip_B1.Name = "txtZip_B1"
        Me.txtZip_B1.Size = New System.Drawing.Size(85, 19)
        Me.txtZip_B1.TabIndex = 16
        Me.txtZip_B1.Visible = False
        '
        'btnClear4
        '
        Me.btnClear4.Location = New System.Drawing.Point(622, 47)
        Me.btnClear4.Name = "btnClear4"
        Me.btnClear4.Size = New System.Drawing.Size(75, 23)
        Me.btnClear4.TabIndex = 30
        Me.btnClear4.Text = "クリア"
        Me.btnClear4.UseVisualStyleBackColor = True
        '
        'btnSave4
        '
        Me.btnSave4.Location = New System.Drawing.Point(622, 25)
        Me.btnSave4.Name = "btnSave4"
        Me.btnSave4.Size = New System.Drawing.Size(75, 23)
        Me.btnSave4.TabIndex = 29
        Me.btnSave4.Text = "登録"
        Me.btnSave4.UseVisualStyleBackColor = True
        '
        'Label76
        '
        Me.Label76.BackColor = System.Drawing.SystemColors.Control
        Me.Label76.Location = New System.Drawing.Point(3, 170)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(90, 19)
        Me.Label76.TabIndex = 25
        Me.Label76.Text = "電話番号"
        Me.Label76.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label76.Visible = False
        '
        'btnRefer4
        '
        Me.btnRefer4.Location = New System.Drawing.Point(622, 3)
        Me.btnRefer4.Name = "btnRefer4"
        Me.btnRefer4.Size = New System.Drawing.Size(75, 23)
        Me.btnRefer4.TabIndex = 28
        Me.btnRefer4.Text = "参照"
        Me.btnRefer4.UseVisualStyleBackColor = True
        '
        'Label59
        '
        Me.Label59.BackColor = System.Drawing.SystemColors.Control
        Me.Label59.Location = New System.Drawing.Point(2, 147)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(90, 19)
        Me.Label59.TabIndex = 23
        Me.Label59.Text = "番地"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label58
        '
        Me.Label58.BackColor = System.Drawing.SystemColors.Control
        Me.Label58.Location = New System.Drawing.Point(2, 127)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(90, 19)
        Me.Label58.TabIndex = 21
        Me.Label58.Text = "区町村"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label52
        '
        Me.Label52.BackColor = System.Drawing.SystemColors.Control
        Me.Label52.Location = New System.Drawing.Point(240, 105)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(43, 19)
        Me.Label52.TabIndex = 19
        Me.Label52.Text = "市区郡"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtAdd_B1_4
        '
        Me.txtAdd_B1_4.BackColor = System.Drawing.Color.White
        Me.txtAdd_B1_4.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtAdd_B1_4.Location = New System.Drawing.Point(122, 145)
        Me.txtAdd_B1_4.Name = "txtAdd_B1_4"
        Me.txtAdd_B1_4.Size = New System.Drawing.Size(495, 19)
        Me.txtAdd_B1_4.TabIndex = 24
        '
        'txtAdd_B1_3
        '
        Me.txtAdd_B1_3.BackColor = System.Drawing.Color.White
        Me.txtAdd_B1_3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtAdd_B1_3.Location = New System.Drawing.Point(122, 125)
        Me.txtAdd_B1_3.Name = "txtAdd_B1_3"
        Me.txtAdd_B1_3.Size = New System.Drawing.Size(495, 19)
        Me.txtAdd_B1_3.TabIndex = 22
        '
        'Label57
        '
        Me.Label57.BackColor = System.Drawing.SystemColors.Control
        Me.Label57.Location = New System.Drawing.Point(2, 107)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(90, 19)
        Me.Label57.TabIndex = 17
        Me.Label57.Text = "都道府県"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtAdd_B1_2
        '
        Me.txtAdd_B1_2.BackColor = System.Drawing.Color.White
        Me.txtAdd_B1_2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtAdd_B1_2.Location = New System.Drawing.Point(284, 105)
        Me.txtAdd_B1_2.Name = "txtAdd_B1_2"
        Me.txtAdd_B1_2.Size = New System.Drawing.Size(333, 19)
        Me.txtAdd_B1_2.TabIndex = 20
        '
        'Label51
        '
        Me.Label51.BackColor = System.Drawing.SystemColors.Control
        Me.Label51.Location = New System.Drawing.Point(248, 169)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(68, 19)
        Me.Label51.TabIndex = 15
        Me.Label51.Text = "郵便番号"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label51.Visible = False
        '
        'Label46
        '
        Me.Label46.BackColor = System.Drawing.SystemColors.Control
        Me.Label46.Location = New System.Drawing.Point(2, 84)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(90, 19)
        Me.Label46.TabIndex = 13
        Me.Label46.Text = "氏名"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtName_B1
        '
        Me.txtName_B1.BackColor = System.Drawing.Color.White
        Me.txtName_B1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtName_B1.Location = New System.Drawing.Point(122, 84)
        Me.txtName_B1.Name = "txtName_B1"
        Me.txtName_B1.Size = New System.Drawing.Size(495, 19)
        Me.txtName_B1.TabIndex = 14
        '
        'Label45
        '
        Me.Label45.BackColor = System.Drawing.SystemColors.Control
        Me.Label45.Location = New System.Drawing.Point(2, 45)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(90, 19)
        Me.Label45.TabIndex = 9
        Me.Label45.Text = "会社名"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtComp_B1
        '
        Me.txtComp_B1.BackColor = System.Drawing.Color.White
        Me.txtComp_B1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtComp_B1.Location = New System.Drawing.Point(122, 44)
        Me.txtComp_B1.Name = "txtComp_B1"
        Me.txtComp_B1.Size = New System.Drawing.Size(495, 19)
        Me.txtComp_B1.TabIndex = 10
        '
        'Label56
        '
        Me.Label56.BackColor = System.Drawing.SystemColors.Control
        Me.Label56.Location = New System.Drawing.Point(600, 5)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(25, 19)
        Me.Label56.TabIndex = 6
        Me.Label56.Text = "号"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtShikakuNo_B1
        '
        Me.txtShikakuNo_B1.BackColor = System.Drawing.Color.White
        Me.txtShikakuNo_B1.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtShikakuNo_B1.Location = New System.Drawing.Point(490, 3)
        Me.txtShikakuNo_B1.MaxLength = 20
        Me.txtShikakuNo_B1.Name = "txtShikakuNo_B1"
        Me.txtShikakuNo_B1.Size = New System.Drawing.Size(106, 19)
        Me.txtShikakuNo_B1.TabIndex = 5
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.BackColor = System.Drawing.SystemColors.Control
        Me.Label55.Location = New System.Drawing.Point(444, 5)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(45, 12)
        Me.Label55.TabIndex = 4
        Me.Label55.Text = "登録 第"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label44
        '
        Me.Label44.BackColor = System.Drawing.SystemColors.Control
        Me.Label44.Location = New System.Drawing.Point(234, 5)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(47, 19)
        Me.Label44.TabIndex = 2
        Me.Label44.Text = "建築士"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label53
        '
        Me.Label53.BackColor = System.Drawing.SystemColors.Control
        Me.Label53.Location = New System.Drawing.Point(2, 4)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(90, 19)
        Me.Label53.TabIndex = 0
        Me.Label53.Text = "資格"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label62
        '
        Me.Label62.BackColor = System.Drawing.SystemColors.Control
        Me.Label62.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label62.ForeColor = System.Drawing.Color.Green
        Me.Label62.Location = New System.Drawing.Point(14, 985)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(59, 20)
        Me.Label62.TabIndex = 21
        Me.Label62.Text = "5.備考"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSek1
        '
        Me.lblSek1.BackColor = System.Drawing.SystemColors.Control
        Me.lblSek1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblSek1.ForeColor = System.Drawing.Color.Green
        Me.lblSek1.Location = New System.Drawing.Point(14, 741)
        Me.lblSek1.Name = "lblSek1"
        Me.lblSek1.Size = New System.Drawing.Size(74, 20)
        Me.lblSek1.TabIndex = 13
        Me.lblSek1.Text = "4.設計者"
        Me.lblSek1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlKen
        '
        Me.pnlKen.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlKen.Controls.Add(Me.btnCopy4)
        Me.pnlKen.Controls.Add(Me.chkRiyou3_A3)
        Me.pnlKen.Controls.Add(Me.chkRiyou5_A3)
        Me.pnlKen.Controls.Add(Me.chkRiyou4_A3)
        Me.pnlKen.Controls.Add(Me.chkRiyou2_A3)
        Me.pnlKen.Controls.Add(Me.chkRiyou1_A3)
        Me.pnlKen.Controls.Add(Me.Label11)
        Me.pnlKen.Controls.Add(Me.txtTel_A3)
        Me.pnlKen.Controls.Add(Me.cmbAdd_A3_1)
        Me.pnlKen.Controls.Add(Me.txtZip_A3)
        Me.pnlKen.Controls.Add(Me.txtComp_Kana_A3)
        Me.pnlKen.Controls.Add(Me.Label33)
        Me.pnlKen.Controls.Add(Me.Label34)
        Me.pnlKen.Controls.Add(Me.Label35)
        Me.pnlKen.Controls.Add(Me.Label36)
        Me.pnlKen.Controls.Add(Me.Label37)
        Me.pnlKen.Controls.Add(Me.Label38)
        Me.pnlKen.Controls.Add(Me.Label39)
        Me.pnlKen.Controls.Add(Me.Label40)
        Me.pnlKen.Controls.Add(Me.btnClear3)
        Me.pnlKen.Controls.Add(Me.Label41)
        Me.pnlKen.Controls.Add(Me.btnSave3)
        Me.pnlKen.Controls.Add(Me.Label42)
        Me.pnlKen.Controls.Add(Me.btnRefer3)
        Me.pnlKen.Controls.Add(Me.txtAdd_A3_4)
        Me.pnlKen.Controls.Add(Me.txtAdd_A3_3)
        Me.pnlKen.Controls.Add(Me.txtAdd_A3_2)
        Me.pnlKen.Controls.Add(Me.txtName_A3)
        Me.pnlKen.Controls.Add(Me.txtName_Kana_A3)
        Me.pnlKen.Controls.Add(Me.txtComp_A3)
        Me.pnlKen.Location = New System.Drawing.Point(16, 519)
        Me.pnlKen.Name = "pnlKen"
        Me.pnlKen.Size = New System.Drawing.Size(707, 205)
        Me.pnlKen.TabIndex = 12
        '
        'btnCopy4
        '
        Me.btnCopy4.Location = New System.Drawing.Point(452, 151)
        Me.btnCopy4.Name = "btnCopy4"
        Me.btnCopy4.Size = New System.Drawing.Size(166, 22)
        Me.btnCopy4.TabIndex = 29
        Me.btnCopy4.Text = "建築主を申請者にコピー"
        Me.btnCopy4.UseVisualStyleBackColor = True
        '
        'chkRiyou3_A3
        '
        Me.chkRiyou3_A3.AutoSize = True
        Me.chkRiyou3_A3.Location = New System.Drawing.Point(360, 178)
        Me.chkRiyou3_A3.Name = "chkRiyou3_A3"
        Me.chkRiyou3_A3.Size = New System.Drawing.Size(71, 16)
        Me.chkRiyou3_A3.TabIndex = 23
        Me.chkRiyou3_A3.Text = "給与物件"
        Me.chkRiyou3_A3.UseVisualStyleBackColor = True
        '
        'chkRiyou5_A3
        '
        Me.chkRiyou5_A3.AutoSize = True
        Me.chkRiyou5_A3.Location = New System.Drawing.Point(515, 178)
        Me.chkRiyou5_A3.Name = "chkRiyou5_A3"
        Me.chkRiyou5_A3.Size = New System.Drawing.Size(54, 16)
        Me.chkRiyou5_A3.TabIndex = 25
        Me.chkRiyou5_A3.Text = "その他"
        Me.chkRiyou5_A3.UseVisualStyleBackColor = True
        '
        'chkRiyou4_A3
        '
        Me.chkRiyou4_A3.AutoSize = True
        Me.chkRiyou4_A3.Location = New System.Drawing.Point(438, 178)
        Me.chkRiyou4_A3.Name = "chkRiyou4_A3"
        Me.chkRiyou4_A3.Size = New System.Drawing.Size(71, 16)
        Me.chkRiyou4_A3.TabIndex = 24
        Me.chkRiyou4_A3.Text = "分譲物件"
        Me.chkRiyou4_A3.UseVisualStyleBackColor = True
        '
        'chkRiyou2_A3
        '
        Me.chkRiyou2_A3.AutoSize = True
        Me.chkRiyou2_A3.Location = New System.Drawing.Point(283, 178)
        Me.chkRiyou2_A3.Name = "chkRiyou2_A3"
        Me.chkRiyou2_A3.Size = New System.Drawing.Size(71, 16)
        Me.chkRiyou2_A3.TabIndex = 22
        Me.chkRiyou2_A3.Text = "賃貸住宅"
        Me.chkRiyou2_A3.UseVisualStyleBackColor = True
        '
        'chkRiyou1_A3
        '
        Me.chkRiyou1_A3.AutoSize = True
        Me.chkRiyou1_A3.Location = New System.Drawing.Point(182, 178)
        Me.chkRiyou1_A3.Name = "chkRiyou1_A3"
        Me.chkRiyou1_A3.Size = New System.Drawing.Size(95, 16)
        Me.chkRiyou1_A3.TabIndex = 21
        Me.chkRiyou1_A3.Text = "自己所有物件"
        Me.chkRiyou1_A3.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Location = New System.Drawing.Point(2, 177)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(205, 19)
        Me.Label11.TabIndex = 20
        Me.Label11.Text = "建築主と申請物件の利用関係"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtTel_A3
        '
        Me.txtTel_A3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtTel_A3.Location = New System.Drawing.Point(122, 147)
        Me.txtTel_A3.Name = "txtTel_A3"
        Me.txtTel_A3.Size = New System.Drawing.Size(120, 19)
        Me.txtTel_A3.TabIndex = 19
        Me.txtTel_A3.Visible = False
        '
        'cmbAdd_A3_1
        '
        Me.cmbAdd_A3_1.FormattingEnabled = True
        Me.cmbAdd_A3_1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmbAdd_A3_1.Location = New System.Drawing.Point(122, 83)
        Me.cmbAdd_A3_1.Name = "cmbAdd_A3_1"
        Me.cmbAdd_A3_1.Size = New System.Drawing.Size(106, 20)
        Me.cmbAdd_A3_1.TabIndex = 11
        '
        'txtZip_A3
        '
        Me.txtZip_A3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtZip_A3.Location = New System.Drawing.Point(360, 148)
        Me.txtZip_A3.Mask = "000-0000"
        Me.txtZip_A3.Name = "txtZip_A3"
        Me.txtZip_A3.Size = New System.Drawing.Size(85, 19)
        Me.txtZip_A3.TabIndex = 9
        Me.txtZip_A3.Visible = False
        '
        'txtComp_Kana_A3
        '
        Me.txtComp_Kana_A3.BackColor = System.Drawing.Color.White
        Me.txtComp_Kana_A3.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtComp_Kana_A3.Location = New System.Drawing.Point(122, 3)
        Me.txtComp_Kana_A3.Name = "txtComp_Kana_A3"
        Me.txtComp_Kana_A3.Size = New System.Drawing.Size(495, 19)
        Me.txtComp_Kana_A3.TabIndex = 1
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.SystemColors.Control
        Me.Label33.Location = New System.Drawing.Point(240, 84)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(43, 19)
        Me.Label33.TabIndex = 12
        Me.Label33.Text = "市区郡"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.SystemColors.Control
        Me.Label34.Location = New System.Drawing.Point(2, 148)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(90, 19)
        Me.Label34.TabIndex = 18
        Me.Label34.Text = "電話番号"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label34.Visible = False
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.SystemColors.Control
        Me.Label35.Location = New System.Drawing.Point(2, 127)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(90, 19)
        Me.Label35.TabIndex = 16
        Me.Label35.Text = "番地"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.SystemColors.Control
        Me.Label36.Location = New System.Drawing.Point(2, 107)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(90, 19)
        Me.Label36.TabIndex = 14
        Me.Label36.Text = "区町村"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label37
        '
        Me.Label37.BackColor = System.Drawing.SystemColors.Control
        Me.Label37.Location = New System.Drawing.Point(2, 87)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(90, 19)
        Me.Label37.TabIndex = 10
        Me.Label37.Text = "都道府県"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label38
        '
        Me.Label38.BackColor = System.Drawing.SystemColors.Control
        Me.Label38.Location = New System.Drawing.Point(246, 147)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(68, 19)
        Me.Label38.TabIndex = 8
        Me.Label38.Text = "郵便番号"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label38.Visible = False
        '
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.SystemColors.Control
        Me.Label39.Location = New System.Drawing.Point(2, 64)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(90, 19)
        Me.Label39.TabIndex = 6
        Me.Label39.Text = "氏名"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label40
        '
        Me.Label40.BackColor = System.Drawing.SystemColors.Control
        Me.Label40.Location = New System.Drawing.Point(2, 44)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(115, 19)
        Me.Label40.TabIndex = 4
        Me.Label40.Text = "氏名のフリガナ(半角)"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnClear3
        '
        Me.btnClear3.Location = New System.Drawing.Point(622, 47)
        Me.btnClear3.Name = "btnClear3"
        Me.btnClear3.Size = New System.Drawing.Size(75, 23)
        Me.btnClear3.TabIndex = 28
        Me.btnClear3.Text = "クリア"
        Me.btnClear3.UseVisualStyleBackColor = True
        '
        'Label41
        '
        Me.Label41.BackColor = System.Drawing.SystemColors.Control
        Me.Label41.Location = New System.Drawing.Point(2, 24)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(90, 19)
        Me.Label41.TabIndex = 2
        Me.Label41.Text = "会社名"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnSave3
        '
        Me.btnSave3.Location = New System.Drawing.Point(622, 25)
        Me.btnSave3.Name = "btnSave3"
        Me.btnSave3.Size = New System.Drawing.Size(75, 23)
        Me.btnSave3.TabIndex = 27
        Me.btnSave3.Text = "登録"
        Me.btnSave3.UseVisualStyleBackColor = True
        '
        'Label42
        '
        Me.Label42.BackColor = System.Drawing.SystemColors.Control
        Me.Label42.Location = New System.Drawing.Point(2, 4)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(118, 19)
        Me.Label42.TabIndex = 0
        Me.Label42.Text = "会社名のフリガナ(半角)"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnRefer3
        '
        Me.btnRefer3.Location = New System.Drawing.Point(622, 3)
        Me.btnRefer3.Name = "btnRefer3"
        Me.btnRefer3.Size = New System.Drawing.Size(75, 23)
        Me.btnRefer3.TabIndex = 26
        Me.btnRefer3.Text = "参照"
        Me.btnRefer3.UseVisualStyleBackColor = True
        '
        'txtAdd_A3_4
        '
        Me.txtAdd_A3_4.BackColor = System.Drawing.Color.White
        Me.txtAdd_A3_4.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtAdd_A3_4.Location = New System.Drawing.Point(122, 124)
        Me.txtAdd_A3_4.Name = "txtAdd_A3_4"
        Me.txtAdd_A3_4.Size = New System.Drawing.Size(495, 19)
        Me.txtAdd_A3_4.TabIndex = 17
        '
        'txtAdd_A3_3
        '
        Me.txtAdd_A3_3.BackColor = System.Drawing.Color.White
        Me.txtAdd_A3_3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtAdd_A3_3.Location = New System.Drawing.Point(122, 104)
        Me.txtAdd_A3_3.Name = "txtAdd_A3_3"
        Me.txtAdd_A3_3.Size = New System.Drawing.Size(495, 19)
        Me.txtAdd_A3_3.TabIndex = 15
        '
        'txtAdd_A3_2
        '
        Me.txtAdd_A3_2.BackColor = System.Drawing.Color.White
        Me.txtAdd_A3_2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtAdd_A3_2.Location = New System.Drawing.Point(284, 84)
        Me.txtAdd_A3_2.Name = "txtAdd_A3_2"
        Me.txtAdd_A3_2.Size = New System.Drawing.Size(333, 19)
        Me.txtAdd_A3_2.TabIndex = 13
        '
        'txtName_A3
        '
        Me.txtName_A3.BackColor = System.Drawing.Color.White
        Me.txtName_A3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtName_A3.Location = New System.Drawing.Point(122, 63)
        Me.txtName_A3.Name = "txtName_A3"
        Me.txtName_A3.Size = New System.Drawing.Size(495, 19)
        Me.txtName_A3.TabIndex = 7
        '
        'txtName_Kana_A3
        '
        Me.txtName_Kana_A3.BackColor = System.Drawing.Color.White
        Me.txtName_Kana_A3.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtName_Kana_A3.Location = New System.Drawing.Point(122, 43)
        Me.txtName_Kana_A3.Name = "txtName_Kana_A3"
        Me.txtName_Kana_A3.Size = New System.Drawing.Size(495, 19)
        Me.txtName_Kana_A3.TabIndex = 5
        '
        'txtComp_A3
        '
        Me.txtComp_A3.BackColor = System.Drawing.Color.White
        Me.txtComp_A3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtComp_A3.Location = New System.Drawing.Point(122, 23)
        Me.txtComp_A3.Name = "txtComp_A3"
        Me.txtComp_A3.Size = New System.Drawing.Size(495, 19)
        Me.txtComp_A3.TabIndex = 3
        '
        'Label43
        '
        Me.Label43.BackColor = System.Drawing.SystemColors.Control
        Me.Label43.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.Green
        Me.Label43.Location = New System.Drawing.Point(14, 487)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(74, 20)
        Me.Label43.TabIndex = 9
        Me.Label43.Text = "3.建築主"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label484
        '
        Me.Label484.BackColor = System.Drawing.Color.Green
        Me.Label484.ForeColor = System.Drawing.Color.White
        Me.Label484.Location = New System.Drawing.Point(14, 272)
        Me.Label484.Name = "Label484"
        Me.Label484.Size = New System.Drawing.Size(720, 2)
        Me.Label484.TabIndex = 7
        Me.Label484.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.SystemColors.Control
        Me.Label32.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.Green
        Me.Label32.Location = New System.Drawing.Point(14, 252)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(59, 20)
        Me.Label32.TabIndex = 5
        Me.Label32.Text = "2.代理者"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlDairi
        '
        Me.pnlDairi.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlDairi.Controls.Add(Me.txtTel_A2)
        Me.pnlDairi.Controls.Add(Me.cmbAdd_A2_1)
        Me.pnlDairi.Controls.Add(Me.txtZip_A2)
        Me.pnlDairi.Controls.Add(Me.txtComp_Kana_A2)
        Me.pnlDairi.Controls.Add(Me.Label23)
        Me.pnlDairi.Controls.Add(Me.Label24)
        Me.pnlDairi.Controls.Add(Me.Label25)
        Me.pnlDairi.Controls.Add(Me.Label26)
        Me.pnlDairi.Controls.Add(Me.Label27)
        Me.pnlDairi.Controls.Add(Me.Label28)
        Me.pnlDairi.Controls.Add(Me.Label29)
        Me.pnlDairi.Controls.Add(Me.Label30)
        Me.pnlDairi.Controls.Add(Me.Label31)
        Me.pnlDairi.Controls.Add(Me.Label22)
    End Sub

End Class
End Namespace
