Namespace WELDATIA
Partial Class AboutPersonsWorkPageOld
    Inherits WorkPageFormBase

    'メモ: 以下のプロシージャは Windows Form デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        '
        'pnlDairi
        '
        Me.pnlDairi.Controls.Add(Me.txtName_A2)
        Me.pnlDairi.Controls.Add(Me.btnRefer2)
        Me.pnlDairi.Controls.Add(Me.btnCopy2)
        Me.pnlDairi.Controls.Add(Me.txtName_Kana_A2)
        Me.pnlDairi.Controls.Add(Me.txtComp_A2)
        Me.pnlDairi.Location = New System.Drawing.Point(16, 282)
        Me.pnlDairi.Name = "pnlDairi"
        Me.pnlDairi.Size = New System.Drawing.Size(707, 190)
        Me.pnlDairi.TabIndex = 8
        '
        'txtTel_A2
        '
        Me.txtTel_A2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtTel_A2.Location = New System.Drawing.Point(122, 163)
        Me.txtTel_A2.Name = "txtTel_A2"
        Me.txtTel_A2.Size = New System.Drawing.Size(120, 19)
        Me.txtTel_A2.TabIndex = 19
        '
        'cmbAdd_A2_1
        '
        Me.cmbAdd_A2_1.FormattingEnabled = True
        Me.cmbAdd_A2_1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmbAdd_A2_1.Location = New System.Drawing.Point(122, 102)
        Me.cmbAdd_A2_1.Name = "cmbAdd_A2_1"
        Me.cmbAdd_A2_1.Size = New System.Drawing.Size(106, 20)
        Me.cmbAdd_A2_1.TabIndex = 11
        '
        'txtZip_A2
        '
        Me.txtZip_A2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtZip_A2.Location = New System.Drawing.Point(122, 82)
        Me.txtZip_A2.Mask = "000-0000"
        Me.txtZip_A2.Name = "txtZip_A2"
        Me.txtZip_A2.Size = New System.Drawing.Size(85, 19)
        Me.txtZip_A2.TabIndex = 9
        '
        'txtComp_Kana_A2
        '
        Me.txtComp_Kana_A2.BackColor = System.Drawing.Color.White
        Me.txtComp_Kana_A2.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtComp_Kana_A2.Location = New System.Drawing.Point(122, 3)
        Me.txtComp_Kana_A2.Name = "txtComp_Kana_A2"
        Me.txtComp_Kana_A2.Size = New System.Drawing.Size(495, 19)
        Me.txtComp_Kana_A2.TabIndex = 1
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.SystemColors.Control
        Me.Label23.Location = New System.Drawing.Point(2, 164)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(90, 19)
        Me.Label23.TabIndex = 18
        Me.Label23.Text = "電話番号"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.SystemColors.Control
        Me.Label24.Location = New System.Drawing.Point(2, 144)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(90, 19)
        Me.Label24.TabIndex = 16
        Me.Label24.Text = "番地"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.SystemColors.Control
        Me.Label25.Location = New System.Drawing.Point(2, 124)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(90, 19)
        Me.Label25.TabIndex = 14
        Me.Label25.Text = "区町村"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label26
        '
        Me.Label26.BackColor = System.Drawing.SystemColors.Control
        Me.Label26.Location = New System.Drawing.Point(2, 104)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(90, 19)
        Me.Label26.TabIndex = 10
        Me.Label26.Text = "都道府県"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.SystemColors.Control
        Me.Label27.Location = New System.Drawing.Point(2, 84)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(90, 19)
        Me.Label27.TabIndex = 8
        Me.Label27.Text = "郵便番号"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label28
        '
        Me.Label28.BackColor = System.Drawing.SystemColors.Control
        Me.Label28.Location = New System.Drawing.Point(2, 64)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(90, 19)
        Me.Label28.TabIndex = 6
        Me.Label28.Text = "氏名"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label29
        '
        Me.Label29.BackColor = System.Drawing.SystemColors.Control
        Me.Label29.Location = New System.Drawing.Point(2, 44)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(117, 19)
        Me.Label29.TabIndex = 4
        Me.Label29.Text = "氏名のフリガナ(半角)"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.SystemColors.Control
        Me.Label30.Location = New System.Drawing.Point(2, 24)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(90, 19)
        Me.Label30.TabIndex = 2
        Me.Label30.Text = "会社名"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.SystemColors.Control
        Me.Label31.Location = New System.Drawing.Point(2, 4)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(128, 19)
        Me.Label31.TabIndex = 0
        Me.Label31.Text = "会社名のフリガナ(半角)"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.SystemColors.Control
        Me.Label22.Location = New System.Drawing.Point(240, 104)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(43, 19)
        Me.Label22.TabIndex = 12
        Me.Label22.Text = "市区郡"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtAdd_A2_4
        '
        Me.txtAdd_A2_4.BackColor = System.Drawing.Color.White
        Me.txtAdd_A2_4.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtAdd_A2_4.Location = New System.Drawing.Point(122, 143)
        Me.txtAdd_A2_4.Name = "txtAdd_A2_4"
        Me.txtAdd_A2_4.Size = New System.Drawing.Size(495, 19)
        Me.txtAdd_A2_4.TabIndex = 17
        '
        'txtAdd_A2_3
        '
        Me.txtAdd_A2_3.BackColor = System.Drawing.Color.White
        Me.txtAdd_A2_3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtAdd_A2_3.Location = New System.Drawing.Point(122, 123)
        Me.txtAdd_A2_3.Name = "txtAdd_A2_3"
        Me.txtAdd_A2_3.Size = New System.Drawing.Size(495, 19)
        Me.txtAdd_A2_3.TabIndex = 15
        '
        'txtAdd_A2_2
        '
        Me.txtAdd_A2_2.BackColor = System.Drawing.Color.White
        Me.txtAdd_A2_2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtAdd_A2_2.Location = New System.Drawing.Point(284, 103)
        Me.txtAdd_A2_2.Name = "txtAdd_A2_2"
        Me.txtAdd_A2_2.Size = New System.Drawing.Size(333, 19)
        Me.txtAdd_A2_2.TabIndex = 13
        '
        'btnClear2
        '
        Me.btnClear2.Location = New System.Drawing.Point(622, 47)
        Me.btnClear2.Name = "btnClear2"
        Me.btnClear2.Size = New System.Drawing.Size(75, 23)
        Me.btnClear2.TabIndex = 23
        Me.btnClear2.Text = "クリア"
        Me.btnClear2.UseVisualStyleBackColor = True
        '
        'btnSave2
        '
        Me.btnSave2.Location = New System.Drawing.Point(622, 25)
        Me.btnSave2.Name = "btnSave2"
        Me.btnSave2.Size = New System.Drawing.Size(75, 23)
        Me.btnSave2.TabIndex = 22
        Me.btnSave2.Text = "登録"
        Me.btnSave2.UseVisualStyleBackColor = True
        '
        'txtName_A2
        '
        Me.txtName_A2.BackColor = System.Drawing.Color.White
        Me.txtName_A2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtName_A2.Location = New System.Drawing.Point(122, 63)
        Me.txtName_A2.Name = "txtName_A2"
        Me.txtName_A2.Size = New System.Drawing.Size(495, 19)
        Me.txtName_A2.TabIndex = 7
        '
        'btnRefer2
        '
        Me.btnRefer2.Location = New System.Drawing.Point(622, 3)
        Me.btnRefer2.Name = "btnRefer2"
        Me.btnRefer2.Size = New System.Drawing.Size(75, 23)
        Me.btnRefer2.TabIndex = 21
        Me.btnRefer2.Text = "参照"
        Me.btnRefer2.UseVisualStyleBackColor = True
        '
        'btnCopy2
        '
        Me.btnCopy2.Location = New System.Drawing.Point(446, 164)
        Me.btnCopy2.Name = "btnCopy2"
        Me.btnCopy2.Size = New System.Drawing.Size(166, 22)
        Me.btnCopy2.TabIndex = 20
        Me.btnCopy2.Text = "代理者を設計者等にコピー"
        Me.btnCopy2.UseVisualStyleBackColor = True
        '
        'txtName_Kana_A2
        '
        Me.txtName_Kana_A2.BackColor = System.Drawing.Color.White
        Me.txtName_Kana_A2.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtName_Kana_A2.Location = New System.Drawing.Point(122, 43)
        Me.txtName_Kana_A2.Name = "txtName_Kana_A2"
        Me.txtName_Kana_A2.Size = New System.Drawing.Size(495, 19)
        Me.txtName_Kana_A2.TabIndex = 5
        '
        'txtComp_A2
        '
        Me.txtComp_A2.BackColor = System.Drawing.Color.White
        Me.txtComp_A2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtComp_A2.Location = New System.Drawing.Point(122, 23)
        Me.txtComp_A2.Name = "txtComp_A2"
        Me.txtComp_A2.Size = New System.Drawing.Size(495, 19)
        Me.txtComp_A2.TabIndex = 3
        '
        'lblShin2
        '
        Me.lblShin2.BackColor = System.Drawing.Color.Green
        Me.lblShin2.ForeColor = System.Drawing.Color.White
        Me.lblShin2.Location = New System.Drawing.Point(14, 33)
        Me.lblShin2.Name = "lblShin2"
        Me.lblShin2.Size = New System.Drawing.Size(720, 2)
        Me.lblShin2.TabIndex = 3
        Me.lblShin2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblGaiDaiSek5
        '
        Me.lblGaiDaiSek5.BackColor = System.Drawing.Color.Red
        Me.lblGaiDaiSek5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGaiDaiSek5.ForeColor = System.Drawing.Color.White
        Me.lblGaiDaiSek5.Location = New System.Drawing.Point(140, 1260)
        Me.lblGaiDaiSek5.Name = "lblGaiDaiSek5"
        Me.lblGaiDaiSek5.Size = New System.Drawing.Size(55, 13)
        Me.lblGaiDaiSek5.TabIndex = 22
        Me.lblGaiDaiSek5.Text = "外字あり"
        Me.lblGaiDaiSek5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblGaiDaiSek5.Visible = False
        '
        'lblGaiDaiSek4
        '
        Me.lblGaiDaiSek4.BackColor = System.Drawing.Color.Red
        Me.lblGaiDaiSek4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGaiDaiSek4.ForeColor = System.Drawing.Color.White
        Me.lblGaiDaiSek4.Location = New System.Drawing.Point(140, 745)
        Me.lblGaiDaiSek4.Name = "lblGaiDaiSek4"
        Me.lblGaiDaiSek4.Size = New System.Drawing.Size(55, 13)
        Me.lblGaiDaiSek4.TabIndex = 14
        Me.lblGaiDaiSek4.Text = "外字あり"
        Me.lblGaiDaiSek4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblGaiDaiSek4.Visible = False
        '
        'lblGaiDaiSek3
        '
        Me.lblGaiDaiSek3.BackColor = System.Drawing.Color.Red
        Me.lblGaiDaiSek3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGaiDaiSek3.ForeColor = System.Drawing.Color.White
        Me.lblGaiDaiSek3.Location = New System.Drawing.Point(140, 493)
        Me.lblGaiDaiSek3.Name = "lblGaiDaiSek3"
        Me.lblGaiDaiSek3.Size = New System.Drawing.Size(55, 13)
        Me.lblGaiDaiSek3.TabIndex = 10
        Me.lblGaiDaiSek3.Text = "外字あり"
        Me.lblGaiDaiSek3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblGaiDaiSek3.Visible = False
        '
        'lblGaiDaiSek2
        '
        Me.lblGaiDaiSek2.BackColor = System.Drawing.Color.Red
        Me.lblGaiDaiSek2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGaiDaiSek2.ForeColor = System.Drawing.Color.White
        Me.lblGaiDaiSek2.Location = New System.Drawing.Point(140, 256)
        Me.lblGaiDaiSek2.Name = "lblGaiDaiSek2"
        Me.lblGaiDaiSek2.Size = New System.Drawing.Size(55, 13)
        Me.lblGaiDaiSek2.TabIndex = 6
        Me.lblGaiDaiSek2.Text = "外字あり"
        Me.lblGaiDaiSek2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblGaiDaiSek2.Visible = False
        '
        'lblGaiDaiSek1
        '
        Me.lblGaiDaiSek1.BackColor = System.Drawing.Color.Red
        Me.lblGaiDaiSek1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGaiDaiSek1.ForeColor = System.Drawing.Color.White
        Me.lblGaiDaiSek1.Location = New System.Drawing.Point(140, 17)
        Me.lblGaiDaiSek1.Name = "lblGaiDaiSek1"
        Me.lblGaiDaiSek1.Size = New System.Drawing.Size(55, 13)
        Me.lblGaiDaiSek1.TabIndex = 2
        Me.lblGaiDaiSek1.Text = "外字あり"
        Me.lblGaiDaiSek1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblGaiDaiSek1.Visible = False
        '
        'lblShin1
        '
        Me.lblShin1.BackColor = System.Drawing.SystemColors.Control
        Me.lblShin1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblShin1.ForeColor = System.Drawing.Color.Green
        Me.lblShin1.Location = New System.Drawing.Point(14, 13)
        Me.lblShin1.Name = "lblShin1"
        Me.lblShin1.Size = New System.Drawing.Size(68, 20)
        Me.lblShin1.TabIndex = 1
        Me.lblShin1.Text = "1.申請者"
        Me.lblShin1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlShin
        '
        Me.pnlShin.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlShin.Controls.Add(Me.btnClear1)
        Me.pnlShin.Controls.Add(Me.btnSave1)
        Me.pnlShin.Controls.Add(Me.btnRefer1)
        Me.pnlShin.Controls.Add(Me.txtTel_A1)
        Me.pnlShin.Controls.Add(Me.cmbAdd_A1_1)
        Me.pnlShin.Controls.Add(Me.txtZip_A1)
        Me.pnlShin.Controls.Add(Me.txtComp_kana_A1)
        Me.pnlShin.Controls.Add(Me.txtAdd_A1_2)
        Me.pnlShin.Controls.Add(Me.Label21)
        Me.pnlShin.Controls.Add(Me.Label20)
        Me.pnlShin.Controls.Add(Me.Label18)
        Me.pnlShin.Controls.Add(Me.txtAdd_A1_4)
        Me.pnlShin.Controls.Add(Me.Label19)
        Me.pnlShin.Controls.Add(Me.txtAdd_A1_3)
        Me.pnlShin.Controls.Add(Me.Label16)
        Me.pnlShin.Controls.Add(Me.Label17)
        Me.pnlShin.Controls.Add(Me.Label14)
        Me.pnlShin.Controls.Add(Me.txtName_A1)
        Me.pnlShin.Controls.Add(Me.Label15)
        Me.pnlShin.Controls.Add(Me.txtName_kana_A1)
        Me.pnlShin.Controls.Add(Me.Label12)
        Me.pnlShin.Controls.Add(Me.txtComp_A1)
        Me.pnlShin.Controls.Add(Me.Label13)
        Me.pnlShin.Controls.Add(Me.btnCopy1)
        Me.pnlShin.Location = New System.Drawing.Point(16, 43)
        Me.pnlShin.Name = "pnlShin"
        Me.pnlShin.Size = New System.Drawing.Size(707, 190)
        Me.pnlShin.TabIndex = 4
        '
        'btnClear1
        '
        Me.btnClear1.Location = New System.Drawing.Point(622, 47)
        Me.btnClear1.Name = "btnClear1"
        Me.btnClear1.Size = New System.Drawing.Size(75, 23)
        Me.btnClear1.TabIndex = 22
        Me.btnClear1.Text = "クリア"
        Me.btnClear1.UseVisualStyleBackColor = True
        '
        'btnSave1
        '
        Me.btnSave1.Location = New System.Drawing.Point(622, 25)
        Me.btnSave1.Name = "btnSave1"
        Me.btnSave1.Size = New System.Drawing.Size(75, 23)
        Me.btnSave1.TabIndex = 21
        Me.btnSave1.Text = "登録"
        Me.btnSave1.UseVisualStyleBackColor = True
        '
        'btnRefer1
        '
        Me.btnRefer1.Location = New System.Drawing.Point(622, 3)
        Me.btnRefer1.Name = "btnRefer1"
        Me.btnRefer1.Size = New System.Drawing.Size(75, 23)
        Me.btnRefer1.TabIndex = 20
        Me.btnRefer1.Text = "参照"
        Me.btnRefer1.UseVisualStyleBackColor = True
        '
        'txtTel_A1
        '
        Me.txtTel_A1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtTel_A1.Location = New System.Drawing.Point(122, 163)
        Me.txtTel_A1.Name = "txtTel_A1"
        Me.txtTel_A1.Size = New System.Drawing.Size(120, 19)
        Me.txtTel_A1.TabIndex = 19
        '
        'cmbAdd_A1_1
        '
        Me.cmbAdd_A1_1.FormattingEnabled = True
        Me.cmbAdd_A1_1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmbAdd_A1_1.Location = New System.Drawing.Point(122, 102)
        Me.cmbAdd_A1_1.Name = "cmbAdd_A1_1"
        Me.cmbAdd_A1_1.Size = New System.Drawing.Size(106, 20)
        Me.cmbAdd_A1_1.TabIndex = 11
        '
        'txtZip_A1
        '
        Me.txtZip_A1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtZip_A1.Location = New System.Drawing.Point(122, 82)
        Me.txtZip_A1.Mask = "000-0000"
        Me.txtZip_A1.Name = "txtZip_A1"
        Me.txtZip_A1.Size = New System.Drawing.Size(85, 19)
        Me.txtZip_A1.TabIndex = 9
        '
        'txtComp_kana_A1
        '
        Me.txtComp_kana_A1.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtComp_kana_A1.Location = New System.Drawing.Point(122, 3)
        Me.txtComp_kana_A1.Name = "txtComp_kana_A1"
        Me.txtComp_kana_A1.Size = New System.Drawing.Size(495, 19)
        Me.txtComp_kana_A1.TabIndex = 1
        '
        'txtAdd_A1_2
        '
        Me.txtAdd_A1_2.BackColor = System.Drawing.Color.White
        Me.txtAdd_A1_2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtAdd_A1_2.Location = New System.Drawing.Point(284, 103)
        Me.txtAdd_A1_2.Name = "txtAdd_A1_2"
        Me.txtAdd_A1_2.Size = New System.Drawing.Size(333, 19)
        Me.txtAdd_A1_2.TabIndex = 13
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.SystemColors.Control
        Me.Label21.Location = New System.Drawing.Point(240, 104)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(43, 19)
        Me.Label21.TabIndex = 12
        Me.Label21.Text = "市区郡"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.SystemColors.Control
        Me.Label20.Location = New System.Drawing.Point(2, 164)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(90, 19)
        Me.Label20.TabIndex = 18
        Me.Label20.Text = "電話番号"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.SystemColors.Control
        Me.Label18.Location = New System.Drawing.Point(2, 144)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(90, 19)
        Me.Label18.TabIndex = 16
        Me.Label18.Text = "番地"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtAdd_A1_4
        '
        Me.txtAdd_A1_4.BackColor = System.Drawing.Color.White
        Me.txtAdd_A1_4.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtAdd_A1_4.Location = New System.Drawing.Point(122, 143)
        Me.txtAdd_A1_4.Name = "txtAdd_A1_4"
        Me.txtAdd_A1_4.Size = New System.Drawing.Size(495, 19)
        Me.txtAdd_A1_4.TabIndex = 17
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.SystemColors.Control
        Me.Label19.Location = New System.Drawing.Point(2, 124)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(90, 19)
        Me.Label19.TabIndex = 14
        Me.Label19.Text = "区町村"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtAdd_A1_3
        '
        Me.txtAdd_A1_3.BackColor = System.Drawing.Color.White
        Me.txtAdd_A1_3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtAdd_A1_3.Location = New System.Drawing.Point(122, 123)
        Me.txtAdd_A1_3.Name = "txtAdd_A1_3"
        Me.txtAdd_A1_3.Size = New System.Drawing.Size(495, 19)
        Me.txtAdd_A1_3.TabIndex = 15
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.SystemColors.Control
        Me.Label16.Location = New System.Drawing.Point(2, 104)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(90, 19)
        Me.Label16.TabIndex = 10
        Me.Label16.Text = "都道府県"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.SystemColors.Control
        Me.Label17.Location = New System.Drawing.Point(2, 84)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(90, 19)
        Me.Label17.TabIndex = 8
        Me.Label17.Text = "郵便番号"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.SystemColors.Control
        Me.Label14.Location = New System.Drawing.Point(2, 64)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(90, 19)
        Me.Label14.TabIndex = 6
        Me.Label14.Text = "氏名"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtName_A1
        '
        Me.txtName_A1.BackColor = System.Drawing.Color.White
        Me.txtName_A1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtName_A1.Location = New System.Drawing.Point(122, 63)
        Me.txtName_A1.Name = "txtName_A1"
        Me.txtName_A1.Size = New System.Drawing.Size(495, 19)
        Me.txtName_A1.TabIndex = 7
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.SystemColors.Control
        Me.Label15.Location = New System.Drawing.Point(2, 44)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(117, 19)
        Me.Label15.TabIndex = 4
        Me.Label15.Text = "氏名のフリガナ(半角)"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtName_kana_A1
        '
        Me.txtName_kana_A1.BackColor = System.Drawing.Color.White
        Me.txtName_kana_A1.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtName_kana_A1.Location = New System.Drawing.Point(122, 43)
        Me.txtName_kana_A1.Name = "txtName_kana_A1"
        Me.txtName_kana_A1.Size = New System.Drawing.Size(495, 19)
        Me.txtName_kana_A1.TabIndex = 5
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.Location = New System.Drawing.Point(2, 24)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(90, 19)
        Me.Label12.TabIndex = 2
        Me.Label12.Text = "会社名"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtComp_A1
        '
        Me.txtComp_A1.BackColor = System.Drawing.Color.White
        Me.txtComp_A1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtComp_A1.Location = New System.Drawing.Point(122, 23)
        Me.txtComp_A1.Name = "txtComp_A1"
        Me.txtComp_A1.Size = New System.Drawing.Size(495, 19)
        Me.txtComp_A1.TabIndex = 3
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.SystemColors.Control
        Me.Label13.Location = New System.Drawing.Point(2, 4)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(128, 19)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "会社名のフリガナ(半角)"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnCopy1
        '
        Me.btnCopy1.Location = New System.Drawing.Point(446, 164)
        Me.btnCopy1.Name = "btnCopy1"
        Me.btnCopy1.Size = New System.Drawing.Size(166, 22)
        Me.btnCopy1.TabIndex = 24
        Me.btnCopy1.Text = "申請者を建築主等にコピー"
        Me.btnCopy1.UseVisualStyleBackColor = True
        '
        'TabFukuShin
        '
        Me.TabFukuShin.AutoScroll = True
        Me.TabFukuShin.AutoScrollMargin = New System.Drawing.Size(10, 10)
        Me.TabFukuShin.AutoScrollMinSize = New System.Drawing.Size(700, 1250)
        Me.TabFukuShin.BackColor = System.Drawing.SystemColors.Control
        Me.TabFukuShin.Controls.Add(Me.pnlFukuShin)
        Me.TabFukuShin.Location = New System.Drawing.Point(4, 22)
        Me.TabFukuShin.Name = "TabFukuShin"
        Me.TabFukuShin.Padding = New System.Windows.Forms.Padding(3)
        Me.TabFukuShin.Size = New System.Drawing.Size(895, 725)
        Me.TabFukuShin.TabIndex = 2
        Me.TabFukuShin.Text = "代表以外の申請者"
        '
        'pnlFukuShin
        '
        Me.pnlFukuShin.Controls.Add(Me.Panel13)
        Me.pnlFukuShin.Controls.Add(Me.lblGaiShinEtc)
        Me.pnlFukuShin.Controls.Add(Me.lblGaiShin5)
        Me.pnlFukuShin.Controls.Add(Me.lblGaiShin4)
        Me.pnlFukuShin.Controls.Add(Me.btnAllCopyShin)
        Me.pnlFukuShin.Controls.Add(Me.lblGaiShin3)
        Me.pnlFukuShin.Controls.Add(Me.lblGaiShin2)
        Me.pnlFukuShin.Controls.Add(Me.lblGaiShin1)
        Me.pnlFukuShin.Controls.Add(Me.Label67)
        Me.pnlFukuShin.Controls.Add(Me.Label10)
        Me.pnlFukuShin.Controls.Add(Me.Label9)
        Me.pnlFukuShin.Controls.Add(Me.Label8)
        Me.pnlFukuShin.Controls.Add(Me.Label65)
        Me.pnlFukuShin.Controls.Add(Me.Label134)
        Me.pnlFukuShin.Controls.Add(Me.Label123)
        Me.pnlFukuShin.Controls.Add(Me.pnlShin4)
        Me.pnlFukuShin.Controls.Add(Me.pnlShin5)
        Me.pnlFukuShin.Controls.Add(Me.Label112)
        Me.pnlFukuShin.Controls.Add(Me.pnlShin3)
        Me.pnlFukuShin.Controls.Add(Me.Label7)
        Me.pnlFukuShin.Controls.Add(Me.Label101)
        Me.pnlFukuShin.Controls.Add(Me.pnlShin2)
        Me.pnlFukuShin.Controls.Add(Me.Label6)
        Me.pnlFukuShin.Controls.Add(Me.Label86)
        Me.pnlFukuShin.Controls.Add(Me.pnlShin1)
        Me.pnlFukuShin.Location = New System.Drawing.Point(12, 3)
        Me.pnlFukuShin.Name = "pnlFukuShin"
        Me.pnlFukuShin.Size = New System.Drawing.Size(748, 1315)
        Me.pnlFukuShin.TabIndex = 199
        '
        'Panel13
        '
        Me.Panel13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel13.Controls.Add(Me.txtShinEtc3)
        Me.Panel13.Controls.Add(Me.txtShinEtc2)
        Me.Panel13.Controls.Add(Me.txtShinEtc1)
        Me.Panel13.Location = New System.Drawing.Point(16, 990)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(623, 70)
        Me.Panel13.TabIndex = 5
        '
        'txtShinEtc3
        '
        Me.txtShinEtc3.BackColor = System.Drawing.Color.White
        Me.txtShinEtc3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtShinEtc3.Location = New System.Drawing.Point(122, 43)
        Me.txtShinEtc3.Name = "txtShinEtc3"
        Me.txtShinEtc3.Size = New System.Drawing.Size(495, 19)
        Me.txtShinEtc3.TabIndex = 2
        '
        'txtShinEtc2
        '
        Me.txtShinEtc2.BackColor = System.Drawing.Color.White
        Me.txtShinEtc2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtShinEtc2.Location = New System.Drawing.Point(122, 23)
        Me.txtShinEtc2.Name = "txtShinEtc2"
        Me.txtShinEtc2.Size = New System.Drawing.Size(495, 19)
        Me.txtShinEtc2.TabIndex = 1
        '
        'txtShinEtc1
        '
        Me.txtShinEtc1.BackColor = System.Drawing.Color.White
        Me.txtShinEtc1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtShinEtc1.Location = New System.Drawing.Point(122, 3)
        Me.txtShinEtc1.Name = "txtShinEtc1"
        Me.txtShinEtc1.Size = New System.Drawing.Size(495, 19)
        Me.txtShinEtc1.TabIndex = 0
        '
        'lblGaiShinEtc
        '
        Me.lblGaiShinEtc.BackColor = System.Drawing.Color.Red
        Me.lblGaiShinEtc.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGaiShinEtc.ForeColor = System.Drawing.Color.White
        Me.lblGaiShinEtc.Location = New System.Drawing.Point(170, 962)
        Me.lblGaiShinEtc.Name = "lblGaiShinEtc"
        Me.lblGaiShinEtc.Size = New System.Drawing.Size(55, 13)
        Me.lblGaiShinEtc.TabIndex = 247
        Me.lblGaiShinEtc.Text = "外字あり"
        Me.lblGaiShinEtc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblGaiShinEtc.Visible = False
        '
        'lblGaiShin5
        '
        Me.lblGaiShin5.BackColor = System.Drawing.Color.Red
        Me.lblGaiShin5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGaiShin5.ForeColor = System.Drawing.Color.White
        Me.lblGaiShin5.Location = New System.Drawing.Point(170, 1085)
        Me.lblGaiShin5.Name = "lblGaiShin5"
        Me.lblGaiShin5.Size = New System.Drawing.Size(55, 13)
        Me.lblGaiShin5.TabIndex = 247
        Me.lblGaiShin5.Text = "外字あり"
        Me.lblGaiShin5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblGaiShin5.Visible = False
        '
        'lblGaiShin4
        '
        Me.lblGaiShin4.BackColor = System.Drawing.Color.Red
        Me.lblGaiShin4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGaiShin4.ForeColor = System.Drawing.Color.White
        Me.lblGaiShin4.Location = New System.Drawing.Point(170, 726)
        Me.lblGaiShin4.Name = "lblGaiShin4"
        Me.lblGaiShin4.Size = New System.Drawing.Size(55, 13)
        Me.lblGaiShin4.TabIndex = 247
        Me.lblGaiShin4.Text = "外字あり"
        Me.lblGaiShin4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblGaiShin4.Visible = False
        '
        'btnAllCopyShin
        '
        Me.btnAllCopyShin.Location = New System.Drawing.Point(593, 5)
        Me.btnAllCopyShin.Name = "btnAllCopyShin"
        Me.btnAllCopyShin.Size = New System.Drawing.Size(120, 23)
        Me.btnAllCopyShin.TabIndex = 3
        Me.btnAllCopyShin.TabStop = False
        Me.btnAllCopyShin.Text = "設計から一括コピー"
        Me.btnAllCopyShin.UseVisualStyleBackColor = True
        '
        'lblGaiShin3
        '
        Me.lblGaiShin3.BackColor = System.Drawing.Color.Red
        Me.lblGaiShin3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGaiShin3.ForeColor = System.Drawing.Color.White
        Me.lblGaiShin3.Location = New System.Drawing.Point(170, 493)
        Me.lblGaiShin3.Name = "lblGaiShin3"
        Me.lblGaiShin3.Size = New System.Drawing.Size(55, 13)
        Me.lblGaiShin3.TabIndex = 247
        Me.lblGaiShin3.Text = "外字あり"
        Me.lblGaiShin3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblGaiShin3.Visible = False
        '
        'lblGaiShin2
        '
        Me.lblGaiShin2.BackColor = System.Drawing.Color.Red
        Me.lblGaiShin2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGaiShin2.ForeColor = System.Drawing.Color.White
        Me.lblGaiShin2.Location = New System.Drawing.Point(170, 256)
        Me.lblGaiShin2.Name = "lblGaiShin2"
        Me.lblGaiShin2.Size = New System.Drawing.Size(55, 13)
        Me.lblGaiShin2.TabIndex = 247
        Me.lblGaiShin2.Text = "外字あり"
        Me.lblGaiShin2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblGaiShin2.Visible = False
        '
        'lblGaiShin1
        '
        Me.lblGaiShin1.BackColor = System.Drawing.Color.Red
        Me.lblGaiShin1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGaiShin1.ForeColor = System.Drawing.Color.White
        Me.lblGaiShin1.Location = New System.Drawing.Point(170, 17)
        Me.lblGaiShin1.Name = "lblGaiShin1"
        Me.lblGaiShin1.Size = New System.Drawing.Size(55, 13)
        Me.lblGaiShin1.TabIndex = 247
        Me.lblGaiShin1.Text = "外字あり"
        Me.lblGaiShin1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblGaiShin1.Visible = False
        '
        'Label67
        '
        Me.Label67.BackColor = System.Drawing.Color.Green
        Me.Label67.ForeColor = System.Drawing.Color.White
        Me.Label67.Location = New System.Drawing.Point(14, 979)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(720, 2)
        Me.Label67.TabIndex = 219
        Me.Label67.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Green
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(14, 1101)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(720, 2)
        Me.Label10.TabIndex = 219
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label10.Visible = False
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Green
        Me.Label9.ForeColor = System.Drawing.Color.White
        Me.Label9.Location = New System.Drawing.Point(14, 742)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(720, 2)
        Me.Label9.TabIndex = 214
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Green
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(14, 510)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(720, 2)
        Me.Label8.TabIndex = 213
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label65
        '
        Me.Label65.BackColor = System.Drawing.SystemColors.Control
        Me.Label65.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label65.ForeColor = System.Drawing.Color.Green
        Me.Label65.Location = New System.Drawing.Point(14, 957)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(142, 20)
        Me.Label65.TabIndex = 218
        Me.Label65.Text = "その他必要な事項等"
        Me.Label65.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label134
        '
        Me.Label134.BackColor = System.Drawing.SystemColors.Control
        Me.Label134.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label134.ForeColor = System.Drawing.Color.Green
        Me.Label134.Location = New System.Drawing.Point(14, 1081)
        Me.Label134.Name = "Label134"
        Me.Label134.Size = New System.Drawing.Size(151, 20)
        Me.Label134.TabIndex = 218
        Me.Label134.Text = "代表者以外の申請者５"
        Me.Label134.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label134.Visible = False
        '
        'Label123
        '
        Me.Label123.BackColor = System.Drawing.SystemColors.Control
        Me.Label123.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label123.ForeColor = System.Drawing.Color.Green
        Me.Label123.Location = New System.Drawing.Point(14, 722)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New System.Drawing.Size(142, 20)
        Me.Label123.TabIndex = 212
        Me.Label123.Text = "代表者以外の申請者５"
        Me.Label123.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlShin4
        '
        Me.pnlShin4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlShin4.Controls.Add(Me.btnShinAddCopy4)
        Me.pnlShin4.Controls.Add(Me._select_4)
        Me.pnlShin4.Controls.Add(Me.txtShinTel_4)
        Me.pnlShin4.Controls.Add(Me.cmbShinAdd_4_1)
        Me.pnlShin4.Controls.Add(Me.txtShinZip_4)
        Me.pnlShin4.Controls.Add(Me.txtShinComp_K_4)
        Me.pnlShin4.Controls.Add(Me.txtShinAdd_4_2)
        Me.pnlShin4.Controls.Add(Me.Label124)
        Me.pnlShin4.Controls.Add(Me.btnShinClear4)
        Me.pnlShin4.Controls.Add(Me.btnShinSave4)
        Me.pnlShin4.Controls.Add(Me.Label125)
        Me.pnlShin4.Controls.Add(Me.btnShinRef4)
        Me.pnlShin4.Controls.Add(Me.Label126)
        Me.pnlShin4.Controls.Add(Me.txtShinAdd_4_4)
        Me.pnlShin4.Controls.Add(Me.Label127)
        Me.pnlShin4.Controls.Add(Me.txtShinAdd_4_3)
        Me.pnlShin4.Controls.Add(Me.Label128)
        Me.pnlShin4.Controls.Add(Me.Label129)
        Me.pnlShin4.Controls.Add(Me.Label130)
        Me.pnlShin4.Controls.Add(Me.txtShinName_4)
        Me.pnlShin4.Controls.Add(Me.Label131)
        Me.pnlShin4.Controls.Add(Me.txtShinName_K_4)
        Me.pnlShin4.Controls.Add(Me.Label132)
        Me.pnlShin4.Controls.Add(Me.txtShinComp_4)
        Me.pnlShin4.Controls.Add(Me.Label133)
        Me.pnlShin4.Location = New System.Drawing.Point(16, 753)
        Me.pnlShin4.Name = "pnlShin4"
        Me.pnlShin4.Size = New System.Drawing.Size(718, 190)
        Me.pnlShin4.TabIndex = 3
        '
        'btnShinAddCopy4
        '
        Me.btnShinAddCopy4.Location = New System.Drawing.Point(541, 164)
        Me.btnShinAddCopy4.Name = "btnShinAddCopy4"
        Me.btnShinAddCopy4.Size = New System.Drawing.Size(168, 22)
        Me.btnShinAddCopy4.TabIndex = 14
        Me.btnShinAddCopy4.Text = "代表の申請者の住所をコピー"
        Me.btnShinAddCopy4.UseVisualStyleBackColor = True
        '
        '_select_4
        '
        Me._select_4.AutoSize = True
        Me._select_4.Location = New System.Drawing.Point(622, 72)
        Me._select_4.Name = "_select_4"
        Me._select_4.Size = New System.Drawing.Size(96, 28)
        Me._select_4.TabIndex = 13
        Me._select_4.Text = "申請書第一面" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "に表記する"
        Me._select_4.UseVisualStyleBackColor = True
        Me._select_4.Visible = False
        '
        'txtShinTel_4
        '
        Me.txtShinTel_4.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtShinTel_4.Location = New System.Drawing.Point(122, 163)
        Me.txtShinTel_4.Name = "txtShinTel_4"
        Me.txtShinTel_4.Size = New System.Drawing.Size(120, 19)
        Me.txtShinTel_4.TabIndex = 9
        '
        'cmbShinAdd_4_1
        '
        Me.cmbShinAdd_4_1.FormattingEnabled = True
        Me.cmbShinAdd_4_1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmbShinAdd_4_1.Location = New System.Drawing.Point(122, 102)
        Me.cmbShinAdd_4_1.Name = "cmbShinAdd_4_1"
        Me.cmbShinAdd_4_1.Size = New System.Drawing.Size(106, 20)
        Me.cmbShinAdd_4_1.TabIndex = 5
        '
        'txtShinZip_4
        '
        Me.txtShinZip_4.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtShinZip_4.Location = New System.Drawing.Point(122, 82)
        Me.txtShinZip_4.Mask = "000-0000"
        Me.txtShinZip_4.Name = "txtShinZip_4"
        Me.txtShinZip_4.Size = New System.Drawing.Size(85, 19)
        Me.txtShinZip_4.TabIndex = 4
        '
        'txtShinComp_K_4
        '
        Me.txtShinComp_K_4.BackColor = System.Drawing.Color.White
        Me.txtShinComp_K_4.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtShinComp_K_4.Location = New System.Drawing.Point(122, 3)
        Me.txtShinComp_K_4.Name = "txtShinComp_K_4"
        Me.txtShinComp_K_4.Size = New System.Drawing.Size(495, 19)
        Me.txtShinComp_K_4.TabIndex = 0
        '
        'txtShinAdd_4_2
        '
        Me.txtShinAdd_4_2.BackColor = System.Drawing.Color.White
        Me.txtShinAdd_4_2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtShinAdd_4_2.Location = New System.Drawing.Point(284, 103)
        Me.txtShinAdd_4_2.Name = "txtShinAdd_4_2"
        Me.txtShinAdd_4_2.Size = New System.Drawing.Size(333, 19)
        Me.txtShinAdd_4_2.TabIndex = 6
        '
        'Label124
        '
        Me.Label124.BackColor = System.Drawing.SystemColors.Control
        Me.Label124.Location = New System.Drawing.Point(240, 104)
        Me.Label124.Name = "Label124"
        Me.Label124.Size = New System.Drawing.Size(43, 19)
        Me.Label124.TabIndex = 55
        Me.Label124.Text = "市区郡"
        Me.Label124.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnShinClear4
        '
        Me.btnShinClear4.Location = New System.Drawing.Point(622, 47)
        Me.btnShinClear4.Name = "btnShinClear4"
        Me.btnShinClear4.Size = New System.Drawing.Size(75, 23)
        Me.btnShinClear4.TabIndex = 12
        Me.btnShinClear4.Text = "クリア"
        Me.btnShinClear4.UseVisualStyleBackColor = True
        '
        'btnShinSave4
        '
        Me.btnShinSave4.Location = New System.Drawing.Point(622, 25)
        Me.btnShinSave4.Name = "btnShinSave4"
        Me.btnShinSave4.Size = New System.Drawing.Size(75, 23)
        Me.btnShinSave4.TabIndex = 11
        Me.btnShinSave4.Text = "登録"
        Me.btnShinSave4.UseVisualStyleBackColor = True
        '
        'Label125
        '
        Me.Label125.BackColor = System.Drawing.SystemColors.Control
        Me.Label125.Location = New System.Drawing.Point(2, 164)
        Me.Label125.Name = "Label125"
        Me.Label125.Size = New System.Drawing.Size(90, 19)
        Me.Label125.TabIndex = 51
        Me.Label125.Text = "電話番号"
        Me.Label125.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnShinRef4
        '
        Me.btnShinRef4.Location = New System.Drawing.Point(622, 3)
        Me.btnShinRef4.Name = "btnShinRef4"
        Me.btnShinRef4.Size = New System.Drawing.Size(75, 23)
        Me.btnShinRef4.TabIndex = 10
        Me.btnShinRef4.Text = "参照"
        Me.btnShinRef4.UseVisualStyleBackColor = True
        '
        'Label126
        '
        Me.Label126.BackColor = System.Drawing.SystemColors.Control
        Me.Label126.Location = New System.Drawing.Point(2, 144)
        Me.Label126.Name = "Label126"
        Me.Label126.Size = New System.Drawing.Size(90, 19)
        Me.Label126.TabIndex = 49
        Me.Label126.Text = "番地"
        Me.Label126.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtShinAdd_4_4
        '
        Me.txtShinAdd_4_4.BackColor = System.Drawing.Color.White
        Me.txtShinAdd_4_4.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtShinAdd_4_4.Location = New System.Drawing.Point(122, 143)
        Me.txtShinAdd_4_4.Name = "txtShinAdd_4_4"
        Me.txtShinAdd_4_4.Size = New System.Drawing.Size(495, 19)
        Me.txtShinAdd_4_4.TabIndex = 8
        '
        'Label127
        '
        Me.Label127.BackColor = System.Drawing.SystemColors.Control
        Me.Label127.Location = New System.Drawing.Point(2, 124)
        Me.Label127.Name = "Label127"
        Me.Label127.Size = New System.Drawing.Size(90, 19)
        Me.Label127.TabIndex = 47
        Me.Label127.Text = "区町村"
        Me.Label127.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtShinAdd_4_3
        '
        Me.txtShinAdd_4_3.BackColor = System.Drawing.Color.White
        Me.txtShinAdd_4_3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtShinAdd_4_3.Location = New System.Drawing.Point(122, 123)
        Me.txtShinAdd_4_3.Name = "txtShinAdd_4_3"
        Me.txtShinAdd_4_3.Size = New System.Drawing.Size(495, 19)
        Me.txtShinAdd_4_3.TabIndex = 7
        '
        'Label128
        '
        Me.Label128.BackColor = System.Drawing.SystemColors.Control
        Me.Label128.Location = New System.Drawing.Point(2, 104)
        Me.Label128.Name = "Label128"
        Me.Label128.Size = New System.Drawing.Size(90, 19)
        Me.Label128.TabIndex = 45
        Me.Label128.Text = "都道府県"
        Me.Label128.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label129
        '
        Me.Label129.BackColor = System.Drawing.SystemColors.Control
        Me.Label129.Location = New System.Drawing.Point(2, 84)
        Me.Label129.Name = "Label129"
        Me.Label129.Size = New System.Drawing.Size(90, 19)
        Me.Label129.TabIndex = 43
        Me.Label129.Text = "郵便番号"
        Me.Label129.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label130
        '
        Me.Label130.BackColor = System.Drawing.SystemColors.Control
        Me.Label130.Location = New System.Drawing.Point(2, 64)
        Me.Label130.Name = "Label130"
        Me.Label130.Size = New System.Drawing.Size(90, 19)
        Me.Label130.TabIndex = 41
        Me.Label130.Text = "氏名"
        Me.Label130.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtShinName_4
        '
        Me.txtShinName_4.BackColor = System.Drawing.Color.White
        Me.txtShinName_4.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtShinName_4.Location = New System.Drawing.Point(122, 63)
        Me.txtShinName_4.Name = "txtShinName_4"
        Me.txtShinName_4.Size = New System.Drawing.Size(495, 19)
        Me.txtShinName_4.TabIndex = 3
        '
        'Label131
        '
        Me.Label131.BackColor = System.Drawing.SystemColors.Control
        Me.Label131.Location = New System.Drawing.Point(2, 44)
        Me.Label131.Name = "Label131"
        Me.Label131.Size = New System.Drawing.Size(109, 19)
        Me.Label131.TabIndex = 39
        Me.Label131.Text = "氏名のフリガナ(半角)"
        Me.Label131.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtShinName_K_4
        '
        Me.txtShinName_K_4.AcceptsReturn = True
        Me.txtShinName_K_4.BackColor = System.Drawing.Color.White
        Me.txtShinName_K_4.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtShinName_K_4.Location = New System.Drawing.Point(122, 43)
        Me.txtShinName_K_4.Name = "txtShinName_K_4"
        Me.txtShinName_K_4.Size = New System.Drawing.Size(495, 19)
        Me.txtShinName_K_4.TabIndex = 2
        '
        'Label132
        '
        Me.Label132.BackColor = System.Drawing.SystemColors.Control
        Me.Label132.Location = New System.Drawing.Point(2, 24)
        Me.Label132.Name = "Label132"
        Me.Label132.Size = New System.Drawing.Size(90, 19)
        Me.Label132.TabIndex = 37
        Me.Label132.Text = "会社名"
        Me.Label132.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtShinComp_4
        '
        Me.txtShinComp_4.BackColor = System.Drawing.Color.White
        Me.txtShinComp_4.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtShinComp_4.Location = New System.Drawing.Point(122, 23)
        Me.txtShinComp_4.Name = "txtShinComp_4"
        Me.txtShinComp_4.Size = New System.Drawing.Size(495, 19)
        Me.txtShinComp_4.TabIndex = 1
        '
        'Label133
        '
        Me.Label133.BackColor = System.Drawing.SystemColors.Control
        Me.Label133.Location = New System.Drawing.Point(2, 4)
        Me.Label133.Name = "Label133"
        Me.Label133.Size = New System.Drawing.Size(121, 19)
        Me.Label133.TabIndex = 35
        Me.Label133.Text = "会社名のフリガナ(半角)"
        Me.Label133.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlShin5
        '
        Me.pnlShin5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlShin5.Controls.Add(Me.btnShinAddCopy5)
        Me.pnlShin5.Controls.Add(Me._select_5)
        Me.pnlShin5.Controls.Add(Me.txtShinTel_5)
        Me.pnlShin5.Controls.Add(Me.cmbShinAdd_5_1)
        Me.pnlShin5.Controls.Add(Me.txtShinZip_5)
        Me.pnlShin5.Controls.Add(Me.txtShinComp_K_5)
        Me.pnlShin5.Controls.Add(Me.txtShinAdd_5_2)
        Me.pnlShin5.Controls.Add(Me.btnShinClear5)
        Me.pnlShin5.Controls.Add(Me.btnShinSave5)
        Me.pnlShin5.Controls.Add(Me.Label135)
        Me.pnlShin5.Controls.Add(Me.Label136)
        Me.pnlShin5.Controls.Add(Me.Label137)
        Me.pnlShin5.Controls.Add(Me.txtShinAdd_5_4)
        Me.pnlShin5.Controls.Add(Me.btnShinRef5)
        Me.pnlShin5.Controls.Add(Me.Label138)
        Me.pnlShin5.Controls.Add(Me.txtShinAdd_5_3)
        Me.pnlShin5.Controls.Add(Me.Label139)
        Me.pnlShin5.Controls.Add(Me.Label140)
        Me.pnlShin5.Controls.Add(Me.Label141)
        Me.pnlShin5.Controls.Add(Me.txtShinName_5)
        Me.pnlShin5.Controls.Add(Me.Label142)
        Me.pnlShin5.Controls.Add(Me.txtShinName_K_5)
        Me.pnlShin5.Controls.Add(Me.Label143)
        Me.pnlShin5.Controls.Add(Me.txtShinComp_5)
        Me.pnlShin5.Controls.Add(Me.Label144)
        Me.pnlShin5.Location = New System.Drawing.Point(16, 1112)
        Me.pnlShin5.Name = "pnlShin5"
        Me.pnlShin5.Size = New System.Drawing.Size(718, 190)
        Me.pnlShin5.TabIndex = 4
        Me.pnlShin5.Visible = False
        '
        'btnShinAddCopy5
        '
        Me.btnShinAddCopy5.Location = New System.Drawing.Point(541, 164)
        Me.btnShinAddCopy5.Name = "btnShinAddCopy5"
        Me.btnShinAddCopy5.Size = New System.Drawing.Size(168, 22)
        Me.btnShinAddCopy5.TabIndex = 14
        Me.btnShinAddCopy5.Text = "代表の申請者の住所をコピー"
        Me.btnShinAddCopy5.UseVisualStyleBackColor = True
        '
        '_select_5
        '
        Me._select_5.AutoSize = True
        Me._select_5.Location = New System.Drawing.Point(622, 72)
        Me._select_5.Name = "_select_5"
        Me._select_5.Size = New System.Drawing.Size(96, 28)
        Me._select_5.TabIndex = 13
        Me._select_5.Text = "申請書第一面" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "に表記する"
        Me._select_5.UseVisualStyleBackColor = True
        '
        'txtShinTel_5
        '
        Me.txtShinTel_5.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtShinTel_5.Location = New System.Drawing.Point(122, 163)
        Me.txtShinTel_5.Name = "txtShinTel_5"
        Me.txtShinTel_5.Size = New System.Drawing.Size(120, 19)
        Me.txtShinTel_5.TabIndex = 9
        '
        'cmbShinAdd_5_1
        '
        Me.cmbShinAdd_5_1.FormattingEnabled = True
        Me.cmbShinAdd_5_1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmbShinAdd_5_1.Location = New System.Drawing.Point(122, 102)
        Me.cmbShinAdd_5_1.Name = "cmbShinAdd_5_1"
        Me.cmbShinAdd_5_1.Size = New System.Drawing.Size(106, 20)
        Me.cmbShinAdd_5_1.TabIndex = 5
        '
        'txtShinZip_5
        '
        Me.txtShinZip_5.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtShinZip_5.Location = New System.Drawing.Point(122, 82)
        Me.txtShinZip_5.Mask = "000-0000"
        Me.txtShinZip_5.Name = "txtShinZip_5"
        Me.txtShinZip_5.Size = New System.Drawing.Size(85, 19)
        Me.txtShinZip_5.TabIndex = 4
        '
        'txtShinComp_K_5
        '
        Me.txtShinComp_K_5.BackColor = System.Drawing.Color.White
        Me.txtShinComp_K_5.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtShinComp_K_5.Location = New System.Drawing.Point(122, 3)
        Me.txtShinComp_K_5.Name = "txtShinComp_K_5"
        Me.txtShinComp_K_5.Size = New System.Drawing.Size(495, 19)
        Me.txtShinComp_K_5.TabIndex = 0
        '
        'txtShinAdd_5_2
        '
        Me.txtShinAdd_5_2.BackColor = System.Drawing.Color.White
        Me.txtShinAdd_5_2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtShinAdd_5_2.Location = New System.Drawing.Point(284, 103)
        Me.txtShinAdd_5_2.Name = "txtShinAdd_5_2"
        Me.txtShinAdd_5_2.Size = New System.Drawing.Size(333, 19)
        Me.txtShinAdd_5_2.TabIndex = 6
        '
        'btnShinClear5
        '
        Me.btnShinClear5.Location = New System.Drawing.Point(622, 47)
        Me.btnShinClear5.Name = "btnShinClear5"
        Me.btnShinClear5.Size = New System.Drawing.Size(75, 23)
        Me.btnShinClear5.TabIndex = 12
        Me.btnShinClear5.Text = "クリア"
        Me.btnShinClear5.UseVisualStyleBackColor = True
        '
        'btnShinSave5
        '
        Me.btnShinSave5.Location = New System.Drawing.Point(622, 25)
        Me.btnShinSave5.Name = "btnShinSave5"
        Me.btnShinSave5.Size = New System.Drawing.Size(75, 23)
        Me.btnShinSave5.TabIndex = 11
        Me.btnShinSave5.Text = "登録"
        Me.btnShinSave5.UseVisualStyleBackColor = True
        '
        'Label135
        '
        Me.Label135.BackColor = System.Drawing.SystemColors.Control
        Me.Label135.Location = New System.Drawing.Point(240, 104)
        Me.Label135.Name = "Label135"
        Me.Label135.Size = New System.Drawing.Size(43, 19)
        Me.Label135.TabIndex = 55
        Me.Label135.Text = "市区郡"
        Me.Label135.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label136
        '
        Me.Label136.BackColor = System.Drawing.SystemColors.Control
        Me.Label136.Location = New System.Drawing.Point(2, 164)
        Me.Label136.Name = "Label136"
        Me.Label136.Size = New System.Drawing.Size(90, 19)
        Me.Label136.TabIndex = 51
        Me.Label136.Text = "電話番号"
        Me.Label136.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label137
        '
        Me.Label137.BackColor = System.Drawing.SystemColors.Control
        Me.Label137.Location = New System.Drawing.Point(2, 144)
        Me.Label137.Name = "Label137"
        Me.Label137.Size = New System.Drawing.Size(90, 19)
        Me.Label137.TabIndex = 49
        Me.Label137.Text = "番地"
        Me.Label137.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtShinAdd_5_4
        '
        Me.txtShinAdd_5_4.BackColor = System.Drawing.Color.White
        Me.txtShinAdd_5_4.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtShinAdd_5_4.Location = New System.Drawing.Point(122, 143)
        Me.txtShinAdd_5_4.Name = "txtShinAdd_5_4"
        Me.txtShinAdd_5_4.Size = New System.Drawing.Size(495, 19)
        Me.txtShinAdd_5_4.TabIndex = 8
        '
        'btnShinRef5
        '
        Me.btnShinRef5.Location = New System.Drawing.Point(622, 3)
        Me.btnShinRef5.Name = "btnShinRef5"
        Me.btnShinRef5.Size = New System.Drawing.Size(75, 23)
        Me.btnShinRef5.TabIndex = 10
        Me.btnShinRef5.Text = "参照"
        Me.btnShinRef5.UseVisualStyleBackColor = True
        '
        'Label138
        '
        Me.Label138.BackColor = System.Drawing.SystemColors.Control
        Me.Label138.Location = New System.Drawing.Point(2, 124)
        Me.Label138.Name = "Label138"
        Me.Label138.Size = New System.Drawing.Size(90, 19)
        Me.Label138.TabIndex = 47
        Me.Label138.Text = "区町村"
        Me.Label138.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtShinAdd_5_3
        '
        Me.txtShinAdd_5_3.BackColor = System.Drawing.Color.White
        Me.txtShinAdd_5_3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtShinAdd_5_3.Location = New System.Drawing.Point(122, 123)
        Me.txtShinAdd_5_3.Name = "txtShinAdd_5_3"
        Me.txtShinAdd_5_3.Size = New System.Drawing.Size(495, 19)
        Me.txtShinAdd_5_3.TabIndex = 7
        '
        'Label139
        '
        Me.Label139.BackColor = System.Drawing.SystemColors.Control
        Me.Label139.Location = New System.Drawing.Point(2, 104)
        Me.Label139.Name = "Label139"
        Me.Label139.Size = New System.Drawing.Size(90, 19)
        Me.Label139.TabIndex = 45
        Me.Label139.Text = "都道府県"
        Me.Label139.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label140
        '
        Me.Label140.BackColor = System.Drawing.SystemColors.Control
        Me.Label140.Location = New System.Drawing.Point(2, 84)
        Me.Label140.Name = "Label140"
        Me.Label140.Size = New System.Drawing.Size(90, 19)
        Me.Label140.TabIndex = 43
        Me.Label140.Text = "郵便番号"
        Me.Label140.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label141
        '
        Me.Label141.BackColor = System.Drawing.SystemColors.Control
        Me.Label141.Location = New System.Drawing.Point(2, 64)
        Me.Label141.Name = "Label141"
        Me.Label141.Size = New System.Drawing.Size(90, 19)
        Me.Label141.TabIndex = 41
        Me.Label141.Text = "氏名"
        Me.Label141.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtShinName_5
        '
        Me.txtShinName_5.BackColor = System.Drawing.Color.White
        Me.txtShinName_5.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtShinName_5.Location = New System.Drawing.Point(122, 63)
        Me.txtShinName_5.Name = "txtShinName_5"
        Me.txtShinName_5.Size = New System.Drawing.Size(495, 19)
        Me.txtShinName_5.TabIndex = 3
        '
        'Label142
        '
        Me.Label142.BackColor = System.Drawing.SystemColors.Control
        Me.Label142.Location = New System.Drawing.Point(2, 44)
        Me.Label142.Name = "Label142"
        Me.Label142.Size = New System.Drawing.Size(110, 19)
        Me.Label142.TabIndex = 39
        Me.Label142.Text = "氏名のフリガナ(半角)"
        Me.Label142.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtShinName_K_5
        '
        Me.txtShinName_K_5.AcceptsReturn = True
        Me.txtShinName_K_5.BackColor = System.Drawing.Color.White
        Me.txtShinName_K_5.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtShinName_K_5.Location = New System.Drawing.Point(122, 43)
        Me.txtShinName_K_5.Name = "txtShinName_K_5"
        Me.txtShinName_K_5.Size = New System.Drawing.Size(495, 19)
        Me.txtShinName_K_5.TabIndex = 2
        '
        'Label143
        '
        Me.Label143.BackColor = System.Drawing.SystemColors.Control
        Me.Label143.Location = New System.Drawing.Point(2, 24)
        Me.Label143.Name = "Label143"
        Me.Label143.Size = New System.Drawing.Size(90, 19)
        Me.Label143.TabIndex = 37
        Me.Label143.Text = "会社名"
        Me.Label143.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtShinComp_5
        '
        Me.txtShinComp_5.BackColor = System.Drawing.Color.White
        Me.txtShinComp_5.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtShinComp_5.Location = New System.Drawing.Point(122, 23)
        Me.txtShinComp_5.Name = "txtShinComp_5"
        Me.txtShinComp_5.Size = New System.Drawing.Size(495, 19)
        Me.txtShinComp_5.TabIndex = 1
        '
        'Label144
        '
        Me.Label144.BackColor = System.Drawing.SystemColors.Control
        Me.Label144.Location = New System.Drawing.Point(2, 4)
        Me.Label144.Name = "Label144"
        Me.Label144.Size = New System.Drawing.Size(122, 19)
        Me.Label144.TabIndex = 35
        Me.Label144.Text = "会社名のフリガナ(半角)"
        Me.Label144.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label112
        '
        Me.Label112.BackColor = System.Drawing.SystemColors.Control
        Me.Label112.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label112.ForeColor = System.Drawing.Color.Green
        Me.Label112.Location = New System.Drawing.Point(14, 487)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(142, 20)
        Me.Label112.TabIndex = 211
        Me.Label112.Text = "代表者以外の申請者４"
        Me.Label112.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlShin3
        '
        Me.pnlShin3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlShin3.Controls.Add(Me.btnShinAddCopy3)
        Me.pnlShin3.Controls.Add(Me._select_3)
        Me.pnlShin3.Controls.Add(Me.txtShinTel_3)
        Me.pnlShin3.Controls.Add(Me.cmbShinAdd_3_1)
        Me.pnlShin3.Controls.Add(Me.txtShinZip_3)
        Me.pnlShin3.Controls.Add(Me.txtShinComp_K_3)
        Me.pnlShin3.Controls.Add(Me.txtShinAdd_3_2)
        Me.pnlShin3.Controls.Add(Me.Label113)
        Me.pnlShin3.Controls.Add(Me.Label114)
        Me.pnlShin3.Controls.Add(Me.Label115)
        Me.pnlShin3.Controls.Add(Me.txtShinAdd_3_4)
        Me.pnlShin3.Controls.Add(Me.btnShinClear3)
        Me.pnlShin3.Controls.Add(Me.btnShinSave3)
        Me.pnlShin3.Controls.Add(Me.Label116)
        Me.pnlShin3.Controls.Add(Me.btnShinRef3)
        Me.pnlShin3.Controls.Add(Me.txtShinAdd_3_3)
        Me.pnlShin3.Controls.Add(Me.Label117)
        Me.pnlShin3.Controls.Add(Me.Label118)
        Me.pnlShin3.Controls.Add(Me.Label119)
        Me.pnlShin3.Controls.Add(Me.txtShinName_3)
        Me.pnlShin3.Controls.Add(Me.Label120)
        Me.pnlShin3.Controls.Add(Me.txtShinName_K_3)
        Me.pnlShin3.Controls.Add(Me.Label121)
        Me.pnlShin3.Controls.Add(Me.txtShinComp_3)
        Me.pnlShin3.Controls.Add(Me.Label122)
        Me.pnlShin3.Location = New System.Drawing.Point(16, 519)
        Me.pnlShin3.Name = "pnlShin3"
    End Sub

End Class
End Namespace
