Namespace WELDATIA
Partial Class AboutPersonsWorkPage
    Inherits WorkPageFormBase

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Me.txtKenComp_K_4.Location = New System.Drawing.Point(122, 3)
        Me.txtKenComp_K_4.Name = "txtKenComp_K_4"
        Me.txtKenComp_K_4.Size = New System.Drawing.Size(495, 19)
        Me.txtKenComp_K_4.TabIndex = 0
        Me.txtKenComp_K_4.Visible = True
        Me.btnKenClear4.Location = New System.Drawing.Point(622, 47)
        Me.btnKenClear4.Name = "btnKenClear4"
        Me.btnKenClear4.Size = New System.Drawing.Size(75, 23)
        Me.btnKenClear4.TabIndex = 12
        Me.btnKenClear4.Text = "クリア"
        Me.btnKenClear4.UseVisualStyleBackColor = True
        Me.Label178.BackColor = System.Drawing.SystemColors.Control
        Me.Label178.Location = New System.Drawing.Point(240, 84)
        Me.Label178.Name = "Label178"
        Me.Label178.Size = New System.Drawing.Size(43, 19)
        Me.Label178.TabIndex = 88
        Me.Label178.Text = "市区郡"
        Me.Label178.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnKenSave4.Location = New System.Drawing.Point(622, 25)
        Me.btnKenSave4.Name = "btnKenSave4"
        Me.btnKenSave4.Size = New System.Drawing.Size(75, 23)
        Me.btnKenSave4.TabIndex = 11
        Me.btnKenSave4.Text = "登録"
        Me.btnKenSave4.UseVisualStyleBackColor = True
        Me.Label179.BackColor = System.Drawing.SystemColors.Control
        Me.Label179.Location = New System.Drawing.Point(2, 164)
        Me.Label179.Name = "Label179"
        Me.Label179.Size = New System.Drawing.Size(90, 19)
        Me.Label179.TabIndex = 87
        Me.Label179.Text = "電話番号"
        Me.Label179.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label179.Visible = False
        Me.btnKenRef4.Location = New System.Drawing.Point(622, 3)
        Me.btnKenRef4.Name = "btnKenRef4"
        Me.btnKenRef4.Size = New System.Drawing.Size(75, 23)
        Me.btnKenRef4.TabIndex = 10
        Me.btnKenRef4.Text = "参照"
        Me.btnKenRef4.UseVisualStyleBackColor = True
        Me.Label180.BackColor = System.Drawing.SystemColors.Control
        Me.Label180.Location = New System.Drawing.Point(2, 127)
        Me.Label180.Name = "Label180"
        Me.Label180.Size = New System.Drawing.Size(90, 19)
        Me.Label180.TabIndex = 86
        Me.Label180.Text = "番地"
        Me.Label180.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label181.BackColor = System.Drawing.SystemColors.Control
        Me.Label181.Location = New System.Drawing.Point(2, 107)
        Me.Label181.Name = "Label181"
        Me.Label181.Size = New System.Drawing.Size(90, 19)
        Me.Label181.TabIndex = 85
        Me.Label181.Text = "区町村"
        Me.Label181.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label182.BackColor = System.Drawing.SystemColors.Control
        Me.Label182.Location = New System.Drawing.Point(2, 87)
        Me.Label182.Name = "Label182"
        Me.Label182.Size = New System.Drawing.Size(90, 19)
        Me.Label182.TabIndex = 84
        Me.Label182.Text = "都道府県"
        Me.Label182.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label183.BackColor = System.Drawing.SystemColors.Control
        Me.Label183.Location = New System.Drawing.Point(248, 164)
        Me.Label183.Name = "Label183"
        Me.Label183.Size = New System.Drawing.Size(62, 19)
        Me.Label183.TabIndex = 83
        Me.Label183.Text = "郵便番号"
        Me.Label183.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label183.Visible = False
        Me.Label184.BackColor = System.Drawing.SystemColors.Control
        Me.Label184.Location = New System.Drawing.Point(2, 64)
        Me.Label184.Name = "Label184"
        Me.Label184.Size = New System.Drawing.Size(90, 19)
        Me.Label184.TabIndex = 82
        Me.Label184.Text = "氏名"
        Me.Label184.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label185.BackColor = System.Drawing.SystemColors.Control
        Me.Label185.Location = New System.Drawing.Point(2, 44)
        Me.Label185.Name = "Label185"
        Me.Label185.Size = New System.Drawing.Size(111, 19)
        Me.Label185.TabIndex = 81
        Me.Label185.Text = "氏名のフリガナ(半角)"
        Me.Label185.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label186.BackColor = System.Drawing.SystemColors.Control
        Me.Label186.Location = New System.Drawing.Point(2, 24)
        Me.Label186.Name = "Label186"
        Me.Label186.Size = New System.Drawing.Size(90, 19)
        Me.Label186.TabIndex = 80
        Me.Label186.Text = "会社名"
        Me.Label186.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label187.BackColor = System.Drawing.SystemColors.Control
        Me.Label187.Location = New System.Drawing.Point(2, 4)
        Me.Label187.Name = "Label187"
        Me.Label187.Size = New System.Drawing.Size(123, 19)
        Me.Label187.TabIndex = 79
        Me.Label187.Text = "会社名のフリガナ(半角)"
        Me.Label187.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.txtKenAdd_4_4.BackColor = System.Drawing.Color.White
        Me.txtKenAdd_4_4.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtKenAdd_4_4.Location = New System.Drawing.Point(122, 124)
        Me.txtKenAdd_4_4.Name = "txtKenAdd_4_4"
        Me.txtKenAdd_4_4.Size = New System.Drawing.Size(495, 19)
        Me.txtKenAdd_4_4.TabIndex = 8
        Me.txtKenAdd_4_3.BackColor = System.Drawing.Color.White
        Me.txtKenAdd_4_3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtKenAdd_4_3.Location = New System.Drawing.Point(122, 104)
        Me.txtKenAdd_4_3.Name = "txtKenAdd_4_3"
        Me.txtKenAdd_4_3.Size = New System.Drawing.Size(495, 19)
        Me.txtKenAdd_4_3.TabIndex = 7
        Me.txtKenAdd_4_2.BackColor = System.Drawing.Color.White
        Me.txtKenAdd_4_2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtKenAdd_4_2.Location = New System.Drawing.Point(284, 84)
        Me.txtKenAdd_4_2.Name = "txtKenAdd_4_2"
        Me.txtKenAdd_4_2.Size = New System.Drawing.Size(333, 19)
        Me.txtKenAdd_4_2.TabIndex = 6
        Me.txtKenName_4.BackColor = System.Drawing.Color.White
        Me.txtKenName_4.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtKenName_4.Location = New System.Drawing.Point(122, 63)
        Me.txtKenName_4.Name = "txtKenName_4"
        Me.txtKenName_4.Size = New System.Drawing.Size(495, 19)
        Me.txtKenName_4.TabIndex = 3
        Me.txtKenName_K_4.BackColor = System.Drawing.Color.White
        Me.txtKenName_K_4.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtKenName_K_4.Location = New System.Drawing.Point(122, 43)
        Me.txtKenName_K_4.Name = "txtKenName_K_4"
        Me.txtKenName_K_4.Size = New System.Drawing.Size(495, 19)
        Me.txtKenName_K_4.TabIndex = 2
        Me.txtKenComp_4.BackColor = System.Drawing.Color.White
        Me.txtKenComp_4.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtKenComp_4.Location = New System.Drawing.Point(122, 23)
        Me.txtKenComp_4.Name = "txtKenComp_4"
        Me.txtKenComp_4.Size = New System.Drawing.Size(495, 19)
        Me.txtKenComp_4.TabIndex = 1
        Me.Label188.BackColor = System.Drawing.SystemColors.Control
        Me.Label188.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label188.ForeColor = System.Drawing.Color.Green
        Me.Label188.Location = New System.Drawing.Point(14, 849)
        Me.Label188.Name = "Label188"
        Me.Label188.Size = New System.Drawing.Size(142, 20)
        Me.Label188.TabIndex = 213
        Me.Label188.Text = "代表者以外の建築主４"
        Me.Label188.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label188.Visible = False
        Me.pnlKen3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlKen3.Controls.Add(Me.txtKenTel_3)
        Me.pnlKen3.Controls.Add(Me.cmbKenAdd_3_1)
        Me.pnlKen3.Controls.Add(Me.txtKenZip_3)
        Me.pnlKen3.Controls.Add(Me.btnDaiKenAddCopy3)
        Me.pnlKen3.Controls.Add(Me.txtKenComp_K_3)
        Me.pnlKen3.Controls.Add(Me.btnKenClear3)
        Me.pnlKen3.Controls.Add(Me.btnKenSave3)
        Me.pnlKen3.Controls.Add(Me.btnKenRef3)
        Me.pnlKen3.Controls.Add(Me.Label167)
        Me.pnlKen3.Controls.Add(Me.Label168)
        Me.pnlKen3.Controls.Add(Me.Label169)
        Me.pnlKen3.Controls.Add(Me.Label170)
        Me.pnlKen3.Controls.Add(Me.Label171)
        Me.pnlKen3.Controls.Add(Me.Label172)
        Me.pnlKen3.Controls.Add(Me.Label173)
        Me.pnlKen3.Controls.Add(Me.Label174)
        Me.pnlKen3.Controls.Add(Me.Label175)
        Me.pnlKen3.Controls.Add(Me.Label176)
        Me.pnlKen3.Controls.Add(Me.txtKenAdd_3_4)
        Me.pnlKen3.Controls.Add(Me.txtKenAdd_3_3)
        Me.pnlKen3.Controls.Add(Me.txtKenAdd_3_2)
        Me.pnlKen3.Controls.Add(Me.txtKenName_3)
        Me.pnlKen3.Controls.Add(Me.txtKenName_K_3)
        Me.pnlKen3.Controls.Add(Me.txtKenComp_3)
        Me.pnlKen3.Location = New System.Drawing.Point(16, 519)
        Me.pnlKen3.Name = "pnlKen3"
        Me.pnlKen3.Size = New System.Drawing.Size(707, 190)
        Me.pnlKen3.TabIndex = 2
        Me.txtKenTel_3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKenTel_3.Location = New System.Drawing.Point(122, 163)
        Me.txtKenTel_3.Name = "txtKenTel_3"
        Me.txtKenTel_3.Size = New System.Drawing.Size(120, 19)
        Me.txtKenTel_3.TabIndex = 9
        Me.txtKenTel_3.Visible = False
        Me.cmbKenAdd_3_1.FormattingEnabled = True
        Me.cmbKenAdd_3_1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmbKenAdd_3_1.Location = New System.Drawing.Point(122, 83)
        Me.cmbKenAdd_3_1.Name = "cmbKenAdd_3_1"
        Me.cmbKenAdd_3_1.Size = New System.Drawing.Size(106, 20)
        Me.cmbKenAdd_3_1.TabIndex = 5
        Me.txtKenZip_3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKenZip_3.Location = New System.Drawing.Point(312, 163)
        Me.txtKenZip_3.Mask = "000-0000"
        Me.txtKenZip_3.Name = "txtKenZip_3"
        Me.txtKenZip_3.Size = New System.Drawing.Size(85, 19)
        Me.txtKenZip_3.TabIndex = 4
        Me.txtKenZip_3.Visible = False
        Me.btnDaiKenAddCopy3.Location = New System.Drawing.Point(541, 153)
        Me.btnDaiKenAddCopy3.Name = "btnDaiKenAddCopy3"
        Me.btnDaiKenAddCopy3.Size = New System.Drawing.Size(156, 22)
        Me.btnDaiKenAddCopy3.TabIndex = 13
        Me.btnDaiKenAddCopy3.Text = "代表の建築主の住所をコピー"
        Me.btnDaiKenAddCopy3.UseVisualStyleBackColor = True
        Me.txtKenComp_K_3.BackColor = System.Drawing.Color.White
        Me.txtKenComp_K_3.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtKenComp_K_3.Location = New System.Drawing.Point(122, 3)
        Me.txtKenComp_K_3.Name = "txtKenComp_K_3"
        Me.txtKenComp_K_3.Size = New System.Drawing.Size(495, 19)
        Me.txtKenComp_K_3.TabIndex = 0
        Me.btnKenClear3.Location = New System.Drawing.Point(622, 47)
        Me.btnKenClear3.Name = "btnKenClear3"
        Me.btnKenClear3.Size = New System.Drawing.Size(75, 23)
        Me.btnKenClear3.TabIndex = 12
        Me.btnKenClear3.Text = "クリア"
        Me.btnKenClear3.UseVisualStyleBackColor = True
        Me.btnKenSave3.Location = New System.Drawing.Point(622, 25)
        Me.btnKenSave3.Name = "btnKenSave3"
        Me.btnKenSave3.Size = New System.Drawing.Size(75, 23)
        Me.btnKenSave3.TabIndex = 11
        Me.btnKenSave3.Text = "登録"
        Me.btnKenSave3.UseVisualStyleBackColor = True
        Me.btnKenRef3.Location = New System.Drawing.Point(622, 3)
        Me.btnKenRef3.Name = "btnKenRef3"
        Me.btnKenRef3.Size = New System.Drawing.Size(75, 23)
        Me.btnKenRef3.TabIndex = 10
        Me.btnKenRef3.Text = "参照"
        Me.btnKenRef3.UseVisualStyleBackColor = True
        Me.Label167.BackColor = System.Drawing.SystemColors.Control
        Me.Label167.Location = New System.Drawing.Point(240, 84)
        Me.Label167.Name = "Label167"
        Me.Label167.Size = New System.Drawing.Size(43, 19)
        Me.Label167.TabIndex = 88
        Me.Label167.Text = "市区郡"
        Me.Label167.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label168.BackColor = System.Drawing.SystemColors.Control
        Me.Label168.Location = New System.Drawing.Point(2, 164)
        Me.Label168.Name = "Label168"
        Me.Label168.Size = New System.Drawing.Size(90, 15)
        Me.Label168.TabIndex = 87
        Me.Label168.Text = "電話番号"
        Me.Label168.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label168.Visible = False
        Me.Label169.BackColor = System.Drawing.SystemColors.Control
        Me.Label169.Location = New System.Drawing.Point(2, 127)
        Me.Label169.Name = "Label169"
        Me.Label169.Size = New System.Drawing.Size(90, 16)
        Me.Label169.TabIndex = 86
        Me.Label169.Text = "番地"
        Me.Label169.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label170.BackColor = System.Drawing.SystemColors.Control
        Me.Label170.Location = New System.Drawing.Point(2, 107)
        Me.Label170.Name = "Label170"
        Me.Label170.Size = New System.Drawing.Size(90, 19)
        Me.Label170.TabIndex = 85
        Me.Label170.Text = "区町村"
        Me.Label170.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label171.BackColor = System.Drawing.SystemColors.Control
        Me.Label171.Location = New System.Drawing.Point(2, 87)
        Me.Label171.Name = "Label171"
        Me.Label171.Size = New System.Drawing.Size(90, 19)
        Me.Label171.TabIndex = 84
        Me.Label171.Text = "都道府県"
        Me.Label171.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label172.BackColor = System.Drawing.SystemColors.Control
        Me.Label172.Location = New System.Drawing.Point(248, 162)
        Me.Label172.Name = "Label172"
        Me.Label172.Size = New System.Drawing.Size(68, 19)
        Me.Label172.TabIndex = 83
        Me.Label172.Text = "郵便番号"
        Me.Label172.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label172.Visible = False
        Me.Label173.BackColor = System.Drawing.SystemColors.Control
        Me.Label173.Location = New System.Drawing.Point(2, 64)
        Me.Label173.Name = "Label173"
        Me.Label173.Size = New System.Drawing.Size(90, 19)
        Me.Label173.TabIndex = 82
        Me.Label173.Text = "氏名"
        Me.Label173.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label174.BackColor = System.Drawing.SystemColors.Control
        Me.Label174.Location = New System.Drawing.Point(2, 44)
        Me.Label174.Name = "Label174"
        Me.Label174.Size = New System.Drawing.Size(117, 19)
        Me.Label174.TabIndex = 81
        Me.Label174.Text = "氏名のフリガナ(半角)"
        Me.Label174.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label175.BackColor = System.Drawing.SystemColors.Control
        Me.Label175.Location = New System.Drawing.Point(2, 24)
        Me.Label175.Name = "Label175"
        Me.Label175.Size = New System.Drawing.Size(90, 19)
        Me.Label175.TabIndex = 80
        Me.Label175.Text = "会社名"
        Me.Label175.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label176.BackColor = System.Drawing.SystemColors.Control
        Me.Label176.Location = New System.Drawing.Point(2, 4)
        Me.Label176.Name = "Label176"
        Me.Label176.Size = New System.Drawing.Size(123, 19)
        Me.Label176.TabIndex = 79
        Me.Label176.Text = "会社名のフリガナ(半角)"
        Me.Label176.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.txtKenAdd_3_4.BackColor = System.Drawing.Color.White
        Me.txtKenAdd_3_4.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtKenAdd_3_4.Location = New System.Drawing.Point(122, 124)
        Me.txtKenAdd_3_4.Name = "txtKenAdd_3_4"
        Me.txtKenAdd_3_4.Size = New System.Drawing.Size(495, 19)
        Me.txtKenAdd_3_4.TabIndex = 8
        Me.txtKenAdd_3_3.BackColor = System.Drawing.Color.White
        Me.txtKenAdd_3_3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtKenAdd_3_3.Location = New System.Drawing.Point(122, 104)
        Me.txtKenAdd_3_3.Name = "txtKenAdd_3_3"
        Me.txtKenAdd_3_3.Size = New System.Drawing.Size(495, 19)
        Me.txtKenAdd_3_3.TabIndex = 7
        Me.txtKenAdd_3_2.BackColor = System.Drawing.Color.White
        Me.txtKenAdd_3_2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtKenAdd_3_2.Location = New System.Drawing.Point(284, 84)
        Me.txtKenAdd_3_2.Name = "txtKenAdd_3_2"
        Me.txtKenAdd_3_2.Size = New System.Drawing.Size(333, 19)
        Me.txtKenAdd_3_2.TabIndex = 6
        Me.txtKenName_3.BackColor = System.Drawing.Color.White
        Me.txtKenName_3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtKenName_3.Location = New System.Drawing.Point(122, 63)
        Me.txtKenName_3.Name = "txtKenName_3"
        Me.txtKenName_3.Size = New System.Drawing.Size(495, 19)
        Me.txtKenName_3.TabIndex = 3
        Me.txtKenName_K_3.BackColor = System.Drawing.Color.White
        Me.txtKenName_K_3.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtKenName_K_3.Location = New System.Drawing.Point(122, 43)
        Me.txtKenName_K_3.Name = "txtKenName_K_3"
        Me.txtKenName_K_3.Size = New System.Drawing.Size(495, 19)
        Me.txtKenName_K_3.TabIndex = 2
        Me.txtKenComp_3.BackColor = System.Drawing.Color.White
        Me.txtKenComp_3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtKenComp_3.Location = New System.Drawing.Point(122, 23)
        Me.txtKenComp_3.Name = "txtKenComp_3"
        Me.txtKenComp_3.Size = New System.Drawing.Size(495, 19)
        Me.txtKenComp_3.TabIndex = 1
        Me.Label177.BackColor = System.Drawing.SystemColors.Control
        Me.Label177.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label177.ForeColor = System.Drawing.Color.Green
        Me.Label177.Location = New System.Drawing.Point(14, 487)
        Me.Label177.Name = "Label177"
        Me.Label177.Size = New System.Drawing.Size(142, 20)
        Me.Label177.TabIndex = 212
        Me.Label177.Text = "代表者以外の建築主４"
        Me.Label177.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label490.BackColor = System.Drawing.Color.Green
        Me.Label490.ForeColor = System.Drawing.Color.White
        Me.Label490.Location = New System.Drawing.Point(14, 272)
        Me.Label490.Name = "Label490"
        Me.Label490.Size = New System.Drawing.Size(720, 2)
        Me.Label490.TabIndex = 205
        Me.Label490.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.pnlKen2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlKen2.Controls.Add(Me.txtKenTel_2)
        Me.pnlKen2.Controls.Add(Me.cmbKenAdd_2_1)
        Me.pnlKen2.Controls.Add(Me.txtKenZip_2)
        Me.pnlKen2.Controls.Add(Me.btnDaiKenAddCopy2)
        Me.pnlKen2.Controls.Add(Me.txtKenAdd_2_2)
        Me.pnlKen2.Controls.Add(Me.btnKenClear2)
        Me.pnlKen2.Controls.Add(Me.btnKenSave2)
        Me.pnlKen2.Controls.Add(Me.btnKenRef2)
        Me.pnlKen2.Controls.Add(Me.Label156)
        Me.pnlKen2.Controls.Add(Me.Label157)
        Me.pnlKen2.Controls.Add(Me.Label158)
        Me.pnlKen2.Controls.Add(Me.Label159)
        Me.pnlKen2.Controls.Add(Me.Label160)
        Me.pnlKen2.Controls.Add(Me.Label161)
        Me.pnlKen2.Controls.Add(Me.Label162)
        Me.pnlKen2.Controls.Add(Me.Label163)
        Me.pnlKen2.Controls.Add(Me.Label164)
        Me.pnlKen2.Controls.Add(Me.Label165)
        Me.pnlKen2.Controls.Add(Me.txtKenAdd_2_4)
        Me.pnlKen2.Controls.Add(Me.txtKenAdd_2_3)
        Me.pnlKen2.Controls.Add(Me.txtKenName_2)
        Me.pnlKen2.Controls.Add(Me.txtKenName_K_2)
        Me.pnlKen2.Controls.Add(Me.txtKenComp_2)
        Me.pnlKen2.Controls.Add(Me.txtKenComp_K_2)
        Me.pnlKen2.Location = New System.Drawing.Point(16, 282)
        Me.pnlKen2.Name = "pnlKen2"
        Me.pnlKen2.Size = New System.Drawing.Size(707, 190)
        Me.pnlKen2.TabIndex = 1
        Me.txtKenTel_2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKenTel_2.Location = New System.Drawing.Point(122, 163)
        Me.txtKenTel_2.Name = "txtKenTel_2"
        Me.txtKenTel_2.Size = New System.Drawing.Size(120, 19)
        Me.txtKenTel_2.TabIndex = 9
        Me.txtKenTel_2.Visible = False
        Me.cmbKenAdd_2_1.FormattingEnabled = True
        Me.cmbKenAdd_2_1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmbKenAdd_2_1.Location = New System.Drawing.Point(122, 83)
        Me.cmbKenAdd_2_1.Name = "cmbKenAdd_2_1"
        Me.cmbKenAdd_2_1.Size = New System.Drawing.Size(106, 20)
        Me.cmbKenAdd_2_1.TabIndex = 5
        Me.txtKenZip_2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKenZip_2.Location = New System.Drawing.Point(312, 163)
        Me.txtKenZip_2.Mask = "000-0000"
        Me.txtKenZip_2.Name = "txtKenZip_2"
        Me.txtKenZip_2.Size = New System.Drawing.Size(85, 19)
        Me.txtKenZip_2.TabIndex = 4
        Me.txtKenZip_2.Visible = False
        Me.btnDaiKenAddCopy2.Location = New System.Drawing.Point(541, 152)
        Me.btnDaiKenAddCopy2.Name = "btnDaiKenAddCopy2"
        Me.btnDaiKenAddCopy2.Size = New System.Drawing.Size(156, 22)
        Me.btnDaiKenAddCopy2.TabIndex = 13
        Me.btnDaiKenAddCopy2.Text = "代表の建築主の住所をコピー"
        Me.btnDaiKenAddCopy2.UseVisualStyleBackColor = True
        Me.txtKenAdd_2_2.BackColor = System.Drawing.Color.White
        Me.txtKenAdd_2_2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtKenAdd_2_2.Location = New System.Drawing.Point(284, 84)
        Me.txtKenAdd_2_2.Name = "txtKenAdd_2_2"
        Me.txtKenAdd_2_2.Size = New System.Drawing.Size(333, 19)
        Me.txtKenAdd_2_2.TabIndex = 6
        Me.btnKenClear2.Location = New System.Drawing.Point(622, 47)
        Me.btnKenClear2.Name = "btnKenClear2"
        Me.btnKenClear2.Size = New System.Drawing.Size(75, 23)
        Me.btnKenClear2.TabIndex = 12
        Me.btnKenClear2.Text = "クリア"
        Me.btnKenClear2.UseVisualStyleBackColor = True
        Me.btnKenSave2.Location = New System.Drawing.Point(622, 25)
        Me.btnKenSave2.Name = "btnKenSave2"
        Me.btnKenSave2.Size = New System.Drawing.Size(75, 23)
        Me.btnKenSave2.TabIndex = 11
        Me.btnKenSave2.Text = "登録"
        Me.btnKenSave2.UseVisualStyleBackColor = True
        Me.btnKenRef2.Location = New System.Drawing.Point(622, 3)
        Me.btnKenRef2.Name = "btnKenRef2"
        Me.btnKenRef2.Size = New System.Drawing.Size(75, 23)
        Me.btnKenRef2.TabIndex = 10
        Me.btnKenRef2.Text = "参照"
        Me.btnKenRef2.UseVisualStyleBackColor = True
        Me.Label156.BackColor = System.Drawing.SystemColors.Control
        Me.Label156.Location = New System.Drawing.Point(240, 84)
        Me.Label156.Name = "Label156"
        Me.Label156.Size = New System.Drawing.Size(43, 19)
        Me.Label156.TabIndex = 88
        Me.Label156.Text = "市区郡"
        Me.Label156.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label157.BackColor = System.Drawing.SystemColors.Control
        Me.Label157.Location = New System.Drawing.Point(2, 164)
        Me.Label157.Name = "Label157"
        Me.Label157.Size = New System.Drawing.Size(90, 19)
        Me.Label157.TabIndex = 87
        Me.Label157.Text = "電話番号"
        Me.Label157.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label157.Visible = False
        Me.Label158.BackColor = System.Drawing.SystemColors.Control
        Me.Label158.Location = New System.Drawing.Point(2, 126)
        Me.Label158.Name = "Label158"
        Me.Label158.Size = New System.Drawing.Size(90, 19)
        Me.Label158.TabIndex = 86
        Me.Label158.Text = "番地"
        Me.Label158.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label159.BackColor = System.Drawing.SystemColors.Control
        Me.Label159.Location = New System.Drawing.Point(2, 106)
        Me.Label159.Name = "Label159"
        Me.Label159.Size = New System.Drawing.Size(90, 19)
        Me.Label159.TabIndex = 85
        Me.Label159.Text = "区町村"
        Me.Label159.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label160.BackColor = System.Drawing.SystemColors.Control
        Me.Label160.Location = New System.Drawing.Point(2, 86)
        Me.Label160.Name = "Label160"
        Me.Label160.Size = New System.Drawing.Size(90, 19)
        Me.Label160.TabIndex = 84
        Me.Label160.Text = "都道府県"
        Me.Label160.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label161.BackColor = System.Drawing.SystemColors.Control
        Me.Label161.Location = New System.Drawing.Point(248, 163)
        Me.Label161.Name = "Label161"
        Me.Label161.Size = New System.Drawing.Size(68, 19)
        Me.Label161.TabIndex = 83
        Me.Label161.Text = "郵便番号"
        Me.Label161.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label161.Visible = False
        Me.Label162.BackColor = System.Drawing.SystemColors.Control
        Me.Label162.Location = New System.Drawing.Point(2, 64)
        Me.Label162.Name = "Label162"
        Me.Label162.Size = New System.Drawing.Size(90, 19)
        Me.Label162.TabIndex = 82
        Me.Label162.Text = "氏名"
        Me.Label162.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label163.BackColor = System.Drawing.SystemColors.Control
        Me.Label163.Location = New System.Drawing.Point(2, 44)
        Me.Label163.Name = "Label163"
        Me.Label163.Size = New System.Drawing.Size(111, 19)
        Me.Label163.TabIndex = 81
        Me.Label163.Text = "氏名のフリガナ(半角)"
        Me.Label163.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label164.BackColor = System.Drawing.SystemColors.Control
        Me.Label164.Location = New System.Drawing.Point(2, 24)
        Me.Label164.Name = "Label164"
        Me.Label164.Size = New System.Drawing.Size(90, 19)
        Me.Label164.TabIndex = 80
        Me.Label164.Text = "会社名"
        Me.Label164.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label165.BackColor = System.Drawing.SystemColors.Control
        Me.Label165.Location = New System.Drawing.Point(2, 4)
        Me.Label165.Name = "Label165"
        Me.Label165.Size = New System.Drawing.Size(118, 19)
        Me.Label165.TabIndex = 79
        Me.Label165.Text = "会社名のフリガナ(半角)"
        Me.Label165.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.txtKenAdd_2_4.BackColor = System.Drawing.Color.White
        Me.txtKenAdd_2_4.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtKenAdd_2_4.Location = New System.Drawing.Point(122, 124)
        Me.txtKenAdd_2_4.Name = "txtKenAdd_2_4"
        Me.txtKenAdd_2_4.Size = New System.Drawing.Size(495, 19)
        Me.txtKenAdd_2_4.TabIndex = 8
        Me.txtKenAdd_2_3.BackColor = System.Drawing.Color.White
        Me.txtKenAdd_2_3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtKenAdd_2_3.Location = New System.Drawing.Point(122, 104)
        Me.txtKenAdd_2_3.Name = "txtKenAdd_2_3"
        Me.txtKenAdd_2_3.Size = New System.Drawing.Size(495, 19)
        Me.txtKenAdd_2_3.TabIndex = 7
        Me.txtKenName_2.BackColor = System.Drawing.Color.White
        Me.txtKenName_2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtKenName_2.Location = New System.Drawing.Point(122, 63)
        Me.txtKenName_2.Name = "txtKenName_2"
        Me.txtKenName_2.Size = New System.Drawing.Size(495, 19)
        Me.txtKenName_2.TabIndex = 3
        Me.txtKenName_K_2.BackColor = System.Drawing.Color.White
        Me.txtKenName_K_2.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtKenName_K_2.Location = New System.Drawing.Point(122, 43)
        Me.txtKenName_K_2.Name = "txtKenName_K_2"
        Me.txtKenName_K_2.Size = New System.Drawing.Size(495, 19)
        Me.txtKenName_K_2.TabIndex = 2
        Me.txtKenComp_2.BackColor = System.Drawing.Color.White
        Me.txtKenComp_2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtKenComp_2.Location = New System.Drawing.Point(122, 23)
        Me.txtKenComp_2.Name = "txtKenComp_2"
        Me.txtKenComp_2.Size = New System.Drawing.Size(495, 19)
        Me.txtKenComp_2.TabIndex = 1
        Me.txtKenComp_K_2.BackColor = System.Drawing.Color.White
        Me.txtKenComp_K_2.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtKenComp_K_2.Location = New System.Drawing.Point(122, 3)
        Me.txtKenComp_K_2.Name = "txtKenComp_K_2"
        Me.txtKenComp_K_2.Size = New System.Drawing.Size(495, 19)
        Me.txtKenComp_K_2.TabIndex = 0
        Me.Label166.BackColor = System.Drawing.SystemColors.Control
        Me.Label166.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label166.ForeColor = System.Drawing.Color.Green
        Me.Label166.Location = New System.Drawing.Point(14, 252)
        Me.Label166.Name = "Label166"
        Me.Label166.Size = New System.Drawing.Size(142, 20)
        Me.Label166.TabIndex = 204
        Me.Label166.Text = "代表者以外の建築主３"
        Me.Label166.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label489.BackColor = System.Drawing.Color.Green
        Me.Label489.ForeColor = System.Drawing.Color.White
        Me.Label489.Location = New System.Drawing.Point(14, 33)
        Me.Label489.Name = "Label489"
        Me.Label489.Size = New System.Drawing.Size(720, 2)
        Me.Label489.TabIndex = 200
        Me.Label489.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.pnlKen1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlKen1.Controls.Add(Me.txtKenComp_K_1)
        Me.pnlKen1.Controls.Add(Me.txtKenTel_1)
        Me.pnlKen1.Controls.Add(Me.cmbKenAdd_1_1)
        Me.pnlKen1.Controls.Add(Me.txtKenZip_1)
        Me.pnlKen1.Controls.Add(Me.btnDaiKenAddCopy1)
        Me.pnlKen1.Controls.Add(Me.txtKenAdd_1_2)
        Me.pnlKen1.Controls.Add(Me.btnKenClear1)
        Me.pnlKen1.Controls.Add(Me.btnKenSave1)
        Me.pnlKen1.Controls.Add(Me.btnKenRef1)
        Me.pnlKen1.Controls.Add(Me.Label145)
        Me.pnlKen1.Controls.Add(Me.Label146)
        Me.pnlKen1.Controls.Add(Me.Label147)
        Me.pnlKen1.Controls.Add(Me.Label148)
        Me.pnlKen1.Controls.Add(Me.Label149)
        Me.pnlKen1.Controls.Add(Me.Label150)
        Me.pnlKen1.Controls.Add(Me.Label151)
        Me.pnlKen1.Controls.Add(Me.Label152)
        Me.pnlKen1.Controls.Add(Me.Label153)
        Me.pnlKen1.Controls.Add(Me.Label154)
        Me.pnlKen1.Controls.Add(Me.txtKenAdd_1_4)
        Me.pnlKen1.Controls.Add(Me.txtKenAdd_1_3)
        Me.pnlKen1.Controls.Add(Me.txtKenName_1)
        Me.pnlKen1.Controls.Add(Me.txtKenName_K_1)
        Me.pnlKen1.Controls.Add(Me.txtKenComp_1)
        Me.pnlKen1.Location = New System.Drawing.Point(16, 43)
        Me.pnlKen1.Name = "pnlKen1"
        Me.pnlKen1.Size = New System.Drawing.Size(707, 190)
        Me.pnlKen1.TabIndex = 0
        Me.txtKenComp_K_1.BackColor = System.Drawing.Color.White
        Me.txtKenComp_K_1.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtKenComp_K_1.Location = New System.Drawing.Point(122, 3)
        Me.txtKenComp_K_1.Name = "txtKenComp_K_1"
        Me.txtKenComp_K_1.Size = New System.Drawing.Size(495, 19)
        Me.txtKenComp_K_1.TabIndex = 0
        Me.txtKenTel_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKenTel_1.Location = New System.Drawing.Point(122, 163)
        Me.txtKenTel_1.Name = "txtKenTel_1"
        Me.txtKenTel_1.Size = New System.Drawing.Size(120, 19)
        Me.txtKenTel_1.TabIndex = 9
        Me.txtKenTel_1.Visible = False
        Me.cmbKenAdd_1_1.FormattingEnabled = True
        Me.cmbKenAdd_1_1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmbKenAdd_1_1.Location = New System.Drawing.Point(122, 83)
        Me.cmbKenAdd_1_1.Name = "cmbKenAdd_1_1"
        Me.cmbKenAdd_1_1.Size = New System.Drawing.Size(106, 20)
        Me.cmbKenAdd_1_1.TabIndex = 5
        Me.txtKenZip_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtKenZip_1.Location = New System.Drawing.Point(312, 166)
        Me.txtKenZip_1.Mask = "000-0000"
        Me.txtKenZip_1.Name = "txtKenZip_1"
        Me.txtKenZip_1.Size = New System.Drawing.Size(85, 19)
        Me.txtKenZip_1.TabIndex = 4
        Me.txtKenZip_1.Visible = False
        Me.btnDaiKenAddCopy1.Location = New System.Drawing.Point(541, 153)
        Me.btnDaiKenAddCopy1.Name = "btnDaiKenAddCopy1"
        Me.btnDaiKenAddCopy1.Size = New System.Drawing.Size(156, 22)
        Me.btnDaiKenAddCopy1.TabIndex = 13
        Me.btnDaiKenAddCopy1.Text = "代表の建築主の住所をコピー"
        Me.btnDaiKenAddCopy1.UseVisualStyleBackColor = True
        Me.txtKenAdd_1_2.BackColor = System.Drawing.Color.White
        Me.txtKenAdd_1_2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtKenAdd_1_2.Location = New System.Drawing.Point(284, 84)
        Me.txtKenAdd_1_2.Name = "txtKenAdd_1_2"
        Me.txtKenAdd_1_2.Size = New System.Drawing.Size(333, 19)
        Me.txtKenAdd_1_2.TabIndex = 6
        Me.btnKenClear1.Location = New System.Drawing.Point(622, 47)
        Me.btnKenClear1.Name = "btnKenClear1"
        Me.btnKenClear1.Size = New System.Drawing.Size(75, 23)
        Me.btnKenClear1.TabIndex = 12
        Me.btnKenClear1.Text = "クリア"
        Me.btnKenClear1.UseVisualStyleBackColor = True
        Me.btnKenSave1.Location = New System.Drawing.Point(622, 25)
        Me.btnKenSave1.Name = "btnKenSave1"
        Me.btnKenSave1.Size = New System.Drawing.Size(75, 23)
        Me.btnKenSave1.TabIndex = 11
        Me.btnKenSave1.Text = "登録"
        Me.btnKenSave1.UseVisualStyleBackColor = True
        Me.btnKenRef1.Location = New System.Drawing.Point(622, 3)
        Me.btnKenRef1.Name = "btnKenRef1"
        Me.btnKenRef1.Size = New System.Drawing.Size(75, 23)
        Me.btnKenRef1.TabIndex = 10
        Me.btnKenRef1.Text = "参照"
        Me.btnKenRef1.UseVisualStyleBackColor = True
        Me.Label145.BackColor = System.Drawing.SystemColors.Control
        Me.Label145.Location = New System.Drawing.Point(240, 84)
        Me.Label145.Name = "Label145"
        Me.Label145.Size = New System.Drawing.Size(43, 19)
        Me.Label145.TabIndex = 88
        Me.Label145.Text = "市区郡"
        Me.Label145.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label146.BackColor = System.Drawing.SystemColors.Control
        Me.Label146.Location = New System.Drawing.Point(2, 164)
        Me.Label146.Name = "Label146"
        Me.Label146.Size = New System.Drawing.Size(90, 19)
        Me.Label146.TabIndex = 87
        Me.Label146.Text = "電話番号"
        Me.Label146.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label146.Visible = False
        Me.Label147.BackColor = System.Drawing.SystemColors.Control
        Me.Label147.Location = New System.Drawing.Point(2, 127)
        Me.Label147.Name = "Label147"
        Me.Label147.Size = New System.Drawing.Size(90, 19)
        Me.Label147.TabIndex = 86
        Me.Label147.Text = "番地"
        Me.Label147.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label148.BackColor = System.Drawing.SystemColors.Control
        Me.Label148.Location = New System.Drawing.Point(2, 107)
        Me.Label148.Name = "Label148"
        Me.Label148.Size = New System.Drawing.Size(90, 19)
        Me.Label148.TabIndex = 85
        Me.Label148.Text = "区町村"
        Me.Label148.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label149.BackColor = System.Drawing.SystemColors.Control
        Me.Label149.Location = New System.Drawing.Point(2, 87)
        Me.Label149.Name = "Label149"
        Me.Label149.Size = New System.Drawing.Size(90, 19)
        Me.Label149.TabIndex = 84
        Me.Label149.Text = "都道府県"
        Me.Label149.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label150.BackColor = System.Drawing.SystemColors.Control
        Me.Label150.Location = New System.Drawing.Point(248, 167)
        Me.Label150.Name = "Label150"
        Me.Label150.Size = New System.Drawing.Size(68, 19)
        Me.Label150.TabIndex = 83
        Me.Label150.Text = "郵便番号"
        Me.Label150.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label150.Visible = False
        Me.Label151.BackColor = System.Drawing.SystemColors.Control
        Me.Label151.Location = New System.Drawing.Point(2, 64)
        Me.Label151.Name = "Label151"
        Me.Label151.Size = New System.Drawing.Size(90, 19)
        Me.Label151.TabIndex = 82
        Me.Label151.Text = "氏名"
        Me.Label151.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label152.BackColor = System.Drawing.SystemColors.Control
        Me.Label152.Location = New System.Drawing.Point(2, 44)
        Me.Label152.Name = "Label152"
        Me.Label152.Size = New System.Drawing.Size(117, 19)
        Me.Label152.TabIndex = 81
        Me.Label152.Text = "氏名のフリガナ(半角)"
        Me.Label152.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label153.BackColor = System.Drawing.SystemColors.Control
        Me.Label153.Location = New System.Drawing.Point(2, 24)
        Me.Label153.Name = "Label153"
        Me.Label153.Size = New System.Drawing.Size(90, 19)
        Me.Label153.TabIndex = 80
        Me.Label153.Text = "会社名"
        Me.Label153.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label154.BackColor = System.Drawing.SystemColors.Control
        Me.Label154.Location = New System.Drawing.Point(2, 4)
        Me.Label154.Name = "Label154"
        Me.Label154.Size = New System.Drawing.Size(121, 19)
        Me.Label154.TabIndex = 79
        Me.Label154.Text = "会社名のフリガナ(半角)"
        Me.Label154.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.txtKenAdd_1_4.BackColor = System.Drawing.Color.White
        Me.txtKenAdd_1_4.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtKenAdd_1_4.Location = New System.Drawing.Point(122, 124)
        Me.txtKenAdd_1_4.Name = "txtKenAdd_1_4"
        Me.txtKenAdd_1_4.Size = New System.Drawing.Size(495, 19)
        Me.txtKenAdd_1_4.TabIndex = 8
        Me.txtKenAdd_1_3.BackColor = System.Drawing.Color.White
        Me.txtKenAdd_1_3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtKenAdd_1_3.Location = New System.Drawing.Point(122, 104)
        Me.txtKenAdd_1_3.Name = "txtKenAdd_1_3"
        Me.txtKenAdd_1_3.Size = New System.Drawing.Size(495, 19)
        Me.txtKenAdd_1_3.TabIndex = 7
        Me.txtKenName_1.BackColor = System.Drawing.Color.White
        Me.txtKenName_1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtKenName_1.Location = New System.Drawing.Point(122, 63)
        Me.txtKenName_1.Name = "txtKenName_1"
        Me.txtKenName_1.Size = New System.Drawing.Size(495, 19)
        Me.txtKenName_1.TabIndex = 3
        Me.txtKenName_K_1.BackColor = System.Drawing.Color.White
        Me.txtKenName_K_1.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtKenName_K_1.Location = New System.Drawing.Point(122, 43)
        Me.txtKenName_K_1.Name = "txtKenName_K_1"
        Me.txtKenName_K_1.Size = New System.Drawing.Size(495, 19)
        Me.txtKenName_K_1.TabIndex = 2
        Me.txtKenComp_1.BackColor = System.Drawing.Color.White
        Me.txtKenComp_1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtKenComp_1.Location = New System.Drawing.Point(122, 23)
        Me.txtKenComp_1.Name = "txtKenComp_1"
        Me.txtKenComp_1.Size = New System.Drawing.Size(495, 19)
        Me.txtKenComp_1.TabIndex = 1
        Me.Label155.BackColor = System.Drawing.SystemColors.Control
        Me.Label155.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label155.ForeColor = System.Drawing.Color.Green
        Me.Label155.Location = New System.Drawing.Point(14, 13)
        Me.Label155.Name = "Label155"
        Me.Label155.Size = New System.Drawing.Size(142, 20)
        Me.Label155.TabIndex = 199
        Me.Label155.Text = "代表者以外の建築主２"
        Me.Label155.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TabFukuSek.AutoScroll = True
        Me.TabFukuSek.AutoScrollMargin = New System.Drawing.Size(10, 10)
        Me.TabFukuSek.AutoScrollMinSize = New System.Drawing.Size(700, 1250)
        Me.TabFukuSek.BackColor = System.Drawing.SystemColors.Control
        Me.TabFukuSek.Controls.Add(Me.pnlFukuSek)
        Me.TabFukuSek.Location = New System.Drawing.Point(4, 22)
        Me.TabFukuSek.Name = "TabFukuSek"
        Me.TabFukuSek.Padding = New System.Windows.Forms.Padding(3)
        Me.TabFukuSek.Size = New System.Drawing.Size(895, 725)
        Me.TabFukuSek.TabIndex = 4
        Me.TabFukuSek.Text = "代表以外の設計者"
        Me.pnlFukuSek.BackColor = System.Drawing.SystemColors.Control
        Me.pnlFukuSek.Controls.Add(Me.Panel15)
        Me.pnlFukuSek.Controls.Add(Me.lblGaiSek5)
        Me.pnlFukuSek.Controls.Add(Me.btnAllCopySek)
        Me.pnlFukuSek.Controls.Add(Me.lblGaiSekEtc)
        Me.pnlFukuSek.Controls.Add(Me.lblGaiSek4)
        Me.pnlFukuSek.Controls.Add(Me.lblGaiSek3)
        Me.pnlFukuSek.Controls.Add(Me.lblGaiSek2)
        Me.pnlFukuSek.Controls.Add(Me.lblGaiSek1)
        Me.pnlFukuSek.Controls.Add(Me.Label498)
        Me.pnlFukuSek.Controls.Add(Me.pnlSek5)
        Me.pnlFukuSek.Controls.Add(Me.Label284)
        Me.pnlFukuSek.Controls.Add(Me.Label497)
        Me.pnlFukuSek.Controls.Add(Me.Label68)
        Me.pnlFukuSek.Controls.Add(Me.Label496)
        Me.pnlFukuSek.Controls.Add(Me.pnlSek4)
        Me.pnlFukuSek.Controls.Add(Me.Label267)
        Me.pnlFukuSek.Controls.Add(Me.pnlSek3)
        Me.pnlFukuSek.Controls.Add(Me.Label3)
        Me.pnlFukuSek.Controls.Add(Me.Label250)
        Me.pnlFukuSek.Controls.Add(Me.Label495)
        Me.pnlFukuSek.Controls.Add(Me.Label494)
        Me.pnlFukuSek.Controls.Add(Me.pnlSek2)
        Me.pnlFukuSek.Controls.Add(Me.Label233)
        Me.pnlFukuSek.Controls.Add(Me.pnlSek1)
        Me.pnlFukuSek.Controls.Add(Me.Label216)
        Me.pnlFukuSek.Location = New System.Drawing.Point(12, 3)
        Me.pnlFukuSek.Name = "pnlFukuSek"
        Me.pnlFukuSek.Size = New System.Drawing.Size(748, 1455)
        Me.pnlFukuSek.TabIndex = 200
        Me.Panel15.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel15.Controls.Add(Me.txtSekEtc3)
        Me.Panel15.Controls.Add(Me.txtSekEtc2)
        Me.Panel15.Controls.Add(Me.txtSekEtc1)
        Me.Panel15.Location = New System.Drawing.Point(16, 824)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(623, 70)
        Me.Panel15.TabIndex = 5
        Me.txtSekEtc3.BackColor = System.Drawing.Color.White
        Me.txtSekEtc3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSekEtc3.Location = New System.Drawing.Point(122, 43)
        Me.txtSekEtc3.Name = "txtSekEtc3"
        Me.txtSekEtc3.Size = New System.Drawing.Size(496, 19)
        Me.txtSekEtc3.TabIndex = 2
        Me.txtSekEtc2.BackColor = System.Drawing.Color.White
        Me.txtSekEtc2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSekEtc2.Location = New System.Drawing.Point(122, 23)
        Me.txtSekEtc2.Name = "txtSekEtc2"
        Me.txtSekEtc2.Size = New System.Drawing.Size(496, 19)
        Me.txtSekEtc2.TabIndex = 1
        Me.txtSekEtc1.BackColor = System.Drawing.Color.White
        Me.txtSekEtc1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtSekEtc1.Location = New System.Drawing.Point(122, 3)
        Me.txtSekEtc1.Name = "txtSekEtc1"
        Me.txtSekEtc1.Size = New System.Drawing.Size(495, 19)
        Me.txtSekEtc1.TabIndex = 0
        Me.lblGaiSek5.BackColor = System.Drawing.Color.Red
        Me.lblGaiSek5.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGaiSek5.ForeColor = System.Drawing.Color.White
        Me.lblGaiSek5.Location = New System.Drawing.Point(170, 1200)
        Me.lblGaiSek5.Name = "lblGaiSek5"
        Me.lblGaiSek5.Size = New System.Drawing.Size(55, 13)
        Me.lblGaiSek5.TabIndex = 249
        Me.lblGaiSek5.Text = "外字あり"
        Me.lblGaiSek5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblGaiSek5.Visible = False
        Me.btnAllCopySek.Location = New System.Drawing.Point(593, 5)
        Me.btnAllCopySek.Name = "btnAllCopySek"
        Me.btnAllCopySek.Size = New System.Drawing.Size(120, 23)
        Me.btnAllCopySek.TabIndex = 0
        Me.btnAllCopySek.TabStop = False
        Me.btnAllCopySek.Text = "設計から一括コピー"
        Me.btnAllCopySek.UseVisualStyleBackColor = True
        Me.lblGaiSekEtc.BackColor = System.Drawing.Color.Red
        Me.lblGaiSekEtc.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGaiSekEtc.ForeColor = System.Drawing.Color.White
        Me.lblGaiSekEtc.Location = New System.Drawing.Point(170, 796)
        Me.lblGaiSekEtc.Name = "lblGaiSekEtc"
        Me.lblGaiSekEtc.Size = New System.Drawing.Size(55, 13)
        Me.lblGaiSekEtc.TabIndex = 249
        Me.lblGaiSekEtc.Text = "外字あり"
        Me.lblGaiSekEtc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblGaiSekEtc.Visible = False
        Me.lblGaiSek4.BackColor = System.Drawing.Color.Red
        Me.lblGaiSek4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGaiSek4.ForeColor = System.Drawing.Color.White
        Me.lblGaiSek4.Location = New System.Drawing.Point(170, 931)
        Me.lblGaiSek4.Name = "lblGaiSek4"
        Me.lblGaiSek4.Size = New System.Drawing.Size(55, 13)
        Me.lblGaiSek4.TabIndex = 249
        Me.lblGaiSek4.Text = "外字あり"
        Me.lblGaiSek4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblGaiSek4.Visible = False
        Me.lblGaiSek3.BackColor = System.Drawing.Color.Red
        Me.lblGaiSek3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGaiSek3.ForeColor = System.Drawing.Color.White
        Me.lblGaiSek3.Location = New System.Drawing.Point(170, 533)
        Me.lblGaiSek3.Name = "lblGaiSek3"
        Me.lblGaiSek3.Size = New System.Drawing.Size(55, 13)
        Me.lblGaiSek3.TabIndex = 249
        Me.lblGaiSek3.Text = "外字あり"
        Me.lblGaiSek3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblGaiSek3.Visible = False
        Me.lblGaiSek2.BackColor = System.Drawing.Color.Red
        Me.lblGaiSek2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGaiSek2.ForeColor = System.Drawing.Color.White
        Me.lblGaiSek2.Location = New System.Drawing.Point(170, 278)
        Me.lblGaiSek2.Name = "lblGaiSek2"
        Me.lblGaiSek2.Size = New System.Drawing.Size(55, 13)
        Me.lblGaiSek2.TabIndex = 249
        Me.lblGaiSek2.Text = "外字あり"
        Me.lblGaiSek2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblGaiSek2.Visible = False
        Me.lblGaiSek1.BackColor = System.Drawing.Color.Red
        Me.lblGaiSek1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGaiSek1.ForeColor = System.Drawing.Color.White
        Me.lblGaiSek1.Location = New System.Drawing.Point(170, 17)
        Me.lblGaiSek1.Name = "lblGaiSek1"
        Me.lblGaiSek1.Size = New System.Drawing.Size(55, 13)
        Me.lblGaiSek1.TabIndex = 249
        Me.lblGaiSek1.Text = "外字あり"
        Me.lblGaiSek1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblGaiSek1.Visible = False
        Me.Label498.BackColor = System.Drawing.Color.Green
        Me.Label498.ForeColor = System.Drawing.Color.White
        Me.Label498.Location = New System.Drawing.Point(14, 1216)
        Me.Label498.Name = "Label498"
        Me.Label498.Size = New System.Drawing.Size(720, 2)
        Me.Label498.TabIndex = 221
        Me.Label498.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label498.Visible = False
        Me.pnlSek5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlSek5.Controls.Add(Me.btnDaiSekAddCopy5)
        Me.pnlSek5.Controls.Add(Me.Label258)
        Me.pnlSek5.Controls.Add(Me.cmbSekShikakuTouroku_5)
        Me.pnlSek5.Controls.Add(Me.txtSekComp_K_5)
        Me.pnlSek5.Controls.Add(Me.txtSekName_K_5)
        Me.pnlSek5.Controls.Add(Me.cmbSekShikaku_5)
        Me.pnlSek5.Controls.Add(Me.Label259)
        Me.pnlSek5.Controls.Add(Me.txtSekTel_5)
        Me.pnlSek5.Controls.Add(Me.cmbSekAdd_5_1)
        Me.pnlSek5.Controls.Add(Me.txtSekZip_5)
        Me.pnlSek5.Controls.Add(Me.btnSekClear5)
        Me.pnlSek5.Controls.Add(Me.btnSekSave5)
        Me.pnlSek5.Controls.Add(Me.btnSekRef5)
        Me.pnlSek5.Controls.Add(Me.Label268)
        Me.pnlSek5.Controls.Add(Me.Label269)
        Me.pnlSek5.Controls.Add(Me.Label270)
        Me.pnlSek5.Controls.Add(Me.Label271)
        Me.pnlSek5.Controls.Add(Me.txtSekAdd_5_4)
        Me.pnlSek5.Controls.Add(Me.txtSekAdd_5_3)
        Me.pnlSek5.Controls.Add(Me.Label272)
        Me.pnlSek5.Controls.Add(Me.txtSekAdd_5_2)
        Me.pnlSek5.Controls.Add(Me.Label273)
        Me.pnlSek5.Controls.Add(Me.Label278)
        Me.pnlSek5.Controls.Add(Me.txtSekName_5)
        Me.pnlSek5.Controls.Add(Me.Label279)
        Me.pnlSek5.Controls.Add(Me.txtSekComp_5)
        Me.pnlSek5.Controls.Add(Me.Label280)
        Me.pnlSek5.Controls.Add(Me.txtSekShikakuNo_5)
        Me.pnlSek5.Controls.Add(Me.Label281)
        Me.pnlSek5.Controls.Add(Me.Label282)
        Me.pnlSek5.Controls.Add(Me.Label283)
        Me.pnlSek5.Location = New System.Drawing.Point(16, 1226)
        Me.pnlSek5.Name = "pnlSek5"
        Me.pnlSek5.Size = New System.Drawing.Size(708, 218)
        Me.pnlSek5.TabIndex = 4
        Me.pnlSek5.Visible = False
        Me.btnDaiSekAddCopy5.Location = New System.Drawing.Point(527, 178)
        Me.btnDaiSekAddCopy5.Name = "btnDaiSekAddCopy5"
        Me.btnDaiSekAddCopy5.Size = New System.Drawing.Size(168, 22)
        Me.btnDaiSekAddCopy5.TabIndex = 253
        Me.btnDaiSekAddCopy5.Text = "代表の設計者の住所をコピー"
        Me.btnDaiSekAddCopy5.UseVisualStyleBackColor = True
        Me.Label258.BackColor = System.Drawing.SystemColors.Control
        Me.Label258.Location = New System.Drawing.Point(2, 67)
        Me.Label258.Name = "Label258"
        Me.Label258.Size = New System.Drawing.Size(111, 19)
        Me.Label258.TabIndex = 173
        Me.Label258.Text = "氏名のフリガナ(半角)"
        Me.Label258.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmbSekShikakuTouroku_5.FormattingEnabled = True
        Me.cmbSekShikakuTouroku_5.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmbSekShikakuTouroku_5.Location = New System.Drawing.Point(318, 2)
        Me.cmbSekShikakuTouroku_5.Name = "cmbSekShikakuTouroku_5"
        Me.cmbSekShikakuTouroku_5.Size = New System.Drawing.Size(106, 20)
        Me.cmbSekShikakuTouroku_5.TabIndex = 1
        Me.txtSekComp_K_5.BackColor = System.Drawing.Color.White
        Me.txtSekComp_K_5.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtSekComp_K_5.Location = New System.Drawing.Point(122, 26)
        Me.txtSekComp_K_5.Name = "txtSekComp_K_5"
        Me.txtSekComp_K_5.Size = New System.Drawing.Size(495, 19)
        Me.txtSekComp_K_5.TabIndex = 3
        Me.txtSekName_K_5.BackColor = System.Drawing.Color.White
        Me.txtSekName_K_5.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtSekName_K_5.Location = New System.Drawing.Point(122, 66)
        Me.txtSekName_K_5.Name = "txtSekName_K_5"
        Me.txtSekName_K_5.Size = New System.Drawing.Size(495, 19)
        Me.txtSekName_K_5.TabIndex = 5
        Me.cmbSekShikaku_5.FormattingEnabled = True
        Me.cmbSekShikaku_5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.cmbSekShikaku_5.Location = New System.Drawing.Point(122, 2)
        Me.cmbSekShikaku_5.Name = "cmbSekShikaku_5"
        Me.cmbSekShikaku_5.Size = New System.Drawing.Size(106, 20)
        Me.cmbSekShikaku_5.TabIndex = 0
        Me.Label259.BackColor = System.Drawing.SystemColors.Control
        Me.Label259.Location = New System.Drawing.Point(2, 27)
        Me.Label259.Name = "Label259"
        Me.Label259.Size = New System.Drawing.Size(123, 19)
        Me.Label259.TabIndex = 172
        Me.Label259.Text = "会社名のフリガナ(半角)"
        Me.Label259.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.txtSekTel_5.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSekTel_5.Location = New System.Drawing.Point(122, 186)
        Me.txtSekTel_5.Name = "txtSekTel_5"
        Me.txtSekTel_5.Size = New System.Drawing.Size(120, 19)
        Me.txtSekTel_5.TabIndex = 12
        Me.txtSekTel_5.Visible = False
        Me.cmbSekAdd_5_1.FormattingEnabled = True
        Me.cmbSekAdd_5_1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmbSekAdd_5_1.Location = New System.Drawing.Point(122, 106)
        Me.cmbSekAdd_5_1.Name = "cmbSekAdd_5_1"
        Me.cmbSekAdd_5_1.Size = New System.Drawing.Size(106, 20)
        Me.cmbSekAdd_5_1.TabIndex = 8
        Me.txtSekZip_5.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtSekZip_5.Location = New System.Drawing.Point(307, 186)
        Me.txtSekZip_5.Mask = "000-0000"
        Me.txtSekZip_5.Name = "txtSekZip_5"
        Me.txtSekZip_5.Size = New System.Drawing.Size(85, 19)
        Me.txtSekZip_5.TabIndex = 7
        Me.txtSekZip_5.Visible = False
        Me.btnSekClear5.Location = New System.Drawing.Point(622, 47)
        Me.btnSekClear5.Name = "btnSekClear5"
        Me.btnSekClear5.Size = New System.Drawing.Size(75, 23)
        Me.btnSekClear5.TabIndex = 15
        Me.btnSekClear5.Text = "クリア"
        Me.btnSekClear5.UseVisualStyleBackColor = True
        Me.btnSekSave5.Location = New System.Drawing.Point(622, 25)
        Me.btnSekSave5.Name = "btnSekSave5"
        Me.btnSekSave5.Size = New System.Drawing.Size(75, 23)
        Me.btnSekSave5.TabIndex = 14
        Me.btnSekSave5.Text = "登録"
        Me.btnSekSave5.UseVisualStyleBackColor = True
        Me.btnSekRef5.Location = New System.Drawing.Point(622, 3)
        Me.btnSekRef5.Name = "btnSekRef5"
        Me.btnSekRef5.Size = New System.Drawing.Size(75, 23)
        Me.btnSekRef5.TabIndex = 13
        Me.btnSekRef5.Text = "参照"
        Me.btnSekRef5.UseVisualStyleBackColor = True
        Me.Label268.BackColor = System.Drawing.SystemColors.Control
        Me.Label268.Location = New System.Drawing.Point(2, 186)
        Me.Label268.Name = "Label268"
        Me.Label268.Size = New System.Drawing.Size(90, 19)
        Me.Label268.TabIndex = 159
        Me.Label268.Text = "電話番号"
        Me.Label268.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label268.Visible = False
        Me.Label269.BackColor = System.Drawing.SystemColors.Control
        Me.Label269.Location = New System.Drawing.Point(2, 148)
        Me.Label269.Name = "Label269"
        Me.Label269.Size = New System.Drawing.Size(90, 19)
        Me.Label269.TabIndex = 126
        Me.Label269.Text = "番地"
        Me.Label269.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label270.BackColor = System.Drawing.SystemColors.Control
        Me.Label270.Location = New System.Drawing.Point(2, 128)
        Me.Label270.Name = "Label270"
        Me.Label270.Size = New System.Drawing.Size(90, 19)
        Me.Label270.TabIndex = 125
        Me.Label270.Text = "区町村"
        Me.Label270.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label271.BackColor = System.Drawing.SystemColors.Control
        Me.Label271.Location = New System.Drawing.Point(240, 107)
        Me.Label271.Name = "Label271"
        Me.Label271.Size = New System.Drawing.Size(43, 19)
        Me.Label271.TabIndex = 124
        Me.Label271.Text = "市区郡"
        Me.Label271.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.txtSekAdd_5_4.BackColor = System.Drawing.Color.White
        Me.txtSekAdd_5_4.ImeMode = System.Windows.Forms.ImeMode.Hiragana
    End Sub
End Class
End Namespace
