Namespace WELDATIA
Partial Class AboutPersonsWorkPage
    Inherits WELDATIA.WorkPageFormBase

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Me.txtSekAdd_5_4.Location = New System.Drawing.Point(122, 147)
        Me.txtSekAdd_5_4.Name = "txtSekAdd_5_4"
        Me.txtSekAdd_5_4.Size = New System.Drawing.Size(495, 19)
        Me.txtSekAdd_5_4.TabIndex = 11
        '
        'txtSekAdd_5_3
        '
        Me.txtSekAdd_5_3.BackColor = System.Drawing.Color.White
        Me.txtSekAdd_5_3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSekAdd_5_3.Location = New System.Drawing.Point(122, 127)
        Me.txtSekAdd_5_3.Name = "txtSekAdd_5_3"
        Me.txtSekAdd_5_3.Size = New System.Drawing.Size(495, 19)
        Me.txtSekAdd_5_3.TabIndex = 10
        '
        'Label272
        '
        Me.Label272.BackColor = System.Drawing.SystemColors.Control
        Me.Label272.Location = New System.Drawing.Point(2, 108)
        Me.Label272.Name = "Label272"
        Me.Label272.Size = New System.Drawing.Size(90, 19)
        Me.Label272.TabIndex = 120
        Me.Label272.Text = "都道府県"
        Me.Label272.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSekAdd_5_2
        '
        Me.txtSekAdd_5_2.BackColor = System.Drawing.Color.White
        Me.txtSekAdd_5_2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSekAdd_5_2.Location = New System.Drawing.Point(284, 107)
        Me.txtSekAdd_5_2.Name = "txtSekAdd_5_2"
        Me.txtSekAdd_5_2.Size = New System.Drawing.Size(333, 19)
        Me.txtSekAdd_5_2.TabIndex = 9
        '
        'Label273
        '
        Me.Label273.BackColor = System.Drawing.SystemColors.Control
        Me.Label273.Location = New System.Drawing.Point(254, 186)
        Me.Label273.Name = "Label273"
        Me.Label273.Size = New System.Drawing.Size(61, 19)
        Me.Label273.TabIndex = 118
        Me.Label273.Text = "郵便番号"
        Me.Label273.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label273.Visible = False
        '
        'Label278
        '
        Me.Label278.BackColor = System.Drawing.SystemColors.Control
        Me.Label278.Location = New System.Drawing.Point(2, 87)
        Me.Label278.Name = "Label278"
        Me.Label278.Size = New System.Drawing.Size(90, 19)
        Me.Label278.TabIndex = 109
        Me.Label278.Text = "氏名"
        Me.Label278.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSekName_5
        '
        Me.txtSekName_5.BackColor = System.Drawing.Color.White
        Me.txtSekName_5.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSekName_5.Location = New System.Drawing.Point(122, 86)
        Me.txtSekName_5.Name = "txtSekName_5"
        Me.txtSekName_5.Size = New System.Drawing.Size(495, 19)
        Me.txtSekName_5.TabIndex = 6
        '
        'Label279
        '
        Me.Label279.BackColor = System.Drawing.SystemColors.Control
        Me.Label279.Location = New System.Drawing.Point(2, 47)
        Me.Label279.Name = "Label279"
        Me.Label279.Size = New System.Drawing.Size(90, 19)
        Me.Label279.TabIndex = 107
        Me.Label279.Text = "会社名"
        Me.Label279.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSekComp_5
        '
        Me.txtSekComp_5.BackColor = System.Drawing.Color.White
        Me.txtSekComp_5.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSekComp_5.Location = New System.Drawing.Point(122, 46)
        Me.txtSekComp_5.Name = "txtSekComp_5"
        Me.txtSekComp_5.Size = New System.Drawing.Size(495, 19)
        Me.txtSekComp_5.TabIndex = 4
        '
        'Label280
        '
        Me.Label280.BackColor = System.Drawing.SystemColors.Control
        Me.Label280.Location = New System.Drawing.Point(600, 5)
        Me.Label280.Name = "Label280"
        Me.Label280.Size = New System.Drawing.Size(25, 19)
        Me.Label280.TabIndex = 105
        Me.Label280.Text = "号"
        Me.Label280.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSekShikakuNo_5
        '
        Me.txtSekShikakuNo_5.BackColor = System.Drawing.Color.White
        Me.txtSekShikakuNo_5.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtSekShikakuNo_5.Location = New System.Drawing.Point(490, 3)
        Me.txtSekShikakuNo_5.MaxLength = 20
        Me.txtSekShikakuNo_5.Name = "txtSekShikakuNo_5"
        Me.txtSekShikakuNo_5.Size = New System.Drawing.Size(106, 19)
        Me.txtSekShikakuNo_5.TabIndex = 2
        '
        'Label281
        '
        Me.Label281.AutoSize = True
        Me.Label281.BackColor = System.Drawing.SystemColors.Control
        Me.Label281.Location = New System.Drawing.Point(444, 5)
        Me.Label281.Name = "Label281"
        Me.Label281.Size = New System.Drawing.Size(45, 12)
        Me.Label281.TabIndex = 103
        Me.Label281.Text = "登録 第"
        Me.Label281.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label282
        '
        Me.Label282.BackColor = System.Drawing.SystemColors.Control
        Me.Label282.Location = New System.Drawing.Point(234, 5)
        Me.Label282.Name = "Label282"
        Me.Label282.Size = New System.Drawing.Size(81, 19)
        Me.Label282.TabIndex = 101
        Me.Label282.Text = "建築士"
        Me.Label282.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label283
        '
        Me.Label283.BackColor = System.Drawing.SystemColors.Control
        Me.Label283.Location = New System.Drawing.Point(2, 4)
        Me.Label283.Name = "Label283"
        Me.Label283.Size = New System.Drawing.Size(90, 19)
        Me.Label283.TabIndex = 81
        Me.Label283.Text = "資格"
        Me.Label283.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label284
        '
        Me.Label284.BackColor = System.Drawing.SystemColors.Control
        Me.Label284.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label284.ForeColor = System.Drawing.Color.Green
        Me.Label284.Location = New System.Drawing.Point(14, 1196)
        Me.Label284.Name = "Label284"
        Me.Label284.Size = New System.Drawing.Size(140, 20)
        Me.Label284.TabIndex = 220
        Me.Label284.Text = "代表者以外の設計者５"
        Me.Label284.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label284.Visible = False
        '
        'Label497
        '
        Me.Label497.BackColor = System.Drawing.Color.Green
        Me.Label497.ForeColor = System.Drawing.Color.White
        Me.Label497.Location = New System.Drawing.Point(14, 947)
        Me.Label497.Name = "Label497"
        Me.Label497.Size = New System.Drawing.Size(720, 2)
        Me.Label497.TabIndex = 216
        Me.Label497.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label497.Visible = False
        '
        'Label68
        '
        Me.Label68.BackColor = System.Drawing.Color.Green
        Me.Label68.ForeColor = System.Drawing.Color.White
        Me.Label68.Location = New System.Drawing.Point(14, 813)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(720, 2)
        Me.Label68.TabIndex = 221
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label496
        '
        Me.Label496.BackColor = System.Drawing.Color.Green
        Me.Label496.ForeColor = System.Drawing.Color.White
        Me.Label496.Location = New System.Drawing.Point(14, 550)
        Me.Label496.Name = "Label496"
        Me.Label496.Size = New System.Drawing.Size(720, 2)
        Me.Label496.TabIndex = 215
        Me.Label496.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlSek4
        '
        Me.pnlSek4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlSek4.Controls.Add(Me.btnDaiSekAddCopy4)
        Me.pnlSek4.Controls.Add(Me.Label208)
        Me.pnlSek4.Controls.Add(Me.txtSekComp_K_4)
        Me.pnlSek4.Controls.Add(Me.txtSekName_K_4)
        Me.pnlSek4.Controls.Add(Me.Label207)
        Me.pnlSek4.Controls.Add(Me.cmbSekShikakuTouroku_4)
        Me.pnlSek4.Controls.Add(Me.cmbSekShikaku_4)
        Me.pnlSek4.Controls.Add(Me.txtSekTel_4)
        Me.pnlSek4.Controls.Add(Me.cmbSekAdd_4_1)
        Me.pnlSek4.Controls.Add(Me.txtSekZip_4)
        Me.pnlSek4.Controls.Add(Me.btnSekClear4)
        Me.pnlSek4.Controls.Add(Me.btnSekSave4)
        Me.pnlSek4.Controls.Add(Me.btnSekRef4)
        Me.pnlSek4.Controls.Add(Me.Label251)
        Me.pnlSek4.Controls.Add(Me.Label252)
        Me.pnlSek4.Controls.Add(Me.Label253)
        Me.pnlSek4.Controls.Add(Me.Label254)
        Me.pnlSek4.Controls.Add(Me.txtSekAdd_4_4)
        Me.pnlSek4.Controls.Add(Me.txtSekAdd_4_3)
        Me.pnlSek4.Controls.Add(Me.Label255)
        Me.pnlSek4.Controls.Add(Me.txtSekAdd_4_2)
        Me.pnlSek4.Controls.Add(Me.Label256)
        Me.pnlSek4.Controls.Add(Me.Label261)
        Me.pnlSek4.Controls.Add(Me.txtSekName_4)
        Me.pnlSek4.Controls.Add(Me.Label262)
        Me.pnlSek4.Controls.Add(Me.txtSekComp_4)
        Me.pnlSek4.Controls.Add(Me.Label263)
        Me.pnlSek4.Controls.Add(Me.txtSekShikakuNo_4)
        Me.pnlSek4.Controls.Add(Me.Label264)
        Me.pnlSek4.Controls.Add(Me.Label265)
        Me.pnlSek4.Controls.Add(Me.Label266)
        Me.pnlSek4.Location = New System.Drawing.Point(16, 958)
        Me.pnlSek4.Name = "pnlSek4"
        Me.pnlSek4.Size = New System.Drawing.Size(707, 218)
        Me.pnlSek4.TabIndex = 3
        Me.pnlSek4.Visible = False
        '
        'btnDaiSekAddCopy4
        '
        Me.btnDaiSekAddCopy4.Location = New System.Drawing.Point(527, 179)
        Me.btnDaiSekAddCopy4.Name = "btnDaiSekAddCopy4"
        Me.btnDaiSekAddCopy4.Size = New System.Drawing.Size(168, 22)
        Me.btnDaiSekAddCopy4.TabIndex = 252
        Me.btnDaiSekAddCopy4.Text = "代表の設計者の住所をコピー"
        Me.btnDaiSekAddCopy4.UseVisualStyleBackColor = True
        '
        'Label208
        '
        Me.Label208.BackColor = System.Drawing.SystemColors.Control
        Me.Label208.Location = New System.Drawing.Point(2, 66)
        Me.Label208.Name = "Label208"
        Me.Label208.Size = New System.Drawing.Size(111, 19)
        Me.Label208.TabIndex = 169
        Me.Label208.Text = "氏名のフリガナ(半角)"
        Me.Label208.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSekComp_K_4
        '
        Me.txtSekComp_K_4.BackColor = System.Drawing.Color.White
        Me.txtSekComp_K_4.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtSekComp_K_4.Location = New System.Drawing.Point(122, 26)
        Me.txtSekComp_K_4.Name = "txtSekComp_K_4"
        Me.txtSekComp_K_4.Size = New System.Drawing.Size(495, 19)
        Me.txtSekComp_K_4.TabIndex = 3
        '
        'txtSekName_K_4
        '
        Me.txtSekName_K_4.BackColor = System.Drawing.Color.White
        Me.txtSekName_K_4.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtSekName_K_4.Location = New System.Drawing.Point(122, 66)
        Me.txtSekName_K_4.Name = "txtSekName_K_4"
        Me.txtSekName_K_4.Size = New System.Drawing.Size(495, 19)
        Me.txtSekName_K_4.TabIndex = 5
        '
        'Label207
        '
        Me.Label207.BackColor = System.Drawing.SystemColors.Control
        Me.Label207.Location = New System.Drawing.Point(2, 27)
        Me.Label207.Name = "Label207"
        Me.Label207.Size = New System.Drawing.Size(123, 19)
        Me.Label207.TabIndex = 169
        Me.Label207.Text = "会社名のフリガナ(半角)"
        Me.Label207.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbSekShikakuTouroku_4
        '
        Me.cmbSekShikakuTouroku_4.FormattingEnabled = True
        Me.cmbSekShikakuTouroku_4.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmbSekShikakuTouroku_4.Location = New System.Drawing.Point(318, 2)
        Me.cmbSekShikakuTouroku_4.Name = "cmbSekShikakuTouroku_4"
        Me.cmbSekShikakuTouroku_4.Size = New System.Drawing.Size(106, 20)
        Me.cmbSekShikakuTouroku_4.TabIndex = 1
        '
        'cmbSekShikaku_4
        '
        Me.cmbSekShikaku_4.FormattingEnabled = True
        Me.cmbSekShikaku_4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmbSekShikaku_4.Location = New System.Drawing.Point(122, 2)
        Me.cmbSekShikaku_4.Name = "cmbSekShikaku_4"
        Me.cmbSekShikaku_4.Size = New System.Drawing.Size(106, 20)
        Me.cmbSekShikaku_4.TabIndex = 0
        '
        'txtSekTel_4
        '
        Me.txtSekTel_4.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSekTel_4.Location = New System.Drawing.Point(122, 186)
        Me.txtSekTel_4.Name = "txtSekTel_4"
        Me.txtSekTel_4.Size = New System.Drawing.Size(120, 19)
        Me.txtSekTel_4.TabIndex = 12
        Me.txtSekTel_4.Visible = False
        '
        'cmbSekAdd_4_1
        '
        Me.cmbSekAdd_4_1.FormattingEnabled = True
        Me.cmbSekAdd_4_1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmbSekAdd_4_1.Location = New System.Drawing.Point(122, 106)
        Me.cmbSekAdd_4_1.Name = "cmbSekAdd_4_1"
        Me.cmbSekAdd_4_1.Size = New System.Drawing.Size(106, 20)
        Me.cmbSekAdd_4_1.TabIndex = 8
        '
        'txtSekZip_4
        '
        Me.txtSekZip_4.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSekZip_4.Location = New System.Drawing.Point(293, 188)
        Me.txtSekZip_4.Mask = "000-0000"
        Me.txtSekZip_4.Name = "txtSekZip_4"
        Me.txtSekZip_4.Size = New System.Drawing.Size(85, 19)
        Me.txtSekZip_4.TabIndex = 7
        Me.txtSekZip_4.Visible = False
        '
        'btnSekClear4
        '
        Me.btnSekClear4.Location = New System.Drawing.Point(622, 47)
        Me.btnSekClear4.Name = "btnSekClear4"
        Me.btnSekClear4.Size = New System.Drawing.Size(75, 23)
        Me.btnSekClear4.TabIndex = 15
        Me.btnSekClear4.Text = "クリア"
        Me.btnSekClear4.UseVisualStyleBackColor = True
        '
        'btnSekSave4
        '
        Me.btnSekSave4.Location = New System.Drawing.Point(622, 25)
        Me.btnSekSave4.Name = "btnSekSave4"
        Me.btnSekSave4.Size = New System.Drawing.Size(75, 23)
        Me.btnSekSave4.TabIndex = 14
        Me.btnSekSave4.Text = "登録"
        Me.btnSekSave4.UseVisualStyleBackColor = True
        '
        'btnSekRef4
        '
        Me.btnSekRef4.Location = New System.Drawing.Point(622, 3)
        Me.btnSekRef4.Name = "btnSekRef4"
        Me.btnSekRef4.Size = New System.Drawing.Size(75, 23)
        Me.btnSekRef4.TabIndex = 13
        Me.btnSekRef4.Text = "参照"
        Me.btnSekRef4.UseVisualStyleBackColor = True
        '
        'Label251
        '
        Me.Label251.BackColor = System.Drawing.SystemColors.Control
        Me.Label251.Location = New System.Drawing.Point(2, 186)
        Me.Label251.Name = "Label251"
        Me.Label251.Size = New System.Drawing.Size(90, 19)
        Me.Label251.TabIndex = 159
        Me.Label251.Text = "電話番号"
        Me.Label251.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label251.Visible = False
        '
        'Label252
        '
        Me.Label252.BackColor = System.Drawing.SystemColors.Control
        Me.Label252.Location = New System.Drawing.Point(2, 148)
        Me.Label252.Name = "Label252"
        Me.Label252.Size = New System.Drawing.Size(90, 19)
        Me.Label252.TabIndex = 126
        Me.Label252.Text = "番地"
        Me.Label252.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label253
        '
        Me.Label253.BackColor = System.Drawing.SystemColors.Control
        Me.Label253.Location = New System.Drawing.Point(2, 128)
        Me.Label253.Name = "Label253"
        Me.Label253.Size = New System.Drawing.Size(90, 19)
        Me.Label253.TabIndex = 125
        Me.Label253.Text = "区町村"
        Me.Label253.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label254
        '
        Me.Label254.BackColor = System.Drawing.SystemColors.Control
        Me.Label254.Location = New System.Drawing.Point(240, 107)
        Me.Label254.Name = "Label254"
        Me.Label254.Size = New System.Drawing.Size(43, 19)
        Me.Label254.TabIndex = 124
        Me.Label254.Text = "市区郡"
        Me.Label254.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSekAdd_4_4
        '
        Me.txtSekAdd_4_4.BackColor = System.Drawing.Color.White
        Me.txtSekAdd_4_4.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSekAdd_4_4.Location = New System.Drawing.Point(122, 147)
        Me.txtSekAdd_4_4.Name = "txtSekAdd_4_4"
        Me.txtSekAdd_4_4.Size = New System.Drawing.Size(495, 19)
        Me.txtSekAdd_4_4.TabIndex = 11
        '
        'txtSekAdd_4_3
        '
        Me.txtSekAdd_4_3.BackColor = System.Drawing.Color.White
        Me.txtSekAdd_4_3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSekAdd_4_3.Location = New System.Drawing.Point(122, 127)
        Me.txtSekAdd_4_3.Name = "txtSekAdd_4_3"
        Me.txtSekAdd_4_3.Size = New System.Drawing.Size(495, 19)
        Me.txtSekAdd_4_3.TabIndex = 10
        '
        'Label255
        '
        Me.Label255.BackColor = System.Drawing.SystemColors.Control
        Me.Label255.Location = New System.Drawing.Point(2, 108)
        Me.Label255.Name = "Label255"
        Me.Label255.Size = New System.Drawing.Size(90, 19)
        Me.Label255.TabIndex = 120
        Me.Label255.Text = "都道府県"
        Me.Label255.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSekAdd_4_2
        '
        Me.txtSekAdd_4_2.BackColor = System.Drawing.Color.White
        Me.txtSekAdd_4_2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSekAdd_4_2.Location = New System.Drawing.Point(284, 107)
        Me.txtSekAdd_4_2.Name = "txtSekAdd_4_2"
        Me.txtSekAdd_4_2.Size = New System.Drawing.Size(333, 19)
        Me.txtSekAdd_4_2.TabIndex = 9
        '
        'Label256
        '
        Me.Label256.BackColor = System.Drawing.SystemColors.Control
        Me.Label256.Location = New System.Drawing.Point(240, 188)
        Me.Label256.Name = "Label256"
        Me.Label256.Size = New System.Drawing.Size(61, 19)
        Me.Label256.TabIndex = 118
        Me.Label256.Text = "郵便番号"
        Me.Label256.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label256.Visible = False
        '
        'Label261
        '
        Me.Label261.BackColor = System.Drawing.SystemColors.Control
        Me.Label261.Location = New System.Drawing.Point(2, 86)
        Me.Label261.Name = "Label261"
        Me.Label261.Size = New System.Drawing.Size(90, 19)
        Me.Label261.TabIndex = 109
        Me.Label261.Text = "氏名"
        Me.Label261.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSekName_4
        '
        Me.txtSekName_4.BackColor = System.Drawing.Color.White
        Me.txtSekName_4.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSekName_4.Location = New System.Drawing.Point(122, 86)
        Me.txtSekName_4.Name = "txtSekName_4"
        Me.txtSekName_4.Size = New System.Drawing.Size(495, 19)
        Me.txtSekName_4.TabIndex = 6
        '
        'Label262
        '
        Me.Label262.BackColor = System.Drawing.SystemColors.Control
        Me.Label262.Location = New System.Drawing.Point(2, 47)
        Me.Label262.Name = "Label262"
        Me.Label262.Size = New System.Drawing.Size(90, 19)
        Me.Label262.TabIndex = 107
        Me.Label262.Text = "会社名"
        Me.Label262.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSekComp_4
        '
        Me.txtSekComp_4.BackColor = System.Drawing.Color.White
        Me.txtSekComp_4.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSekComp_4.Location = New System.Drawing.Point(122, 46)
        Me.txtSekComp_4.Name = "txtSekComp_4"
        Me.txtSekComp_4.Size = New System.Drawing.Size(495, 19)
        Me.txtSekComp_4.TabIndex = 4
        '
        'Label263
        '
        Me.Label263.BackColor = System.Drawing.SystemColors.Control
        Me.Label263.Location = New System.Drawing.Point(600, 5)
        Me.Label263.Name = "Label263"
        Me.Label263.Size = New System.Drawing.Size(25, 19)
        Me.Label263.TabIndex = 105
        Me.Label263.Text = "号"
        Me.Label263.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSekShikakuNo_4
        '
        Me.txtSekShikakuNo_4.BackColor = System.Drawing.Color.White
        Me.txtSekShikakuNo_4.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtSekShikakuNo_4.Location = New System.Drawing.Point(490, 3)
        Me.txtSekShikakuNo_4.MaxLength = 20
        Me.txtSekShikakuNo_4.Name = "txtSekShikakuNo_4"
        Me.txtSekShikakuNo_4.Size = New System.Drawing.Size(106, 19)
        Me.txtSekShikakuNo_4.TabIndex = 2
        '
        'Label264
        '
        Me.Label264.AutoSize = True
        Me.Label264.BackColor = System.Drawing.SystemColors.Control
        Me.Label264.Location = New System.Drawing.Point(444, 5)
        Me.Label264.Name = "Label264"
        Me.Label264.Size = New System.Drawing.Size(45, 12)
        Me.Label264.TabIndex = 103
        Me.Label264.Text = "登録 第"
        Me.Label264.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label265
        '
        Me.Label265.BackColor = System.Drawing.SystemColors.Control
        Me.Label265.Location = New System.Drawing.Point(234, 5)
        Me.Label265.Name = "Label265"
        Me.Label265.Size = New System.Drawing.Size(81, 19)
        Me.Label265.TabIndex = 101
        Me.Label265.Text = "建築士"
        Me.Label265.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label266
        '
        Me.Label266.BackColor = System.Drawing.SystemColors.Control
        Me.Label266.Location = New System.Drawing.Point(2, 4)
        Me.Label266.Name = "Label266"
        Me.Label266.Size = New System.Drawing.Size(90, 19)
        Me.Label266.TabIndex = 81
        Me.Label266.Text = "資格"
        Me.Label266.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label267
        '
        Me.Label267.BackColor = System.Drawing.SystemColors.Control
        Me.Label267.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label267.ForeColor = System.Drawing.Color.Green
        Me.Label267.Location = New System.Drawing.Point(14, 927)
        Me.Label267.Name = "Label267"
        Me.Label267.Size = New System.Drawing.Size(152, 20)
        Me.Label267.TabIndex = 214
        Me.Label267.Text = "代表者以外の設計者４"
        Me.Label267.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label267.Visible = False
        '
        'pnlSek3
        '
        Me.pnlSek3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlSek3.Controls.Add(Me.btnDaiSekAddCopy3)
        Me.pnlSek3.Controls.Add(Me.Label206)
        Me.pnlSek3.Controls.Add(Me.txtSekComp_K_3)
        Me.pnlSek3.Controls.Add(Me.txtSekName_K_3)
        Me.pnlSek3.Controls.Add(Me.Label89)
        Me.pnlSek3.Controls.Add(Me.cmbSekShikakuTouroku_3)
        Me.pnlSek3.Controls.Add(Me.cmbSekShikaku_3)
        Me.pnlSek3.Controls.Add(Me.txtSekTel_3)
        Me.pnlSek3.Controls.Add(Me.cmbSekAdd_3_1)
        Me.pnlSek3.Controls.Add(Me.txtSekZip_3)
        Me.pnlSek3.Controls.Add(Me.btnSekClear3)
        Me.pnlSek3.Controls.Add(Me.btnSekSave3)
        Me.pnlSek3.Controls.Add(Me.btnSekRef3)
        Me.pnlSek3.Controls.Add(Me.Label234)
        Me.pnlSek3.Controls.Add(Me.Label235)
        Me.pnlSek3.Controls.Add(Me.Label236)
        Me.pnlSek3.Controls.Add(Me.Label237)
        Me.pnlSek3.Controls.Add(Me.txtSekAdd_3_4)
        Me.pnlSek3.Controls.Add(Me.txtSekAdd_3_3)
        Me.pnlSek3.Controls.Add(Me.Label238)
        Me.pnlSek3.Controls.Add(Me.txtSekAdd_3_2)
        Me.pnlSek3.Controls.Add(Me.Label239)
        Me.pnlSek3.Controls.Add(Me.Label244)
        Me.pnlSek3.Controls.Add(Me.txtSekName_3)
        Me.pnlSek3.Controls.Add(Me.Label245)
        Me.pnlSek3.Controls.Add(Me.txtSekComp_3)
        Me.pnlSek3.Controls.Add(Me.Label246)
        Me.pnlSek3.Controls.Add(Me.txtSekShikakuNo_3)
        Me.pnlSek3.Controls.Add(Me.Label247)
        Me.pnlSek3.Controls.Add(Me.Label248)
        Me.pnlSek3.Controls.Add(Me.Label249)
        Me.pnlSek3.Location = New System.Drawing.Point(16, 559)
        Me.pnlSek3.Name = "pnlSek3"
        Me.pnlSek3.Size = New System.Drawing.Size(707, 216)
        Me.pnlSek3.TabIndex = 2
        '
        'btnDaiSekAddCopy3
        '
        Me.btnDaiSekAddCopy3.Location = New System.Drawing.Point(529, 176)
        Me.btnDaiSekAddCopy3.Name = "btnDaiSekAddCopy3"
        Me.btnDaiSekAddCopy3.Size = New System.Drawing.Size(168, 22)
        Me.btnDaiSekAddCopy3.TabIndex = 251
        Me.btnDaiSekAddCopy3.Text = "代表の設計者の住所をコピー"
        Me.btnDaiSekAddCopy3.UseVisualStyleBackColor = True
        '
        'Label206
        '
        Me.Label206.BackColor = System.Drawing.SystemColors.Control
        Me.Label206.Location = New System.Drawing.Point(2, 66)
        Me.Label206.Name = "Label206"
        Me.Label206.Size = New System.Drawing.Size(111, 19)
        Me.Label206.TabIndex = 167
        Me.Label206.Text = "氏名のフリガナ(半角)"
        Me.Label206.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSekComp_K_3
        '
        Me.txtSekComp_K_3.BackColor = System.Drawing.Color.White
        Me.txtSekComp_K_3.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtSekComp_K_3.Location = New System.Drawing.Point(122, 25)
        Me.txtSekComp_K_3.Name = "txtSekComp_K_3"
        Me.txtSekComp_K_3.Size = New System.Drawing.Size(495, 19)
        Me.txtSekComp_K_3.TabIndex = 3
        '
        'txtSekName_K_3
        '
        Me.txtSekName_K_3.BackColor = System.Drawing.Color.White
        Me.txtSekName_K_3.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtSekName_K_3.Location = New System.Drawing.Point(122, 65)
        Me.txtSekName_K_3.Name = "txtSekName_K_3"
        Me.txtSekName_K_3.Size = New System.Drawing.Size(495, 19)
        Me.txtSekName_K_3.TabIndex = 5
        '
        'Label89
        '
        Me.Label89.BackColor = System.Drawing.SystemColors.Control
        Me.Label89.Location = New System.Drawing.Point(2, 26)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(123, 19)
        Me.Label89.TabIndex = 167
        Me.Label89.Text = "会社名のフリガナ(半角)"
        Me.Label89.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbSekShikakuTouroku_3
        '
        Me.cmbSekShikakuTouroku_3.FormattingEnabled = True
        Me.cmbSekShikakuTouroku_3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmbSekShikakuTouroku_3.Location = New System.Drawing.Point(318, 2)
        Me.cmbSekShikakuTouroku_3.Name = "cmbSekShikakuTouroku_3"
        Me.cmbSekShikakuTouroku_3.Size = New System.Drawing.Size(106, 20)
        Me.cmbSekShikakuTouroku_3.TabIndex = 1
        '
        'cmbSekShikaku_3
        '
        Me.cmbSekShikaku_3.FormattingEnabled = True
        Me.cmbSekShikaku_3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmbSekShikaku_3.Location = New System.Drawing.Point(122, 2)
        Me.cmbSekShikaku_3.Name = "cmbSekShikaku_3"
        Me.cmbSekShikaku_3.Size = New System.Drawing.Size(106, 20)
        Me.cmbSekShikaku_3.TabIndex = 0
        '
        'txtSekTel_3
        '
        Me.txtSekTel_3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSekTel_3.Location = New System.Drawing.Point(122, 185)
        Me.txtSekTel_3.Name = "txtSekTel_3"
        Me.txtSekTel_3.Size = New System.Drawing.Size(120, 19)
        Me.txtSekTel_3.TabIndex = 12
        Me.txtSekTel_3.Visible = False
        '
        'cmbSekAdd_3_1
        '
        Me.cmbSekAdd_3_1.FormattingEnabled = True
        Me.cmbSekAdd_3_1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmbSekAdd_3_1.Location = New System.Drawing.Point(122, 105)
        Me.cmbSekAdd_3_1.Name = "cmbSekAdd_3_1"
        Me.cmbSekAdd_3_1.Size = New System.Drawing.Size(106, 20)
        Me.cmbSekAdd_3_1.TabIndex = 8
        '
        'txtSekZip_3
        '
        Me.txtSekZip_3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSekZip_3.Location = New System.Drawing.Point(307, 185)
        Me.txtSekZip_3.Mask = "000-0000"
        Me.txtSekZip_3.Name = "txtSekZip_3"
        Me.txtSekZip_3.Size = New System.Drawing.Size(85, 19)
        Me.txtSekZip_3.TabIndex = 7
        Me.txtSekZip_3.Visible = False
        '
        'btnSekClear3
        '
        Me.btnSekClear3.Location = New System.Drawing.Point(622, 47)
        Me.btnSekClear3.Name = "btnSekClear3"
        Me.btnSekClear3.Size = New System.Drawing.Size(75, 23)
        Me.btnSekClear3.TabIndex = 15
        Me.btnSekClear3.Text = "クリア"
        Me.btnSekClear3.UseVisualStyleBackColor = True
        '
        'btnSekSave3
        '
        Me.btnSekSave3.Location = New System.Drawing.Point(622, 25)
        Me.btnSekSave3.Name = "btnSekSave3"
        Me.btnSekSave3.Size = New System.Drawing.Size(75, 23)
        Me.btnSekSave3.TabIndex = 14
        Me.btnSekSave3.Text = "登録"
        Me.btnSekSave3.UseVisualStyleBackColor = True
        '
        'btnSekRef3
        '
        Me.btnSekRef3.Location = New System.Drawing.Point(622, 3)
        Me.btnSekRef3.Name = "btnSekRef3"
        Me.btnSekRef3.Size = New System.Drawing.Size(75, 23)
        Me.btnSekRef3.TabIndex = 13
        Me.btnSekRef3.Text = "参照"
        Me.btnSekRef3.UseVisualStyleBackColor = True
        '
        'Label234
        '
        Me.Label234.BackColor = System.Drawing.SystemColors.Control
        Me.Label234.Location = New System.Drawing.Point(2, 185)
        Me.Label234.Name = "Label234"
        Me.Label234.Size = New System.Drawing.Size(90, 19)
        Me.Label234.TabIndex = 159
        Me.Label234.Text = "電話番号"
        Me.Label234.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label234.Visible = False
        '
        'Label235
        '
        Me.Label235.BackColor = System.Drawing.SystemColors.Control
        Me.Label235.Location = New System.Drawing.Point(2, 147)
        Me.Label235.Name = "Label235"
        Me.Label235.Size = New System.Drawing.Size(90, 19)
        Me.Label235.TabIndex = 126
        Me.Label235.Text = "番地"
        Me.Label235.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label236
        '
        Me.Label236.BackColor = System.Drawing.SystemColors.Control
        Me.Label236.Location = New System.Drawing.Point(2, 127)
        Me.Label236.Name = "Label236"
        Me.Label236.Size = New System.Drawing.Size(90, 19)
        Me.Label236.TabIndex = 125
        Me.Label236.Text = "区町村"
        Me.Label236.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label237
        '
        Me.Label237.BackColor = System.Drawing.SystemColors.Control
        Me.Label237.Location = New System.Drawing.Point(240, 106)
        Me.Label237.Name = "Label237"
        Me.Label237.Size = New System.Drawing.Size(43, 19)
        Me.Label237.TabIndex = 124
        Me.Label237.Text = "市区郡"
        Me.Label237.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSekAdd_3_4
        '
        Me.txtSekAdd_3_4.BackColor = System.Drawing.Color.White
        Me.txtSekAdd_3_4.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSekAdd_3_4.Location = New System.Drawing.Point(122, 146)
        Me.txtSekAdd_3_4.Name = "txtSekAdd_3_4"
        Me.txtSekAdd_3_4.Size = New System.Drawing.Size(495, 19)
        Me.txtSekAdd_3_4.TabIndex = 11
        '
        'txtSekAdd_3_3
        '
        Me.txtSekAdd_3_3.BackColor = System.Drawing.Color.White
        Me.txtSekAdd_3_3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSekAdd_3_3.Location = New System.Drawing.Point(122, 126)
        Me.txtSekAdd_3_3.Name = "txtSekAdd_3_3"
        Me.txtSekAdd_3_3.Size = New System.Drawing.Size(495, 19)
        Me.txtSekAdd_3_3.TabIndex = 10
        '
        'Label238
        '
        Me.Label238.BackColor = System.Drawing.SystemColors.Control
        Me.Label238.Location = New System.Drawing.Point(2, 107)
        Me.Label238.Name = "Label238"
        Me.Label238.Size = New System.Drawing.Size(90, 19)
        Me.Label238.TabIndex = 120
        Me.Label238.Text = "都道府県"
        Me.Label238.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSekAdd_3_2
        '
        Me.txtSekAdd_3_2.BackColor = System.Drawing.Color.White
        Me.txtSekAdd_3_2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSekAdd_3_2.Location = New System.Drawing.Point(284, 106)
        Me.txtSekAdd_3_2.Name = "txtSekAdd_3_2"
        Me.txtSekAdd_3_2.Size = New System.Drawing.Size(333, 19)
        Me.txtSekAdd_3_2.TabIndex = 9
        '
        'Label239
        '
        Me.Label239.BackColor = System.Drawing.SystemColors.Control
        Me.Label239.Location = New System.Drawing.Point(249, 185)
        Me.Label239.Name = "Label239"
        Me.Label239.Size = New System.Drawing.Size(66, 19)
        Me.Label239.TabIndex = 118
        Me.Label239.Text = "郵便番号"
        Me.Label239.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label239.Visible = False
        '
        'Label244
        '
        Me.Label244.BackColor = System.Drawing.SystemColors.Control
        Me.Label244.Location = New System.Drawing.Point(2, 85)
        Me.Label244.Name = "Label244"
        Me.Label244.Size = New System.Drawing.Size(90, 19)
        Me.Label244.TabIndex = 109
        Me.Label244.Text = "氏名"
        Me.Label244.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSekName_3
        '
        Me.txtSekName_3.BackColor = System.Drawing.Color.White
        Me.txtSekName_3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSekName_3.Location = New System.Drawing.Point(122, 85)
        Me.txtSekName_3.Name = "txtSekName_3"
        Me.txtSekName_3.Size = New System.Drawing.Size(495, 19)
        Me.txtSekName_3.TabIndex = 6
        '
        'Label245
        '
        Me.Label245.BackColor = System.Drawing.SystemColors.Control
        Me.Label245.Location = New System.Drawing.Point(2, 46)
        Me.Label245.Name = "Label245"
        Me.Label245.Size = New System.Drawing.Size(90, 19)
        Me.Label245.TabIndex = 107
        Me.Label245.Text = "会社名"
        Me.Label245.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSekComp_3
        '
        Me.txtSekComp_3.BackColor = System.Drawing.Color.White
        Me.txtSekComp_3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSekComp_3.Location = New System.Drawing.Point(122, 45)
        Me.txtSekComp_3.Name = "txtSekComp_3"
        Me.txtSekComp_3.Size = New System.Drawing.Size(495, 19)
        Me.txtSekComp_3.TabIndex = 4
        '
        'Label246
        '
        Me.Label246.BackColor = System.Drawing.SystemColors.Control
        Me.Label246.Location = New System.Drawing.Point(600, 5)
        Me.Label246.Name = "Label246"
        Me.Label246.Size = New System.Drawing.Size(25, 19)
        Me.Label246.TabIndex = 105
        Me.Label246.Text = "号"
        Me.Label246.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSekShikakuNo_3
        '
        Me.txtSekShikakuNo_3.BackColor = System.Drawing.Color.White
        Me.txtSekShikakuNo_3.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtSekShikakuNo_3.Location = New System.Drawing.Point(490, 3)
        Me.txtSekShikakuNo_3.MaxLength = 20
        Me.txtSekShikakuNo_3.Name = "txtSekShikakuNo_3"
        Me.txtSekShikakuNo_3.Size = New System.Drawing.Size(106, 19)
        Me.txtSekShikakuNo_3.TabIndex = 2
        '
        'Label247
        '
        Me.Label247.AutoSize = True
        Me.Label247.BackColor = System.Drawing.SystemColors.Control
        Me.Label247.Location = New System.Drawing.Point(444, 5)
        Me.Label247.Name = "Label247"
        Me.Label247.Size = New System.Drawing.Size(45, 12)
        Me.Label247.TabIndex = 103
        Me.Label247.Text = "登録 第"
        Me.Label247.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label248
        '
        Me.Label248.BackColor = System.Drawing.SystemColors.Control
        Me.Label248.Location = New System.Drawing.Point(234, 5)
        Me.Label248.Name = "Label248"
        Me.Label248.Size = New System.Drawing.Size(81, 19)
        Me.Label248.TabIndex = 101
        Me.Label248.Text = "建築士"
        Me.Label248.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label249
        '
        Me.Label249.BackColor = System.Drawing.SystemColors.Control
        Me.Label249.Location = New System.Drawing.Point(2, 4)
        Me.Label249.Name = "Label249"
        Me.Label249.Size = New System.Drawing.Size(90, 19)
        Me.Label249.TabIndex = 81
        Me.Label249.Text = "資格"
        Me.Label249.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Green
        Me.Label3.Location = New System.Drawing.Point(14, 791)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(140, 20)
        Me.Label3.TabIndex = 220
        Me.Label3.Text = "その他必要な事項等"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label250
        '
        Me.Label250.BackColor = System.Drawing.SystemColors.Control
        Me.Label250.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label250.ForeColor = System.Drawing.Color.Green
        Me.Label250.Location = New System.Drawing.Point(14, 527)
        Me.Label250.Name = "Label250"
        Me.Label250.Size = New System.Drawing.Size(152, 20)
        Me.Label250.TabIndex = 213
        Me.Label250.Text = "代表者以外の設計者４"
        Me.Label250.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label495
        '
        Me.Label495.BackColor = System.Drawing.Color.Green
        Me.Label495.ForeColor = System.Drawing.Color.White
        Me.Label495.Location = New System.Drawing.Point(14, 294)
        Me.Label495.Name = "Label495"
        Me.Label495.Size = New System.Drawing.Size(720, 2)
        Me.Label495.TabIndex = 206
        Me.Label495.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label494
        '
        Me.Label494.BackColor = System.Drawing.Color.Green
        Me.Label494.ForeColor = System.Drawing.Color.White
        Me.Label494.Location = New System.Drawing.Point(14, 33)
        Me.Label494.Name = "Label494"
        Me.Label494.Size = New System.Drawing.Size(720, 2)
        Me.Label494.TabIndex = 205
        Me.Label494.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlSek2
        '
        Me.pnlSek2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlSek2.Controls.Add(Me.btnDaiSekAddCopy2)
        Me.pnlSek2.Controls.Add(Me.Label88)
        Me.pnlSek2.Controls.Add(Me.txtSekComp_K_2)
        Me.pnlSek2.Controls.Add(Me.txtSekName_K_2)
        Me.pnlSek2.Controls.Add(Me.Label87)
        Me.pnlSek2.Controls.Add(Me.cmbSekShikakuTouroku_2)
        Me.pnlSek2.Controls.Add(Me.cmbSekShikaku_2)
        Me.pnlSek2.Controls.Add(Me.txtSekTel_2)
        Me.pnlSek2.Controls.Add(Me.cmbSekAdd_2_1)
        Me.pnlSek2.Controls.Add(Me.txtSekZip_2)
        Me.pnlSek2.Controls.Add(Me.btnSekClear2)
        Me.pnlSek2.Controls.Add(Me.btnSekSave2)
        Me.pnlSek2.Controls.Add(Me.btnSekRef2)
        Me.pnlSek2.Controls.Add(Me.Label217)
        Me.pnlSek2.Controls.Add(Me.Label218)
        Me.pnlSek2.Controls.Add(Me.Label219)
        Me.pnlSek2.Controls.Add(Me.Label220)
        Me.pnlSek2.Controls.Add(Me.txtSekAdd_2_4)
        Me.pnlSek2.Controls.Add(Me.txtSekAdd_2_3)
        Me.pnlSek2.Controls.Add(Me.Label221)
        Me.pnlSek2.Controls.Add(Me.txtSekAdd_2_2)
        Me.pnlSek2.Controls.Add(Me.Label222)
        Me.pnlSek2.Controls.Add(Me.Label227)
        Me.pnlSek2.Controls.Add(Me.txtSekName_2)
        Me.pnlSek2.Controls.Add(Me.Label228)
        Me.pnlSek2.Controls.Add(Me.txtSekComp_2)
        Me.pnlSek2.Controls.Add(Me.Label229)
        Me.pnlSek2.Controls.Add(Me.txtSekShikakuNo_2)
        Me.pnlSek2.Controls.Add(Me.Label230)
        Me.pnlSek2.Controls.Add(Me.Label231)
        Me.pnlSek2.Controls.Add(Me.Label232)
        Me.pnlSek2.Location = New System.Drawing.Point(16, 304)
        Me.pnlSek2.Name = "pnlSek2"
        Me.pnlSek2.Size = New System.Drawing.Size(707, 220)
        Me.pnlSek2.TabIndex = 1
        '
        'btnDaiSekAddCopy2
        '
        Me.btnDaiSekAddCopy2.Location = New System.Drawing.Point(530, 179)
        Me.btnDaiSekAddCopy2.Name = "btnDaiSekAddCopy2"
        Me.btnDaiSekAddCopy2.Size = New System.Drawing.Size(168, 22)
        Me.btnDaiSekAddCopy2.TabIndex = 250
        Me.btnDaiSekAddCopy2.Text = "代表の設計者の住所をコピー"
        Me.btnDaiSekAddCopy2.UseVisualStyleBackColor = True
        '
        'Label88
        '
        Me.Label88.BackColor = System.Drawing.SystemColors.Control
        Me.Label88.Location = New System.Drawing.Point(2, 66)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(111, 19)
        Me.Label88.TabIndex = 165
        Me.Label88.Text = "氏名のフリガナ(半角)"
        Me.Label88.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSekComp_K_2
        '
        Me.txtSekComp_K_2.BackColor = System.Drawing.Color.White
        Me.txtSekComp_K_2.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtSekComp_K_2.Location = New System.Drawing.Point(122, 25)
        Me.txtSekComp_K_2.Name = "txtSekComp_K_2"
        Me.txtSekComp_K_2.Size = New System.Drawing.Size(495, 19)
        Me.txtSekComp_K_2.TabIndex = 3
        '
        'txtSekName_K_2
        '
        Me.txtSekName_K_2.BackColor = System.Drawing.Color.White
        Me.txtSekName_K_2.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtSekName_K_2.Location = New System.Drawing.Point(122, 65)
        Me.txtSekName_K_2.Name = "txtSekName_K_2"
        Me.txtSekName_K_2.Size = New System.Drawing.Size(495, 19)
        Me.txtSekName_K_2.TabIndex = 5
        '
        'Label87
        '
        Me.Label87.BackColor = System.Drawing.SystemColors.Control
        Me.Label87.Location = New System.Drawing.Point(2, 26)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(123, 19)
        Me.Label87.TabIndex = 165
        Me.Label87.Text = "会社名のフリガナ(半角)"
        Me.Label87.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbSekShikakuTouroku_2
        '
        Me.cmbSekShikakuTouroku_2.FormattingEnabled = True
        Me.cmbSekShikakuTouroku_2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmbSekShikakuTouroku_2.Location = New System.Drawing.Point(318, 2)
        Me.cmbSekShikakuTouroku_2.Name = "cmbSekShikakuTouroku_2"
        Me.cmbSekShikakuTouroku_2.Size = New System.Drawing.Size(106, 20)
        Me.cmbSekShikakuTouroku_2.TabIndex = 1
        '
        'cmbSekShikaku_2
        '
        Me.cmbSekShikaku_2.FormattingEnabled = True
        Me.cmbSekShikaku_2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmbSekShikaku_2.Location = New System.Drawing.Point(122, 2)
        Me.cmbSekShikaku_2.Name = "cmbSekShikaku_2"
        Me.cmbSekShikaku_2.Size = New System.Drawing.Size(106, 20)
        Me.cmbSekShikaku_2.TabIndex = 0
        '
        'txtSekTel_2
        '
        Me.txtSekTel_2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSekTel_2.Location = New System.Drawing.Point(122, 185)
        Me.txtSekTel_2.Name = "txtSekTel_2"
        Me.txtSekTel_2.Size = New System.Drawing.Size(120, 19)
        Me.txtSekTel_2.TabIndex = 12
        Me.txtSekTel_2.Visible = False
        '
        'cmbSekAdd_2_1
        '
        Me.cmbSekAdd_2_1.FormattingEnabled = True
        Me.cmbSekAdd_2_1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmbSekAdd_2_1.Location = New System.Drawing.Point(122, 105)
        Me.cmbSekAdd_2_1.Name = "cmbSekAdd_2_1"
        Me.cmbSekAdd_2_1.Size = New System.Drawing.Size(106, 20)
        Me.cmbSekAdd_2_1.TabIndex = 8
        '
        'txtSekZip_2
        '
        Me.txtSekZip_2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSekZip_2.Location = New System.Drawing.Point(307, 189)
        Me.txtSekZip_2.Mask = "000-0000"
        Me.txtSekZip_2.Name = "txtSekZip_2"
        Me.txtSekZip_2.Size = New System.Drawing.Size(85, 19)
        Me.txtSekZip_2.TabIndex = 7
        Me.txtSekZip_2.Visible = False
        '
        'btnSekClear2
        '
        Me.btnSekClear2.Location = New System.Drawing.Point(622, 47)
        Me.btnSekClear2.Name = "btnSekClear2"
        Me.btnSekClear2.Size = New System.Drawing.Size(75, 23)
        Me.btnSekClear2.TabIndex = 15
        Me.btnSekClear2.Text = "クリア"
        Me.btnSekClear2.UseVisualStyleBackColor = True
        '
        'btnSekSave2
        '
        Me.btnSekSave2.Location = New System.Drawing.Point(622, 25)
        Me.btnSekSave2.Name = "btnSekSave2"
        Me.btnSekSave2.Size = New System.Drawing.Size(75, 23)
        Me.btnSekSave2.TabIndex = 14
        Me.btnSekSave2.Text = "登録"
        Me.btnSekSave2.UseVisualStyleBackColor = True
        '
        'btnSekRef2
        '
        Me.btnSekRef2.Location = New System.Drawing.Point(622, 3)
        Me.btnSekRef2.Name = "btnSekRef2"
        Me.btnSekRef2.Size = New System.Drawing.Size(75, 23)
        Me.btnSekRef2.TabIndex = 13
        Me.btnSekRef2.Text = "参照"
        Me.btnSekRef2.UseVisualStyleBackColor = True
        '
        'Label217
        '
        Me.Label217.BackColor = System.Drawing.SystemColors.Control
        Me.Label217.Location = New System.Drawing.Point(2, 185)
        Me.Label217.Name = "Label217"
        Me.Label217.Size = New System.Drawing.Size(90, 19)
        Me.Label217.TabIndex = 159
        Me.Label217.Text = "電話番号"
        Me.Label217.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label217.Visible = False
        '
        'Label218
        '
        Me.Label218.BackColor = System.Drawing.SystemColors.Control
        Me.Label218.Location = New System.Drawing.Point(2, 147)
        Me.Label218.Name = "Label218"
        Me.Label218.Size = New System.Drawing.Size(90, 19)
        Me.Label218.TabIndex = 126
        Me.Label218.Text = "番地"
        Me.Label218.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label219
        '
        Me.Label219.BackColor = System.Drawing.SystemColors.Control
        Me.Label219.Location = New System.Drawing.Point(2, 127)
        Me.Label219.Name = "Label219"
        Me.Label219.Size = New System.Drawing.Size(90, 19)
        Me.Label219.TabIndex = 125
        Me.Label219.Text = "区町村"
        Me.Label219.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label220
        '
        Me.Label220.BackColor = System.Drawing.SystemColors.Control
        Me.Label220.Location = New System.Drawing.Point(240, 106)
        Me.Label220.Name = "Label220"
        Me.Label220.Size = New System.Drawing.Size(43, 19)
        Me.Label220.TabIndex = 124
        Me.Label220.Text = "市区郡"
        Me.Label220.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSekAdd_2_4
        '
        Me.txtSekAdd_2_4.BackColor = System.Drawing.Color.White
        Me.txtSekAdd_2_4.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSekAdd_2_4.Location = New System.Drawing.Point(122, 146)
        Me.txtSekAdd_2_4.Name = "txtSekAdd_2_4"
        Me.txtSekAdd_2_4.Size = New System.Drawing.Size(495, 19)
        Me.txtSekAdd_2_4.TabIndex = 11
        '
        'txtSekAdd_2_3
        '
        Me.txtSekAdd_2_3.BackColor = System.Drawing.Color.White
        Me.txtSekAdd_2_3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSekAdd_2_3.Location = New System.Drawing.Point(122, 126)
        Me.txtSekAdd_2_3.Name = "txtSekAdd_2_3"
        Me.txtSekAdd_2_3.Size = New System.Drawing.Size(495, 19)
        Me.txtSekAdd_2_3.TabIndex = 10
        '
        'Label221
        '
        Me.Label221.BackColor = System.Drawing.SystemColors.Control
        Me.Label221.Location = New System.Drawing.Point(2, 107)
        Me.Label221.Name = "Label221"
        Me.Label221.Size = New System.Drawing.Size(90, 19)
        Me.Label221.TabIndex = 120
        Me.Label221.Text = "都道府県"
        Me.Label221.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSekAdd_2_2
        '
        Me.txtSekAdd_2_2.BackColor = System.Drawing.Color.White
        Me.txtSekAdd_2_2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSekAdd_2_2.Location = New System.Drawing.Point(284, 106)
        Me.txtSekAdd_2_2.Name = "txtSekAdd_2_2"
        Me.txtSekAdd_2_2.Size = New System.Drawing.Size(333, 19)
        Me.txtSekAdd_2_2.TabIndex = 9
        '
        'Label222
        '
        Me.Label222.BackColor = System.Drawing.SystemColors.Control
        Me.Label222.Location = New System.Drawing.Point(249, 190)
        Me.Label222.Name = "Label222"
        Me.Label222.Size = New System.Drawing.Size(66, 19)
        Me.Label222.TabIndex = 118
        Me.Label222.Text = "郵便番号"
        Me.Label222.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label222.Visible = False
        '
        'Label227
        '
        Me.Label227.BackColor = System.Drawing.SystemColors.Control
        Me.Label227.Location = New System.Drawing.Point(2, 85)
        Me.Label227.Name = "Label227"
        Me.Label227.Size = New System.Drawing.Size(90, 19)
        Me.Label227.TabIndex = 109
        Me.Label227.Text = "氏名"
        Me.Label227.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSekName_2
        '
        Me.txtSekName_2.BackColor = System.Drawing.Color.White
        Me.txtSekName_2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSekName_2.Location = New System.Drawing.Point(122, 85)
        Me.txtSekName_2.Name = "txtSekName_2"
        Me.txtSekName_2.Size = New System.Drawing.Size(495, 19)
        Me.txtSekName_2.TabIndex = 6
        '
        'Label228
        '
        Me.Label228.BackColor = System.Drawing.SystemColors.Control
        Me.Label228.Location = New System.Drawing.Point(2, 46)
        Me.Label228.Name = "Label228"
        Me.Label228.Size = New System.Drawing.Size(90, 19)
        Me.Label228.TabIndex = 107
        Me.Label228.Text = "会社名"
        Me.Label228.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSekComp_2
        '
        Me.txtSekComp_2.BackColor = System.Drawing.Color.White
        Me.txtSekComp_2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSekComp_2.Location = New System.Drawing.Point(122, 45)
        Me.txtSekComp_2.Name = "txtSekComp_2"
        Me.txtSekComp_2.Size = New System.Drawing.Size(495, 19)
        Me.txtSekComp_2.TabIndex = 4
        '
        'Label229
        '
        Me.Label229.BackColor = System.Drawing.SystemColors.Control
        Me.Label229.Location = New System.Drawing.Point(600, 5)
        Me.Label229.Name = "Label229"
        Me.Label229.Size = New System.Drawing.Size(25, 19)
        Me.Label229.TabIndex = 105
        Me.Label229.Text = "号"
        Me.Label229.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSekShikakuNo_2
        '
        Me.txtSekShikakuNo_2.BackColor = System.Drawing.Color.White
        Me.txtSekShikakuNo_2.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.txtSekShikakuNo_2.Location = New System.Drawing.Point(490, 3)
        Me.txtSekShikakuNo_2.MaxLength = 20
        Me.txtSekShikakuNo_2.Name = "txtSekShikakuNo_2"
        Me.txtSekShikakuNo_2.Size = New System.Drawing.Size(106, 19)
        Me.txtSekShikakuNo_2.TabIndex = 2
        '
        'Label230
        '
        Me.Label230.AutoSize = True
        Me.Label230.BackColor = System.Drawing.SystemColors.Control
        Me.Label230.Location = New System.Drawing.Point(444, 5)
        Me.Label230.Name = "Label230"
        Me.Label230.Size = New System.Drawing.Size(45, 12)
        Me.Label230.TabIndex = 103
        Me.Label230.Text = "登録 第"
        Me.Label230.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label231
        '
        Me.Label231.BackColor = System.Drawing.SystemColors.Control
        Me.Label231.Location = New System.Drawing.Point(234, 5)
        Me.Label231.Name = "Label231"
        Me.Label231.Size = New System.Drawing.Size(81, 19)
        Me.Label231.TabIndex = 101
        Me.Label231.Text = "建築士"
        Me.Label231.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label232
        '
        Me.Label232.BackColor = System.Drawing.SystemColors.Control
        Me.Label232.Location = New System.Drawing.Point(2, 4)
        Me.Label232.Name = "Label232"
        Me.Label232.Size = New System.Drawing.Size(90, 19)
        Me.Label232.TabIndex = 81
        Me.Label232.Text = "資格"
        Me.Label232.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label233
        '
        Me.Label233.BackColor = System.Drawing.SystemColors.Control
        Me.Label233.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label233.ForeColor = System.Drawing.Color.Green
        Me.Label233.Location = New System.Drawing.Point(14, 274)
        Me.Label233.Name = "Label233"
        Me.Label233.Size = New System.Drawing.Size(152, 20)
        Me.Label233.TabIndex = 204
        Me.Label233.Text = "代表者以外の設計者３"
        Me.Label233.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlSek1
        '
        Me.pnlSek1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlSek1.Controls.Add(Me.btnDaiSekAddCopy1)
        Me.pnlSek1.Controls.Add(Me.Label85)
        Me.pnlSek1.Controls.Add(Me.txtSekName_K_1)
        Me.pnlSek1.Controls.Add(Me.txtSekComp_K_1)
        Me.pnlSek1.Controls.Add(Me.Label84)
        Me.pnlSek1.Controls.Add(Me.cmbSekShikakuTouroku_1)
        Me.pnlSek1.Controls.Add(Me.cmbSekShikaku_1)
        Me.pnlSek1.Controls.Add(Me.txtSekTel_1)
        Me.pnlSek1.Controls.Add(Me.cmbSekAdd_1_1)
        Me.pnlSek1.Controls.Add(Me.txtSekZip_1)
        Me.pnlSek1.Controls.Add(Me.btnSekClear1)
        Me.pnlSek1.Controls.Add(Me.btnSekSave1)
        Me.pnlSek1.Controls.Add(Me.btnSekRef1)
        Me.pnlSek1.Controls.Add(Me.Label200)
        Me.pnlSek1.Controls.Add(Me.Label201)
        Me.pnlSek1.Controls.Add(Me.Label202)
        Me.pnlSek1.Controls.Add(Me.Label203)
        Me.pnlSek1.Controls.Add(Me.txtSekAdd_1_4)
        Me.pnlSek1.Controls.Add(Me.txtSekAdd_1_3)
        Me.pnlSek1.Controls.Add(Me.Label204)
        Me.pnlSek1.Controls.Add(Me.txtSekAdd_1_2)
        Me.pnlSek1.Controls.Add(Me.Label205)
        Me.pnlSek1.Controls.Add(Me.Label210)
        Me.pnlSek1.Controls.Add(Me.txtSekName_1)
        Me.pnlSek1.Controls.Add(Me.Label211)
        Me.pnlSek1.Controls.Add(Me.txtSekComp_1)
        Me.pnlSek1.Controls.Add(Me.Label212)
        Me.pnlSek1.Controls.Add(Me.txtSekShikakuNo_1)
        Me.pnlSek1.Controls.Add(Me.Label213)
        Me.pnlSek1.Controls.Add(Me.Label214)
        Me.pnlSek1.Controls.Add(Me.Label215)
        Me.pnlSek1.Location = New System.Drawing.Point(16, 43)
        Me.pnlSek1.Name = "pnlSek1"
        Me.pnlSek1.Size = New System.Drawing.Size(707, 213)
        Me.pnlSek1.TabIndex = 0
        '
        'btnDaiSekAddCopy1
        '
        Me.btnDaiSekAddCopy1.Location = New System.Drawing.Point(529, 177)
        Me.btnDaiSekAddCopy1.Name = "btnDaiSekAddCopy1"
        Me.btnDaiSekAddCopy1.Size = New System.Drawing.Size(168, 22)
        Me.btnDaiSekAddCopy1.TabIndex = 164
        Me.btnDaiSekAddCopy1.Text = "代表の設計者の住所をコピー"
        Me.btnDaiSekAddCopy1.UseVisualStyleBackColor = True
        '
        'Label85
        '
        Me.Label85.BackColor = System.Drawing.SystemColors.Control
        Me.Label85.Location = New System.Drawing.Point(2, 67)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(111, 19)
        Me.Label85.TabIndex = 163
        Me.Label85.Text = "氏名のフリガナ(半角)"
        Me.Label85.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSekName_K_1
        '
        Me.txtSekName_K_1.BackColor = System.Drawing.Color.White
        Me.txtSekName_K_1.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtSekName_K_1.Location = New System.Drawing.Point(122, 66)
        Me.txtSekName_K_1.Name = "txtSekName_K_1"
        Me.txtSekName_K_1.Size = New System.Drawing.Size(495, 19)
        Me.txtSekName_K_1.TabIndex = 5
        '
        'txtSekComp_K_1
        '
        Me.txtSekComp_K_1.BackColor = System.Drawing.Color.White
        Me.txtSekComp_K_1.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtSekComp_K_1.Location = New System.Drawing.Point(122, 26)
        Me.txtSekComp_K_1.Name = "txtSekComp_K_1"
        Me.txtSekComp_K_1.Size = New System.Drawing.Size(495, 19)
        Me.txtSekComp_K_1.TabIndex = 3
        '
        'Label84
        '
        Me.Label84.BackColor = System.Drawing.SystemColors.Control
        Me.Label84.Location = New System.Drawing.Point(2, 27)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(123, 19)
        Me.Label84.TabIndex = 161
        Me.Label84.Text = "会社名のフリガナ(半角)"
        Me.Label84.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbSekShikakuTouroku_1
        '
        Me.cmbSekShikakuTouroku_1.FormattingEnabled = True
        Me.cmbSekShikakuTouroku_1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmbSekShikakuTouroku_1.Location = New System.Drawing.Point(318, 2)
        Me.cmbSekShikakuTouroku_1.Name = "cmbSekShikakuTouroku_1"
        Me.cmbSekShikakuTouroku_1.Size = New System.Drawing.Size(106, 20)
        Me.cmbSekShikakuTouroku_1.TabIndex = 1
        '
        'cmbSekShikaku_1
        '
        Me.cmbSekShikaku_1.FormattingEnabled = True
        Me.cmbSekShikaku_1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmbSekShikaku_1.Location = New System.Drawing.Point(122, 2)
        Me.cmbSekShikaku_1.Name = "cmbSekShikaku_1"
        Me.cmbSekShikaku_1.Size = New System.Drawing.Size(106, 20)
        Me.cmbSekShikaku_1.TabIndex = 0
        '
        'txtSekTel_1
        '
        Me.txtSekTel_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSekTel_1.Location = New System.Drawing.Point(122, 186)
        Me.txtSekTel_1.Name = "txtSekTel_1"
        Me.txtSekTel_1.Size = New System.Drawing.Size(120, 19)
        Me.txtSekTel_1.TabIndex = 12
        Me.txtSekTel_1.Visible = False
        '
        'cmbSekAdd_1_1
        '
        Me.cmbSekAdd_1_1.FormattingEnabled = True
        Me.cmbSekAdd_1_1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmbSekAdd_1_1.Location = New System.Drawing.Point(122, 106)
        Me.cmbSekAdd_1_1.Name = "cmbSekAdd_1_1"
        Me.cmbSekAdd_1_1.Size = New System.Drawing.Size(106, 20)
        Me.cmbSekAdd_1_1.TabIndex = 8
        '
        'txtSekZip_1
        '
        Me.txtSekZip_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSekZip_1.Location = New System.Drawing.Point(307, 186)
        Me.txtSekZip_1.Mask = "000-0000"
        Me.txtSekZip_1.Name = "txtSekZip_1"
        Me.txtSekZip_1.Size = New System.Drawing.Size(85, 19)
        Me.txtSekZip_1.TabIndex = 7
        Me.txtSekZip_1.Visible = False
        '
        'btnSekClear1
        '
        Me.btnSekClear1.Location = New System.Drawing.Point(622, 47)
        Me.btnSekClear1.Name = "btnSekClear1"
        Me.btnSekClear1.Size = New System.Drawing.Size(75, 23)
        Me.btnSekClear1.TabIndex = 15
        Me.btnSekClear1.Text = "クリア"
        Me.btnSekClear1.UseVisualStyleBackColor = True
        '
        'btnSekSave1
        '
        Me.btnSekSave1.Location = New System.Drawing.Point(622, 25)
        Me.btnSekSave1.Name = "btnSekSave1"
        Me.btnSekSave1.Size = New System.Drawing.Size(75, 23)
        Me.btnSekSave1.TabIndex = 14
        Me.btnSekSave1.Text = "登録"
        Me.btnSekSave1.UseVisualStyleBackColor = True
        '
        'btnSekRef1
        '
        Me.btnSekRef1.Location = New System.Drawing.Point(622, 3)
        Me.btnSekRef1.Name = "btnSekRef1"
        Me.btnSekRef1.Size = New System.Drawing.Size(75, 23)
        Me.btnSekRef1.TabIndex = 13
        Me.btnSekRef1.Text = "参照"
        Me.btnSekRef1.UseVisualStyleBackColor = True
        '
        'Label200
        '
        Me.Label200.BackColor = System.Drawing.SystemColors.Control
        Me.Label200.Location = New System.Drawing.Point(2, 186)
        Me.Label200.Name = "Label200"
        Me.Label200.Size = New System.Drawing.Size(90, 19)
        Me.Label200.TabIndex = 159
        Me.Label200.Text = "電話番号"
        Me.Label200.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label200.Visible = False
        '
        'Label201
        '
        Me.Label201.BackColor = System.Drawing.SystemColors.Control
        Me.Label201.Location = New System.Drawing.Point(2, 148)
        Me.Label201.Name = "Label201"
        Me.Label201.Size = New System.Drawing.Size(90, 19)
        Me.Label201.TabIndex = 126
        Me.Label201.Text = "番地"
        Me.Label201.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label202
        '
        Me.Label202.BackColor = System.Drawing.SystemColors.Control
        Me.Label202.Location = New System.Drawing.Point(2, 128)
        Me.Label202.Name = "Label202"
        Me.Label202.Size = New System.Drawing.Size(90, 19)
    End Sub

End Class
End Namespace
