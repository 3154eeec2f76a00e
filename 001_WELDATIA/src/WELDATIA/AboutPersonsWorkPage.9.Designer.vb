Namespace WELDATIA
Partial Class AboutPersonsWorkPage
    Inherits WorkPageFormBase

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart9()
        Me.Label507.ForeColor = System.Drawing.Color.White
        Me.Label507.Location = New System.Drawing.Point(12, 950)
        Me.Label507.Name = "Label507"
        Me.Label507.Size = New System.Drawing.Size(720, 2)
        Me.Label507.TabIndex = 216
        Me.Label507.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label507.Visible = False
        '
        'Label506
        '
        Me.Label506.BackColor = System.Drawing.Color.Green
        Me.Label506.ForeColor = System.Drawing.Color.White
        Me.Label506.Location = New System.Drawing.Point(14, 559)
        Me.Label506.Name = "Label506"
        Me.Label506.Size = New System.Drawing.Size(720, 2)
        Me.Label506.TabIndex = 215
        Me.Label506.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlSekou4
        '
        Me.pnlSekou4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlSekou4.Controls.Add(Me.btnDaiSekoAddCopy4)
        Me.pnlSekou4.Controls.Add(Me.Label241)
        Me.pnlSekou4.Controls.Add(Me.txtSekouName_K_4)
        Me.pnlSekou4.Controls.Add(Me.txtSekouComp_K_4)
        Me.pnlSekou4.Controls.Add(Me.Label242)
        Me.pnlSekou4.Controls.Add(Me.cmbSekouKyoka_4)
        Me.pnlSekou4.Controls.Add(Me.txtSekouTel_4)
        Me.pnlSekou4.Controls.Add(Me.cmbSekouAdd_4_1)
        Me.pnlSekou4.Controls.Add(Me.txtSekouZip_4)
        Me.pnlSekou4.Controls.Add(Me.btnSekouClear4)
        Me.pnlSekou4.Controls.Add(Me.btnSekouSave4)
        Me.pnlSekou4.Controls.Add(Me.btnSekouRef4)
        Me.pnlSekou4.Controls.Add(Me.Label406)
        Me.pnlSekou4.Controls.Add(Me.Label407)
        Me.pnlSekou4.Controls.Add(Me.Label408)
        Me.pnlSekou4.Controls.Add(Me.Label409)
        Me.pnlSekou4.Controls.Add(Me.txtSekouAdd_4_4)
        Me.pnlSekou4.Controls.Add(Me.txtSekouAdd_4_3)
        Me.pnlSekou4.Controls.Add(Me.Label410)
        Me.pnlSekou4.Controls.Add(Me.txtSekouAdd_4_2)
        Me.pnlSekou4.Controls.Add(Me.Label411)
        Me.pnlSekou4.Controls.Add(Me.Label412)
        Me.pnlSekou4.Controls.Add(Me.txtSekouKyokaNo_4)
        Me.pnlSekou4.Controls.Add(Me.Label413)
        Me.pnlSekou4.Controls.Add(Me.Label414)
        Me.pnlSekou4.Controls.Add(Me.Label415)
        Me.pnlSekou4.Controls.Add(Me.txtSekouName_4)
        Me.pnlSekou4.Controls.Add(Me.Label416)
        Me.pnlSekou4.Controls.Add(Me.txtSekouComp_4)
        Me.pnlSekou4.Enabled = False
        Me.pnlSekou4.Location = New System.Drawing.Point(16, 961)
        Me.pnlSekou4.Name = "pnlSekou4"
        Me.pnlSekou4.Size = New System.Drawing.Size(707, 216)
        Me.pnlSekou4.TabIndex = 211
        Me.pnlSekou4.Visible = False
        '
        'btnDaiSekoAddCopy4
        '
        Me.btnDaiSekoAddCopy4.Location = New System.Drawing.Point(507, 177)
        Me.btnDaiSekoAddCopy4.Name = "btnDaiSekoAddCopy4"
        Me.btnDaiSekoAddCopy4.Size = New System.Drawing.Size(188, 22)
        Me.btnDaiSekoAddCopy4.TabIndex = 203
        Me.btnDaiSekoAddCopy4.Text = "代表の工事施工者の住所をコピー"
        Me.btnDaiSekoAddCopy4.UseVisualStyleBackColor = True
        '
        'Label241
        '
        Me.Label241.BackColor = System.Drawing.SystemColors.Control
        Me.Label241.Location = New System.Drawing.Point(1, 45)
        Me.Label241.Name = "Label241"
        Me.Label241.Size = New System.Drawing.Size(111, 19)
        Me.Label241.TabIndex = 179
        Me.Label241.Text = "氏名のフリガナ(半角)"
        Me.Label241.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSekouName_K_4
        '
        Me.txtSekouName_K_4.BackColor = System.Drawing.Color.White
        Me.txtSekouName_K_4.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtSekouName_K_4.Location = New System.Drawing.Point(120, 44)
        Me.txtSekouName_K_4.Name = "txtSekouName_K_4"
        Me.txtSekouName_K_4.Size = New System.Drawing.Size(495, 19)
        Me.txtSekouName_K_4.TabIndex = 2
        '
        'txtSekouComp_K_4
        '
        Me.txtSekouComp_K_4.BackColor = System.Drawing.Color.White
        Me.txtSekouComp_K_4.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtSekouComp_K_4.Location = New System.Drawing.Point(120, 4)
        Me.txtSekouComp_K_4.Name = "txtSekouComp_K_4"
        Me.txtSekouComp_K_4.Size = New System.Drawing.Size(495, 19)
        Me.txtSekouComp_K_4.TabIndex = 0
        '
        'Label242
        '
        Me.Label242.BackColor = System.Drawing.SystemColors.Control
        Me.Label242.Location = New System.Drawing.Point(1, 5)
        Me.Label242.Name = "Label242"
        Me.Label242.Size = New System.Drawing.Size(123, 19)
        Me.Label242.TabIndex = 178
        Me.Label242.Text = "会社名のフリガナ(半角)"
        Me.Label242.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbSekouKyoka_4
        '
        Me.cmbSekouKyoka_4.FormattingEnabled = True
        Me.cmbSekouKyoka_4.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmbSekouKyoka_4.Location = New System.Drawing.Point(120, 83)
        Me.cmbSekouKyoka_4.Name = "cmbSekouKyoka_4"
        Me.cmbSekouKyoka_4.Size = New System.Drawing.Size(106, 20)
        Me.cmbSekouKyoka_4.TabIndex = 4
        '
        'txtSekouTel_4
        '
        Me.txtSekouTel_4.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSekouTel_4.Location = New System.Drawing.Point(120, 184)
        Me.txtSekouTel_4.Name = "txtSekouTel_4"
        Me.txtSekouTel_4.Size = New System.Drawing.Size(120, 19)
        Me.txtSekouTel_4.TabIndex = 11
        Me.txtSekouTel_4.Visible = False
        '
        'cmbSekouAdd_4_1
        '
        Me.cmbSekouAdd_4_1.FormattingEnabled = True
        Me.cmbSekouAdd_4_1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmbSekouAdd_4_1.Location = New System.Drawing.Point(120, 105)
        Me.cmbSekouAdd_4_1.Name = "cmbSekouAdd_4_1"
        Me.cmbSekouAdd_4_1.Size = New System.Drawing.Size(106, 20)
        Me.cmbSekouAdd_4_1.TabIndex = 7
        '
        'txtSekouZip_4
        '
        Me.txtSekouZip_4.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSekouZip_4.Location = New System.Drawing.Point(366, 189)
        Me.txtSekouZip_4.Mask = "000-0000"
        Me.txtSekouZip_4.Name = "txtSekouZip_4"
        Me.txtSekouZip_4.Size = New System.Drawing.Size(85, 19)
        Me.txtSekouZip_4.TabIndex = 6
        Me.txtSekouZip_4.Visible = False
        '
        'btnSekouClear4
        '
        Me.btnSekouClear4.Location = New System.Drawing.Point(622, 47)
        Me.btnSekouClear4.Name = "btnSekouClear4"
        Me.btnSekouClear4.Size = New System.Drawing.Size(75, 23)
        Me.btnSekouClear4.TabIndex = 14
        Me.btnSekouClear4.Text = "クリア"
        Me.btnSekouClear4.UseVisualStyleBackColor = True
        '
        'btnSekouSave4
        '
        Me.btnSekouSave4.Location = New System.Drawing.Point(622, 25)
        Me.btnSekouSave4.Name = "btnSekouSave4"
        Me.btnSekouSave4.Size = New System.Drawing.Size(75, 23)
        Me.btnSekouSave4.TabIndex = 13
        Me.btnSekouSave4.Text = "登録"
        Me.btnSekouSave4.UseVisualStyleBackColor = True
        '
        'btnSekouRef4
        '
        Me.btnSekouRef4.Location = New System.Drawing.Point(622, 3)
        Me.btnSekouRef4.Name = "btnSekouRef4"
        Me.btnSekouRef4.Size = New System.Drawing.Size(75, 23)
        Me.btnSekouRef4.TabIndex = 12
        Me.btnSekouRef4.Text = "参照"
        Me.btnSekouRef4.UseVisualStyleBackColor = True
        '
        'Label406
        '
        Me.Label406.BackColor = System.Drawing.SystemColors.Control
        Me.Label406.Location = New System.Drawing.Point(0, 184)
        Me.Label406.Name = "Label406"
        Me.Label406.Size = New System.Drawing.Size(90, 19)
        Me.Label406.TabIndex = 159
        Me.Label406.Text = "電話番号"
        Me.Label406.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label406.Visible = False
        '
        'Label407
        '
        Me.Label407.BackColor = System.Drawing.SystemColors.Control
        Me.Label407.Location = New System.Drawing.Point(0, 145)
        Me.Label407.Name = "Label407"
        Me.Label407.Size = New System.Drawing.Size(90, 19)
        Me.Label407.TabIndex = 126
        Me.Label407.Text = "番地"
        Me.Label407.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label408
        '
        Me.Label408.BackColor = System.Drawing.SystemColors.Control
        Me.Label408.Location = New System.Drawing.Point(0, 125)
        Me.Label408.Name = "Label408"
        Me.Label408.Size = New System.Drawing.Size(90, 19)
        Me.Label408.TabIndex = 125
        Me.Label408.Text = "区町村"
        Me.Label408.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label409
        '
        Me.Label409.BackColor = System.Drawing.SystemColors.Control
        Me.Label409.Location = New System.Drawing.Point(238, 105)
        Me.Label409.Name = "Label409"
        Me.Label409.Size = New System.Drawing.Size(43, 19)
        Me.Label409.TabIndex = 124
        Me.Label409.Text = "市区郡"
        Me.Label409.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSekouAdd_4_4
        '
        Me.txtSekouAdd_4_4.BackColor = System.Drawing.Color.White
        Me.txtSekouAdd_4_4.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSekouAdd_4_4.Location = New System.Drawing.Point(120, 146)
        Me.txtSekouAdd_4_4.Name = "txtSekouAdd_4_4"
        Me.txtSekouAdd_4_4.Size = New System.Drawing.Size(495, 19)
        Me.txtSekouAdd_4_4.TabIndex = 10
        '
        'txtSekouAdd_4_3
        '
        Me.txtSekouAdd_4_3.BackColor = System.Drawing.Color.White
        Me.txtSekouAdd_4_3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSekouAdd_4_3.Location = New System.Drawing.Point(120, 126)
        Me.txtSekouAdd_4_3.Name = "txtSekouAdd_4_3"
        Me.txtSekouAdd_4_3.Size = New System.Drawing.Size(495, 19)
        Me.txtSekouAdd_4_3.TabIndex = 9
        '
        'Label410
        '
        Me.Label410.BackColor = System.Drawing.SystemColors.Control
        Me.Label410.Location = New System.Drawing.Point(0, 105)
        Me.Label410.Name = "Label410"
        Me.Label410.Size = New System.Drawing.Size(90, 19)
        Me.Label410.TabIndex = 120
        Me.Label410.Text = "都道府県"
        Me.Label410.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSekouAdd_4_2
        '
        Me.txtSekouAdd_4_2.BackColor = System.Drawing.Color.White
        Me.txtSekouAdd_4_2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSekouAdd_4_2.Location = New System.Drawing.Point(282, 104)
        Me.txtSekouAdd_4_2.Name = "txtSekouAdd_4_2"
        Me.txtSekouAdd_4_2.Size = New System.Drawing.Size(333, 19)
        Me.txtSekouAdd_4_2.TabIndex = 8
        '
        'Label411
        '
        Me.Label411.BackColor = System.Drawing.SystemColors.Control
        Me.Label411.Location = New System.Drawing.Point(246, 189)
        Me.Label411.Name = "Label411"
        Me.Label411.Size = New System.Drawing.Size(90, 19)
        Me.Label411.TabIndex = 118
        Me.Label411.Text = "郵便番号"
        Me.Label411.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label411.Visible = False
        '
        'Label412
        '
        Me.Label412.BackColor = System.Drawing.SystemColors.Control
        Me.Label412.Location = New System.Drawing.Point(392, 85)
        Me.Label412.Name = "Label412"
        Me.Label412.Size = New System.Drawing.Size(25, 19)
        Me.Label412.TabIndex = 116
        Me.Label412.Text = "号"
        Me.Label412.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSekouKyokaNo_4
        '
        Me.txtSekouKyokaNo_4.BackColor = System.Drawing.Color.White
        Me.txtSekouKyokaNo_4.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSekouKyokaNo_4.Location = New System.Drawing.Point(282, 83)
        Me.txtSekouKyokaNo_4.Name = "txtSekouKyokaNo_4"
        Me.txtSekouKyokaNo_4.Size = New System.Drawing.Size(106, 19)
        Me.txtSekouKyokaNo_4.TabIndex = 5
        '
        'Label413
        '
        Me.Label413.BackColor = System.Drawing.SystemColors.Control
        Me.Label413.Location = New System.Drawing.Point(262, 85)
        Me.Label413.Name = "Label413"
        Me.Label413.Size = New System.Drawing.Size(18, 19)
        Me.Label413.TabIndex = 114
        Me.Label413.Text = "第"
        Me.Label413.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label414
        '
        Me.Label414.BackColor = System.Drawing.SystemColors.Control
        Me.Label414.Location = New System.Drawing.Point(0, 84)
        Me.Label414.Name = "Label414"
        Me.Label414.Size = New System.Drawing.Size(90, 19)
        Me.Label414.TabIndex = 110
        Me.Label414.Text = "建設業の許可"
        Me.Label414.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label415
        '
        Me.Label415.BackColor = System.Drawing.SystemColors.Control
        Me.Label415.Location = New System.Drawing.Point(0, 64)
        Me.Label415.Name = "Label415"
        Me.Label415.Size = New System.Drawing.Size(90, 19)
        Me.Label415.TabIndex = 109
        Me.Label415.Text = "氏名"
        Me.Label415.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSekouName_4
        '
        Me.txtSekouName_4.BackColor = System.Drawing.Color.White
        Me.txtSekouName_4.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSekouName_4.Location = New System.Drawing.Point(120, 63)
        Me.txtSekouName_4.Name = "txtSekouName_4"
        Me.txtSekouName_4.Size = New System.Drawing.Size(495, 19)
        Me.txtSekouName_4.TabIndex = 3
        '
        'Label416
        '
        Me.Label416.BackColor = System.Drawing.SystemColors.Control
        Me.Label416.Location = New System.Drawing.Point(1, 25)
        Me.Label416.Name = "Label416"
        Me.Label416.Size = New System.Drawing.Size(90, 19)
        Me.Label416.TabIndex = 107
        Me.Label416.Text = "会社名"
        Me.Label416.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSekouComp_4
        '
        Me.txtSekouComp_4.BackColor = System.Drawing.Color.White
        Me.txtSekouComp_4.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSekouComp_4.Location = New System.Drawing.Point(120, 24)
        Me.txtSekouComp_4.Name = "txtSekouComp_4"
        Me.txtSekouComp_4.Size = New System.Drawing.Size(495, 19)
        Me.txtSekouComp_4.TabIndex = 1
        '
        'Label417
        '
        Me.Label417.BackColor = System.Drawing.SystemColors.Control
        Me.Label417.Enabled = False
        Me.Label417.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label417.ForeColor = System.Drawing.Color.Green
        Me.Label417.Location = New System.Drawing.Point(12, 930)
        Me.Label417.Name = "Label417"
        Me.Label417.Size = New System.Drawing.Size(161, 20)
        Me.Label417.TabIndex = 214
        Me.Label417.Text = "代表者以外の工事施工者４"
        Me.Label417.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label417.Visible = False
        '
        'pnlSekou3
        '
        Me.pnlSekou3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlSekou3.Controls.Add(Me.btnDaiSekoAddCopy3)
        Me.pnlSekou3.Controls.Add(Me.Label226)
        Me.pnlSekou3.Controls.Add(Me.cmbSekouKyoka_3)
        Me.pnlSekou3.Controls.Add(Me.txtSekouName_K_3)
        Me.pnlSekou3.Controls.Add(Me.txtSekouTel_3)
        Me.pnlSekou3.Controls.Add(Me.txtSekouComp_K_3)
        Me.pnlSekou3.Controls.Add(Me.cmbSekouAdd_3_1)
        Me.pnlSekou3.Controls.Add(Me.Label240)
        Me.pnlSekou3.Controls.Add(Me.txtSekouZip_3)
        Me.pnlSekou3.Controls.Add(Me.btnSekouClear3)
        Me.pnlSekou3.Controls.Add(Me.btnSekouSave3)
        Me.pnlSekou3.Controls.Add(Me.Label394)
        Me.pnlSekou3.Controls.Add(Me.btnSekouRef3)
        Me.pnlSekou3.Controls.Add(Me.Label395)
        Me.pnlSekou3.Controls.Add(Me.Label396)
        Me.pnlSekou3.Controls.Add(Me.Label397)
        Me.pnlSekou3.Controls.Add(Me.txtSekouAdd_3_4)
        Me.pnlSekou3.Controls.Add(Me.txtSekouAdd_3_3)
        Me.pnlSekou3.Controls.Add(Me.Label398)
        Me.pnlSekou3.Controls.Add(Me.txtSekouAdd_3_2)
        Me.pnlSekou3.Controls.Add(Me.Label399)
        Me.pnlSekou3.Controls.Add(Me.Label400)
        Me.pnlSekou3.Controls.Add(Me.txtSekouKyokaNo_3)
        Me.pnlSekou3.Controls.Add(Me.Label401)
        Me.pnlSekou3.Controls.Add(Me.Label402)
        Me.pnlSekou3.Controls.Add(Me.Label403)
        Me.pnlSekou3.Controls.Add(Me.txtSekouName_3)
        Me.pnlSekou3.Controls.Add(Me.Label404)
        Me.pnlSekou3.Controls.Add(Me.txtSekouComp_3)
        Me.pnlSekou3.Location = New System.Drawing.Point(16, 568)
        Me.pnlSekou3.Name = "pnlSekou3"
        Me.pnlSekou3.Size = New System.Drawing.Size(707, 220)
        Me.pnlSekou3.TabIndex = 207
        '
        'btnDaiSekoAddCopy3
        '
        Me.btnDaiSekoAddCopy3.Location = New System.Drawing.Point(509, 179)
        Me.btnDaiSekoAddCopy3.Name = "btnDaiSekoAddCopy3"
        Me.btnDaiSekoAddCopy3.Size = New System.Drawing.Size(188, 22)
        Me.btnDaiSekoAddCopy3.TabIndex = 202
        Me.btnDaiSekoAddCopy3.Text = "代表の工事施工者の住所をコピー"
        Me.btnDaiSekoAddCopy3.UseVisualStyleBackColor = True
        '
        'Label226
        '
        Me.Label226.BackColor = System.Drawing.SystemColors.Control
        Me.Label226.Location = New System.Drawing.Point(2, 46)
        Me.Label226.Name = "Label226"
        Me.Label226.Size = New System.Drawing.Size(111, 19)
        Me.Label226.TabIndex = 175
        Me.Label226.Text = "氏名のフリガナ(半角)"
        Me.Label226.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbSekouKyoka_3
        '
        Me.cmbSekouKyoka_3.FormattingEnabled = True
        Me.cmbSekouKyoka_3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmbSekouKyoka_3.Location = New System.Drawing.Point(122, 84)
        Me.cmbSekouKyoka_3.Name = "cmbSekouKyoka_3"
        Me.cmbSekouKyoka_3.Size = New System.Drawing.Size(106, 20)
        Me.cmbSekouKyoka_3.TabIndex = 4
        '
        'txtSekouName_K_3
        '
        Me.txtSekouName_K_3.BackColor = System.Drawing.Color.White
        Me.txtSekouName_K_3.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtSekouName_K_3.Location = New System.Drawing.Point(122, 45)
        Me.txtSekouName_K_3.Name = "txtSekouName_K_3"
        Me.txtSekouName_K_3.Size = New System.Drawing.Size(495, 19)
        Me.txtSekouName_K_3.TabIndex = 2
        '
        'txtSekouTel_3
        '
        Me.txtSekouTel_3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSekouTel_3.Location = New System.Drawing.Point(122, 185)
        Me.txtSekouTel_3.Name = "txtSekouTel_3"
        Me.txtSekouTel_3.Size = New System.Drawing.Size(120, 19)
        Me.txtSekouTel_3.TabIndex = 11
        Me.txtSekouTel_3.Visible = False
        '
        'txtSekouComp_K_3
        '
        Me.txtSekouComp_K_3.BackColor = System.Drawing.Color.White
        Me.txtSekouComp_K_3.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtSekouComp_K_3.Location = New System.Drawing.Point(122, 5)
        Me.txtSekouComp_K_3.Name = "txtSekouComp_K_3"
        Me.txtSekouComp_K_3.Size = New System.Drawing.Size(495, 19)
        Me.txtSekouComp_K_3.TabIndex = 0
        '
        'cmbSekouAdd_3_1
        '
        Me.cmbSekouAdd_3_1.FormattingEnabled = True
        Me.cmbSekouAdd_3_1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmbSekouAdd_3_1.Location = New System.Drawing.Point(122, 106)
        Me.cmbSekouAdd_3_1.Name = "cmbSekouAdd_3_1"
        Me.cmbSekouAdd_3_1.Size = New System.Drawing.Size(106, 20)
        Me.cmbSekouAdd_3_1.TabIndex = 7
        '
        'Label240
        '
        Me.Label240.BackColor = System.Drawing.SystemColors.Control
        Me.Label240.Location = New System.Drawing.Point(2, 6)
        Me.Label240.Name = "Label240"
        Me.Label240.Size = New System.Drawing.Size(123, 19)
        Me.Label240.TabIndex = 174
        Me.Label240.Text = "会社名のフリガナ(半角)"
        Me.Label240.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSekouZip_3
        '
        Me.txtSekouZip_3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSekouZip_3.Location = New System.Drawing.Point(369, 187)
        Me.txtSekouZip_3.Mask = "000-0000"
        Me.txtSekouZip_3.Name = "txtSekouZip_3"
        Me.txtSekouZip_3.Size = New System.Drawing.Size(85, 19)
        Me.txtSekouZip_3.TabIndex = 6
        Me.txtSekouZip_3.Visible = False
        '
        'btnSekouClear3
        '
        Me.btnSekouClear3.Location = New System.Drawing.Point(622, 47)
        Me.btnSekouClear3.Name = "btnSekouClear3"
        Me.btnSekouClear3.Size = New System.Drawing.Size(75, 23)
        Me.btnSekouClear3.TabIndex = 14
        Me.btnSekouClear3.Text = "クリア"
        Me.btnSekouClear3.UseVisualStyleBackColor = True
        '
        'btnSekouSave3
        '
        Me.btnSekouSave3.Location = New System.Drawing.Point(622, 25)
        Me.btnSekouSave3.Name = "btnSekouSave3"
        Me.btnSekouSave3.Size = New System.Drawing.Size(75, 23)
        Me.btnSekouSave3.TabIndex = 13
        Me.btnSekouSave3.Text = "登録"
        Me.btnSekouSave3.UseVisualStyleBackColor = True
        '
        'Label394
        '
        Me.Label394.BackColor = System.Drawing.SystemColors.Control
        Me.Label394.Location = New System.Drawing.Point(2, 186)
        Me.Label394.Name = "Label394"
        Me.Label394.Size = New System.Drawing.Size(90, 19)
        Me.Label394.TabIndex = 159
        Me.Label394.Text = "電話番号"
        Me.Label394.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label394.Visible = False
        '
        'btnSekouRef3
        '
        Me.btnSekouRef3.Location = New System.Drawing.Point(622, 3)
        Me.btnSekouRef3.Name = "btnSekouRef3"
        Me.btnSekouRef3.Size = New System.Drawing.Size(75, 23)
        Me.btnSekouRef3.TabIndex = 12
        Me.btnSekouRef3.Text = "参照"
        Me.btnSekouRef3.UseVisualStyleBackColor = True
        '
        'Label395
        '
        Me.Label395.BackColor = System.Drawing.SystemColors.Control
        Me.Label395.Location = New System.Drawing.Point(2, 147)
        Me.Label395.Name = "Label395"
        Me.Label395.Size = New System.Drawing.Size(90, 19)
        Me.Label395.TabIndex = 126
        Me.Label395.Text = "番地"
        Me.Label395.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label396
        '
        Me.Label396.BackColor = System.Drawing.SystemColors.Control
        Me.Label396.Location = New System.Drawing.Point(2, 127)
        Me.Label396.Name = "Label396"
        Me.Label396.Size = New System.Drawing.Size(90, 19)
        Me.Label396.TabIndex = 125
        Me.Label396.Text = "区町村"
        Me.Label396.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label397
        '
        Me.Label397.BackColor = System.Drawing.SystemColors.Control
        Me.Label397.Location = New System.Drawing.Point(240, 107)
        Me.Label397.Name = "Label397"
        Me.Label397.Size = New System.Drawing.Size(43, 19)
        Me.Label397.TabIndex = 124
        Me.Label397.Text = "市区郡"
        Me.Label397.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSekouAdd_3_4
        '
        Me.txtSekouAdd_3_4.BackColor = System.Drawing.Color.White
        Me.txtSekouAdd_3_4.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSekouAdd_3_4.Location = New System.Drawing.Point(122, 147)
        Me.txtSekouAdd_3_4.Name = "txtSekouAdd_3_4"
        Me.txtSekouAdd_3_4.Size = New System.Drawing.Size(495, 19)
        Me.txtSekouAdd_3_4.TabIndex = 10
        '
        'txtSekouAdd_3_3
        '
        Me.txtSekouAdd_3_3.BackColor = System.Drawing.Color.White
        Me.txtSekouAdd_3_3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSekouAdd_3_3.Location = New System.Drawing.Point(122, 127)
        Me.txtSekouAdd_3_3.Name = "txtSekouAdd_3_3"
        Me.txtSekouAdd_3_3.Size = New System.Drawing.Size(495, 19)
        Me.txtSekouAdd_3_3.TabIndex = 9
        '
        'Label398
        '
        Me.Label398.BackColor = System.Drawing.SystemColors.Control
        Me.Label398.Location = New System.Drawing.Point(2, 107)
        Me.Label398.Name = "Label398"
        Me.Label398.Size = New System.Drawing.Size(90, 19)
        Me.Label398.TabIndex = 120
        Me.Label398.Text = "都道府県"
        Me.Label398.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSekouAdd_3_2
        '
        Me.txtSekouAdd_3_2.BackColor = System.Drawing.Color.White
        Me.txtSekouAdd_3_2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSekouAdd_3_2.Location = New System.Drawing.Point(284, 106)
        Me.txtSekouAdd_3_2.Name = "txtSekouAdd_3_2"
        Me.txtSekouAdd_3_2.Size = New System.Drawing.Size(333, 19)
        Me.txtSekouAdd_3_2.TabIndex = 8
        '
        'Label399
        '
        Me.Label399.BackColor = System.Drawing.SystemColors.Control
        Me.Label399.Location = New System.Drawing.Point(249, 188)
        Me.Label399.Name = "Label399"
        Me.Label399.Size = New System.Drawing.Size(90, 19)
        Me.Label399.TabIndex = 118
        Me.Label399.Text = "郵便番号"
        Me.Label399.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label399.Visible = False
        '
        'Label400
        '
        Me.Label400.BackColor = System.Drawing.SystemColors.Control
        Me.Label400.Location = New System.Drawing.Point(394, 87)
        Me.Label400.Name = "Label400"
        Me.Label400.Size = New System.Drawing.Size(25, 19)
        Me.Label400.TabIndex = 116
        Me.Label400.Text = "号"
        Me.Label400.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSekouKyokaNo_3
        '
        Me.txtSekouKyokaNo_3.BackColor = System.Drawing.Color.White
        Me.txtSekouKyokaNo_3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSekouKyokaNo_3.Location = New System.Drawing.Point(284, 85)
        Me.txtSekouKyokaNo_3.Name = "txtSekouKyokaNo_3"
        Me.txtSekouKyokaNo_3.Size = New System.Drawing.Size(106, 19)
        Me.txtSekouKyokaNo_3.TabIndex = 5
        '
        'Label401
        '
        Me.Label401.BackColor = System.Drawing.SystemColors.Control
        Me.Label401.Location = New System.Drawing.Point(264, 87)
        Me.Label401.Name = "Label401"
        Me.Label401.Size = New System.Drawing.Size(25, 19)
        Me.Label401.TabIndex = 114
        Me.Label401.Text = "第"
        Me.Label401.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label402
        '
        Me.Label402.BackColor = System.Drawing.SystemColors.Control
        Me.Label402.Location = New System.Drawing.Point(2, 86)
        Me.Label402.Name = "Label402"
        Me.Label402.Size = New System.Drawing.Size(90, 19)
        Me.Label402.TabIndex = 110
        Me.Label402.Text = "建設業の許可"
        Me.Label402.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label403
        '
        Me.Label403.BackColor = System.Drawing.SystemColors.Control
        Me.Label403.Location = New System.Drawing.Point(2, 66)
        Me.Label403.Name = "Label403"
        Me.Label403.Size = New System.Drawing.Size(90, 19)
        Me.Label403.TabIndex = 109
        Me.Label403.Text = "氏名"
        Me.Label403.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSekouName_3
        '
        Me.txtSekouName_3.BackColor = System.Drawing.Color.White
        Me.txtSekouName_3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSekouName_3.Location = New System.Drawing.Point(122, 65)
        Me.txtSekouName_3.Name = "txtSekouName_3"
        Me.txtSekouName_3.Size = New System.Drawing.Size(495, 19)
        Me.txtSekouName_3.TabIndex = 3
        '
        'Label404
        '
        Me.Label404.BackColor = System.Drawing.SystemColors.Control
        Me.Label404.Location = New System.Drawing.Point(2, 26)
        Me.Label404.Name = "Label404"
        Me.Label404.Size = New System.Drawing.Size(90, 19)
        Me.Label404.TabIndex = 107
        Me.Label404.Text = "会社名"
        Me.Label404.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSekouComp_3
        '
        Me.txtSekouComp_3.BackColor = System.Drawing.Color.White
        Me.txtSekouComp_3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSekouComp_3.Location = New System.Drawing.Point(122, 25)
        Me.txtSekouComp_3.Name = "txtSekouComp_3"
        Me.txtSekouComp_3.Size = New System.Drawing.Size(495, 19)
        Me.txtSekouComp_3.TabIndex = 1
        '
        'Label405
        '
        Me.Label405.BackColor = System.Drawing.SystemColors.Control
        Me.Label405.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label405.ForeColor = System.Drawing.Color.Green
        Me.Label405.Location = New System.Drawing.Point(14, 536)
        Me.Label405.Name = "Label405"
        Me.Label405.Size = New System.Drawing.Size(161, 20)
        Me.Label405.TabIndex = 210
        Me.Label405.Text = "代表者以外の工事施工者４"
        Me.Label405.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label505
        '
        Me.Label505.BackColor = System.Drawing.Color.Green
        Me.Label505.ForeColor = System.Drawing.Color.White
        Me.Label505.Location = New System.Drawing.Point(14, 296)
        Me.Label505.Name = "Label505"
        Me.Label505.Size = New System.Drawing.Size(720, 2)
        Me.Label505.TabIndex = 206
        Me.Label505.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label504
        '
        Me.Label504.BackColor = System.Drawing.Color.Green
        Me.Label504.ForeColor = System.Drawing.Color.White
        Me.Label504.Location = New System.Drawing.Point(14, 33)
        Me.Label504.Name = "Label504"
        Me.Label504.Size = New System.Drawing.Size(720, 2)
        Me.Label504.TabIndex = 205
        Me.Label504.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlSekou2
        '
        Me.pnlSekou2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlSekou2.Controls.Add(Me.btnDaiSekoAddCopy2)
        Me.pnlSekou2.Controls.Add(Me.Label224)
        Me.pnlSekou2.Controls.Add(Me.txtSekouName_K_2)
        Me.pnlSekou2.Controls.Add(Me.txtSekouComp_K_2)
        Me.pnlSekou2.Controls.Add(Me.Label225)
        Me.pnlSekou2.Controls.Add(Me.cmbSekouKyoka_2)
        Me.pnlSekou2.Controls.Add(Me.txtSekouTel_2)
        Me.pnlSekou2.Controls.Add(Me.cmbSekouAdd_2_1)
        Me.pnlSekou2.Controls.Add(Me.txtSekouZip_2)
        Me.pnlSekou2.Controls.Add(Me.btnSekouClear2)
        Me.pnlSekou2.Controls.Add(Me.btnSekouSave2)
        Me.pnlSekou2.Controls.Add(Me.btnSekouRef2)
        Me.pnlSekou2.Controls.Add(Me.Label382)
        Me.pnlSekou2.Controls.Add(Me.Label383)
        Me.pnlSekou2.Controls.Add(Me.Label384)
        Me.pnlSekou2.Controls.Add(Me.Label385)
        Me.pnlSekou2.Controls.Add(Me.txtSekouAdd_2_4)
        Me.pnlSekou2.Controls.Add(Me.txtSekouAdd_2_3)
        Me.pnlSekou2.Controls.Add(Me.Label386)
        Me.pnlSekou2.Controls.Add(Me.txtSekouAdd_2_2)
        Me.pnlSekou2.Controls.Add(Me.Label387)
        Me.pnlSekou2.Controls.Add(Me.Label388)
        Me.pnlSekou2.Controls.Add(Me.txtSekouKyokaNo_2)
        Me.pnlSekou2.Controls.Add(Me.Label389)
        Me.pnlSekou2.Controls.Add(Me.Label390)
        Me.pnlSekou2.Controls.Add(Me.Label391)
        Me.pnlSekou2.Controls.Add(Me.txtSekouName_2)
        Me.pnlSekou2.Controls.Add(Me.Label392)
        Me.pnlSekou2.Controls.Add(Me.txtSekouComp_2)
        Me.pnlSekou2.Location = New System.Drawing.Point(16, 306)
        Me.pnlSekou2.Name = "pnlSekou2"
        Me.pnlSekou2.Size = New System.Drawing.Size(707, 217)
        Me.pnlSekou2.TabIndex = 201
        '
        'btnDaiSekoAddCopy2
        '
        Me.btnDaiSekoAddCopy2.Location = New System.Drawing.Point(509, 183)
        Me.btnDaiSekoAddCopy2.Name = "btnDaiSekoAddCopy2"
        Me.btnDaiSekoAddCopy2.Size = New System.Drawing.Size(188, 22)
        Me.btnDaiSekoAddCopy2.TabIndex = 201
        Me.btnDaiSekoAddCopy2.Text = "代表の工事施工者の住所をコピー"
        Me.btnDaiSekoAddCopy2.UseVisualStyleBackColor = True
        '
        'Label224
        '
        Me.Label224.BackColor = System.Drawing.SystemColors.Control
        Me.Label224.Location = New System.Drawing.Point(2, 45)
        Me.Label224.Name = "Label224"
        Me.Label224.Size = New System.Drawing.Size(111, 19)
        Me.Label224.TabIndex = 171
        Me.Label224.Text = "氏名のフリガナ(半角)"
        Me.Label224.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSekouName_K_2
        '
        Me.txtSekouName_K_2.BackColor = System.Drawing.Color.White
        Me.txtSekouName_K_2.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtSekouName_K_2.Location = New System.Drawing.Point(122, 44)
        Me.txtSekouName_K_2.Name = "txtSekouName_K_2"
        Me.txtSekouName_K_2.Size = New System.Drawing.Size(495, 19)
        Me.txtSekouName_K_2.TabIndex = 2
        '
        'txtSekouComp_K_2
        '
        Me.txtSekouComp_K_2.BackColor = System.Drawing.Color.White
        Me.txtSekouComp_K_2.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtSekouComp_K_2.Location = New System.Drawing.Point(122, 3)
        Me.txtSekouComp_K_2.Name = "txtSekouComp_K_2"
        Me.txtSekouComp_K_2.Size = New System.Drawing.Size(495, 19)
        Me.txtSekouComp_K_2.TabIndex = 0
        '
        'Label225
        '
        Me.Label225.BackColor = System.Drawing.SystemColors.Control
        Me.Label225.Location = New System.Drawing.Point(2, 4)
        Me.Label225.Name = "Label225"
        Me.Label225.Size = New System.Drawing.Size(123, 19)
        Me.Label225.TabIndex = 170
        Me.Label225.Text = "会社名のフリガナ(半角)"
        Me.Label225.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbSekouKyoka_2
        '
        Me.cmbSekouKyoka_2.FormattingEnabled = True
        Me.cmbSekouKyoka_2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmbSekouKyoka_2.Location = New System.Drawing.Point(123, 84)
        Me.cmbSekouKyoka_2.Name = "cmbSekouKyoka_2"
        Me.cmbSekouKyoka_2.Size = New System.Drawing.Size(106, 20)
        Me.cmbSekouKyoka_2.TabIndex = 4
        '
        'txtSekouTel_2
        '
        Me.txtSekouTel_2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSekouTel_2.Location = New System.Drawing.Point(123, 184)
        Me.txtSekouTel_2.Name = "txtSekouTel_2"
        Me.txtSekouTel_2.Size = New System.Drawing.Size(120, 19)
        Me.txtSekouTel_2.TabIndex = 11
        Me.txtSekouTel_2.Visible = False
        '
        'cmbSekouAdd_2_1
        '
        Me.cmbSekouAdd_2_1.FormattingEnabled = True
        Me.cmbSekouAdd_2_1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmbSekouAdd_2_1.Location = New System.Drawing.Point(123, 106)
        Me.cmbSekouAdd_2_1.Name = "cmbSekouAdd_2_1"
        Me.cmbSekouAdd_2_1.Size = New System.Drawing.Size(106, 20)
        Me.cmbSekouAdd_2_1.TabIndex = 7
        '
        'txtSekouZip_2
        '
        Me.txtSekouZip_2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSekouZip_2.Location = New System.Drawing.Point(369, 184)
        Me.txtSekouZip_2.Mask = "000-0000"
        Me.txtSekouZip_2.Name = "txtSekouZip_2"
        Me.txtSekouZip_2.Size = New System.Drawing.Size(85, 19)
        Me.txtSekouZip_2.TabIndex = 6
        Me.txtSekouZip_2.Visible = False
        '
        'btnSekouClear2
        '
        Me.btnSekouClear2.Location = New System.Drawing.Point(622, 47)
        Me.btnSekouClear2.Name = "btnSekouClear2"
        Me.btnSekouClear2.Size = New System.Drawing.Size(75, 23)
        Me.btnSekouClear2.TabIndex = 14
        Me.btnSekouClear2.Text = "クリア"
        Me.btnSekouClear2.UseVisualStyleBackColor = True
        '
        'btnSekouSave2
        '
        Me.btnSekouSave2.Location = New System.Drawing.Point(622, 25)
        Me.btnSekouSave2.Name = "btnSekouSave2"
        Me.btnSekouSave2.Size = New System.Drawing.Size(75, 23)
        Me.btnSekouSave2.TabIndex = 13
        Me.btnSekouSave2.Text = "登録"
        Me.btnSekouSave2.UseVisualStyleBackColor = True
        '
        'btnSekouRef2
        '
        Me.btnSekouRef2.Location = New System.Drawing.Point(622, 3)
        Me.btnSekouRef2.Name = "btnSekouRef2"
        Me.btnSekouRef2.Size = New System.Drawing.Size(75, 23)
        Me.btnSekouRef2.TabIndex = 12
        Me.btnSekouRef2.Text = "参照"
        Me.btnSekouRef2.UseVisualStyleBackColor = True
        '
        'Label382
        '
        Me.Label382.BackColor = System.Drawing.SystemColors.Control
        Me.Label382.Location = New System.Drawing.Point(3, 184)
        Me.Label382.Name = "Label382"
        Me.Label382.Size = New System.Drawing.Size(90, 19)
        Me.Label382.TabIndex = 159
        Me.Label382.Text = "電話番号"
        Me.Label382.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label382.Visible = False
        '
        'Label383
        '
        Me.Label383.BackColor = System.Drawing.SystemColors.Control
        Me.Label383.Location = New System.Drawing.Point(3, 146)
        Me.Label383.Name = "Label383"
        Me.Label383.Size = New System.Drawing.Size(90, 19)
        Me.Label383.TabIndex = 126
        Me.Label383.Text = "番地"
        Me.Label383.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label384
        '
        Me.Label384.BackColor = System.Drawing.SystemColors.Control
        Me.Label384.Location = New System.Drawing.Point(3, 126)
        Me.Label384.Name = "Label384"
        Me.Label384.Size = New System.Drawing.Size(90, 19)
        Me.Label384.TabIndex = 125
        Me.Label384.Text = "区町村"
        Me.Label384.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label385
        '
        Me.Label385.BackColor = System.Drawing.SystemColors.Control
        Me.Label385.Location = New System.Drawing.Point(241, 107)
        Me.Label385.Name = "Label385"
        Me.Label385.Size = New System.Drawing.Size(43, 19)
        Me.Label385.TabIndex = 124
        Me.Label385.Text = "市区郡"
        Me.Label385.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSekouAdd_2_4
        '
        Me.txtSekouAdd_2_4.BackColor = System.Drawing.Color.White
        Me.txtSekouAdd_2_4.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSekouAdd_2_4.Location = New System.Drawing.Point(123, 147)
        Me.txtSekouAdd_2_4.Name = "txtSekouAdd_2_4"
        Me.txtSekouAdd_2_4.Size = New System.Drawing.Size(495, 19)
        Me.txtSekouAdd_2_4.TabIndex = 10
        '
        'txtSekouAdd_2_3
        '
        Me.txtSekouAdd_2_3.BackColor = System.Drawing.Color.White
        Me.txtSekouAdd_2_3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSekouAdd_2_3.Location = New System.Drawing.Point(123, 127)
        Me.txtSekouAdd_2_3.Name = "txtSekouAdd_2_3"
        Me.txtSekouAdd_2_3.Size = New System.Drawing.Size(495, 19)
        Me.txtSekouAdd_2_3.TabIndex = 9
        '
        'Label386
        '
        Me.Label386.BackColor = System.Drawing.SystemColors.Control
        Me.Label386.Location = New System.Drawing.Point(3, 106)
        Me.Label386.Name = "Label386"
        Me.Label386.Size = New System.Drawing.Size(90, 19)
        Me.Label386.TabIndex = 120
        Me.Label386.Text = "都道府県"
        Me.Label386.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSekouAdd_2_2
        '
        Me.txtSekouAdd_2_2.BackColor = System.Drawing.Color.White
        Me.txtSekouAdd_2_2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSekouAdd_2_2.Location = New System.Drawing.Point(285, 106)
        Me.txtSekouAdd_2_2.Name = "txtSekouAdd_2_2"
        Me.txtSekouAdd_2_2.Size = New System.Drawing.Size(333, 19)
        Me.txtSekouAdd_2_2.TabIndex = 8
        '
        'Label387
        '
        Me.Label387.BackColor = System.Drawing.SystemColors.Control
        Me.Label387.Location = New System.Drawing.Point(249, 184)
        Me.Label387.Name = "Label387"
        Me.Label387.Size = New System.Drawing.Size(90, 19)
        Me.Label387.TabIndex = 118
        Me.Label387.Text = "郵便番号"
        Me.Label387.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label387.Visible = False
        '
        'Label388
        '
        Me.Label388.BackColor = System.Drawing.SystemColors.Control
        Me.Label388.Location = New System.Drawing.Point(395, 86)
        Me.Label388.Name = "Label388"
        Me.Label388.Size = New System.Drawing.Size(25, 19)
        Me.Label388.TabIndex = 116
        Me.Label388.Text = "号"
        Me.Label388.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSekouKyokaNo_2
        '
        Me.txtSekouKyokaNo_2.BackColor = System.Drawing.Color.White
        Me.txtSekouKyokaNo_2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSekouKyokaNo_2.Location = New System.Drawing.Point(285, 84)
        Me.txtSekouKyokaNo_2.Name = "txtSekouKyokaNo_2"
        Me.txtSekouKyokaNo_2.Size = New System.Drawing.Size(106, 19)
        Me.txtSekouKyokaNo_2.TabIndex = 5
        '
        'Label389
        '
        Me.Label389.BackColor = System.Drawing.SystemColors.Control
        Me.Label389.Location = New System.Drawing.Point(265, 86)
        Me.Label389.Name = "Label389"
        Me.Label389.Size = New System.Drawing.Size(25, 19)
        Me.Label389.TabIndex = 114
        Me.Label389.Text = "第"
        Me.Label389.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label390
        '
        Me.Label390.BackColor = System.Drawing.SystemColors.Control
        Me.Label390.Location = New System.Drawing.Point(3, 85)
        Me.Label390.Name = "Label390"
        Me.Label390.Size = New System.Drawing.Size(90, 19)
        Me.Label390.TabIndex = 110
        Me.Label390.Text = "建設業の許可"
        Me.Label390.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label391
        '
        Me.Label391.BackColor = System.Drawing.SystemColors.Control
        Me.Label391.Location = New System.Drawing.Point(3, 65)
        Me.Label391.Name = "Label391"
        Me.Label391.Size = New System.Drawing.Size(90, 19)
        Me.Label391.TabIndex = 109
        Me.Label391.Text = "氏名"
        Me.Label391.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSekouName_2
        '
        Me.txtSekouName_2.BackColor = System.Drawing.Color.White
        Me.txtSekouName_2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSekouName_2.Location = New System.Drawing.Point(123, 64)
        Me.txtSekouName_2.Name = "txtSekouName_2"
        Me.txtSekouName_2.Size = New System.Drawing.Size(495, 19)
        Me.txtSekouName_2.TabIndex = 3
        '
        'Label392
        '
        Me.Label392.BackColor = System.Drawing.SystemColors.Control
        Me.Label392.Location = New System.Drawing.Point(2, 25)
        Me.Label392.Name = "Label392"
        Me.Label392.Size = New System.Drawing.Size(90, 19)
        Me.Label392.TabIndex = 107
        Me.Label392.Text = "会社名"
        Me.Label392.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSekouComp_2
        '
        Me.txtSekouComp_2.BackColor = System.Drawing.Color.White
        Me.txtSekouComp_2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSekouComp_2.Location = New System.Drawing.Point(122, 24)
        Me.txtSekouComp_2.Name = "txtSekouComp_2"
        Me.txtSekouComp_2.Size = New System.Drawing.Size(495, 19)
        Me.txtSekouComp_2.TabIndex = 1
        '
        'Label393
        '
        Me.Label393.BackColor = System.Drawing.SystemColors.Control
        Me.Label393.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label393.ForeColor = System.Drawing.Color.Green
        Me.Label393.Location = New System.Drawing.Point(14, 276)
        Me.Label393.Name = "Label393"
        Me.Label393.Size = New System.Drawing.Size(161, 20)
        Me.Label393.TabIndex = 204
        Me.Label393.Text = "代表者以外の工事施工者３"
        Me.Label393.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlSekou1
        '
        Me.pnlSekou1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlSekou1.Controls.Add(Me.btnDaiSekoAddCopy1)
        Me.pnlSekou1.Controls.Add(Me.Label209)
        Me.pnlSekou1.Controls.Add(Me.txtSekouName_K_1)
        Me.pnlSekou1.Controls.Add(Me.txtSekouComp_K_1)
        Me.pnlSekou1.Controls.Add(Me.Label223)
        Me.pnlSekou1.Controls.Add(Me.cmbSekouKyoka_1)
        Me.pnlSekou1.Controls.Add(Me.txtSekouTel_1)
        Me.pnlSekou1.Controls.Add(Me.cmbSekouAdd_1_1)
        Me.pnlSekou1.Controls.Add(Me.txtSekouZip_1)
        Me.pnlSekou1.Controls.Add(Me.btnSekouClear1)
        Me.pnlSekou1.Controls.Add(Me.btnSekouSave1)
        Me.pnlSekou1.Controls.Add(Me.Label370)
        Me.pnlSekou1.Controls.Add(Me.btnSekouRef1)
        Me.pnlSekou1.Controls.Add(Me.Label371)
        Me.pnlSekou1.Controls.Add(Me.Label372)
        Me.pnlSekou1.Controls.Add(Me.Label373)
        Me.pnlSekou1.Controls.Add(Me.txtSekouAdd_1_4)
        Me.pnlSekou1.Controls.Add(Me.txtSekouAdd_1_3)
        Me.pnlSekou1.Controls.Add(Me.Label374)
        Me.pnlSekou1.Controls.Add(Me.txtSekouAdd_1_2)
        Me.pnlSekou1.Controls.Add(Me.Label375)
        Me.pnlSekou1.Controls.Add(Me.Label376)
        Me.pnlSekou1.Controls.Add(Me.txtSekouKyokaNo_1)
        Me.pnlSekou1.Controls.Add(Me.Label377)
        Me.pnlSekou1.Controls.Add(Me.Label378)
        Me.pnlSekou1.Controls.Add(Me.Label379)
        Me.pnlSekou1.Controls.Add(Me.txtSekouName_1)
        Me.pnlSekou1.Controls.Add(Me.Label380)
        Me.pnlSekou1.Controls.Add(Me.txtSekouComp_1)
        Me.pnlSekou1.Location = New System.Drawing.Point(16, 43)
        Me.pnlSekou1.Name = "pnlSekou1"
        Me.pnlSekou1.Size = New System.Drawing.Size(707, 218)
        Me.pnlSekou1.TabIndex = 197
        '
        'btnDaiSekoAddCopy1
        '
        Me.btnDaiSekoAddCopy1.Location = New System.Drawing.Point(507, 174)
        Me.btnDaiSekoAddCopy1.Name = "btnDaiSekoAddCopy1"
        Me.btnDaiSekoAddCopy1.Size = New System.Drawing.Size(188, 22)
        Me.btnDaiSekoAddCopy1.TabIndex = 168
        Me.btnDaiSekoAddCopy1.Text = "代表の工事施工者の住所をコピー"
        Me.btnDaiSekoAddCopy1.UseVisualStyleBackColor = True
        '
        'Label209
        '
        Me.Label209.BackColor = System.Drawing.SystemColors.Control
        Me.Label209.Location = New System.Drawing.Point(2, 46)
        Me.Label209.Name = "Label209"
        Me.Label209.Size = New System.Drawing.Size(111, 19)
        Me.Label209.TabIndex = 167
        Me.Label209.Text = "氏名のフリガナ(半角)"
        Me.Label209.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSekouName_K_1
        '
        Me.txtSekouName_K_1.BackColor = System.Drawing.Color.White
        Me.txtSekouName_K_1.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtSekouName_K_1.Location = New System.Drawing.Point(122, 45)
        Me.txtSekouName_K_1.Name = "txtSekouName_K_1"
        Me.txtSekouName_K_1.Size = New System.Drawing.Size(495, 19)
        Me.txtSekouName_K_1.TabIndex = 2
        '
        'txtSekouComp_K_1
        '
        Me.txtSekouComp_K_1.BackColor = System.Drawing.Color.White
        Me.txtSekouComp_K_1.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtSekouComp_K_1.Location = New System.Drawing.Point(122, 4)
        Me.txtSekouComp_K_1.Name = "txtSekouComp_K_1"
        Me.txtSekouComp_K_1.Size = New System.Drawing.Size(495, 19)
        Me.txtSekouComp_K_1.TabIndex = 0
        '
        'Label223
        '
        Me.Label223.BackColor = System.Drawing.SystemColors.Control
        Me.Label223.Location = New System.Drawing.Point(2, 5)
        Me.Label223.Name = "Label223"
        Me.Label223.Size = New System.Drawing.Size(123, 19)
        Me.Label223.TabIndex = 166
        Me.Label223.Text = "会社名のフリガナ(半角)"
        Me.Label223.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbSekouKyoka_1
        '
        Me.cmbSekouKyoka_1.FormattingEnabled = True
        Me.cmbSekouKyoka_1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmbSekouKyoka_1.Location = New System.Drawing.Point(122, 86)
        Me.cmbSekouKyoka_1.Name = "cmbSekouKyoka_1"
        Me.cmbSekouKyoka_1.Size = New System.Drawing.Size(106, 20)
        Me.cmbSekouKyoka_1.TabIndex = 4
        '
        'txtSekouTel_1
        '
        Me.txtSekouTel_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSekouTel_1.Location = New System.Drawing.Point(122, 187)
        Me.txtSekouTel_1.Name = "txtSekouTel_1"
        Me.txtSekouTel_1.Size = New System.Drawing.Size(120, 19)
        Me.txtSekouTel_1.TabIndex = 11
        Me.txtSekouTel_1.Visible = False
        '
        'cmbSekouAdd_1_1
        '
        Me.cmbSekouAdd_1_1.FormattingEnabled = True
        Me.cmbSekouAdd_1_1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmbSekouAdd_1_1.Location = New System.Drawing.Point(122, 108)
        Me.cmbSekouAdd_1_1.Name = "cmbSekouAdd_1_1"
        Me.cmbSekouAdd_1_1.Size = New System.Drawing.Size(106, 20)
        Me.cmbSekouAdd_1_1.TabIndex = 7
        '
        'txtSekouZip_1
        '
        Me.txtSekouZip_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSekouZip_1.Location = New System.Drawing.Point(382, 187)
        Me.txtSekouZip_1.Mask = "000-0000"
        Me.txtSekouZip_1.Name = "txtSekouZip_1"
        Me.txtSekouZip_1.Size = New System.Drawing.Size(85, 19)
        Me.txtSekouZip_1.TabIndex = 6
        Me.txtSekouZip_1.Visible = False
        '
        'btnSekouClear1
        '
        Me.btnSekouClear1.Location = New System.Drawing.Point(622, 47)
        Me.btnSekouClear1.Name = "btnSekouClear1"
        Me.btnSekouClear1.Size = New System.Drawing.Size(75, 23)
        Me.btnSekouClear1.TabIndex = 14
        Me.btnSekouClear1.Text = "クリア"
        Me.btnSekouClear1.UseVisualStyleBackColor = True
        '
        'btnSekouSave1
        '
        Me.btnSekouSave1.Location = New System.Drawing.Point(622, 25)
        Me.btnSekouSave1.Name = "btnSekouSave1"
        Me.btnSekouSave1.Size = New System.Drawing.Size(75, 23)
        Me.btnSekouSave1.TabIndex = 13
        Me.btnSekouSave1.Text = "登録"
        Me.btnSekouSave1.UseVisualStyleBackColor = True
        '
        'Label370
        '
        Me.Label370.BackColor = System.Drawing.SystemColors.Control
        Me.Label370.Location = New System.Drawing.Point(2, 187)
        Me.Label370.Name = "Label370"
        Me.Label370.Size = New System.Drawing.Size(90, 19)
        Me.Label370.TabIndex = 159
        Me.Label370.Text = "電話番号"
        Me.Label370.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label370.Visible = False
        '
        'btnSekouRef1
        '
        Me.btnSekouRef1.Location = New System.Drawing.Point(622, 3)
        Me.btnSekouRef1.Name = "btnSekouRef1"
        Me.btnSekouRef1.Size = New System.Drawing.Size(75, 23)
        Me.btnSekouRef1.TabIndex = 12
        Me.btnSekouRef1.Text = "参照"
        Me.btnSekouRef1.UseVisualStyleBackColor = True
        '
        'Label371
        '
        Me.Label371.BackColor = System.Drawing.SystemColors.Control
        Me.Label371.Location = New System.Drawing.Point(2, 149)
        Me.Label371.Name = "Label371"
        Me.Label371.Size = New System.Drawing.Size(90, 19)
        Me.Label371.TabIndex = 126
        Me.Label371.Text = "番地"
        Me.Label371.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label372
        '
        Me.Label372.BackColor = System.Drawing.SystemColors.Control
        Me.Label372.Location = New System.Drawing.Point(2, 129)
        Me.Label372.Name = "Label372"
        Me.Label372.Size = New System.Drawing.Size(90, 19)
        Me.Label372.TabIndex = 125
        Me.Label372.Text = "区町村"
        Me.Label372.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label373
        '
        Me.Label373.BackColor = System.Drawing.SystemColors.Control
        Me.Label373.Location = New System.Drawing.Point(240, 109)
        Me.Label373.Name = "Label373"
        Me.Label373.Size = New System.Drawing.Size(43, 19)
        Me.Label373.TabIndex = 124
        Me.Label373.Text = "市区郡"
        Me.Label373.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSekouAdd_1_4
        '
        Me.txtSekouAdd_1_4.BackColor = System.Drawing.Color.White
        Me.txtSekouAdd_1_4.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSekouAdd_1_4.Location = New System.Drawing.Point(122, 149)
        Me.txtSekouAdd_1_4.Name = "txtSekouAdd_1_4"
        Me.txtSekouAdd_1_4.Size = New System.Drawing.Size(495, 19)
        Me.txtSekouAdd_1_4.TabIndex = 10
        '
        'txtSekouAdd_1_3
        '
        Me.txtSekouAdd_1_3.BackColor = System.Drawing.Color.White
        Me.txtSekouAdd_1_3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSekouAdd_1_3.Location = New System.Drawing.Point(122, 129)
        Me.txtSekouAdd_1_3.Name = "txtSekouAdd_1_3"
        Me.txtSekouAdd_1_3.Size = New System.Drawing.Size(495, 19)
        Me.txtSekouAdd_1_3.TabIndex = 9
        '
        'Label374
        '
        Me.Label374.BackColor = System.Drawing.SystemColors.Control
        Me.Label374.Location = New System.Drawing.Point(2, 109)
        Me.Label374.Name = "Label374"
        Me.Label374.Size = New System.Drawing.Size(90, 19)
        Me.Label374.TabIndex = 120
        Me.Label374.Text = "都道府県"
        Me.Label374.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSekouAdd_1_2
        '
        Me.txtSekouAdd_1_2.BackColor = System.Drawing.Color.White
        Me.txtSekouAdd_1_2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSekouAdd_1_2.Location = New System.Drawing.Point(284, 108)
        Me.txtSekouAdd_1_2.Name = "txtSekouAdd_1_2"
        Me.txtSekouAdd_1_2.Size = New System.Drawing.Size(333, 19)
        Me.txtSekouAdd_1_2.TabIndex = 8
        '
        'Label375
        '
        Me.Label375.BackColor = System.Drawing.SystemColors.Control
        Me.Label375.Location = New System.Drawing.Point(262, 188)
        Me.Label375.Name = "Label375"
        Me.Label375.Size = New System.Drawing.Size(90, 19)
        Me.Label375.TabIndex = 118
        Me.Label375.Text = "郵便番号"
        Me.Label375.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label375.Visible = False
        '
        'Label376
        '
        Me.Label376.BackColor = System.Drawing.SystemColors.Control
        Me.Label376.Location = New System.Drawing.Point(394, 88)
        Me.Label376.Name = "Label376"
        Me.Label376.Size = New System.Drawing.Size(25, 19)
        Me.Label376.TabIndex = 116
        Me.Label376.Text = "号"
        Me.Label376.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSekouKyokaNo_1
        '
        Me.txtSekouKyokaNo_1.BackColor = System.Drawing.Color.White
        Me.txtSekouKyokaNo_1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSekouKyokaNo_1.Location = New System.Drawing.Point(284, 86)
        Me.txtSekouKyokaNo_1.Name = "txtSekouKyokaNo_1"
        Me.txtSekouKyokaNo_1.Size = New System.Drawing.Size(106, 19)
        Me.txtSekouKyokaNo_1.TabIndex = 5
        '
        'Label377
        '
        Me.Label377.BackColor = System.Drawing.SystemColors.Control
        Me.Label377.Location = New System.Drawing.Point(264, 88)
        Me.Label377.Name = "Label377"
        Me.Label377.Size = New System.Drawing.Size(28, 19)
        Me.Label377.TabIndex = 114
        Me.Label377.Text = "第"
        Me.Label377.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label378
        '
        Me.Label378.BackColor = System.Drawing.SystemColors.Control
        Me.Label378.Location = New System.Drawing.Point(2, 87)
        Me.Label378.Name = "Label378"
        Me.Label378.Size = New System.Drawing.Size(90, 19)
        Me.Label378.TabIndex = 110
        Me.Label378.Text = "建設業の許可"
        Me.Label378.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label379
        '
        Me.Label379.BackColor = System.Drawing.SystemColors.Control
        Me.Label379.Location = New System.Drawing.Point(2, 67)
        Me.Label379.Name = "Label379"
        Me.Label379.Size = New System.Drawing.Size(90, 19)
        Me.Label379.TabIndex = 109
        Me.Label379.Text = "氏名"
        Me.Label379.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSekouName_1
        '
        Me.txtSekouName_1.BackColor = System.Drawing.Color.White
        Me.txtSekouName_1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSekouName_1.Location = New System.Drawing.Point(122, 66)
        Me.txtSekouName_1.Name = "txtSekouName_1"
        Me.txtSekouName_1.Size = New System.Drawing.Size(495, 19)
        Me.txtSekouName_1.TabIndex = 3
        '
        'Label380
        '
        Me.Label380.BackColor = System.Drawing.SystemColors.Control
        Me.Label380.Location = New System.Drawing.Point(2, 25)
        Me.Label380.Name = "Label380"
        Me.Label380.Size = New System.Drawing.Size(90, 19)
        Me.Label380.TabIndex = 107
        Me.Label380.Text = "会社名"
        Me.Label380.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSekouComp_1
        '
        Me.txtSekouComp_1.BackColor = System.Drawing.Color.White
        Me.txtSekouComp_1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSekouComp_1.Location = New System.Drawing.Point(122, 24)
        Me.txtSekouComp_1.Name = "txtSekouComp_1"
        Me.txtSekouComp_1.Size = New System.Drawing.Size(495, 19)
        Me.txtSekouComp_1.TabIndex = 1
        '
        'Label381
        '
        Me.Label381.BackColor = System.Drawing.SystemColors.Control
        Me.Label381.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label381.ForeColor = System.Drawing.Color.Green
        Me.Label381.Location = New System.Drawing.Point(14, 13)
        Me.Label381.Name = "Label381"
        Me.Label381.Size = New System.Drawing.Size(161, 20)
        Me.Label381.TabIndex = 200
        Me.Label381.Text = "代表者以外の工事施工者２"
        Me.Label381.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabFukuIra
        '
        Me.TabFukuIra.AutoScroll = True
        Me.TabFukuIra.Controls.Add(Me.Panel20)
        Me.TabFukuIra.Location = New System.Drawing.Point(4, 22)
        Me.TabFukuIra.Name = "TabFukuIra"
        Me.TabFukuIra.Size = New System.Drawing.Size(895, 725)
        Me.TabFukuIra.TabIndex = 10
        Me.TabFukuIra.Text = "代表以外の依頼者"
        '
        'Panel20
        '
        Me.Panel20.Controls.Add(Me.btnAllCopyIra)
        Me.Panel20.Controls.Add(Me.lblGaiIra5)
        Me.Panel20.Controls.Add(Me.lblGaiIra4)
        Me.Panel20.Controls.Add(Me.lblGaiIra3)
        Me.Panel20.Controls.Add(Me.lblGaiIra2)
        Me.Panel20.Controls.Add(Me.lblGaiIra1)
        Me.Panel20.Controls.Add(Me.Label644)
        Me.Panel20.Controls.Add(Me.Panel21)
        Me.Panel20.Controls.Add(Me.Label655)
        Me.Panel20.Controls.Add(Me.Label656)
        Me.Panel20.Controls.Add(Me.Label657)
        Me.Panel20.Controls.Add(Me.Panel22)
        Me.Panel20.Controls.Add(Me.Label668)
        Me.Panel20.Controls.Add(Me.Panel23)
        Me.Panel20.Controls.Add(Me.Label679)
        Me.Panel20.Controls.Add(Me.Label680)
        Me.Panel20.Controls.Add(Me.Panel24)
        Me.Panel20.Controls.Add(Me.Label691)
        Me.Panel20.Controls.Add(Me.Label692)
        Me.Panel20.Controls.Add(Me.Panel25)
        Me.Panel20.Controls.Add(Me.Label703)
        Me.Panel20.Location = New System.Drawing.Point(12, 3)
        Me.Panel20.Name = "Panel20"
        Me.Panel20.Size = New System.Drawing.Size(748, 1200)
        Me.Panel20.TabIndex = 201
        '
        'btnAllCopyIra
        '
        Me.btnAllCopyIra.Location = New System.Drawing.Point(536, 5)
        Me.btnAllCopyIra.Name = "btnAllCopyIra"
        Me.btnAllCopyIra.Size = New System.Drawing.Size(180, 23)
        Me.btnAllCopyIra.TabIndex = 253
        Me.btnAllCopyIra.TabStop = False
        Me.btnAllCopyIra.Text = "設計評価の建築主から一括コピー"
        Me.btnAllCopyIra.UseVisualStyleBackColor = True
        '
        'lblGaiIra5
        '
        Me.lblGaiIra5.BackColor = System.Drawing.Color.Red
        Me.lblGaiIra5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGaiIra5.ForeColor = System.Drawing.Color.White
        Me.lblGaiIra5.Location = New System.Drawing.Point(140, 967)
        Me.lblGaiIra5.Name = "lblGaiIra5"
        Me.lblGaiIra5.Size = New System.Drawing.Size(55, 13)
        Me.lblGaiIra5.TabIndex = 252
        Me.lblGaiIra5.Text = "外字あり"
        Me.lblGaiIra5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblGaiIra5.Visible = False
        '
        'lblGaiIra4
        '
        Me.lblGaiIra4.BackColor = System.Drawing.Color.Red
    End Sub

End Class
End Namespace
