Namespace WELDATIA
Partial Class AboutPersonsWorkPage
    Inherits WorkPageFormBase

    '注意: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        Me.Label202.TabIndex = 125
        Me.Label202.Text = "区町村"
        Me.Label202.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label203.BackColor = System.Drawing.SystemColors.Control
        Me.Label203.Location = New System.Drawing.Point(240, 107)
        Me.Label203.Name = "Label203"
        Me.Label203.Size = New System.Drawing.Size(43, 19)
        Me.Label203.TabIndex = 124
        Me.Label203.Text = "市区郡"
        Me.Label203.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.txtSekAdd_1_4.BackColor = System.Drawing.Color.White
        Me.txtSekAdd_1_4.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSekAdd_1_4.Location = New System.Drawing.Point(122, 147)
        Me.txtSekAdd_1_4.Name = "txtSekAdd_1_4"
        Me.txtSekAdd_1_4.Size = New System.Drawing.Size(495, 19)
        Me.txtSekAdd_1_4.TabIndex = 11
        Me.txtSekAdd_1_3.BackColor = System.Drawing.Color.White
        Me.txtSekAdd_1_3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSekAdd_1_3.Location = New System.Drawing.Point(122, 127)
        Me.txtSekAdd_1_3.Name = "txtSekAdd_1_3"
        Me.txtSekAdd_1_3.Size = New System.Drawing.Size(495, 19)
        Me.txtSekAdd_1_3.TabIndex = 10
        Me.Label204.BackColor = System.Drawing.SystemColors.Control
        Me.Label204.Location = New System.Drawing.Point(2, 108)
        Me.Label204.Name = "Label204"
        Me.Label204.Size = New System.Drawing.Size(90, 19)
        Me.Label204.TabIndex = 120
        Me.Label204.Text = "都道府県"
        Me.Label204.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.txtSekAdd_1_2.BackColor = System.Drawing.Color.White
        Me.txtSekAdd_1_2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSekAdd_1_2.Location = New System.Drawing.Point(284, 107)
        Me.txtSekAdd_1_2.Name = "txtSekAdd_1_2"
        Me.txtSekAdd_1_2.Size = New System.Drawing.Size(333, 19)
        Me.txtSekAdd_1_2.TabIndex = 9
        Me.Label205.BackColor = System.Drawing.SystemColors.Control
        Me.Label205.Location = New System.Drawing.Point(249, 186)
        Me.Label205.Name = "Label205"
        Me.Label205.Size = New System.Drawing.Size(66, 19)
        Me.Label205.TabIndex = 118
        Me.Label205.Text = "郵便番号"
        Me.Label205.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label205.Visible = False
        Me.Label210.BackColor = System.Drawing.SystemColors.Control
        Me.Label210.Location = New System.Drawing.Point(2, 86)
        Me.Label210.Name = "Label210"
        Me.Label210.Size = New System.Drawing.Size(90, 19)
        Me.Label210.TabIndex = 109
        Me.Label210.Text = "氏名"
        Me.Label210.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.txtSekName_1.BackColor = System.Drawing.Color.White
        Me.txtSekName_1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSekName_1.Location = New System.Drawing.Point(122, 86)
        Me.txtSekName_1.Name = "txtSekName_1"
        Me.txtSekName_1.Size = New System.Drawing.Size(495, 19)
        Me.txtSekName_1.TabIndex = 6
        Me.Label211.BackColor = System.Drawing.SystemColors.Control
        Me.Label211.Location = New System.Drawing.Point(2, 47)
        Me.Label211.Name = "Label211"
        Me.Label211.Size = New System.Drawing.Size(90, 19)
        Me.Label211.TabIndex = 107
        Me.Label211.Text = "会社名"
        Me.Label211.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.txtSekComp_1.BackColor = System.Drawing.Color.White
        Me.txtSekComp_1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSekComp_1.Location = New System.Drawing.Point(122, 46)
        Me.txtSekComp_1.Name = "txtSekComp_1"
        Me.txtSekComp_1.Size = New System.Drawing.Size(495, 19)
        Me.txtSekComp_1.TabIndex = 4
        Me.Label212.BackColor = System.Drawing.SystemColors.Control
        Me.Label212.Location = New System.Drawing.Point(600, 5)
        Me.Label212.Name = "Label212"
        Me.Label212.Size = New System.Drawing.Size(25, 19)
        Me.Label212.TabIndex = 105
        Me.Label212.Text = "号"
        Me.Label212.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.txtSekShikakuNo_1.BackColor = System.Drawing.Color.White
        Me.txtSekShikakuNo_1.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtSekShikakuNo_1.Location = New System.Drawing.Point(490, 3)
        Me.txtSekShikakuNo_1.MaxLength = 20
        Me.txtSekShikakuNo_1.Name = "txtSekShikakuNo_1"
        Me.txtSekShikakuNo_1.Size = New System.Drawing.Size(106, 19)
        Me.txtSekShikakuNo_1.TabIndex = 2
        Me.Label213.AutoSize = True
        Me.Label213.BackColor = System.Drawing.SystemColors.Control
        Me.Label213.Location = New System.Drawing.Point(444, 5)
        Me.Label213.Name = "Label213"
        Me.Label213.Size = New System.Drawing.Size(45, 12)
        Me.Label213.TabIndex = 103
        Me.Label213.Text = "登録 第"
        Me.Label213.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label214.BackColor = System.Drawing.SystemColors.Control
        Me.Label214.Location = New System.Drawing.Point(234, 5)
        Me.Label214.Name = "Label214"
        Me.Label214.Size = New System.Drawing.Size(81, 19)
        Me.Label214.TabIndex = 101
        Me.Label214.Text = "建築士"
        Me.Label214.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label215.BackColor = System.Drawing.SystemColors.Control
        Me.Label215.Location = New System.Drawing.Point(2, 4)
        Me.Label215.Name = "Label215"
        Me.Label215.Size = New System.Drawing.Size(90, 19)
        Me.Label215.TabIndex = 81
        Me.Label215.Text = "資格"
        Me.Label215.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label216.BackColor = System.Drawing.SystemColors.Control
        Me.Label216.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label216.ForeColor = System.Drawing.Color.Green
        Me.Label216.Location = New System.Drawing.Point(14, 13)
        Me.Label216.Name = "Label216"
        Me.Label216.Size = New System.Drawing.Size(152, 20)
        Me.Label216.TabIndex = 203
        Me.Label216.Text = "代表者以外の設計者２"
        Me.Label216.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabFukuKanri
        '
        Me.TabFukuKanri.AutoScroll = True
        Me.TabFukuKanri.AutoScrollMargin = New System.Drawing.Size(10, 10)
        Me.TabFukuKanri.AutoScrollMinSize = New System.Drawing.Size(700, 1250)
        Me.TabFukuKanri.BackColor = System.Drawing.SystemColors.Control
        Me.TabFukuKanri.Controls.Add(Me.pnlFukuKouji)
        Me.TabFukuKanri.Location = New System.Drawing.Point(4, 22)
        Me.TabFukuKanri.Name = "TabFukuKanri"
        Me.TabFukuKanri.Padding = New System.Windows.Forms.Padding(3)
        Me.TabFukuKanri.Size = New System.Drawing.Size(895, 725)
        Me.TabFukuKanri.TabIndex = 5
        Me.TabFukuKanri.Text = "代表以外の工事監理者"
        '
        'pnlFukuKouji
        '
        Me.pnlFukuKouji.Controls.Add(Me.Panel17)
        Me.pnlFukuKouji.Controls.Add(Me.lblGaiKanri5)
        Me.pnlFukuKouji.Controls.Add(Me.lblGaiKanri4)
        Me.pnlFukuKouji.Controls.Add(Me.lblGaiKanriEtc)
        Me.pnlFukuKouji.Controls.Add(Me.lblGaiKanri3)
        Me.pnlFukuKouji.Controls.Add(Me.lblGaiKanri2)
        Me.pnlFukuKouji.Controls.Add(Me.lblGaiKanri1)
        Me.pnlFukuKouji.Controls.Add(Me.Label503)
        Me.pnlFukuKouji.Controls.Add(Me.pnlKanri5)
        Me.pnlFukuKouji.Controls.Add(Me.Label301)
        Me.pnlFukuKouji.Controls.Add(Me.Label502)
        Me.pnlFukuKouji.Controls.Add(Me.Label72)
        Me.pnlFukuKouji.Controls.Add(Me.Label501)
        Me.pnlFukuKouji.Controls.Add(Me.pnlKanri4)
        Me.pnlFukuKouji.Controls.Add(Me.Label318)
        Me.pnlFukuKouji.Controls.Add(Me.pnlKanri3)
        Me.pnlFukuKouji.Controls.Add(Me.Label71)
        Me.pnlFukuKouji.Controls.Add(Me.Label335)
        Me.pnlFukuKouji.Controls.Add(Me.Label500)
        Me.pnlFukuKouji.Controls.Add(Me.Label499)
        Me.pnlFukuKouji.Controls.Add(Me.pnlKanri2)
        Me.pnlFukuKouji.Controls.Add(Me.Label352)
        Me.pnlFukuKouji.Controls.Add(Me.pnlKanri1)
        Me.pnlFukuKouji.Controls.Add(Me.Label369)
        Me.pnlFukuKouji.Location = New System.Drawing.Point(12, 3)
        Me.pnlFukuKouji.Name = "pnlFukuKouji"
        Me.pnlFukuKouji.Size = New System.Drawing.Size(748, 1315)
        Me.pnlFukuKouji.TabIndex = 212
        Me.pnlFukuKouji.Visible = False
        '
        'Panel17
        '
        Me.Panel17.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel17.Controls.Add(Me.txtKanriEtc3)
        Me.Panel17.Controls.Add(Me.txtKanriEtc2)
        Me.Panel17.Controls.Add(Me.txtKanriEtc1)
        Me.Panel17.Location = New System.Drawing.Point(16, 757)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(623, 70)
        Me.Panel17.TabIndex = 251
        '
        'txtKanriEtc3
        '
        Me.txtKanriEtc3.BackColor = System.Drawing.Color.White
        Me.txtKanriEtc3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtKanriEtc3.Location = New System.Drawing.Point(122, 43)
        Me.txtKanriEtc3.Name = "txtKanriEtc3"
        Me.txtKanriEtc3.Size = New System.Drawing.Size(496, 19)
        Me.txtKanriEtc3.TabIndex = 2
        '
        'txtKanriEtc2
        '
        Me.txtKanriEtc2.BackColor = System.Drawing.Color.White
        Me.txtKanriEtc2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtKanriEtc2.Location = New System.Drawing.Point(122, 23)
        Me.txtKanriEtc2.Name = "txtKanriEtc2"
        Me.txtKanriEtc2.Size = New System.Drawing.Size(496, 19)
        Me.txtKanriEtc2.TabIndex = 1
        '
        'txtKanriEtc1
        '
        Me.txtKanriEtc1.BackColor = System.Drawing.Color.White
        Me.txtKanriEtc1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtKanriEtc1.Location = New System.Drawing.Point(122, 3)
        Me.txtKanriEtc1.Name = "txtKanriEtc1"
        Me.txtKanriEtc1.Size = New System.Drawing.Size(495, 19)
        Me.txtKanriEtc1.TabIndex = 0
        '
        'lblGaiKanri5
        '
        Me.lblGaiKanri5.BackColor = System.Drawing.Color.Red
        Me.lblGaiKanri5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGaiKanri5.ForeColor = System.Drawing.Color.White
        Me.lblGaiKanri5.Location = New System.Drawing.Point(185, 1082)
        Me.lblGaiKanri5.Name = "lblGaiKanri5"
        Me.lblGaiKanri5.Size = New System.Drawing.Size(55, 13)
        Me.lblGaiKanri5.TabIndex = 250
        Me.lblGaiKanri5.Text = "外字あり"
        Me.lblGaiKanri5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblGaiKanri5.Visible = False
        '
        'lblGaiKanri4
        '
        Me.lblGaiKanri4.BackColor = System.Drawing.Color.Red
        Me.lblGaiKanri4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGaiKanri4.ForeColor = System.Drawing.Color.White
        Me.lblGaiKanri4.Location = New System.Drawing.Point(185, 854)
        Me.lblGaiKanri4.Name = "lblGaiKanri4"
        Me.lblGaiKanri4.Size = New System.Drawing.Size(55, 13)
        Me.lblGaiKanri4.TabIndex = 250
        Me.lblGaiKanri4.Text = "外字あり"
        Me.lblGaiKanri4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblGaiKanri4.Visible = False
        '
        'lblGaiKanriEtc
        '
        Me.lblGaiKanriEtc.BackColor = System.Drawing.Color.Red
        Me.lblGaiKanriEtc.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGaiKanriEtc.ForeColor = System.Drawing.Color.White
        Me.lblGaiKanriEtc.Location = New System.Drawing.Point(185, 729)
        Me.lblGaiKanriEtc.Name = "lblGaiKanriEtc"
        Me.lblGaiKanriEtc.Size = New System.Drawing.Size(55, 13)
        Me.lblGaiKanriEtc.TabIndex = 250
        Me.lblGaiKanriEtc.Text = "外字あり"
        Me.lblGaiKanriEtc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblGaiKanriEtc.Visible = False
        '
        'lblGaiKanri3
        '
        Me.lblGaiKanri3.BackColor = System.Drawing.Color.Red
        Me.lblGaiKanri3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGaiKanri3.ForeColor = System.Drawing.Color.White
        Me.lblGaiKanri3.Location = New System.Drawing.Point(185, 493)
        Me.lblGaiKanri3.Name = "lblGaiKanri3"
        Me.lblGaiKanri3.Size = New System.Drawing.Size(55, 13)
        Me.lblGaiKanri3.TabIndex = 250
        Me.lblGaiKanri3.Text = "外字あり"
        Me.lblGaiKanri3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblGaiKanri3.Visible = False
        '
        'lblGaiKanri2
        '
        Me.lblGaiKanri2.BackColor = System.Drawing.Color.Red
        Me.lblGaiKanri2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGaiKanri2.ForeColor = System.Drawing.Color.White
        Me.lblGaiKanri2.Location = New System.Drawing.Point(185, 256)
        Me.lblGaiKanri2.Name = "lblGaiKanri2"
        Me.lblGaiKanri2.Size = New System.Drawing.Size(55, 13)
        Me.lblGaiKanri2.TabIndex = 250
        Me.lblGaiKanri2.Text = "外字あり"
        Me.lblGaiKanri2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblGaiKanri2.Visible = False
        '
        'lblGaiKanri1
        '
        Me.lblGaiKanri1.BackColor = System.Drawing.Color.Red
        Me.lblGaiKanri1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGaiKanri1.ForeColor = System.Drawing.Color.White
        Me.lblGaiKanri1.Location = New System.Drawing.Point(185, 17)
        Me.lblGaiKanri1.Name = "lblGaiKanri1"
        Me.lblGaiKanri1.Size = New System.Drawing.Size(55, 13)
        Me.lblGaiKanri1.TabIndex = 250
        Me.lblGaiKanri1.Text = "外字あり"
        Me.lblGaiKanri1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblGaiKanri1.Visible = False
        '
        'Label503
        '
        Me.Label503.BackColor = System.Drawing.Color.Green
        Me.Label503.ForeColor = System.Drawing.Color.White
        Me.Label503.Location = New System.Drawing.Point(14, 1098)
        Me.Label503.Name = "Label503"
        Me.Label503.Size = New System.Drawing.Size(720, 2)
        Me.Label503.TabIndex = 233
        Me.Label503.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label503.Visible = False
        '
        'pnlKanri5
        '
        Me.pnlKanri5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlKanri5.Controls.Add(Me.cmbKanriShikakuTouroku_5)
        Me.pnlKanri5.Controls.Add(Me.cmbKanriShikaku_5)
        Me.pnlKanri5.Controls.Add(Me.cmbKanriJimuTouroku_5)
        Me.pnlKanri5.Controls.Add(Me.cmbKanriJimu_5)
        Me.pnlKanri5.Controls.Add(Me.txtKanriTel_5)
        Me.pnlKanri5.Controls.Add(Me.cmbKanriAdd_5_1)
        Me.pnlKanri5.Controls.Add(Me.txtKanriZip_5)
        Me.pnlKanri5.Controls.Add(Me.btnKanriClear5)
        Me.pnlKanri5.Controls.Add(Me.btnKanriSave5)
        Me.pnlKanri5.Controls.Add(Me.btnKanriRef5)
        Me.pnlKanri5.Controls.Add(Me.Label285)
        Me.pnlKanri5.Controls.Add(Me.Label286)
        Me.pnlKanri5.Controls.Add(Me.Label287)
        Me.pnlKanri5.Controls.Add(Me.Label288)
        Me.pnlKanri5.Controls.Add(Me.txtKanriAdd_5_4)
        Me.pnlKanri5.Controls.Add(Me.txtKanriAdd_5_3)
        Me.pnlKanri5.Controls.Add(Me.Label289)
        Me.pnlKanri5.Controls.Add(Me.txtKanriAdd_5_2)
        Me.pnlKanri5.Controls.Add(Me.Label290)
        Me.pnlKanri5.Controls.Add(Me.Label291)
        Me.pnlKanri5.Controls.Add(Me.txtKanriJimuNo_5)
        Me.pnlKanri5.Controls.Add(Me.Label292)
        Me.pnlKanri5.Controls.Add(Me.Label293)
        Me.pnlKanri5.Controls.Add(Me.Label294)
        Me.pnlKanri5.Controls.Add(Me.Label295)
        Me.pnlKanri5.Controls.Add(Me.txtKanriName_5)
        Me.pnlKanri5.Controls.Add(Me.Label296)
        Me.pnlKanri5.Controls.Add(Me.txtKanriComp_5)
        Me.pnlKanri5.Controls.Add(Me.Label297)
        Me.pnlKanri5.Controls.Add(Me.txtKanriShikakuNo_5)
        Me.pnlKanri5.Controls.Add(Me.Label298)
        Me.pnlKanri5.Controls.Add(Me.Label299)
        Me.pnlKanri5.Controls.Add(Me.Label300)
        Me.pnlKanri5.Location = New System.Drawing.Point(16, 1109)
        Me.pnlKanri5.Name = "pnlKanri5"
        Me.pnlKanri5.Size = New System.Drawing.Size(707, 190)
        Me.pnlKanri5.TabIndex = 229
        Me.pnlKanri5.Visible = False
        '
        'cmbKanriShikakuTouroku_5
        '
        Me.cmbKanriShikakuTouroku_5.FormattingEnabled = True
        Me.cmbKanriShikakuTouroku_5.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmbKanriShikakuTouroku_5.Location = New System.Drawing.Point(318, 2)
        Me.cmbKanriShikakuTouroku_5.Name = "cmbKanriShikakuTouroku_5"
        Me.cmbKanriShikakuTouroku_5.Size = New System.Drawing.Size(106, 20)
        Me.cmbKanriShikakuTouroku_5.TabIndex = 1
        '
        'cmbKanriShikaku_5
        '
        Me.cmbKanriShikaku_5.FormattingEnabled = True
        Me.cmbKanriShikaku_5.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmbKanriShikaku_5.Location = New System.Drawing.Point(122, 2)
        Me.cmbKanriShikaku_5.Name = "cmbKanriShikaku_5"
        Me.cmbKanriShikaku_5.Size = New System.Drawing.Size(106, 20)
        Me.cmbKanriShikaku_5.TabIndex = 0
        '
        'cmbKanriJimuTouroku_5
        '
        Me.cmbKanriJimuTouroku_5.FormattingEnabled = True
        Me.cmbKanriJimuTouroku_5.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmbKanriJimuTouroku_5.Location = New System.Drawing.Point(318, 63)
        Me.cmbKanriJimuTouroku_5.Name = "cmbKanriJimuTouroku_5"
        Me.cmbKanriJimuTouroku_5.Size = New System.Drawing.Size(106, 20)
        Me.cmbKanriJimuTouroku_5.TabIndex = 6
        '
        'cmbKanriJimu_5
        '
        Me.cmbKanriJimu_5.FormattingEnabled = True
        Me.cmbKanriJimu_5.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmbKanriJimu_5.Location = New System.Drawing.Point(122, 63)
        Me.cmbKanriJimu_5.Name = "cmbKanriJimu_5"
        Me.cmbKanriJimu_5.Size = New System.Drawing.Size(106, 20)
        Me.cmbKanriJimu_5.TabIndex = 5
        '
        'txtKanriTel_5
        '
        Me.txtKanriTel_5.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKanriTel_5.Location = New System.Drawing.Point(122, 164)
        Me.txtKanriTel_5.Name = "txtKanriTel_5"
        Me.txtKanriTel_5.Size = New System.Drawing.Size(120, 19)
        Me.txtKanriTel_5.TabIndex = 13
        Me.txtKanriTel_5.Visible = False
        '
        'cmbKanriAdd_5_1
        '
        Me.cmbKanriAdd_5_1.FormattingEnabled = True
        Me.cmbKanriAdd_5_1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmbKanriAdd_5_1.Location = New System.Drawing.Point(122, 84)
        Me.cmbKanriAdd_5_1.Name = "cmbKanriAdd_5_1"
        Me.cmbKanriAdd_5_1.Size = New System.Drawing.Size(106, 20)
        Me.cmbKanriAdd_5_1.TabIndex = 9
        '
        'txtKanriZip_5
        '
        Me.txtKanriZip_5.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKanriZip_5.Location = New System.Drawing.Point(368, 163)
        Me.txtKanriZip_5.Mask = "000-0000"
        Me.txtKanriZip_5.Name = "txtKanriZip_5"
        Me.txtKanriZip_5.Size = New System.Drawing.Size(85, 19)
        Me.txtKanriZip_5.TabIndex = 8
        Me.txtKanriZip_5.Visible = False
        '
        'btnKanriClear5
        '
        Me.btnKanriClear5.Location = New System.Drawing.Point(622, 47)
        Me.btnKanriClear5.Name = "btnKanriClear5"
        Me.btnKanriClear5.Size = New System.Drawing.Size(75, 23)
        Me.btnKanriClear5.TabIndex = 16
        Me.btnKanriClear5.Text = "クリア"
        Me.btnKanriClear5.UseVisualStyleBackColor = True
        '
        'btnKanriSave5
        '
        Me.btnKanriSave5.Location = New System.Drawing.Point(622, 25)
        Me.btnKanriSave5.Name = "btnKanriSave5"
        Me.btnKanriSave5.Size = New System.Drawing.Size(75, 23)
        Me.btnKanriSave5.TabIndex = 15
        Me.btnKanriSave5.Text = "登録"
        Me.btnKanriSave5.UseVisualStyleBackColor = True
        '
        'btnKanriRef5
        '
        Me.btnKanriRef5.Location = New System.Drawing.Point(622, 3)
        Me.btnKanriRef5.Name = "btnKanriRef5"
        Me.btnKanriRef5.Size = New System.Drawing.Size(75, 23)
        Me.btnKanriRef5.TabIndex = 14
        Me.btnKanriRef5.Text = "参照"
        Me.btnKanriRef5.UseVisualStyleBackColor = True
        '
        'Label285
        '
        Me.Label285.BackColor = System.Drawing.SystemColors.Control
        Me.Label285.Location = New System.Drawing.Point(2, 164)
        Me.Label285.Name = "Label285"
        Me.Label285.Size = New System.Drawing.Size(90, 19)
        Me.Label285.TabIndex = 159
        Me.Label285.Text = "電話番号"
        Me.Label285.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label285.Visible = False
        '
        'Label286
        '
        Me.Label286.BackColor = System.Drawing.SystemColors.Control
        Me.Label286.Location = New System.Drawing.Point(2, 127)
        Me.Label286.Name = "Label286"
        Me.Label286.Size = New System.Drawing.Size(90, 19)
        Me.Label286.TabIndex = 126
        Me.Label286.Text = "番地"
        Me.Label286.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label287
        '
        Me.Label287.BackColor = System.Drawing.SystemColors.Control
        Me.Label287.Location = New System.Drawing.Point(2, 107)
        Me.Label287.Name = "Label287"
        Me.Label287.Size = New System.Drawing.Size(90, 19)
        Me.Label287.TabIndex = 125
        Me.Label287.Text = "区町村"
        Me.Label287.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label288
        '
        Me.Label288.BackColor = System.Drawing.SystemColors.Control
        Me.Label288.Location = New System.Drawing.Point(240, 85)
        Me.Label288.Name = "Label288"
        Me.Label288.Size = New System.Drawing.Size(43, 19)
        Me.Label288.TabIndex = 124
        Me.Label288.Text = "市区郡"
        Me.Label288.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtKanriAdd_5_4
        '
        Me.txtKanriAdd_5_4.BackColor = System.Drawing.Color.White
        Me.txtKanriAdd_5_4.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtKanriAdd_5_4.Location = New System.Drawing.Point(122, 125)
        Me.txtKanriAdd_5_4.Name = "txtKanriAdd_5_4"
        Me.txtKanriAdd_5_4.Size = New System.Drawing.Size(495, 19)
        Me.txtKanriAdd_5_4.TabIndex = 12
        '
        'txtKanriAdd_5_3
        '
        Me.txtKanriAdd_5_3.BackColor = System.Drawing.Color.White
        Me.txtKanriAdd_5_3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtKanriAdd_5_3.Location = New System.Drawing.Point(122, 105)
        Me.txtKanriAdd_5_3.Name = "txtKanriAdd_5_3"
        Me.txtKanriAdd_5_3.Size = New System.Drawing.Size(495, 19)
        Me.txtKanriAdd_5_3.TabIndex = 11
        '
        'Label289
        '
        Me.Label289.BackColor = System.Drawing.SystemColors.Control
        Me.Label289.Location = New System.Drawing.Point(2, 87)
        Me.Label289.Name = "Label289"
        Me.Label289.Size = New System.Drawing.Size(90, 19)
        Me.Label289.TabIndex = 120
        Me.Label289.Text = "都道府県"
        Me.Label289.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtKanriAdd_5_2
        '
        Me.txtKanriAdd_5_2.BackColor = System.Drawing.Color.White
        Me.txtKanriAdd_5_2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtKanriAdd_5_2.Location = New System.Drawing.Point(284, 85)
        Me.txtKanriAdd_5_2.Name = "txtKanriAdd_5_2"
        Me.txtKanriAdd_5_2.Size = New System.Drawing.Size(333, 19)
        Me.txtKanriAdd_5_2.TabIndex = 10
        '
        'Label290
        '
        Me.Label290.BackColor = System.Drawing.SystemColors.Control
        Me.Label290.Location = New System.Drawing.Point(248, 164)
        Me.Label290.Name = "Label290"
        Me.Label290.Size = New System.Drawing.Size(90, 19)
        Me.Label290.TabIndex = 118
        Me.Label290.Text = "郵便番号"
        Me.Label290.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label290.Visible = False
        '
        'Label291
        '
        Me.Label291.BackColor = System.Drawing.SystemColors.Control
        Me.Label291.Location = New System.Drawing.Point(600, 64)
        Me.Label291.Name = "Label291"
        Me.Label291.Size = New System.Drawing.Size(25, 19)
        Me.Label291.TabIndex = 116
        Me.Label291.Text = "号"
        Me.Label291.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtKanriJimuNo_5
        '
        Me.txtKanriJimuNo_5.BackColor = System.Drawing.Color.White
        Me.txtKanriJimuNo_5.ImeMode = System.Windows.Forms.ImeMode.Alpha
        Me.txtKanriJimuNo_5.Location = New System.Drawing.Point(490, 64)
        Me.txtKanriJimuNo_5.Name = "txtKanriJimuNo_5"
        Me.txtKanriJimuNo_5.Size = New System.Drawing.Size(106, 19)
        Me.txtKanriJimuNo_5.TabIndex = 7
        '
        'Label292
        '
        Me.Label292.AutoSize = True
        Me.Label292.BackColor = System.Drawing.SystemColors.Control
        Me.Label292.Location = New System.Drawing.Point(424, 67)
        Me.Label292.Name = "Label292"
        Me.Label292.Size = New System.Drawing.Size(65, 12)
        Me.Label292.TabIndex = 114
        Me.Label292.Text = "知事登録第"
        Me.Label292.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label293
        '
        Me.Label293.BackColor = System.Drawing.SystemColors.Control
        Me.Label293.Location = New System.Drawing.Point(240, 64)
        Me.Label293.Name = "Label293"
        Me.Label293.Size = New System.Drawing.Size(81, 19)
        Me.Label293.TabIndex = 112
        Me.Label293.Text = "建築士事務所"
        Me.Label293.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label294
        '
        Me.Label294.BackColor = System.Drawing.SystemColors.Control
        Me.Label294.Location = New System.Drawing.Point(2, 64)
        Me.Label294.Name = "Label294"
        Me.Label294.Size = New System.Drawing.Size(90, 19)
        Me.Label294.TabIndex = 110
        Me.Label294.Text = "建築士事務所名"
        Me.Label294.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label295
        '
        Me.Label295.BackColor = System.Drawing.SystemColors.Control
        Me.Label295.Location = New System.Drawing.Point(2, 44)
        Me.Label295.Name = "Label295"
        Me.Label295.Size = New System.Drawing.Size(90, 19)
        Me.Label295.TabIndex = 109
        Me.Label295.Text = "氏名"
        Me.Label295.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtKanriName_5
        '
        Me.txtKanriName_5.BackColor = System.Drawing.Color.White
        Me.txtKanriName_5.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtKanriName_5.Location = New System.Drawing.Point(122, 43)
        Me.txtKanriName_5.Name = "txtKanriName_5"
        Me.txtKanriName_5.Size = New System.Drawing.Size(495, 19)
        Me.txtKanriName_5.TabIndex = 4
        '
        'Label296
        '
        Me.Label296.BackColor = System.Drawing.SystemColors.Control
        Me.Label296.Location = New System.Drawing.Point(2, 24)
        Me.Label296.Name = "Label296"
        Me.Label296.Size = New System.Drawing.Size(90, 19)
        Me.Label296.TabIndex = 107
        Me.Label296.Text = "会社名"
        Me.Label296.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtKanriComp_5
        '
        Me.txtKanriComp_5.BackColor = System.Drawing.Color.White
        Me.txtKanriComp_5.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtKanriComp_5.Location = New System.Drawing.Point(122, 23)
        Me.txtKanriComp_5.Name = "txtKanriComp_5"
        Me.txtKanriComp_5.Size = New System.Drawing.Size(495, 19)
        Me.txtKanriComp_5.TabIndex = 3
        '
        'Label297
        '
        Me.Label297.BackColor = System.Drawing.SystemColors.Control
        Me.Label297.Location = New System.Drawing.Point(600, 5)
        Me.Label297.Name = "Label297"
        Me.Label297.Size = New System.Drawing.Size(25, 19)
        Me.Label297.TabIndex = 105
        Me.Label297.Text = "号"
        Me.Label297.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtKanriShikakuNo_5
        '
        Me.txtKanriShikakuNo_5.BackColor = System.Drawing.Color.White
        Me.txtKanriShikakuNo_5.ImeMode = System.Windows.Forms.ImeMode.Alpha
        Me.txtKanriShikakuNo_5.Location = New System.Drawing.Point(490, 3)
        Me.txtKanriShikakuNo_5.Name = "txtKanriShikakuNo_5"
        Me.txtKanriShikakuNo_5.Size = New System.Drawing.Size(106, 19)
        Me.txtKanriShikakuNo_5.TabIndex = 2
        '
        'Label298
        '
        Me.Label298.AutoSize = True
        Me.Label298.BackColor = System.Drawing.SystemColors.Control
        Me.Label298.Location = New System.Drawing.Point(444, 5)
        Me.Label298.Name = "Label298"
        Me.Label298.Size = New System.Drawing.Size(45, 12)
        Me.Label298.TabIndex = 103
        Me.Label298.Text = "登録 第"
        Me.Label298.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label299
        '
        Me.Label299.BackColor = System.Drawing.SystemColors.Control
        Me.Label299.Location = New System.Drawing.Point(234, 5)
        Me.Label299.Name = "Label299"
        Me.Label299.Size = New System.Drawing.Size(81, 19)
        Me.Label299.TabIndex = 101
        Me.Label299.Text = "建築士"
        Me.Label299.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label300
        '
        Me.Label300.BackColor = System.Drawing.SystemColors.Control
        Me.Label300.Location = New System.Drawing.Point(2, 4)
        Me.Label300.Name = "Label300"
        Me.Label300.Size = New System.Drawing.Size(90, 19)
        Me.Label300.TabIndex = 81
        Me.Label300.Text = "資格"
        Me.Label300.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label301
        '
        Me.Label301.BackColor = System.Drawing.SystemColors.Control
        Me.Label301.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label301.ForeColor = System.Drawing.Color.Green
        Me.Label301.Location = New System.Drawing.Point(14, 1078)
        Me.Label301.Name = "Label301"
        Me.Label301.Size = New System.Drawing.Size(161, 20)
        Me.Label301.TabIndex = 232
        Me.Label301.Text = "代表者以外の工事監理者５"
        Me.Label301.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label301.Visible = False
        '
        'Label502
        '
        Me.Label502.BackColor = System.Drawing.Color.Green
        Me.Label502.ForeColor = System.Drawing.Color.White
        Me.Label502.Location = New System.Drawing.Point(14, 870)
        Me.Label502.Name = "Label502"
        Me.Label502.Size = New System.Drawing.Size(720, 2)
        Me.Label502.TabIndex = 228
        Me.Label502.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label502.Visible = False
        '
        'Label72
        '
        Me.Label72.BackColor = System.Drawing.Color.Green
        Me.Label72.ForeColor = System.Drawing.Color.White
        Me.Label72.Location = New System.Drawing.Point(14, 746)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(720, 2)
        Me.Label72.TabIndex = 233
        Me.Label72.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label501
        '
        Me.Label501.BackColor = System.Drawing.Color.Green
        Me.Label501.ForeColor = System.Drawing.Color.White
        Me.Label501.Location = New System.Drawing.Point(14, 510)
        Me.Label501.Name = "Label501"
        Me.Label501.Size = New System.Drawing.Size(720, 2)
        Me.Label501.TabIndex = 227
        Me.Label501.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlKanri4
        '
        Me.pnlKanri4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlKanri4.Controls.Add(Me.cmbKanriShikakuTouroku_4)
        Me.pnlKanri4.Controls.Add(Me.cmbKanriShikaku_4)
        Me.pnlKanri4.Controls.Add(Me.cmbKanriJimuTouroku_4)
        Me.pnlKanri4.Controls.Add(Me.cmbKanriJimu_4)
        Me.pnlKanri4.Controls.Add(Me.txtKanriTel_4)
        Me.pnlKanri4.Controls.Add(Me.cmbKanriAdd_4_1)
        Me.pnlKanri4.Controls.Add(Me.txtKanriZip_4)
        Me.pnlKanri4.Controls.Add(Me.btnKanriClear4)
        Me.pnlKanri4.Controls.Add(Me.btnKanriSave4)
        Me.pnlKanri4.Controls.Add(Me.btnKanriRef4)
        Me.pnlKanri4.Controls.Add(Me.Label302)
        Me.pnlKanri4.Controls.Add(Me.Label303)
        Me.pnlKanri4.Controls.Add(Me.Label304)
        Me.pnlKanri4.Controls.Add(Me.Label305)
        Me.pnlKanri4.Controls.Add(Me.txtKanriAdd_4_4)
        Me.pnlKanri4.Controls.Add(Me.txtKanriAdd_4_3)
        Me.pnlKanri4.Controls.Add(Me.Label306)
        Me.pnlKanri4.Controls.Add(Me.txtKanriAdd_4_2)
        Me.pnlKanri4.Controls.Add(Me.Label307)
        Me.pnlKanri4.Controls.Add(Me.Label308)
        Me.pnlKanri4.Controls.Add(Me.txtKanriJimuNo_4)
        Me.pnlKanri4.Controls.Add(Me.Label309)
        Me.pnlKanri4.Controls.Add(Me.Label310)
        Me.pnlKanri4.Controls.Add(Me.Label311)
        Me.pnlKanri4.Controls.Add(Me.Label312)
        Me.pnlKanri4.Controls.Add(Me.txtKanriName_4)
        Me.pnlKanri4.Controls.Add(Me.Label313)
        Me.pnlKanri4.Controls.Add(Me.txtKanriComp_4)
        Me.pnlKanri4.Controls.Add(Me.Label314)
        Me.pnlKanri4.Controls.Add(Me.txtKanriShikakuNo_4)
        Me.pnlKanri4.Controls.Add(Me.Label315)
        Me.pnlKanri4.Controls.Add(Me.Label316)
        Me.pnlKanri4.Controls.Add(Me.Label317)
        Me.pnlKanri4.Location = New System.Drawing.Point(16, 881)
        Me.pnlKanri4.Name = "pnlKanri4"
        Me.pnlKanri4.Size = New System.Drawing.Size(707, 190)
        Me.pnlKanri4.TabIndex = 222
        Me.pnlKanri4.Visible = False
        '
        'cmbKanriShikakuTouroku_4
        '
        Me.cmbKanriShikakuTouroku_4.FormattingEnabled = True
        Me.cmbKanriShikakuTouroku_4.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmbKanriShikakuTouroku_4.Location = New System.Drawing.Point(318, 2)
        Me.cmbKanriShikakuTouroku_4.Name = "cmbKanriShikakuTouroku_4"
        Me.cmbKanriShikakuTouroku_4.Size = New System.Drawing.Size(106, 20)
        Me.cmbKanriShikakuTouroku_4.TabIndex = 1
        '
        'cmbKanriShikaku_4
        '
        Me.cmbKanriShikaku_4.FormattingEnabled = True
        Me.cmbKanriShikaku_4.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmbKanriShikaku_4.Location = New System.Drawing.Point(122, 2)
        Me.cmbKanriShikaku_4.Name = "cmbKanriShikaku_4"
        Me.cmbKanriShikaku_4.Size = New System.Drawing.Size(106, 20)
        Me.cmbKanriShikaku_4.TabIndex = 0
        '
        'cmbKanriJimuTouroku_4
        '
        Me.cmbKanriJimuTouroku_4.FormattingEnabled = True
        Me.cmbKanriJimuTouroku_4.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmbKanriJimuTouroku_4.Location = New System.Drawing.Point(318, 63)
        Me.cmbKanriJimuTouroku_4.Name = "cmbKanriJimuTouroku_4"
        Me.cmbKanriJimuTouroku_4.Size = New System.Drawing.Size(106, 20)
        Me.cmbKanriJimuTouroku_4.TabIndex = 6
        '
        'cmbKanriJimu_4
        '
        Me.cmbKanriJimu_4.FormattingEnabled = True
        Me.cmbKanriJimu_4.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmbKanriJimu_4.Location = New System.Drawing.Point(122, 63)
        Me.cmbKanriJimu_4.Name = "cmbKanriJimu_4"
        Me.cmbKanriJimu_4.Size = New System.Drawing.Size(106, 20)
        Me.cmbKanriJimu_4.TabIndex = 5
        '
        'txtKanriTel_4
        '
        Me.txtKanriTel_4.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKanriTel_4.Location = New System.Drawing.Point(122, 164)
        Me.txtKanriTel_4.Name = "txtKanriTel_4"
        Me.txtKanriTel_4.Size = New System.Drawing.Size(120, 19)
        Me.txtKanriTel_4.TabIndex = 13
        Me.txtKanriTel_4.Visible = False
        '
        'cmbKanriAdd_4_1
        '
        Me.cmbKanriAdd_4_1.FormattingEnabled = True
        Me.cmbKanriAdd_4_1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmbKanriAdd_4_1.Location = New System.Drawing.Point(122, 84)
        Me.cmbKanriAdd_4_1.Name = "cmbKanriAdd_4_1"
        Me.cmbKanriAdd_4_1.Size = New System.Drawing.Size(106, 20)
        Me.cmbKanriAdd_4_1.TabIndex = 9
        '
        'txtKanriZip_4
        '
        Me.txtKanriZip_4.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKanriZip_4.Location = New System.Drawing.Point(368, 163)
        Me.txtKanriZip_4.Mask = "000-0000"
        Me.txtKanriZip_4.Name = "txtKanriZip_4"
        Me.txtKanriZip_4.Size = New System.Drawing.Size(85, 19)
        Me.txtKanriZip_4.TabIndex = 8
        Me.txtKanriZip_4.Visible = False
        '
        'btnKanriClear4
        '
        Me.btnKanriClear4.Location = New System.Drawing.Point(622, 47)
        Me.btnKanriClear4.Name = "btnKanriClear4"
        Me.btnKanriClear4.Size = New System.Drawing.Size(75, 23)
        Me.btnKanriClear4.TabIndex = 16
        Me.btnKanriClear4.Text = "クリア"
        Me.btnKanriClear4.UseVisualStyleBackColor = True
        '
        'btnKanriSave4
        '
        Me.btnKanriSave4.Location = New System.Drawing.Point(622, 25)
        Me.btnKanriSave4.Name = "btnKanriSave4"
        Me.btnKanriSave4.Size = New System.Drawing.Size(75, 23)
        Me.btnKanriSave4.TabIndex = 15
        Me.btnKanriSave4.Text = "登録"
        Me.btnKanriSave4.UseVisualStyleBackColor = True
        '
        'btnKanriRef4
        '
        Me.btnKanriRef4.Location = New System.Drawing.Point(622, 3)
        Me.btnKanriRef4.Name = "btnKanriRef4"
        Me.btnKanriRef4.Size = New System.Drawing.Size(75, 23)
        Me.btnKanriRef4.TabIndex = 14
        Me.btnKanriRef4.Text = "参照"
        Me.btnKanriRef4.UseVisualStyleBackColor = True
        '
        'Label302
        '
        Me.Label302.BackColor = System.Drawing.SystemColors.Control
        Me.Label302.Location = New System.Drawing.Point(2, 164)
        Me.Label302.Name = "Label302"
        Me.Label302.Size = New System.Drawing.Size(90, 19)
        Me.Label302.TabIndex = 159
        Me.Label302.Text = "電話番号"
        Me.Label302.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label302.Visible = False
        '
        'Label303
        '
        Me.Label303.BackColor = System.Drawing.SystemColors.Control
        Me.Label303.Location = New System.Drawing.Point(2, 126)
        Me.Label303.Name = "Label303"
        Me.Label303.Size = New System.Drawing.Size(90, 19)
        Me.Label303.TabIndex = 126
        Me.Label303.Text = "番地"
        Me.Label303.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label304
        '
        Me.Label304.BackColor = System.Drawing.SystemColors.Control
        Me.Label304.Location = New System.Drawing.Point(2, 106)
        Me.Label304.Name = "Label304"
        Me.Label304.Size = New System.Drawing.Size(90, 19)
        Me.Label304.TabIndex = 125
        Me.Label304.Text = "区町村"
        Me.Label304.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label305
        '
        Me.Label305.BackColor = System.Drawing.SystemColors.Control
        Me.Label305.Location = New System.Drawing.Point(240, 85)
        Me.Label305.Name = "Label305"
        Me.Label305.Size = New System.Drawing.Size(43, 19)
        Me.Label305.TabIndex = 124
        Me.Label305.Text = "市区郡"
        Me.Label305.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtKanriAdd_4_4
        '
        Me.txtKanriAdd_4_4.BackColor = System.Drawing.Color.White
        Me.txtKanriAdd_4_4.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtKanriAdd_4_4.Location = New System.Drawing.Point(122, 125)
        Me.txtKanriAdd_4_4.Name = "txtKanriAdd_4_4"
        Me.txtKanriAdd_4_4.Size = New System.Drawing.Size(495, 19)
        Me.txtKanriAdd_4_4.TabIndex = 12
        '
        'txtKanriAdd_4_3
        '
        Me.txtKanriAdd_4_3.BackColor = System.Drawing.Color.White
        Me.txtKanriAdd_4_3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtKanriAdd_4_3.Location = New System.Drawing.Point(122, 105)
        Me.txtKanriAdd_4_3.Name = "txtKanriAdd_4_3"
        Me.txtKanriAdd_4_3.Size = New System.Drawing.Size(495, 19)
        Me.txtKanriAdd_4_3.TabIndex = 11
        '
        'Label306
        '
        Me.Label306.BackColor = System.Drawing.SystemColors.Control
        Me.Label306.Location = New System.Drawing.Point(2, 86)
        Me.Label306.Name = "Label306"
        Me.Label306.Size = New System.Drawing.Size(90, 19)
        Me.Label306.TabIndex = 120
        Me.Label306.Text = "都道府県"
        Me.Label306.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtKanriAdd_4_2
        '
        Me.txtKanriAdd_4_2.BackColor = System.Drawing.Color.White
        Me.txtKanriAdd_4_2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtKanriAdd_4_2.Location = New System.Drawing.Point(284, 85)
        Me.txtKanriAdd_4_2.Name = "txtKanriAdd_4_2"
        Me.txtKanriAdd_4_2.Size = New System.Drawing.Size(333, 19)
        Me.txtKanriAdd_4_2.TabIndex = 10
        '
        'Label307
        '
        Me.Label307.BackColor = System.Drawing.SystemColors.Control
        Me.Label307.Location = New System.Drawing.Point(248, 164)
        Me.Label307.Name = "Label307"
        Me.Label307.Size = New System.Drawing.Size(65, 19)
        Me.Label307.TabIndex = 118
        Me.Label307.Text = "郵便番号"
        Me.Label307.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label307.Visible = False
        '
        'Label308
        '
        Me.Label308.BackColor = System.Drawing.SystemColors.Control
        Me.Label308.Location = New System.Drawing.Point(600, 64)
        Me.Label308.Name = "Label308"
        Me.Label308.Size = New System.Drawing.Size(25, 19)
        Me.Label308.TabIndex = 116
        Me.Label308.Text = "号"
        Me.Label308.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtKanriJimuNo_4
        '
        Me.txtKanriJimuNo_4.BackColor = System.Drawing.Color.White
        Me.txtKanriJimuNo_4.ImeMode = System.Windows.Forms.ImeMode.Alpha
        Me.txtKanriJimuNo_4.Location = New System.Drawing.Point(490, 64)
        Me.txtKanriJimuNo_4.Name = "txtKanriJimuNo_4"
        Me.txtKanriJimuNo_4.Size = New System.Drawing.Size(106, 19)
        Me.txtKanriJimuNo_4.TabIndex = 7
        '
        'Label309
        '
        Me.Label309.AutoSize = True
        Me.Label309.BackColor = System.Drawing.SystemColors.Control
        Me.Label309.Location = New System.Drawing.Point(424, 67)
        Me.Label309.Name = "Label309"
        Me.Label309.Size = New System.Drawing.Size(65, 12)
        Me.Label309.TabIndex = 114
        Me.Label309.Text = "知事登録第"
        Me.Label309.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label310
        '
        Me.Label310.BackColor = System.Drawing.SystemColors.Control
        Me.Label310.Location = New System.Drawing.Point(240, 64)
        Me.Label310.Name = "Label310"
        Me.Label310.Size = New System.Drawing.Size(81, 19)
        Me.Label310.TabIndex = 112
        Me.Label310.Text = "建築士事務所"
        Me.Label310.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label311
        '
        Me.Label311.BackColor = System.Drawing.SystemColors.Control
        Me.Label311.Location = New System.Drawing.Point(2, 64)
        Me.Label311.Name = "Label311"
        Me.Label311.Size = New System.Drawing.Size(90, 19)
        Me.Label311.TabIndex = 110
        Me.Label311.Text = "建築士事務所名"
        Me.Label311.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label312
        '
        Me.Label312.BackColor = System.Drawing.SystemColors.Control
        Me.Label312.Location = New System.Drawing.Point(2, 44)
        Me.Label312.Name = "Label312"
        Me.Label312.Size = New System.Drawing.Size(90, 19)
        Me.Label312.TabIndex = 109
        Me.Label312.Text = "氏名"
        Me.Label312.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtKanriName_4
        '
        Me.txtKanriName_4.BackColor = System.Drawing.Color.White
        Me.txtKanriName_4.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtKanriName_4.Location = New System.Drawing.Point(122, 43)
        Me.txtKanriName_4.Name = "txtKanriName_4"
        Me.txtKanriName_4.Size = New System.Drawing.Size(495, 19)
        Me.txtKanriName_4.TabIndex = 4
        '
        'Label313
        '
        Me.Label313.BackColor = System.Drawing.SystemColors.Control
        Me.Label313.Location = New System.Drawing.Point(2, 24)
        Me.Label313.Name = "Label313"
        Me.Label313.Size = New System.Drawing.Size(90, 19)
        Me.Label313.TabIndex = 107
        Me.Label313.Text = "会社名"
        Me.Label313.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtKanriComp_4
        '
        Me.txtKanriComp_4.BackColor = System.Drawing.Color.White
        Me.txtKanriComp_4.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtKanriComp_4.Location = New System.Drawing.Point(122, 23)
        Me.txtKanriComp_4.Name = "txtKanriComp_4"
        Me.txtKanriComp_4.Size = New System.Drawing.Size(495, 19)
        Me.txtKanriComp_4.TabIndex = 3
        '
        'Label314
        '
        Me.Label314.BackColor = System.Drawing.SystemColors.Control
        Me.Label314.Location = New System.Drawing.Point(600, 5)
        Me.Label314.Name = "Label314"
        Me.Label314.Size = New System.Drawing.Size(25, 19)
        Me.Label314.TabIndex = 105
        Me.Label314.Text = "号"
        Me.Label314.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtKanriShikakuNo_4
        '
        Me.txtKanriShikakuNo_4.BackColor = System.Drawing.Color.White
        Me.txtKanriShikakuNo_4.ImeMode = System.Windows.Forms.ImeMode.Alpha
        Me.txtKanriShikakuNo_4.Location = New System.Drawing.Point(490, 3)
        Me.txtKanriShikakuNo_4.Name = "txtKanriShikakuNo_4"
        Me.txtKanriShikakuNo_4.Size = New System.Drawing.Size(106, 19)
        Me.txtKanriShikakuNo_4.TabIndex = 2
        '
        'Label315
        '
        Me.Label315.AutoSize = True
        Me.Label315.BackColor = System.Drawing.SystemColors.Control
        Me.Label315.Location = New System.Drawing.Point(444, 5)
        Me.Label315.Name = "Label315"
        Me.Label315.Size = New System.Drawing.Size(45, 12)
        Me.Label315.TabIndex = 103
        Me.Label315.Text = "登録 第"
        Me.Label315.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label316
        '
        Me.Label316.BackColor = System.Drawing.SystemColors.Control
        Me.Label316.Location = New System.Drawing.Point(234, 5)
        Me.Label316.Name = "Label316"
        Me.Label316.Size = New System.Drawing.Size(81, 19)
        Me.Label316.TabIndex = 101
        Me.Label316.Text = "建築士"
        Me.Label316.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label317
        '
        Me.Label317.BackColor = System.Drawing.SystemColors.Control
        Me.Label317.Location = New System.Drawing.Point(2, 4)
        Me.Label317.Name = "Label317"
        Me.Label317.Size = New System.Drawing.Size(90, 19)
        Me.Label317.TabIndex = 81
        Me.Label317.Text = "資格"
        Me.Label317.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label318
        '
        Me.Label318.BackColor = System.Drawing.SystemColors.Control
        Me.Label318.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label318.ForeColor = System.Drawing.Color.Green
        Me.Label318.Location = New System.Drawing.Point(14, 850)
        Me.Label318.Name = "Label318"
        Me.Label318.Size = New System.Drawing.Size(161, 20)
        Me.Label318.TabIndex = 226
        Me.Label318.Text = "代表者以外の工事監理者４"
        Me.Label318.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label318.Visible = False
        '
        'pnlKanri3
        '
        Me.pnlKanri3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlKanri3.Controls.Add(Me.cmbKanriShikakuTouroku_3)
        Me.pnlKanri3.Controls.Add(Me.cmbKanriShikaku_3)
        Me.pnlKanri3.Controls.Add(Me.cmbKanriJimuTouroku_3)
        Me.pnlKanri3.Controls.Add(Me.cmbKanriJimu_3)
        Me.pnlKanri3.Controls.Add(Me.txtKanriTel_3)
        Me.pnlKanri3.Controls.Add(Me.cmbKanriAdd_3_1)
        Me.pnlKanri3.Controls.Add(Me.txtKanriZip_3)
        Me.pnlKanri3.Controls.Add(Me.btnKanriClear3)
        Me.pnlKanri3.Controls.Add(Me.btnKanriSave3)
        Me.pnlKanri3.Controls.Add(Me.btnKanriRef3)
        Me.pnlKanri3.Controls.Add(Me.Label319)
        Me.pnlKanri3.Controls.Add(Me.Label320)
        Me.pnlKanri3.Controls.Add(Me.Label321)
        Me.pnlKanri3.Controls.Add(Me.Label322)
        Me.pnlKanri3.Controls.Add(Me.txtKanriAdd_3_4)
        Me.pnlKanri3.Controls.Add(Me.txtKanriAdd_3_3)
        Me.pnlKanri3.Controls.Add(Me.Label323)
        Me.pnlKanri3.Controls.Add(Me.txtKanriAdd_3_2)
        Me.pnlKanri3.Controls.Add(Me.Label324)
        Me.pnlKanri3.Controls.Add(Me.Label325)
        Me.pnlKanri3.Controls.Add(Me.txtKanriJimuNo_3)
        Me.pnlKanri3.Controls.Add(Me.Label326)
        Me.pnlKanri3.Controls.Add(Me.Label327)
        Me.pnlKanri3.Controls.Add(Me.Label328)
        Me.pnlKanri3.Controls.Add(Me.Label329)
        Me.pnlKanri3.Controls.Add(Me.txtKanriName_3)
        Me.pnlKanri3.Controls.Add(Me.Label330)
        Me.pnlKanri3.Controls.Add(Me.txtKanriComp_3)
        Me.pnlKanri3.Controls.Add(Me.Label331)
        Me.pnlKanri3.Controls.Add(Me.txtKanriShikakuNo_3)
        Me.pnlKanri3.Controls.Add(Me.Label332)
        Me.pnlKanri3.Controls.Add(Me.Label333)
        Me.pnlKanri3.Controls.Add(Me.Label334)
        Me.pnlKanri3.Location = New System.Drawing.Point(16, 519)
        Me.pnlKanri3.Name = "pnlKanri3"
        Me.pnlKanri3.Size = New System.Drawing.Size(707, 190)
        Me.pnlKanri3.TabIndex = 219
        '
        'cmbKanriShikakuTouroku_3
        '
        Me.cmbKanriShikakuTouroku_3.FormattingEnabled = True
        Me.cmbKanriShikakuTouroku_3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmbKanriShikakuTouroku_3.Location = New System.Drawing.Point(318, 2)
        Me.cmbKanriShikakuTouroku_3.Name = "cmbKanriShikakuTouroku_3"
        Me.cmbKanriShikakuTouroku_3.Size = New System.Drawing.Size(106, 20)
        Me.cmbKanriShikakuTouroku_3.TabIndex = 1
        '
        'cmbKanriShikaku_3
        '
        Me.cmbKanriShikaku_3.FormattingEnabled = True
        Me.cmbKanriShikaku_3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmbKanriShikaku_3.Location = New System.Drawing.Point(122, 2)
        Me.cmbKanriShikaku_3.Name = "cmbKanriShikaku_3"
        Me.cmbKanriShikaku_3.Size = New System.Drawing.Size(106, 20)
        Me.cmbKanriShikaku_3.TabIndex = 0
        '
        'cmbKanriJimuTouroku_3
        '
        Me.cmbKanriJimuTouroku_3.FormattingEnabled = True
        Me.cmbKanriJimuTouroku_3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmbKanriJimuTouroku_3.Location = New System.Drawing.Point(318, 63)
        Me.cmbKanriJimuTouroku_3.Name = "cmbKanriJimuTouroku_3"
        Me.cmbKanriJimuTouroku_3.Size = New System.Drawing.Size(106, 20)
        Me.cmbKanriJimuTouroku_3.TabIndex = 6
        '
        'cmbKanriJimu_3
        '
        Me.cmbKanriJimu_3.FormattingEnabled = True
        Me.cmbKanriJimu_3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmbKanriJimu_3.Location = New System.Drawing.Point(122, 63)
        Me.cmbKanriJimu_3.Name = "cmbKanriJimu_3"
        Me.cmbKanriJimu_3.Size = New System.Drawing.Size(106, 20)
        Me.cmbKanriJimu_3.TabIndex = 5
        '
        'txtKanriTel_3
        '
        Me.txtKanriTel_3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKanriTel_3.Location = New System.Drawing.Point(122, 164)
        Me.txtKanriTel_3.Name = "txtKanriTel_3"
        Me.txtKanriTel_3.Size = New System.Drawing.Size(120, 19)
        Me.txtKanriTel_3.TabIndex = 13
        Me.txtKanriTel_3.Visible = False
        '
        'cmbKanriAdd_3_1
        '
        Me.cmbKanriAdd_3_1.FormattingEnabled = True
        Me.cmbKanriAdd_3_1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmbKanriAdd_3_1.Location = New System.Drawing.Point(122, 84)
        Me.cmbKanriAdd_3_1.Name = "cmbKanriAdd_3_1"
        Me.cmbKanriAdd_3_1.Size = New System.Drawing.Size(106, 20)
        Me.cmbKanriAdd_3_1.TabIndex = 9
        '
        'txtKanriZip_3
        '
        Me.txtKanriZip_3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKanriZip_3.Location = New System.Drawing.Point(368, 163)
        Me.txtKanriZip_3.Mask = "000-0000"
        Me.txtKanriZip_3.Name = "txtKanriZip_3"
        Me.txtKanriZip_3.Size = New System.Drawing.Size(85, 19)
        Me.txtKanriZip_3.TabIndex = 8
        Me.txtKanriZip_3.Visible = False
        '
        'btnKanriClear3
        '
        Me.btnKanriClear3.Location = New System.Drawing.Point(622, 47)
        Me.btnKanriClear3.Name = "btnKanriClear3"
        Me.btnKanriClear3.Size = New System.Drawing.Size(75, 23)
        Me.btnKanriClear3.TabIndex = 16
        Me.btnKanriClear3.Text = "クリア"
        Me.btnKanriClear3.UseVisualStyleBackColor = True
        '
        'btnKanriSave3
        '
        Me.btnKanriSave3.Location = New System.Drawing.Point(622, 25)
        Me.btnKanriSave3.Name = "btnKanriSave3"
        Me.btnKanriSave3.Size = New System.Drawing.Size(75, 23)
        Me.btnKanriSave3.TabIndex = 15
        Me.btnKanriSave3.Text = "登録"
        Me.btnKanriSave3.UseVisualStyleBackColor = True
        '
        'btnKanriRef3
        '
        Me.btnKanriRef3.Location = New System.Drawing.Point(622, 3)
        Me.btnKanriRef3.Name = "btnKanriRef3"
        Me.btnKanriRef3.Size = New System.Drawing.Size(75, 23)
        Me.btnKanriRef3.TabIndex = 14
        Me.btnKanriRef3.Text = "参照"
        Me.btnKanriRef3.UseVisualStyleBackColor = True
        '
        'Label319
        '
        Me.Label319.BackColor = System.Drawing.SystemColors.Control
        Me.Label319.Location = New System.Drawing.Point(2, 164)
        Me.Label319.Name = "Label319"
        Me.Label319.Size = New System.Drawing.Size(90, 19)
        Me.Label319.TabIndex = 159
        Me.Label319.Text = "電話番号"
        Me.Label319.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label319.Visible = False
        '
        'Label320
        '
        Me.Label320.BackColor = System.Drawing.SystemColors.Control
        Me.Label320.Location = New System.Drawing.Point(2, 127)
        Me.Label320.Name = "Label320"
        Me.Label320.Size = New System.Drawing.Size(90, 19)
        Me.Label320.TabIndex = 126
        Me.Label320.Text = "番地"
        Me.Label320.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label321
        '
        Me.Label321.BackColor = System.Drawing.SystemColors.Control
        Me.Label321.Location = New System.Drawing.Point(2, 107)
        Me.Label321.Name = "Label321"
        Me.Label321.Size = New System.Drawing.Size(90, 19)
        Me.Label321.TabIndex = 125
        Me.Label321.Text = "区町村"
        Me.Label321.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label322
        '
        Me.Label322.BackColor = System.Drawing.SystemColors.Control
        Me.Label322.Location = New System.Drawing.Point(240, 85)
        Me.Label322.Name = "Label322"
        Me.Label322.Size = New System.Drawing.Size(43, 19)
        Me.Label322.TabIndex = 124
        Me.Label322.Text = "市区郡"
        Me.Label322.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtKanriAdd_3_4
        '
        Me.txtKanriAdd_3_4.BackColor = System.Drawing.Color.White
        Me.txtKanriAdd_3_4.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtKanriAdd_3_4.Location = New System.Drawing.Point(122, 125)
        Me.txtKanriAdd_3_4.Name = "txtKanriAdd_3_4"
        Me.txtKanriAdd_3_4.Size = New System.Drawing.Size(495, 19)
        Me.txtKanriAdd_3_4.TabIndex = 12
        '
        'txtKanriAdd_3_3
        '
        Me.txtKanriAdd_3_3.BackColor = System.Drawing.Color.White
        Me.txtKanriAdd_3_3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtKanriAdd_3_3.Location = New System.Drawing.Point(122, 105)
        Me.txtKanriAdd_3_3.Name = "txtKanriAdd_3_3"
        Me.txtKanriAdd_3_3.Size = New System.Drawing.Size(495, 19)
        Me.txtKanriAdd_3_3.TabIndex = 11
        '
        'Label323
        '
        Me.Label323.BackColor = System.Drawing.SystemColors.Control
        Me.Label323.Location = New System.Drawing.Point(2, 87)
        Me.Label323.Name = "Label323"
        Me.Label323.Size = New System.Drawing.Size(90, 19)
        Me.Label323.TabIndex = 120
        Me.Label323.Text = "都道府県"
        Me.Label323.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtKanriAdd_3_2
        '
        Me.txtKanriAdd_3_2.BackColor = System.Drawing.Color.White
        Me.txtKanriAdd_3_2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtKanriAdd_3_2.Location = New System.Drawing.Point(284, 85)
        Me.txtKanriAdd_3_2.Name = "txtKanriAdd_3_2"
        Me.txtKanriAdd_3_2.Size = New System.Drawing.Size(333, 19)
        Me.txtKanriAdd_3_2.TabIndex = 10
        '
        'Label324
        '
        Me.Label324.BackColor = System.Drawing.SystemColors.Control
        Me.Label324.Location = New System.Drawing.Point(248, 164)
        Me.Label324.Name = "Label324"
        Me.Label324.Size = New System.Drawing.Size(59, 19)
        Me.Label324.TabIndex = 118
        Me.Label324.Text = "郵便番号"
        Me.Label324.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label324.Visible = False
        '
        'Label325
        '
        Me.Label325.BackColor = System.Drawing.SystemColors.Control
        Me.Label325.Location = New System.Drawing.Point(600, 64)
        Me.Label325.Name = "Label325"
        Me.Label325.Size = New System.Drawing.Size(25, 19)
        Me.Label325.TabIndex = 116
        Me.Label325.Text = "号"
        Me.Label325.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtKanriJimuNo_3
        '
        Me.txtKanriJimuNo_3.BackColor = System.Drawing.Color.White
        Me.txtKanriJimuNo_3.ImeMode = System.Windows.Forms.ImeMode.Alpha
        Me.txtKanriJimuNo_3.Location = New System.Drawing.Point(490, 64)
        Me.txtKanriJimuNo_3.Name = "txtKanriJimuNo_3"
        Me.txtKanriJimuNo_3.Size = New System.Drawing.Size(106, 19)
        Me.txtKanriJimuNo_3.TabIndex = 7
        '
        'Label326
        '
        Me.Label326.AutoSize = True
        Me.Label326.BackColor = System.Drawing.SystemColors.Control
        Me.Label326.Location = New System.Drawing.Point(424, 67)
        Me.Label326.Name = "Label326"
        Me.Label326.Size = New System.Drawing.Size(65, 12)
        Me.Label326.TabIndex = 114
        Me.Label326.Text = "知事登録第"
        Me.Label326.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label327
        '
        Me.Label327.BackColor = System.Drawing.SystemColors.Control
        Me.Label327.Location = New System.Drawing.Point(240, 64)
        Me.Label327.Name = "Label327"
        Me.Label327.Size = New System.Drawing.Size(81, 19)
        Me.Label327.TabIndex = 112
        Me.Label327.Text = "建築士事務所"
        Me.Label327.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label328
        '
        Me.Label328.BackColor = System.Drawing.SystemColors.Control
        Me.Label328.Location = New System.Drawing.Point(2, 64)
        Me.Label328.Name = "Label328"
        Me.Label328.Size = New System.Drawing.Size(90, 19)
        Me.Label328.TabIndex = 110
        Me.Label328.Text = "建築士事務所名"
        Me.Label328.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label329
        '
        Me.Label329.BackColor = System.Drawing.SystemColors.Control
        Me.Label329.Location = New System.Drawing.Point(2, 44)
        Me.Label329.Name = "Label329"
        Me.Label329.Size = New System.Drawing.Size(90, 19)
        Me.Label329.TabIndex = 109
        Me.Label329.Text = "氏名"
        Me.Label329.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    End Sub


End Class
End Namespace
