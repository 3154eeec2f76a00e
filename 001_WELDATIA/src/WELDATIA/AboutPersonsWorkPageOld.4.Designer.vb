Namespace WELDATIA
Partial Public Class AboutPersonsWorkPageOld
    Inherits WELDATIA.WorkPageFormBase

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()

        '
        'pnlShin3
        '
        Me.pnlShin3.Size = New System.Drawing.Size(718, 190)
        Me.pnlShin3.TabIndex = 2
        '
        'btnShinAddCopy3
        '
        Me.btnShinAddCopy3.Location = New System.Drawing.Point(541, 164)
        Me.btnShinAddCopy3.Name = "btnShinAddCopy3"
        Me.btnShinAddCopy3.Size = New System.Drawing.Size(168, 22)
        Me.btnShinAddCopy3.TabIndex = 14
        Me.btnShinAddCopy3.Text = "代表の申請者の住所をコピー"
        Me.btnShinAddCopy3.UseVisualStyleBackColor = True
        '
        '_select_3
        '
        Me._select_3.AutoSize = True
        Me._select_3.Location = New System.Drawing.Point(622, 72)
        Me._select_3.Name = "_select_3"
        Me._select_3.Size = New System.Drawing.Size(96, 28)
        Me._select_3.TabIndex = 13
        Me._select_3.Text = "申請書第一面" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "に表記する"
        Me._select_3.UseVisualStyleBackColor = True
        Me._select_3.Visible = False
        '
        'txtShinTel_3
        '
        Me.txtShinTel_3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtShinTel_3.Location = New System.Drawing.Point(122, 163)
        Me.txtShinTel_3.Name = "txtShinTel_3"
        Me.txtShinTel_3.Size = New System.Drawing.Size(120, 19)
        Me.txtShinTel_3.TabIndex = 9
        '
        'cmbShinAdd_3_1
        '
        Me.cmbShinAdd_3_1.FormattingEnabled = True
        Me.cmbShinAdd_3_1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmbShinAdd_3_1.Location = New System.Drawing.Point(122, 102)
        Me.cmbShinAdd_3_1.Name = "cmbShinAdd_3_1"
        Me.cmbShinAdd_3_1.Size = New System.Drawing.Size(106, 20)
        Me.cmbShinAdd_3_1.TabIndex = 5
        '
        'txtShinZip_3
        '
        Me.txtShinZip_3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtShinZip_3.Location = New System.Drawing.Point(122, 82)
        Me.txtShinZip_3.Mask = "000-0000"
        Me.txtShinZip_3.Name = "txtShinZip_3"
        Me.txtShinZip_3.Size = New System.Drawing.Size(85, 19)
        Me.txtShinZip_3.TabIndex = 4
        '
        'txtShinComp_K_3
        '
        Me.txtShinComp_K_3.BackColor = System.Drawing.Color.White
        Me.txtShinComp_K_3.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtShinComp_K_3.Location = New System.Drawing.Point(122, 3)
        Me.txtShinComp_K_3.Name = "txtShinComp_K_3"
        Me.txtShinComp_K_3.Size = New System.Drawing.Size(495, 19)
        Me.txtShinComp_K_3.TabIndex = 0
        '
        'txtShinAdd_3_2
        '
        Me.txtShinAdd_3_2.BackColor = System.Drawing.Color.White
        Me.txtShinAdd_3_2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtShinAdd_3_2.Location = New System.Drawing.Point(284, 103)
        Me.txtShinAdd_3_2.Name = "txtShinAdd_3_2"
        Me.txtShinAdd_3_2.Size = New System.Drawing.Size(333, 19)
        Me.txtShinAdd_3_2.TabIndex = 6
        '
        'Label113
        '
        Me.Label113.BackColor = System.Drawing.SystemColors.Control
        Me.Label113.Location = New System.Drawing.Point(240, 104)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(43, 19)
        Me.Label113.TabIndex = 55
        Me.Label113.Text = "市区郡"
        Me.Label113.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label114
        '
        Me.Label114.BackColor = System.Drawing.SystemColors.Control
        Me.Label114.Location = New System.Drawing.Point(2, 164)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(90, 15)
        Me.Label114.TabIndex = 51
        Me.Label114.Text = "電話番号"
        Me.Label114.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label115
        '
        Me.Label115.BackColor = System.Drawing.SystemColors.Control
        Me.Label115.Location = New System.Drawing.Point(2, 144)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(90, 16)
        Me.Label115.TabIndex = 49
        Me.Label115.Text = "番地"
        Me.Label115.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtShinAdd_3_4
        '
        Me.txtShinAdd_3_4.BackColor = System.Drawing.Color.White
        Me.txtShinAdd_3_4.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtShinAdd_3_4.Location = New System.Drawing.Point(122, 143)
        Me.txtShinAdd_3_4.Name = "txtShinAdd_3_4"
        Me.txtShinAdd_3_4.Size = New System.Drawing.Size(495, 19)
        Me.txtShinAdd_3_4.TabIndex = 8
        '
        'btnShinClear3
        '
        Me.btnShinClear3.Location = New System.Drawing.Point(622, 47)
        Me.btnShinClear3.Name = "btnShinClear3"
        Me.btnShinClear3.Size = New System.Drawing.Size(75, 23)
        Me.btnShinClear3.TabIndex = 12
        Me.btnShinClear3.Text = "クリア"
        Me.btnShinClear3.UseVisualStyleBackColor = True
        '
        'btnShinSave3
        '
        Me.btnShinSave3.Location = New System.Drawing.Point(622, 25)
        Me.btnShinSave3.Name = "btnShinSave3"
        Me.btnShinSave3.Size = New System.Drawing.Size(75, 23)
        Me.btnShinSave3.TabIndex = 11
        Me.btnShinSave3.Text = "登録"
        Me.btnShinSave3.UseVisualStyleBackColor = True
        '
        'Label116
        '
        Me.Label116.BackColor = System.Drawing.SystemColors.Control
        Me.Label116.Location = New System.Drawing.Point(2, 124)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(90, 19)
        Me.Label116.TabIndex = 47
        Me.Label116.Text = "区町村"
        Me.Label116.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnShinRef3
        '
        Me.btnShinRef3.Location = New System.Drawing.Point(622, 3)
        Me.btnShinRef3.Name = "btnShinRef3"
        Me.btnShinRef3.Size = New System.Drawing.Size(75, 23)
        Me.btnShinRef3.TabIndex = 10
        Me.btnShinRef3.Text = "参照"
        Me.btnShinRef3.UseVisualStyleBackColor = True
        '
        'txtShinAdd_3_3
        '
        Me.txtShinAdd_3_3.BackColor = System.Drawing.Color.White
        Me.txtShinAdd_3_3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtShinAdd_3_3.Location = New System.Drawing.Point(122, 123)
        Me.txtShinAdd_3_3.Name = "txtShinAdd_3_3"
        Me.txtShinAdd_3_3.Size = New System.Drawing.Size(495, 19)
        Me.txtShinAdd_3_3.TabIndex = 7
        '
        'Label117
        '
        Me.Label117.BackColor = System.Drawing.SystemColors.Control
        Me.Label117.Location = New System.Drawing.Point(2, 104)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(90, 19)
        Me.Label117.TabIndex = 45
        Me.Label117.Text = "都道府県"
        Me.Label117.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label118
        '
        Me.Label118.BackColor = System.Drawing.SystemColors.Control
        Me.Label118.Location = New System.Drawing.Point(2, 84)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(90, 19)
        Me.Label118.TabIndex = 43
        Me.Label118.Text = "郵便番号"
        Me.Label118.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label119
        '
        Me.Label119.BackColor = System.Drawing.SystemColors.Control
        Me.Label119.Location = New System.Drawing.Point(2, 64)
        Me.Label119.Name = "Label119"
        Me.Label119.Size = New System.Drawing.Size(90, 19)
        Me.Label119.TabIndex = 41
        Me.Label119.Text = "氏名"
        Me.Label119.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtShinName_3
        '
        Me.txtShinName_3.BackColor = System.Drawing.Color.White
        Me.txtShinName_3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtShinName_3.Location = New System.Drawing.Point(122, 63)
        Me.txtShinName_3.Name = "txtShinName_3"
        Me.txtShinName_3.Size = New System.Drawing.Size(495, 19)
        Me.txtShinName_3.TabIndex = 3
        '
        'Label120
        '
        Me.Label120.BackColor = System.Drawing.SystemColors.Control
        Me.Label120.Location = New System.Drawing.Point(2, 44)
        Me.Label120.Name = "Label120"
        Me.Label120.Size = New System.Drawing.Size(116, 19)
        Me.Label120.TabIndex = 39
        Me.Label120.Text = "氏名のフリガナ(半角)"
        Me.Label120.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtShinName_K_3
        '
        Me.txtShinName_K_3.AcceptsReturn = True
        Me.txtShinName_K_3.BackColor = System.Drawing.Color.White
        Me.txtShinName_K_3.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtShinName_K_3.Location = New System.Drawing.Point(122, 43)
        Me.txtShinName_K_3.Name = "txtShinName_K_3"
        Me.txtShinName_K_3.Size = New System.Drawing.Size(495, 19)
        Me.txtShinName_K_3.TabIndex = 2
        '
        'Label121
        '
        Me.Label121.BackColor = System.Drawing.SystemColors.Control
        Me.Label121.Location = New System.Drawing.Point(2, 24)
        Me.Label121.Name = "Label121"
        Me.Label121.Size = New System.Drawing.Size(90, 19)
        Me.Label121.TabIndex = 37
        Me.Label121.Text = "会社名"
        Me.Label121.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtShinComp_3
        '
        Me.txtShinComp_3.BackColor = System.Drawing.Color.White
        Me.txtShinComp_3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtShinComp_3.Location = New System.Drawing.Point(122, 23)
        Me.txtShinComp_3.Name = "txtShinComp_3"
        Me.txtShinComp_3.Size = New System.Drawing.Size(495, 19)
        Me.txtShinComp_3.TabIndex = 1
        '
        'Label122
        '
        Me.Label122.BackColor = System.Drawing.SystemColors.Control
        Me.Label122.Location = New System.Drawing.Point(2, 4)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(121, 19)
        Me.Label122.TabIndex = 35
        Me.Label122.Text = "会社名のフリガナ(半角)"
        Me.Label122.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Green
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(14, 272)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(720, 2)
        Me.Label7.TabIndex = 204
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label101
        '
        Me.Label101.BackColor = System.Drawing.SystemColors.Control
        Me.Label101.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label101.ForeColor = System.Drawing.Color.Green
        Me.Label101.Location = New System.Drawing.Point(14, 252)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(142, 20)
        Me.Label101.TabIndex = 203
        Me.Label101.Text = "代表者以外の申請者３"
        Me.Label101.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlShin2
        '
        Me.pnlShin2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlShin2.Controls.Add(Me.btnShinAddCopy2)
        Me.pnlShin2.Controls.Add(Me._select_2)
        Me.pnlShin2.Controls.Add(Me.txtShinTel_2)
        Me.pnlShin2.Controls.Add(Me.cmbShinAdd_2_1)
        Me.pnlShin2.Controls.Add(Me.txtShinZip_2)
        Me.pnlShin2.Controls.Add(Me.btnShinClear2)
        Me.pnlShin2.Controls.Add(Me.btnShinSave2)
        Me.pnlShin2.Controls.Add(Me.txtShinComp_K_2)
        Me.pnlShin2.Controls.Add(Me.txtShinAdd_2_2)
        Me.pnlShin2.Controls.Add(Me.Label102)
        Me.pnlShin2.Controls.Add(Me.Label103)
        Me.pnlShin2.Controls.Add(Me.Label104)
        Me.pnlShin2.Controls.Add(Me.txtShinAdd_2_4)
        Me.pnlShin2.Controls.Add(Me.Label105)
        Me.pnlShin2.Controls.Add(Me.txtShinAdd_2_3)
        Me.pnlShin2.Controls.Add(Me.Label106)
        Me.pnlShin2.Controls.Add(Me.Label107)
        Me.pnlShin2.Controls.Add(Me.Label108)
        Me.pnlShin2.Controls.Add(Me.txtShinName_2)
        Me.pnlShin2.Controls.Add(Me.Label109)
        Me.pnlShin2.Controls.Add(Me.txtShinName_K_2)
        Me.pnlShin2.Controls.Add(Me.Label110)
        Me.pnlShin2.Controls.Add(Me.txtShinComp_2)
        Me.pnlShin2.Controls.Add(Me.Label111)
        Me.pnlShin2.Controls.Add(Me.btnShinRef2)
        Me.pnlShin2.Location = New System.Drawing.Point(16, 282)
        Me.pnlShin2.Name = "pnlShin2"
        Me.pnlShin2.Size = New System.Drawing.Size(718, 190)
        Me.pnlShin2.TabIndex = 1
        '
        'btnShinAddCopy2
        '
        Me.btnShinAddCopy2.Location = New System.Drawing.Point(541, 164)
        Me.btnShinAddCopy2.Name = "btnShinAddCopy2"
        Me.btnShinAddCopy2.Size = New System.Drawing.Size(168, 22)
        Me.btnShinAddCopy2.TabIndex = 14
        Me.btnShinAddCopy2.Text = "代表の申請者の住所をコピー"
        Me.btnShinAddCopy2.UseVisualStyleBackColor = True
        '
        '_select_2
        '
        Me._select_2.AutoSize = True
        Me._select_2.Location = New System.Drawing.Point(622, 72)
        Me._select_2.Name = "_select_2"
        Me._select_2.Size = New System.Drawing.Size(96, 28)
        Me._select_2.TabIndex = 13
        Me._select_2.Text = "申請書第一面" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "に表記する"
        Me._select_2.UseVisualStyleBackColor = True
        Me._select_2.Visible = False
        '
        'txtShinTel_2
        '
        Me.txtShinTel_2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtShinTel_2.Location = New System.Drawing.Point(122, 163)
        Me.txtShinTel_2.Name = "txtShinTel_2"
        Me.txtShinTel_2.Size = New System.Drawing.Size(120, 19)
        Me.txtShinTel_2.TabIndex = 9
        '
        'cmbShinAdd_2_1
        '
        Me.cmbShinAdd_2_1.FormattingEnabled = True
        Me.cmbShinAdd_2_1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmbShinAdd_2_1.Location = New System.Drawing.Point(122, 102)
        Me.cmbShinAdd_2_1.Name = "cmbShinAdd_2_1"
        Me.cmbShinAdd_2_1.Size = New System.Drawing.Size(106, 20)
        Me.cmbShinAdd_2_1.TabIndex = 5
        '
        'txtShinZip_2
        '
        Me.txtShinZip_2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtShinZip_2.Location = New System.Drawing.Point(122, 82)
        Me.txtShinZip_2.Mask = "000-0000"
        Me.txtShinZip_2.Name = "txtShinZip_2"
        Me.txtShinZip_2.Size = New System.Drawing.Size(85, 19)
        Me.txtShinZip_2.TabIndex = 4
        '
        'btnShinClear2
        '
        Me.btnShinClear2.Location = New System.Drawing.Point(622, 47)
        Me.btnShinClear2.Name = "btnShinClear2"
        Me.btnShinClear2.Size = New System.Drawing.Size(75, 23)
        Me.btnShinClear2.TabIndex = 12
        Me.btnShinClear2.Text = "クリア"
        Me.btnShinClear2.UseVisualStyleBackColor = True
        '
        'btnShinSave2
        '
        Me.btnShinSave2.Location = New System.Drawing.Point(622, 25)
        Me.btnShinSave2.Name = "btnShinSave2"
        Me.btnShinSave2.Size = New System.Drawing.Size(75, 23)
        Me.btnShinSave2.TabIndex = 11
        Me.btnShinSave2.Text = "登録"
        Me.btnShinSave2.UseVisualStyleBackColor = True
        '
        'txtShinComp_K_2
        '
        Me.txtShinComp_K_2.BackColor = System.Drawing.Color.White
        Me.txtShinComp_K_2.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtShinComp_K_2.Location = New System.Drawing.Point(122, 3)
        Me.txtShinComp_K_2.Name = "txtShinComp_K_2"
        Me.txtShinComp_K_2.Size = New System.Drawing.Size(495, 19)
        Me.txtShinComp_K_2.TabIndex = 0
        '
        'txtShinAdd_2_2
        '
        Me.txtShinAdd_2_2.BackColor = System.Drawing.Color.White
        Me.txtShinAdd_2_2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtShinAdd_2_2.Location = New System.Drawing.Point(284, 103)
        Me.txtShinAdd_2_2.Name = "txtShinAdd_2_2"
        Me.txtShinAdd_2_2.Size = New System.Drawing.Size(333, 19)
        Me.txtShinAdd_2_2.TabIndex = 6
        '
        'Label102
        '
        Me.Label102.BackColor = System.Drawing.SystemColors.Control
        Me.Label102.Location = New System.Drawing.Point(240, 104)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(43, 19)
        Me.Label102.TabIndex = 55
        Me.Label102.Text = "市区郡"
        Me.Label102.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label103
        '
        Me.Label103.BackColor = System.Drawing.SystemColors.Control
        Me.Label103.Location = New System.Drawing.Point(2, 164)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(90, 19)
        Me.Label103.TabIndex = 51
        Me.Label103.Text = "電話番号"
        Me.Label103.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label104
        '
        Me.Label104.BackColor = System.Drawing.SystemColors.Control
        Me.Label104.Location = New System.Drawing.Point(2, 144)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(90, 19)
        Me.Label104.TabIndex = 49
        Me.Label104.Text = "番地"
        Me.Label104.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtShinAdd_2_4
        '
        Me.txtShinAdd_2_4.BackColor = System.Drawing.Color.White
        Me.txtShinAdd_2_4.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtShinAdd_2_4.Location = New System.Drawing.Point(122, 143)
        Me.txtShinAdd_2_4.Name = "txtShinAdd_2_4"
        Me.txtShinAdd_2_4.Size = New System.Drawing.Size(495, 19)
        Me.txtShinAdd_2_4.TabIndex = 8
        '
        'Label105
        '
        Me.Label105.BackColor = System.Drawing.SystemColors.Control
        Me.Label105.Location = New System.Drawing.Point(2, 124)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(90, 19)
        Me.Label105.TabIndex = 47
        Me.Label105.Text = "区町村"
        Me.Label105.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtShinAdd_2_3
        '
        Me.txtShinAdd_2_3.BackColor = System.Drawing.Color.White
        Me.txtShinAdd_2_3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtShinAdd_2_3.Location = New System.Drawing.Point(122, 123)
        Me.txtShinAdd_2_3.Name = "txtShinAdd_2_3"
        Me.txtShinAdd_2_3.Size = New System.Drawing.Size(495, 19)
        Me.txtShinAdd_2_3.TabIndex = 7
        '
        'Label106
        '
        Me.Label106.BackColor = System.Drawing.SystemColors.Control
        Me.Label106.Location = New System.Drawing.Point(2, 104)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(90, 19)
        Me.Label106.TabIndex = 45
        Me.Label106.Text = "都道府県"
        Me.Label106.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label107
        '
        Me.Label107.BackColor = System.Drawing.SystemColors.Control
        Me.Label107.Location = New System.Drawing.Point(2, 84)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(90, 19)
        Me.Label107.TabIndex = 43
        Me.Label107.Text = "郵便番号"
        Me.Label107.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label108
        '
        Me.Label108.BackColor = System.Drawing.SystemColors.Control
        Me.Label108.Location = New System.Drawing.Point(2, 64)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(90, 19)
        Me.Label108.TabIndex = 41
        Me.Label108.Text = "氏名"
        Me.Label108.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtShinName_2
        '
        Me.txtShinName_2.BackColor = System.Drawing.Color.White
        Me.txtShinName_2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtShinName_2.Location = New System.Drawing.Point(122, 63)
        Me.txtShinName_2.Name = "txtShinName_2"
        Me.txtShinName_2.Size = New System.Drawing.Size(495, 19)
        Me.txtShinName_2.TabIndex = 3
        '
        'Label109
        '
        Me.Label109.BackColor = System.Drawing.SystemColors.Control
        Me.Label109.Location = New System.Drawing.Point(2, 44)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(110, 19)
        Me.Label109.TabIndex = 39
        Me.Label109.Text = "氏名のフリガナ(半角)"
        Me.Label109.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtShinName_K_2
        '
        Me.txtShinName_K_2.BackColor = System.Drawing.Color.White
        Me.txtShinName_K_2.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtShinName_K_2.Location = New System.Drawing.Point(122, 43)
        Me.txtShinName_K_2.Name = "txtShinName_K_2"
        Me.txtShinName_K_2.Size = New System.Drawing.Size(495, 19)
        Me.txtShinName_K_2.TabIndex = 2
        '
        'Label110
        '
        Me.Label110.BackColor = System.Drawing.SystemColors.Control
        Me.Label110.Location = New System.Drawing.Point(2, 24)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(90, 19)
        Me.Label110.TabIndex = 37
        Me.Label110.Text = "会社名"
        Me.Label110.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtShinComp_2
        '
        Me.txtShinComp_2.BackColor = System.Drawing.Color.White
        Me.txtShinComp_2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtShinComp_2.Location = New System.Drawing.Point(122, 23)
        Me.txtShinComp_2.Name = "txtShinComp_2"
        Me.txtShinComp_2.Size = New System.Drawing.Size(495, 19)
        Me.txtShinComp_2.TabIndex = 1
        '
        'Label111
        '
        Me.Label111.BackColor = System.Drawing.SystemColors.Control
        Me.Label111.Location = New System.Drawing.Point(2, 4)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(122, 19)
        Me.Label111.TabIndex = 35
        Me.Label111.Text = "会社名のフリガナ(半角)"
        Me.Label111.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnShinRef2
        '
        Me.btnShinRef2.Location = New System.Drawing.Point(622, 3)
        Me.btnShinRef2.Name = "btnShinRef2"
        Me.btnShinRef2.Size = New System.Drawing.Size(75, 23)
        Me.btnShinRef2.TabIndex = 10
        Me.btnShinRef2.Text = "参照"
        Me.btnShinRef2.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Green
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(14, 33)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(720, 2)
        Me.Label6.TabIndex = 199
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label86
        '
        Me.Label86.BackColor = System.Drawing.SystemColors.Control
        Me.Label86.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label86.ForeColor = System.Drawing.Color.Green
        Me.Label86.Location = New System.Drawing.Point(14, 13)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(142, 20)
        Me.Label86.TabIndex = 198
        Me.Label86.Text = "代表者以外の申請者２"
        Me.Label86.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlShin1
        '
        Me.pnlShin1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlShin1.Controls.Add(Me.btnShinAddCopy1)
        Me.pnlShin1.Controls.Add(Me._select_1)
        Me.pnlShin1.Controls.Add(Me.txtShinTel_1)
        Me.pnlShin1.Controls.Add(Me.cmbShinAdd_1_1)
        Me.pnlShin1.Controls.Add(Me.txtShinZip_1)
        Me.pnlShin1.Controls.Add(Me.txtShinComp_K_1)
        Me.pnlShin1.Controls.Add(Me.btnShinClear1)
        Me.pnlShin1.Controls.Add(Me.btnShinSave1)
        Me.pnlShin1.Controls.Add(Me.btnShinRef1)
        Me.pnlShin1.Controls.Add(Me.txtShinAdd_1_2)
        Me.pnlShin1.Controls.Add(Me.Label90)
        Me.pnlShin1.Controls.Add(Me.Label91)
        Me.pnlShin1.Controls.Add(Me.Label92)
        Me.pnlShin1.Controls.Add(Me.txtShinAdd_1_4)
        Me.pnlShin1.Controls.Add(Me.Label93)
        Me.pnlShin1.Controls.Add(Me.txtShinAdd_1_3)
        Me.pnlShin1.Controls.Add(Me.Label95)
        Me.pnlShin1.Controls.Add(Me.Label96)
        Me.pnlShin1.Controls.Add(Me.Label97)
        Me.pnlShin1.Controls.Add(Me.txtShinName_1)
        Me.pnlShin1.Controls.Add(Me.Label98)
        Me.pnlShin1.Controls.Add(Me.txtShinName_K_1)
        Me.pnlShin1.Controls.Add(Me.Label99)
        Me.pnlShin1.Controls.Add(Me.txtShinComp_1)
        Me.pnlShin1.Controls.Add(Me.Label100)
        Me.pnlShin1.Location = New System.Drawing.Point(16, 43)
        Me.pnlShin1.Name = "pnlShin1"
        Me.pnlShin1.Size = New System.Drawing.Size(718, 190)
        Me.pnlShin1.TabIndex = 0
        '
        'btnShinAddCopy1
        '
        Me.btnShinAddCopy1.Location = New System.Drawing.Point(541, 164)
        Me.btnShinAddCopy1.Name = "btnShinAddCopy1"
        Me.btnShinAddCopy1.Size = New System.Drawing.Size(168, 22)
        Me.btnShinAddCopy1.TabIndex = 14
        Me.btnShinAddCopy1.Text = "代表の申請者の住所をコピー"
        Me.btnShinAddCopy1.UseVisualStyleBackColor = True
        '
        '_select_1
        '
        Me._select_1.AutoSize = True
        Me._select_1.Location = New System.Drawing.Point(622, 72)
        Me._select_1.Name = "_select_1"
        Me._select_1.Size = New System.Drawing.Size(96, 28)
        Me._select_1.TabIndex = 13
        Me._select_1.Text = "申請書第一面" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "に表記する"
        Me._select_1.UseVisualStyleBackColor = True
        Me._select_1.Visible = False
        '
        'txtShinTel_1
        '
        Me.txtShinTel_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtShinTel_1.Location = New System.Drawing.Point(122, 163)
        Me.txtShinTel_1.Name = "txtShinTel_1"
        Me.txtShinTel_1.Size = New System.Drawing.Size(120, 19)
        Me.txtShinTel_1.TabIndex = 9
        '
        'cmbShinAdd_1_1
        '
        Me.cmbShinAdd_1_1.FormattingEnabled = True
        Me.cmbShinAdd_1_1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmbShinAdd_1_1.Location = New System.Drawing.Point(122, 102)
        Me.cmbShinAdd_1_1.Name = "cmbShinAdd_1_1"
        Me.cmbShinAdd_1_1.Size = New System.Drawing.Size(106, 20)
        Me.cmbShinAdd_1_1.TabIndex = 5
        '
        'txtShinZip_1
        '
        Me.txtShinZip_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtShinZip_1.Location = New System.Drawing.Point(122, 82)
        Me.txtShinZip_1.Mask = "000-0000"
        Me.txtShinZip_1.Name = "txtShinZip_1"
        Me.txtShinZip_1.Size = New System.Drawing.Size(85, 19)
        Me.txtShinZip_1.TabIndex = 4
        '
        'txtShinComp_K_1
        '
        Me.txtShinComp_K_1.BackColor = System.Drawing.Color.White
        Me.txtShinComp_K_1.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtShinComp_K_1.Location = New System.Drawing.Point(122, 3)
        Me.txtShinComp_K_1.Name = "txtShinComp_K_1"
        Me.txtShinComp_K_1.Size = New System.Drawing.Size(495, 19)
        Me.txtShinComp_K_1.TabIndex = 0
        '
        'btnShinClear1
        '
        Me.btnShinClear1.Location = New System.Drawing.Point(622, 47)
        Me.btnShinClear1.Name = "btnShinClear1"
        Me.btnShinClear1.Size = New System.Drawing.Size(75, 23)
        Me.btnShinClear1.TabIndex = 12
        Me.btnShinClear1.Text = "クリア"
        Me.btnShinClear1.UseVisualStyleBackColor = True
        '
        'btnShinSave1
        '
        Me.btnShinSave1.Location = New System.Drawing.Point(622, 25)
        Me.btnShinSave1.Name = "btnShinSave1"
        Me.btnShinSave1.Size = New System.Drawing.Size(75, 23)
        Me.btnShinSave1.TabIndex = 11
        Me.btnShinSave1.Text = "登録"
        Me.btnShinSave1.UseVisualStyleBackColor = True
        '
        'btnShinRef1
        '
        Me.btnShinRef1.Location = New System.Drawing.Point(622, 3)
        Me.btnShinRef1.Name = "btnShinRef1"
        Me.btnShinRef1.Size = New System.Drawing.Size(75, 23)
        Me.btnShinRef1.TabIndex = 10
        Me.btnShinRef1.Text = "参照"
        Me.btnShinRef1.UseVisualStyleBackColor = True
        '
        'txtShinAdd_1_2
        '
        Me.txtShinAdd_1_2.BackColor = System.Drawing.Color.White
        Me.txtShinAdd_1_2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtShinAdd_1_2.Location = New System.Drawing.Point(284, 103)
        Me.txtShinAdd_1_2.Name = "txtShinAdd_1_2"
        Me.txtShinAdd_1_2.Size = New System.Drawing.Size(333, 19)
        Me.txtShinAdd_1_2.TabIndex = 6
        '
        'Label90
        '
        Me.Label90.BackColor = System.Drawing.SystemColors.Control
        Me.Label90.Location = New System.Drawing.Point(240, 104)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(43, 19)
        Me.Label90.TabIndex = 55
        Me.Label90.Text = "市区郡"
        Me.Label90.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label91
        '
        Me.Label91.BackColor = System.Drawing.SystemColors.Control
        Me.Label91.Location = New System.Drawing.Point(2, 164)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(90, 19)
        Me.Label91.TabIndex = 51
        Me.Label91.Text = "電話番号"
        Me.Label91.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label92
        '
        Me.Label92.BackColor = System.Drawing.SystemColors.Control
        Me.Label92.Location = New System.Drawing.Point(2, 144)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(90, 19)
        Me.Label92.TabIndex = 49
        Me.Label92.Text = "番地"
        Me.Label92.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtShinAdd_1_4
        '
        Me.txtShinAdd_1_4.BackColor = System.Drawing.Color.White
        Me.txtShinAdd_1_4.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtShinAdd_1_4.Location = New System.Drawing.Point(122, 143)
        Me.txtShinAdd_1_4.Name = "txtShinAdd_1_4"
        Me.txtShinAdd_1_4.Size = New System.Drawing.Size(495, 19)
        Me.txtShinAdd_1_4.TabIndex = 8
        '
        'Label93
        '
        Me.Label93.BackColor = System.Drawing.SystemColors.Control
        Me.Label93.Location = New System.Drawing.Point(2, 124)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(90, 19)
        Me.Label93.TabIndex = 47
        Me.Label93.Text = "区町村"
        Me.Label93.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtShinAdd_1_3
        '
        Me.txtShinAdd_1_3.BackColor = System.Drawing.Color.White
        Me.txtShinAdd_1_3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtShinAdd_1_3.Location = New System.Drawing.Point(122, 123)
        Me.txtShinAdd_1_3.Name = "txtShinAdd_1_3"
        Me.txtShinAdd_1_3.Size = New System.Drawing.Size(495, 19)
        Me.txtShinAdd_1_3.TabIndex = 7
        '
        'Label95
        '
        Me.Label95.BackColor = System.Drawing.SystemColors.Control
        Me.Label95.Location = New System.Drawing.Point(2, 104)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(90, 19)
        Me.Label95.TabIndex = 45
        Me.Label95.Text = "都道府県"
        Me.Label95.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label96
        '
        Me.Label96.BackColor = System.Drawing.SystemColors.Control
        Me.Label96.Location = New System.Drawing.Point(2, 84)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(90, 19)
        Me.Label96.TabIndex = 43
        Me.Label96.Text = "郵便番号"
        Me.Label96.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label97
        '
        Me.Label97.BackColor = System.Drawing.SystemColors.Control
        Me.Label97.Location = New System.Drawing.Point(2, 64)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(90, 19)
        Me.Label97.TabIndex = 41
        Me.Label97.Text = "氏名"
        Me.Label97.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtShinName_1
        '
        Me.txtShinName_1.BackColor = System.Drawing.Color.White
        Me.txtShinName_1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtShinName_1.Location = New System.Drawing.Point(122, 63)
        Me.txtShinName_1.Name = "txtShinName_1"
        Me.txtShinName_1.Size = New System.Drawing.Size(495, 19)
        Me.txtShinName_1.TabIndex = 3
        '
        'Label98
        '
        Me.Label98.BackColor = System.Drawing.SystemColors.Control
        Me.Label98.Location = New System.Drawing.Point(2, 44)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(110, 19)
        Me.Label98.TabIndex = 39
        Me.Label98.Text = "氏名のフリガナ(半角)"
        Me.Label98.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtShinName_K_1
        '
        Me.txtShinName_K_1.BackColor = System.Drawing.Color.White
        Me.txtShinName_K_1.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtShinName_K_1.Location = New System.Drawing.Point(122, 43)
        Me.txtShinName_K_1.Name = "txtShinName_K_1"
        Me.txtShinName_K_1.Size = New System.Drawing.Size(495, 19)
        Me.txtShinName_K_1.TabIndex = 2
        '
        'Label99
        '
        Me.Label99.BackColor = System.Drawing.SystemColors.Control
        Me.Label99.Location = New System.Drawing.Point(2, 24)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(90, 19)
        Me.Label99.TabIndex = 37
        Me.Label99.Text = "会社名"
        Me.Label99.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtShinComp_1
        '
        Me.txtShinComp_1.BackColor = System.Drawing.Color.White
        Me.txtShinComp_1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtShinComp_1.Location = New System.Drawing.Point(122, 23)
        Me.txtShinComp_1.Name = "txtShinComp_1"
        Me.txtShinComp_1.Size = New System.Drawing.Size(495, 19)
        Me.txtShinComp_1.TabIndex = 1
        '
        'Label100
        '
        Me.Label100.BackColor = System.Drawing.SystemColors.Control
        Me.Label100.Location = New System.Drawing.Point(2, 4)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(123, 19)
        Me.Label100.TabIndex = 35
        Me.Label100.Text = "会社名のフリガナ(半角)"
        Me.Label100.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabFukuKen
        '
        Me.TabFukuKen.AutoScroll = True
        Me.TabFukuKen.AutoScrollMargin = New System.Drawing.Size(10, 10)
        Me.TabFukuKen.AutoScrollMinSize = New System.Drawing.Size(700, 1250)
        Me.TabFukuKen.BackColor = System.Drawing.SystemColors.Control
        Me.TabFukuKen.Controls.Add(Me.pnlFukuKen)
        Me.TabFukuKen.Location = New System.Drawing.Point(4, 22)
        Me.TabFukuKen.Name = "TabFukuKen"
        Me.TabFukuKen.Padding = New System.Windows.Forms.Padding(3)
        Me.TabFukuKen.Size = New System.Drawing.Size(895, 725)
        Me.TabFukuKen.TabIndex = 3
        Me.TabFukuKen.Text = "代表以外の建築主"
        '
        'pnlFukuKen
        '
        Me.pnlFukuKen.Controls.Add(Me.Panel14)
        Me.pnlFukuKen.Controls.Add(Me.lblGaiKenEtc)
        Me.pnlFukuKen.Controls.Add(Me.lblGaiKen5)
        Me.pnlFukuKen.Controls.Add(Me.btnAllCopyKen)
        Me.pnlFukuKen.Controls.Add(Me.lblGaiKen4)
        Me.pnlFukuKen.Controls.Add(Me.lblGaiKen3)
        Me.pnlFukuKen.Controls.Add(Me.lblGaiKen2)
        Me.pnlFukuKen.Controls.Add(Me.lblGaiKen1)
        Me.pnlFukuKen.Controls.Add(Me.Label70)
        Me.pnlFukuKen.Controls.Add(Me.Label493)
        Me.pnlFukuKen.Controls.Add(Me.pnlKen5)
        Me.pnlFukuKen.Controls.Add(Me.Label69)
        Me.pnlFukuKen.Controls.Add(Me.Label199)
        Me.pnlFukuKen.Controls.Add(Me.Label492)
        Me.pnlFukuKen.Controls.Add(Me.Label491)
        Me.pnlFukuKen.Controls.Add(Me.pnlKen4)
        Me.pnlFukuKen.Controls.Add(Me.Label188)
        Me.pnlFukuKen.Controls.Add(Me.pnlKen3)
        Me.pnlFukuKen.Controls.Add(Me.Label177)
        Me.pnlFukuKen.Controls.Add(Me.Label490)
        Me.pnlFukuKen.Controls.Add(Me.pnlKen2)
        Me.pnlFukuKen.Controls.Add(Me.Label166)
        Me.pnlFukuKen.Controls.Add(Me.Label489)
        Me.pnlFukuKen.Controls.Add(Me.pnlKen1)
        Me.pnlFukuKen.Controls.Add(Me.Label155)
        Me.pnlFukuKen.Location = New System.Drawing.Point(12, 3)
        Me.pnlFukuKen.Name = "pnlFukuKen"
        Me.pnlFukuKen.Size = New System.Drawing.Size(748, 1315)
        Me.pnlFukuKen.TabIndex = 200
        '
        'Panel14
        '
        Me.Panel14.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel14.Controls.Add(Me.txtKenEtc3)
        Me.Panel14.Controls.Add(Me.txtKenEtc2)
        Me.Panel14.Controls.Add(Me.txtKenEtc1)
        Me.Panel14.Location = New System.Drawing.Point(16, 755)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(623, 70)
        Me.Panel14.TabIndex = 5
        '
        'txtKenEtc3
        '
        Me.txtKenEtc3.BackColor = System.Drawing.Color.White
        Me.txtKenEtc3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtKenEtc3.Location = New System.Drawing.Point(122, 43)
        Me.txtKenEtc3.Name = "txtKenEtc3"
        Me.txtKenEtc3.Size = New System.Drawing.Size(494, 19)
        Me.txtKenEtc3.TabIndex = 2
        '
        'txtKenEtc2
        '
        Me.txtKenEtc2.BackColor = System.Drawing.Color.White
        Me.txtKenEtc2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtKenEtc2.Location = New System.Drawing.Point(122, 23)
        Me.txtKenEtc2.Name = "txtKenEtc2"
        Me.txtKenEtc2.Size = New System.Drawing.Size(494, 19)
        Me.txtKenEtc2.TabIndex = 1
        '
        'txtKenEtc1
        '
        Me.txtKenEtc1.BackColor = System.Drawing.Color.White
        Me.txtKenEtc1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtKenEtc1.Location = New System.Drawing.Point(122, 3)
        Me.txtKenEtc1.Name = "txtKenEtc1"
        Me.txtKenEtc1.Size = New System.Drawing.Size(494, 19)
        Me.txtKenEtc1.TabIndex = 0
        '
        'lblGaiKenEtc
        '
        Me.lblGaiKenEtc.BackColor = System.Drawing.Color.Red
        Me.lblGaiKenEtc.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGaiKenEtc.ForeColor = System.Drawing.Color.White
        Me.lblGaiKenEtc.Location = New System.Drawing.Point(170, 727)
        Me.lblGaiKenEtc.Name = "lblGaiKenEtc"
        Me.lblGaiKenEtc.Size = New System.Drawing.Size(55, 13)
        Me.lblGaiKenEtc.TabIndex = 248
        Me.lblGaiKenEtc.Text = "外字あり"
        Me.lblGaiKenEtc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblGaiKenEtc.Visible = False
        '
        'lblGaiKen5
        '
        Me.lblGaiKen5.BackColor = System.Drawing.Color.Red
        Me.lblGaiKen5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGaiKen5.ForeColor = System.Drawing.Color.White
        Me.lblGaiKen5.Location = New System.Drawing.Point(170, 1085)
        Me.lblGaiKen5.Name = "lblGaiKen5"
        Me.lblGaiKen5.Size = New System.Drawing.Size(55, 13)
        Me.lblGaiKen5.TabIndex = 248
        Me.lblGaiKen5.Text = "外字あり"
        Me.lblGaiKen5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblGaiKen5.Visible = False
        '
        'btnAllCopyKen
        '
        Me.btnAllCopyKen.Location = New System.Drawing.Point(593, 5)
        Me.btnAllCopyKen.Name = "btnAllCopyKen"
        Me.btnAllCopyKen.Size = New System.Drawing.Size(120, 23)
        Me.btnAllCopyKen.TabIndex = 0
        Me.btnAllCopyKen.TabStop = False
        Me.btnAllCopyKen.Text = "設計から一括コピー"
        Me.btnAllCopyKen.UseVisualStyleBackColor = True
        '
        'lblGaiKen4
        '
        Me.lblGaiKen4.BackColor = System.Drawing.Color.Red
        Me.lblGaiKen4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGaiKen4.ForeColor = System.Drawing.Color.White
        Me.lblGaiKen4.Location = New System.Drawing.Point(170, 853)
        Me.lblGaiKen4.Name = "lblGaiKen4"
        Me.lblGaiKen4.Size = New System.Drawing.Size(55, 13)
        Me.lblGaiKen4.TabIndex = 248
        Me.lblGaiKen4.Text = "外字あり"
        Me.lblGaiKen4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblGaiKen4.Visible = False
        '
        'lblGaiKen3
        '
        Me.lblGaiKen3.BackColor = System.Drawing.Color.Red
        Me.lblGaiKen3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGaiKen3.ForeColor = System.Drawing.Color.White
        Me.lblGaiKen3.Location = New System.Drawing.Point(170, 493)
        Me.lblGaiKen3.Name = "lblGaiKen3"
        Me.lblGaiKen3.Size = New System.Drawing.Size(55, 13)
        Me.lblGaiKen3.TabIndex = 248
        Me.lblGaiKen3.Text = "外字あり"
        Me.lblGaiKen3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblGaiKen3.Visible = False
        '
        'lblGaiKen2
        '
        Me.lblGaiKen2.BackColor = System.Drawing.Color.Red
        Me.lblGaiKen2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGaiKen2.ForeColor = System.Drawing.Color.White
        Me.lblGaiKen2.Location = New System.Drawing.Point(170, 256)
        Me.lblGaiKen2.Name = "lblGaiKen2"
        Me.lblGaiKen2.Size = New System.Drawing.Size(55, 13)
        Me.lblGaiKen2.TabIndex = 248
        Me.lblGaiKen2.Text = "外字あり"
        Me.lblGaiKen2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblGaiKen2.Visible = False
        '
        'lblGaiKen1
        '
        Me.lblGaiKen1.BackColor = System.Drawing.Color.Red
        Me.lblGaiKen1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGaiKen1.ForeColor = System.Drawing.Color.White
        Me.lblGaiKen1.Location = New System.Drawing.Point(170, 17)
        Me.lblGaiKen1.Name = "lblGaiKen1"
        Me.lblGaiKen1.Size = New System.Drawing.Size(55, 13)
        Me.lblGaiKen1.TabIndex = 248
        Me.lblGaiKen1.Text = "外字あり"
        Me.lblGaiKen1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblGaiKen1.Visible = False
        '
        'Label70
        '
        Me.Label70.BackColor = System.Drawing.Color.Green
        Me.Label70.ForeColor = System.Drawing.Color.White
        Me.Label70.Location = New System.Drawing.Point(14, 744)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(720, 2)
        Me.Label70.TabIndex = 220
        Me.Label70.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label493
        '
        Me.Label493.BackColor = System.Drawing.Color.Green
        Me.Label493.ForeColor = System.Drawing.Color.White
        Me.Label493.Location = New System.Drawing.Point(14, 1101)
        Me.Label493.Name = "Label493"
        Me.Label493.Size = New System.Drawing.Size(720, 2)
        Me.Label493.TabIndex = 220
        Me.Label493.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label493.Visible = False
        '
        'pnlKen5
        '
        Me.pnlKen5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlKen5.Controls.Add(Me.txtKenTel_5)
        Me.pnlKen5.Controls.Add(Me.cmbKenAdd_5_1)
        Me.pnlKen5.Controls.Add(Me.txtKenZip_5)
        Me.pnlKen5.Controls.Add(Me.btnDaiKenAddCopy5)
        Me.pnlKen5.Controls.Add(Me.txtKenComp_K_5)
        Me.pnlKen5.Controls.Add(Me.btnKenClear5)
        Me.pnlKen5.Controls.Add(Me.btnKenSave5)
        Me.pnlKen5.Controls.Add(Me.btnKenRef5)
        Me.pnlKen5.Controls.Add(Me.Label189)
        Me.pnlKen5.Controls.Add(Me.Label190)
        Me.pnlKen5.Controls.Add(Me.Label191)
        Me.pnlKen5.Controls.Add(Me.Label192)
        Me.pnlKen5.Controls.Add(Me.Label193)
        Me.pnlKen5.Controls.Add(Me.Label194)
        Me.pnlKen5.Controls.Add(Me.Label195)
        Me.pnlKen5.Controls.Add(Me.Label196)
        Me.pnlKen5.Controls.Add(Me.Label197)
        Me.pnlKen5.Controls.Add(Me.Label198)
        Me.pnlKen5.Controls.Add(Me.txtKenAdd_5_4)
        Me.pnlKen5.Controls.Add(Me.txtKenAdd_5_3)
        Me.pnlKen5.Controls.Add(Me.txtKenAdd_5_2)
        Me.pnlKen5.Controls.Add(Me.txtKenName_5)
        Me.pnlKen5.Controls.Add(Me.txtKenName_K_5)
        Me.pnlKen5.Controls.Add(Me.txtKenComp_5)
        Me.pnlKen5.Location = New System.Drawing.Point(16, 1112)
        Me.pnlKen5.Name = "pnlKen5"
        Me.pnlKen5.Size = New System.Drawing.Size(707, 190)
        Me.pnlKen5.TabIndex = 4
        Me.pnlKen5.Visible = False
        '
        'txtKenTel_5
        '
        Me.txtKenTel_5.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKenTel_5.Location = New System.Drawing.Point(122, 163)
        Me.txtKenTel_5.Name = "txtKenTel_5"
        Me.txtKenTel_5.Size = New System.Drawing.Size(120, 19)
        Me.txtKenTel_5.TabIndex = 9
        '
        'cmbKenAdd_5_1
        '
        Me.cmbKenAdd_5_1.FormattingEnabled = True
        Me.cmbKenAdd_5_1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmbKenAdd_5_1.Location = New System.Drawing.Point(122, 102)
        Me.cmbKenAdd_5_1.Name = "cmbKenAdd_5_1"
        Me.cmbKenAdd_5_1.Size = New System.Drawing.Size(106, 20)
        Me.cmbKenAdd_5_1.TabIndex = 5
        '
        'txtKenZip_5
        '
        Me.txtKenZip_5.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKenZip_5.Location = New System.Drawing.Point(122, 82)
        Me.txtKenZip_5.Mask = "000-0000"
        Me.txtKenZip_5.Name = "txtKenZip_5"
        Me.txtKenZip_5.Size = New System.Drawing.Size(85, 19)
        Me.txtKenZip_5.TabIndex = 4
        '
        'btnDaiKenAddCopy5
        '
        Me.btnDaiKenAddCopy5.Location = New System.Drawing.Point(541, 164)
        Me.btnDaiKenAddCopy5.Name = "btnDaiKenAddCopy5"
        Me.btnDaiKenAddCopy5.Size = New System.Drawing.Size(156, 22)
        Me.btnDaiKenAddCopy5.TabIndex = 13
        Me.btnDaiKenAddCopy5.Text = "代表の建築主の住所をコピー"
        Me.btnDaiKenAddCopy5.UseVisualStyleBackColor = True
        '
        'txtKenComp_K_5
        '
        Me.txtKenComp_K_5.BackColor = System.Drawing.Color.White
        Me.txtKenComp_K_5.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtKenComp_K_5.Location = New System.Drawing.Point(122, 3)
        Me.txtKenComp_K_5.Name = "txtKenComp_K_5"
        Me.txtKenComp_K_5.Size = New System.Drawing.Size(495, 19)
        Me.txtKenComp_K_5.TabIndex = 0
        '
        'btnKenClear5
        '
        Me.btnKenClear5.Location = New System.Drawing.Point(622, 47)
        Me.btnKenClear5.Name = "btnKenClear5"
        Me.btnKenClear5.Size = New System.Drawing.Size(75, 23)
        Me.btnKenClear5.TabIndex = 12
        Me.btnKenClear5.Text = "クリア"
        Me.btnKenClear5.UseVisualStyleBackColor = True
        '
        'btnKenSave5
        '
        Me.btnKenSave5.Location = New System.Drawing.Point(622, 25)
        Me.btnKenSave5.Name = "btnKenSave5"
        Me.btnKenSave5.Size = New System.Drawing.Size(75, 23)
        Me.btnKenSave5.TabIndex = 11
        Me.btnKenSave5.Text = "登録"
        Me.btnKenSave5.UseVisualStyleBackColor = True
        '
        'btnKenRef5
        '
        Me.btnKenRef5.Location = New System.Drawing.Point(622, 3)
        Me.btnKenRef5.Name = "btnKenRef5"
        Me.btnKenRef5.Size = New System.Drawing.Size(75, 23)
        Me.btnKenRef5.TabIndex = 10
        Me.btnKenRef5.Text = "参照"
        Me.btnKenRef5.UseVisualStyleBackColor = True
        '
        'Label189
        '
        Me.Label189.BackColor = System.Drawing.SystemColors.Control
        Me.Label189.Location = New System.Drawing.Point(240, 104)
        Me.Label189.Name = "Label189"
        Me.Label189.Size = New System.Drawing.Size(43, 19)
        Me.Label189.TabIndex = 88
        Me.Label189.Text = "市区郡"
        Me.Label189.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label190
        '
        Me.Label190.BackColor = System.Drawing.SystemColors.Control
        Me.Label190.Location = New System.Drawing.Point(2, 164)
        Me.Label190.Name = "Label190"
        Me.Label190.Size = New System.Drawing.Size(90, 19)
        Me.Label190.TabIndex = 87
        Me.Label190.Text = "電話番号"
        Me.Label190.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label191
        '
        Me.Label191.BackColor = System.Drawing.SystemColors.Control
        Me.Label191.Location = New System.Drawing.Point(2, 144)
        Me.Label191.Name = "Label191"
        Me.Label191.Size = New System.Drawing.Size(90, 19)
        Me.Label191.TabIndex = 86
        Me.Label191.Text = "番地"
        Me.Label191.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label192
        '
        Me.Label192.BackColor = System.Drawing.SystemColors.Control
        Me.Label192.Location = New System.Drawing.Point(2, 124)
        Me.Label192.Name = "Label192"
        Me.Label192.Size = New System.Drawing.Size(90, 19)
        Me.Label192.TabIndex = 85
        Me.Label192.Text = "区町村"
        Me.Label192.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label193
        '
        Me.Label193.BackColor = System.Drawing.SystemColors.Control
        Me.Label193.Location = New System.Drawing.Point(2, 104)
        Me.Label193.Name = "Label193"
        Me.Label193.Size = New System.Drawing.Size(90, 19)
        Me.Label193.TabIndex = 84
        Me.Label193.Text = "都道府県"
        Me.Label193.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label194
        '
        Me.Label194.BackColor = System.Drawing.SystemColors.Control
        Me.Label194.Location = New System.Drawing.Point(2, 84)
        Me.Label194.Name = "Label194"
        Me.Label194.Size = New System.Drawing.Size(90, 19)
        Me.Label194.TabIndex = 83
        Me.Label194.Text = "郵便番号"
        Me.Label194.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label195
        '
        Me.Label195.BackColor = System.Drawing.SystemColors.Control
        Me.Label195.Location = New System.Drawing.Point(2, 64)
        Me.Label195.Name = "Label195"
        Me.Label195.Size = New System.Drawing.Size(90, 19)
        Me.Label195.TabIndex = 82
        Me.Label195.Text = "氏名"
        Me.Label195.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label196
        '
        Me.Label196.BackColor = System.Drawing.SystemColors.Control
        Me.Label196.Location = New System.Drawing.Point(2, 44)
        Me.Label196.Name = "Label196"
        Me.Label196.Size = New System.Drawing.Size(111, 19)
        Me.Label196.TabIndex = 81
        Me.Label196.Text = "氏名のフリガナ(半角)"
        Me.Label196.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label197
        '
        Me.Label197.BackColor = System.Drawing.SystemColors.Control
        Me.Label197.Location = New System.Drawing.Point(2, 24)
        Me.Label197.Name = "Label197"
        Me.Label197.Size = New System.Drawing.Size(90, 19)
        Me.Label197.TabIndex = 80
        Me.Label197.Text = "会社名"
        Me.Label197.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label198
        '
        Me.Label198.BackColor = System.Drawing.SystemColors.Control
        Me.Label198.Location = New System.Drawing.Point(2, 4)
        Me.Label198.Name = "Label198"
        Me.Label198.Size = New System.Drawing.Size(123, 19)
        Me.Label198.TabIndex = 79
        Me.Label198.Text = "会社名のフリガナ(半角)"
        Me.Label198.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtKenAdd_5_4
        '
        Me.txtKenAdd_5_4.BackColor = System.Drawing.Color.White
        Me.txtKenAdd_5_4.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtKenAdd_5_4.Location = New System.Drawing.Point(122, 143)
        Me.txtKenAdd_5_4.Name = "txtKenAdd_5_4"
        Me.txtKenAdd_5_4.Size = New System.Drawing.Size(495, 19)
        Me.txtKenAdd_5_4.TabIndex = 8
        '
        'txtKenAdd_5_3
        '
        Me.txtKenAdd_5_3.BackColor = System.Drawing.Color.White
        Me.txtKenAdd_5_3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtKenAdd_5_3.Location = New System.Drawing.Point(122, 123)
        Me.txtKenAdd_5_3.Name = "txtKenAdd_5_3"
        Me.txtKenAdd_5_3.Size = New System.Drawing.Size(495, 19)
        Me.txtKenAdd_5_3.TabIndex = 7
        '
        'txtKenAdd_5_2
        '
        Me.txtKenAdd_5_2.BackColor = System.Drawing.Color.White
        Me.txtKenAdd_5_2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtKenAdd_5_2.Location = New System.Drawing.Point(284, 103)
        Me.txtKenAdd_5_2.Name = "txtKenAdd_5_2"
        Me.txtKenAdd_5_2.Size = New System.Drawing.Size(333, 19)
        Me.txtKenAdd_5_2.TabIndex = 6
        '
        'txtKenName_5
        '
        Me.txtKenName_5.BackColor = System.Drawing.Color.White
        Me.txtKenName_5.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtKenName_5.Location = New System.Drawing.Point(122, 63)
        Me.txtKenName_5.Name = "txtKenName_5"
        Me.txtKenName_5.Size = New System.Drawing.Size(495, 19)
        Me.txtKenName_5.TabIndex = 3
        '
        'txtKenName_K_5
        '
        Me.txtKenName_K_5.BackColor = System.Drawing.Color.White
        Me.txtKenName_K_5.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtKenName_K_5.Location = New System.Drawing.Point(122, 43)
        Me.txtKenName_K_5.Name = "txtKenName_K_5"
        Me.txtKenName_K_5.Size = New System.Drawing.Size(495, 19)
        Me.txtKenName_K_5.TabIndex = 2
        '
        'txtKenComp_5
        '
        Me.txtKenComp_5.BackColor = System.Drawing.Color.White
        Me.txtKenComp_5.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtKenComp_5.Location = New System.Drawing.Point(122, 23)
        Me.txtKenComp_5.Name = "txtKenComp_5"
        Me.txtKenComp_5.Size = New System.Drawing.Size(495, 19)
        Me.txtKenComp_5.TabIndex = 1
        '
        'Label69
        '
        Me.Label69.BackColor = System.Drawing.SystemColors.Control
        Me.Label69.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label69.ForeColor = System.Drawing.Color.Green
        Me.Label69.Location = New System.Drawing.Point(14, 722)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(142, 20)
        Me.Label69.TabIndex = 219
        Me.Label69.Text = "その他必要な事項等"
        Me.Label69.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label199
        '
        Me.Label199.BackColor = System.Drawing.SystemColors.Control
        Me.Label199.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label199.ForeColor = System.Drawing.Color.Green
        Me.Label199.Location = New System.Drawing.Point(14, 1081)
        Me.Label199.Name = "Label199"
        Me.Label199.Size = New System.Drawing.Size(142, 20)
        Me.Label199.TabIndex = 219
        Me.Label199.Text = "代表者以外の建築主５"
        Me.Label199.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label199.Visible = False
        '
        'Label492
        '
        Me.Label492.BackColor = System.Drawing.Color.Green
        Me.Label492.ForeColor = System.Drawing.Color.White
        Me.Label492.Location = New System.Drawing.Point(14, 870)
        Me.Label492.Name = "Label492"
        Me.Label492.Size = New System.Drawing.Size(720, 2)
        Me.Label492.TabIndex = 215
        Me.Label492.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label492.Visible = False
        '
        'Label491
        '
        Me.Label491.BackColor = System.Drawing.Color.Green
        Me.Label491.ForeColor = System.Drawing.Color.White
        Me.Label491.Location = New System.Drawing.Point(14, 510)
        Me.Label491.Name = "Label491"
        Me.Label491.Size = New System.Drawing.Size(720, 2)
        Me.Label491.TabIndex = 214
        Me.Label491.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlKen4
        '
        Me.pnlKen4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlKen4.Controls.Add(Me.txtKenTel_4)
        Me.pnlKen4.Controls.Add(Me.cmbKenAdd_4_1)
        Me.pnlKen4.Controls.Add(Me.txtKenZip_4)
        Me.pnlKen4.Controls.Add(Me.btnDaiKenAddCopy4)
        Me.pnlKen4.Controls.Add(Me.txtKenComp_K_4)
        Me.pnlKen4.Controls.Add(Me.btnKenClear4)
        Me.pnlKen4.Controls.Add(Me.Label178)
        Me.pnlKen4.Controls.Add(Me.btnKenSave4)
        Me.pnlKen4.Controls.Add(Me.Label179)
        Me.pnlKen4.Controls.Add(Me.btnKenRef4)
        Me.pnlKen4.Controls.Add(Me.Label180)
        Me.pnlKen4.Controls.Add(Me.Label181)
        Me.pnlKen4.Controls.Add(Me.Label182)
        Me.pnlKen4.Controls.Add(Me.Label183)
        Me.pnlKen4.Controls.Add(Me.Label184)
        Me.pnlKen4.Controls.Add(Me.Label185)
        Me.pnlKen4.Controls.Add(Me.Label186)
        Me.pnlKen4.Controls.Add(Me.Label187)
        Me.pnlKen4.Controls.Add(Me.txtKenAdd_4_4)
        Me.pnlKen4.Controls.Add(Me.txtKenAdd_4_3)
        Me.pnlKen4.Controls.Add(Me.txtKenAdd_4_2)
        Me.pnlKen4.Controls.Add(Me.txtKenName_4)
        Me.pnlKen4.Controls.Add(Me.txtKenName_K_4)
        Me.pnlKen4.Controls.Add(Me.txtKenComp_4)
        Me.pnlKen4.Location = New System.Drawing.Point(16, 880)
        Me.pnlKen4.Name = "pnlKen4"
        Me.pnlKen4.Size = New System.Drawing.Size(707, 190)
        Me.pnlKen4.TabIndex = 3
        Me.pnlKen4.Visible = False
        '
        'txtKenTel_4
        '
        Me.txtKenTel_4.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKenTel_4.Location = New System.Drawing.Point(122, 163)
        Me.txtKenTel_4.Name = "txtKenTel_4"
        Me.txtKenTel_4.Size = New System.Drawing.Size(120, 19)
        Me.txtKenTel_4.TabIndex = 9
        '
        'cmbKenAdd_4_1
        '
        Me.cmbKenAdd_4_1.FormattingEnabled = True
        Me.cmbKenAdd_4_1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmbKenAdd_4_1.Location = New System.Drawing.Point(122, 102)
        Me.cmbKenAdd_4_1.Name = "cmbKenAdd_4_1"
        Me.cmbKenAdd_4_1.Size = New System.Drawing.Size(106, 20)
        Me.cmbKenAdd_4_1.TabIndex = 5
        '
        'txtKenZip_4
        '
        Me.txtKenZip_4.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKenZip_4.Location = New System.Drawing.Point(122, 82)
        Me.txtKenZip_4.Mask = "000-0000"
        Me.txtKenZip_4.Name = "txtKenZip_4"
        Me.txtKenZip_4.Size = New System.Drawing.Size(85, 19)
        Me.txtKenZip_4.TabIndex = 4
        '
        'btnDaiKenAddCopy4
        '
        Me.btnDaiKenAddCopy4.Location = New System.Drawing.Point(541, 164)
        Me.btnDaiKenAddCopy4.Name = "btnDaiKenAddCopy4"
        Me.btnDaiKenAddCopy4.Size = New System.Drawing.Size(156, 22)
        Me.btnDaiKenAddCopy4.TabIndex = 13
        Me.btnDaiKenAddCopy4.Text = "代表の建築主の住所をコピー"
        Me.btnDaiKenAddCopy4.UseVisualStyleBackColor = True
        '
        'txtKenComp_K_4
        '
        Me.txtKenComp_K_4.BackColor = System.Drawing.Color.White
        Me.txtKenComp_K_4.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtKenComp_K_4.Location = New System.Drawing.Point(122, 3)
        Me.txtKenComp_K_4.Name = "txtKenComp_K_4"
        Me.txtKenComp_K_4.Size = New System.Drawing.Size(495, 19)
        Me.txtKenComp_K_4.TabIndex = 0
        Me.txtKenComp_K_4.Visible = True
        '
        'btnKenClear4
        '
        Me.btnKenClear4.Location = New System.Drawing.Point(622, 47)
        Me.btnKenClear4.Name = "btnKenClear4"
        Me.btnKenClear4.Size = New System.Drawing.Size(75, 23)
        Me.btnKenClear4.TabIndex = 12
        Me.btnKenClear4.Text = "クリア"
        Me.btnKenClear4.UseVisualStyleBackColor = True
        '
        'Label178
        '
        Me.Label178.BackColor = System.Drawing.SystemColors.Control
        Me.Label178.Location = New System.Drawing.Point(240, 104)
        Me.Label178.Name = "Label178"
        Me.Label178.Size = New System.Drawing.Size(43, 19)
        Me.Label178.TabIndex = 88
        Me.Label178.Text = "市区郡"
        Me.Label178.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnKenSave4
        '
        Me.btnKenSave4.Location = New System.Drawing.Point(622, 25)
        Me.btnKenSave4.Name = "btnKenSave4"
        Me.btnKenSave4.Size = New System.Drawing.Size(75, 23)
        Me.btnKenSave4.TabIndex = 11
        Me.btnKenSave4.Text = "登録"
        Me.btnKenSave4.UseVisualStyleBackColor = True
        '
        'Label179
        '
        Me.Label179.BackColor = System.Drawing.SystemColors.Control
        Me.Label179.Location = New System.Drawing.Point(2, 164)
        Me.Label179.Name = "Label179"
        Me.Label179.Size = New System.Drawing.Size(90, 19)
        Me.Label179.TabIndex = 87
        Me.Label179.Text = "電話番号"
    End Sub

End Class
End Namespace
