Namespace WELDATIA
Partial Class AboutPersonsWorkPage
    Inherits WELDATIA.WorkPageFormBase

    '''<summary>
    ''' デザイナ サポートに必要なメソッドです。このメソッドの内容を
    ''' コード エディタで変更しないでください。
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart10()
        Me.lblGaiIra4.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGaiIra4.ForeColor = System.Drawing.Color.White
        Me.lblGaiIra4.Location = New System.Drawing.Point(140, 730)
        Me.lblGaiIra4.Name = "lblGaiIra4"
        Me.lblGaiIra4.Size = New System.Drawing.Size(55, 13)
        Me.lblGaiIra4.TabIndex = 252
        Me.lblGaiIra4.Text = "外字あり"
        Me.lblGaiIra4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblGaiIra4.Visible = False
        '
        'lblGaiIra3
        '
        Me.lblGaiIra3.BackColor = System.Drawing.Color.Red
        Me.lblGaiIra3.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGaiIra3.ForeColor = System.Drawing.Color.White
        Me.lblGaiIra3.Location = New System.Drawing.Point(140, 493)
        Me.lblGaiIra3.Name = "lblGaiIra3"
        Me.lblGaiIra3.Size = New System.Drawing.Size(55, 13)
        Me.lblGaiIra3.TabIndex = 252
        Me.lblGaiIra3.Text = "外字あり"
        Me.lblGaiIra3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblGaiIra3.Visible = False
        '
        'lblGaiIra2
        '
        Me.lblGaiIra2.BackColor = System.Drawing.Color.Red
        Me.lblGaiIra2.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGaiIra2.ForeColor = System.Drawing.Color.White
        Me.lblGaiIra2.Location = New System.Drawing.Point(140, 256)
        Me.lblGaiIra2.Name = "lblGaiIra2"
        Me.lblGaiIra2.Size = New System.Drawing.Size(55, 13)
        Me.lblGaiIra2.TabIndex = 252
        Me.lblGaiIra2.Text = "外字あり"
        Me.lblGaiIra2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblGaiIra2.Visible = False
        '
        'lblGaiIra1
        '
        Me.lblGaiIra1.BackColor = System.Drawing.Color.Red
        Me.lblGaiIra1.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblGaiIra1.ForeColor = System.Drawing.Color.White
        Me.lblGaiIra1.Location = New System.Drawing.Point(140, 17)
        Me.lblGaiIra1.Name = "lblGaiIra1"
        Me.lblGaiIra1.Size = New System.Drawing.Size(55, 13)
        Me.lblGaiIra1.TabIndex = 252
        Me.lblGaiIra1.Text = "外字あり"
        Me.lblGaiIra1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblGaiIra1.Visible = False
        '
        'Label644
        '
        Me.Label644.BackColor = System.Drawing.Color.Green
        Me.Label644.ForeColor = System.Drawing.Color.White
        Me.Label644.Location = New System.Drawing.Point(14, 983)
        Me.Label644.Name = "Label644"
        Me.Label644.Size = New System.Drawing.Size(720, 2)
        Me.Label644.TabIndex = 220
        Me.Label644.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label644.Visible = False
        '
        'Panel21
        '
        Me.Panel21.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel21.Controls.Add(Me.btnIraAddCopy5)
        Me.Panel21.Controls.Add(Me._iraSel5)
        Me.Panel21.Controls.Add(Me.txtIraTel_5)
        Me.Panel21.Controls.Add(Me.cmbIraAdd_5_1)
        Me.Panel21.Controls.Add(Me.txtIraZip_5)
        Me.Panel21.Controls.Add(Me.btnIraClear5)
        Me.Panel21.Controls.Add(Me.btnIraSave5)
        Me.Panel21.Controls.Add(Me.btnIraRef5)
        Me.Panel21.Controls.Add(Me.Label645)
        Me.Panel21.Controls.Add(Me.Label646)
        Me.Panel21.Controls.Add(Me.Label647)
        Me.Panel21.Controls.Add(Me.Label648)
        Me.Panel21.Controls.Add(Me.Label649)
        Me.Panel21.Controls.Add(Me.Label650)
        Me.Panel21.Controls.Add(Me.Label651)
        Me.Panel21.Controls.Add(Me.Label652)
        Me.Panel21.Controls.Add(Me.Label653)
        Me.Panel21.Controls.Add(Me.Label654)
        Me.Panel21.Controls.Add(Me.txtIraAdd_5_4)
        Me.Panel21.Controls.Add(Me.txtIraAdd_5_3)
        Me.Panel21.Controls.Add(Me.txtIraAdd_5_2)
        Me.Panel21.Controls.Add(Me.txtIraName_5)
        Me.Panel21.Controls.Add(Me.txtIraName_K_5)
        Me.Panel21.Controls.Add(Me.txtIraComp_5)
        Me.Panel21.Controls.Add(Me.txtIraComp_K_5)
        Me.Panel21.Location = New System.Drawing.Point(16, 994)
        Me.Panel21.Name = "Panel21"
        Me.Panel21.Size = New System.Drawing.Size(718, 190)
        Me.Panel21.TabIndex = 216
        Me.Panel21.Visible = False
        '
        'btnIraAddCopy5
        '
        Me.btnIraAddCopy5.Location = New System.Drawing.Point(529, 152)
        Me.btnIraAddCopy5.Name = "btnIraAddCopy5"
        Me.btnIraAddCopy5.Size = New System.Drawing.Size(168, 22)
        Me.btnIraAddCopy5.TabIndex = 14
        Me.btnIraAddCopy5.Text = "代表の依頼者の住所をコピー"
        Me.btnIraAddCopy5.UseVisualStyleBackColor = True
        '
        '_iraSel5
        '
        Me._iraSel5.AutoSize = True
        Me._iraSel5.Location = New System.Drawing.Point(622, 72)
        Me._iraSel5.Name = "_iraSel5"
        Me._iraSel5.Size = New System.Drawing.Size(96, 40)
        Me._iraSel5.TabIndex = 13
        Me._iraSel5.Text = "依頼書表紙、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "申請書第一面" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "に表記する"
        Me._iraSel5.UseVisualStyleBackColor = True
        '
        'txtIraTel_5
        '
        Me.txtIraTel_5.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtIraTel_5.Location = New System.Drawing.Point(122, 163)
        Me.txtIraTel_5.Name = "txtIraTel_5"
        Me.txtIraTel_5.Size = New System.Drawing.Size(120, 19)
        Me.txtIraTel_5.TabIndex = 9
        Me.txtIraTel_5.Visible = False
        '
        'cmbIraAdd_5_1
        '
        Me.cmbIraAdd_5_1.FormattingEnabled = True
        Me.cmbIraAdd_5_1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmbIraAdd_5_1.Location = New System.Drawing.Point(122, 84)
        Me.cmbIraAdd_5_1.Name = "cmbIraAdd_5_1"
        Me.cmbIraAdd_5_1.Size = New System.Drawing.Size(106, 20)
        Me.cmbIraAdd_5_1.TabIndex = 5
        '
        'txtIraZip_5
        '
        Me.txtIraZip_5.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtIraZip_5.Location = New System.Drawing.Point(368, 161)
        Me.txtIraZip_5.Mask = "000-0000"
        Me.txtIraZip_5.Name = "txtIraZip_5"
        Me.txtIraZip_5.Size = New System.Drawing.Size(85, 19)
        Me.txtIraZip_5.TabIndex = 4
        Me.txtIraZip_5.Visible = False
        '
        'btnIraClear5
        '
        Me.btnIraClear5.Location = New System.Drawing.Point(622, 47)
        Me.btnIraClear5.Name = "btnIraClear5"
        Me.btnIraClear5.Size = New System.Drawing.Size(75, 23)
        Me.btnIraClear5.TabIndex = 12
        Me.btnIraClear5.Text = "クリア"
        Me.btnIraClear5.UseVisualStyleBackColor = True
        '
        'btnIraSave5
        '
        Me.btnIraSave5.Location = New System.Drawing.Point(622, 25)
        Me.btnIraSave5.Name = "btnIraSave5"
        Me.btnIraSave5.Size = New System.Drawing.Size(75, 23)
        Me.btnIraSave5.TabIndex = 11
        Me.btnIraSave5.Text = "登録"
        Me.btnIraSave5.UseVisualStyleBackColor = True
        '
        'btnIraRef5
        '
        Me.btnIraRef5.Location = New System.Drawing.Point(622, 3)
        Me.btnIraRef5.Name = "btnIraRef5"
        Me.btnIraRef5.Size = New System.Drawing.Size(75, 23)
        Me.btnIraRef5.TabIndex = 10
        Me.btnIraRef5.Text = "参照"
        Me.btnIraRef5.UseVisualStyleBackColor = True
        '
        'Label645
        '
        Me.Label645.BackColor = System.Drawing.SystemColors.Control
        Me.Label645.Location = New System.Drawing.Point(240, 86)
        Me.Label645.Name = "Label645"
        Me.Label645.Size = New System.Drawing.Size(43, 19)
        Me.Label645.TabIndex = 88
        Me.Label645.Text = "市区郡"
        Me.Label645.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label646
        '
        Me.Label646.BackColor = System.Drawing.SystemColors.Control
        Me.Label646.Location = New System.Drawing.Point(2, 164)
        Me.Label646.Name = "Label646"
        Me.Label646.Size = New System.Drawing.Size(90, 19)
        Me.Label646.TabIndex = 87
        Me.Label646.Text = "電話番号"
        Me.Label646.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label646.Visible = False
        '
        'Label647
        '
        Me.Label647.BackColor = System.Drawing.SystemColors.Control
        Me.Label647.Location = New System.Drawing.Point(2, 126)
        Me.Label647.Name = "Label647"
        Me.Label647.Size = New System.Drawing.Size(90, 19)
        Me.Label647.TabIndex = 86
        Me.Label647.Text = "番地"
        Me.Label647.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label648
        '
        Me.Label648.BackColor = System.Drawing.SystemColors.Control
        Me.Label648.Location = New System.Drawing.Point(2, 106)
        Me.Label648.Name = "Label648"
        Me.Label648.Size = New System.Drawing.Size(90, 19)
        Me.Label648.TabIndex = 85
        Me.Label648.Text = "区町村"
        Me.Label648.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label649
        '
        Me.Label649.BackColor = System.Drawing.SystemColors.Control
        Me.Label649.Location = New System.Drawing.Point(2, 86)
        Me.Label649.Name = "Label649"
        Me.Label649.Size = New System.Drawing.Size(90, 19)
        Me.Label649.TabIndex = 84
        Me.Label649.Text = "都道府県"
        Me.Label649.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label650
        '
        Me.Label650.BackColor = System.Drawing.SystemColors.Control
        Me.Label650.Location = New System.Drawing.Point(248, 163)
        Me.Label650.Name = "Label650"
        Me.Label650.Size = New System.Drawing.Size(90, 19)
        Me.Label650.TabIndex = 83
        Me.Label650.Text = "郵便番号"
        Me.Label650.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label650.Visible = False
        '
        'Label651
        '
        Me.Label651.BackColor = System.Drawing.SystemColors.Control
        Me.Label651.Location = New System.Drawing.Point(2, 64)
        Me.Label651.Name = "Label651"
        Me.Label651.Size = New System.Drawing.Size(90, 19)
        Me.Label651.TabIndex = 82
        Me.Label651.Text = "氏名"
        Me.Label651.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label652
        '
        Me.Label652.BackColor = System.Drawing.SystemColors.Control
        Me.Label652.Location = New System.Drawing.Point(2, 44)
        Me.Label652.Name = "Label652"
        Me.Label652.Size = New System.Drawing.Size(107, 19)
        Me.Label652.TabIndex = 81
        Me.Label652.Text = "氏名のフリガナ(半角)"
        Me.Label652.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label653
        '
        Me.Label653.BackColor = System.Drawing.SystemColors.Control
        Me.Label653.Location = New System.Drawing.Point(2, 24)
        Me.Label653.Name = "Label653"
        Me.Label653.Size = New System.Drawing.Size(90, 19)
        Me.Label653.TabIndex = 80
        Me.Label653.Text = "会社名"
        Me.Label653.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label654
        '
        Me.Label654.BackColor = System.Drawing.SystemColors.Control
        Me.Label654.Location = New System.Drawing.Point(2, 4)
        Me.Label654.Name = "Label654"
        Me.Label654.Size = New System.Drawing.Size(121, 19)
        Me.Label654.TabIndex = 79
        Me.Label654.Text = "会社名のフリガナ(半角)"
        Me.Label654.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtIraAdd_5_4
        '
        Me.txtIraAdd_5_4.BackColor = System.Drawing.Color.White
        Me.txtIraAdd_5_4.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtIraAdd_5_4.Location = New System.Drawing.Point(122, 125)
        Me.txtIraAdd_5_4.Name = "txtIraAdd_5_4"
        Me.txtIraAdd_5_4.Size = New System.Drawing.Size(495, 19)
        Me.txtIraAdd_5_4.TabIndex = 8
        '
        'txtIraAdd_5_3
        '
        Me.txtIraAdd_5_3.BackColor = System.Drawing.Color.White
        Me.txtIraAdd_5_3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtIraAdd_5_3.Location = New System.Drawing.Point(122, 105)
        Me.txtIraAdd_5_3.Name = "txtIraAdd_5_3"
        Me.txtIraAdd_5_3.Size = New System.Drawing.Size(495, 19)
        Me.txtIraAdd_5_3.TabIndex = 7
        '
        'txtIraAdd_5_2
        '
        Me.txtIraAdd_5_2.BackColor = System.Drawing.Color.White
        Me.txtIraAdd_5_2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtIraAdd_5_2.Location = New System.Drawing.Point(283, 85)
        Me.txtIraAdd_5_2.Name = "txtIraAdd_5_2"
        Me.txtIraAdd_5_2.Size = New System.Drawing.Size(333, 19)
        Me.txtIraAdd_5_2.TabIndex = 6
        '
        'txtIraName_5
        '
        Me.txtIraName_5.BackColor = System.Drawing.Color.White
        Me.txtIraName_5.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtIraName_5.Location = New System.Drawing.Point(122, 63)
        Me.txtIraName_5.Name = "txtIraName_5"
        Me.txtIraName_5.Size = New System.Drawing.Size(495, 19)
        Me.txtIraName_5.TabIndex = 3
        '
        'txtIraName_K_5
        '
        Me.txtIraName_K_5.BackColor = System.Drawing.Color.White
        Me.txtIraName_K_5.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtIraName_K_5.Location = New System.Drawing.Point(122, 43)
        Me.txtIraName_K_5.Name = "txtIraName_K_5"
        Me.txtIraName_K_5.Size = New System.Drawing.Size(495, 19)
        Me.txtIraName_K_5.TabIndex = 2
        '
        'txtIraComp_5
        '
        Me.txtIraComp_5.BackColor = System.Drawing.Color.White
        Me.txtIraComp_5.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtIraComp_5.Location = New System.Drawing.Point(122, 23)
        Me.txtIraComp_5.Name = "txtIraComp_5"
        Me.txtIraComp_5.Size = New System.Drawing.Size(495, 19)
        Me.txtIraComp_5.TabIndex = 1
        '
        'txtIraComp_K_5
        '
        Me.txtIraComp_K_5.BackColor = System.Drawing.Color.White
        Me.txtIraComp_K_5.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtIraComp_K_5.Location = New System.Drawing.Point(122, 3)
        Me.txtIraComp_K_5.Name = "txtIraComp_K_5"
        Me.txtIraComp_K_5.Size = New System.Drawing.Size(495, 19)
        Me.txtIraComp_K_5.TabIndex = 0
        '
        'Label655
        '
        Me.Label655.BackColor = System.Drawing.SystemColors.Control
        Me.Label655.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label655.ForeColor = System.Drawing.Color.Green
        Me.Label655.Location = New System.Drawing.Point(14, 963)
        Me.Label655.Name = "Label655"
        Me.Label655.Size = New System.Drawing.Size(74, 20)
        Me.Label655.TabIndex = 219
        Me.Label655.Text = "5.依頼者"
        Me.Label655.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label655.Visible = False
        '
        'Label656
        '
        Me.Label656.BackColor = System.Drawing.Color.Green
        Me.Label656.ForeColor = System.Drawing.Color.White
        Me.Label656.Location = New System.Drawing.Point(15, 746)
        Me.Label656.Name = "Label656"
        Me.Label656.Size = New System.Drawing.Size(720, 2)
        Me.Label656.TabIndex = 215
        Me.Label656.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label657
        '
        Me.Label657.BackColor = System.Drawing.Color.Green
        Me.Label657.ForeColor = System.Drawing.Color.White
        Me.Label657.Location = New System.Drawing.Point(14, 510)
        Me.Label657.Name = "Label657"
        Me.Label657.Size = New System.Drawing.Size(720, 2)
        Me.Label657.TabIndex = 214
        Me.Label657.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel22
        '
        Me.Panel22.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel22.Controls.Add(Me.btnIraAddCopy4)
        Me.Panel22.Controls.Add(Me._iraSel4)
        Me.Panel22.Controls.Add(Me.txtIraTel_4)
        Me.Panel22.Controls.Add(Me.cmbIraAdd_4_1)
        Me.Panel22.Controls.Add(Me.txtIraZip_4)
        Me.Panel22.Controls.Add(Me.btnIraClear4)
        Me.Panel22.Controls.Add(Me.btnIraSave4)
        Me.Panel22.Controls.Add(Me.btnIraRef4)
        Me.Panel22.Controls.Add(Me.Label658)
        Me.Panel22.Controls.Add(Me.Label659)
        Me.Panel22.Controls.Add(Me.Label660)
        Me.Panel22.Controls.Add(Me.Label661)
        Me.Panel22.Controls.Add(Me.Label662)
        Me.Panel22.Controls.Add(Me.Label663)
        Me.Panel22.Controls.Add(Me.Label664)
        Me.Panel22.Controls.Add(Me.Label665)
        Me.Panel22.Controls.Add(Me.Label666)
        Me.Panel22.Controls.Add(Me.Label667)
        Me.Panel22.Controls.Add(Me.txtIraAdd_4_4)
        Me.Panel22.Controls.Add(Me.txtIraAdd_4_3)
        Me.Panel22.Controls.Add(Me.txtIraAdd_4_2)
        Me.Panel22.Controls.Add(Me.txtIraName_4)
        Me.Panel22.Controls.Add(Me.txtIraName_K_4)
        Me.Panel22.Controls.Add(Me.txtIraComp_4)
        Me.Panel22.Controls.Add(Me.txtIraComp_K_4)
        Me.Panel22.Location = New System.Drawing.Point(16, 757)
        Me.Panel22.Name = "Panel22"
        Me.Panel22.Size = New System.Drawing.Size(718, 190)
        Me.Panel22.TabIndex = 209
        '
        'btnIraAddCopy4
        '
        Me.btnIraAddCopy4.Location = New System.Drawing.Point(529, 152)
        Me.btnIraAddCopy4.Name = "btnIraAddCopy4"
        Me.btnIraAddCopy4.Size = New System.Drawing.Size(168, 22)
        Me.btnIraAddCopy4.TabIndex = 14
        Me.btnIraAddCopy4.Text = "代表の依頼者の住所をコピー"
        Me.btnIraAddCopy4.UseVisualStyleBackColor = True
        '
        '_iraSel4
        '
        Me._iraSel4.AutoSize = True
        Me._iraSel4.Location = New System.Drawing.Point(622, 72)
        Me._iraSel4.Name = "_iraSel4"
        Me._iraSel4.Size = New System.Drawing.Size(96, 40)
        Me._iraSel4.TabIndex = 13
        Me._iraSel4.Text = "依頼書表紙、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "申請書第一面" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "に表記する"
        Me._iraSel4.UseVisualStyleBackColor = True
        '
        'txtIraTel_4
        '
        Me.txtIraTel_4.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtIraTel_4.Location = New System.Drawing.Point(122, 163)
        Me.txtIraTel_4.Name = "txtIraTel_4"
        Me.txtIraTel_4.Size = New System.Drawing.Size(120, 19)
        Me.txtIraTel_4.TabIndex = 9
        Me.txtIraTel_4.Visible = False
        '
        'cmbIraAdd_4_1
        '
        Me.cmbIraAdd_4_1.FormattingEnabled = True
        Me.cmbIraAdd_4_1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmbIraAdd_4_1.Location = New System.Drawing.Point(122, 83)
        Me.cmbIraAdd_4_1.Name = "cmbIraAdd_4_1"
        Me.cmbIraAdd_4_1.Size = New System.Drawing.Size(106, 20)
        Me.cmbIraAdd_4_1.TabIndex = 5
        '
        'txtIraZip_4
        '
        Me.txtIraZip_4.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtIraZip_4.Location = New System.Drawing.Point(368, 161)
        Me.txtIraZip_4.Mask = "000-0000"
        Me.txtIraZip_4.Name = "txtIraZip_4"
        Me.txtIraZip_4.Size = New System.Drawing.Size(85, 19)
        Me.txtIraZip_4.TabIndex = 4
        Me.txtIraZip_4.Visible = False
        '
        'btnIraClear4
        '
        Me.btnIraClear4.Location = New System.Drawing.Point(622, 47)
        Me.btnIraClear4.Name = "btnIraClear4"
        Me.btnIraClear4.Size = New System.Drawing.Size(75, 23)
        Me.btnIraClear4.TabIndex = 12
        Me.btnIraClear4.Text = "クリア"
        Me.btnIraClear4.UseVisualStyleBackColor = True
        '
        'btnIraSave4
        '
        Me.btnIraSave4.Location = New System.Drawing.Point(622, 25)
        Me.btnIraSave4.Name = "btnIraSave4"
        Me.btnIraSave4.Size = New System.Drawing.Size(75, 23)
        Me.btnIraSave4.TabIndex = 11
        Me.btnIraSave4.Text = "登録"
        Me.btnIraSave4.UseVisualStyleBackColor = True
        '
        'btnIraRef4
        '
        Me.btnIraRef4.Location = New System.Drawing.Point(622, 3)
        Me.btnIraRef4.Name = "btnIraRef4"
        Me.btnIraRef4.Size = New System.Drawing.Size(75, 23)
        Me.btnIraRef4.TabIndex = 10
        Me.btnIraRef4.Text = "参照"
        Me.btnIraRef4.UseVisualStyleBackColor = True
        '
        'Label658
        '
        Me.Label658.BackColor = System.Drawing.SystemColors.Control
        Me.Label658.Location = New System.Drawing.Point(240, 85)
        Me.Label658.Name = "Label658"
        Me.Label658.Size = New System.Drawing.Size(43, 19)
        Me.Label658.TabIndex = 88
        Me.Label658.Text = "市区郡"
        Me.Label658.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label659
        '
        Me.Label659.BackColor = System.Drawing.SystemColors.Control
        Me.Label659.Location = New System.Drawing.Point(2, 164)
        Me.Label659.Name = "Label659"
        Me.Label659.Size = New System.Drawing.Size(90, 19)
        Me.Label659.TabIndex = 87
        Me.Label659.Text = "電話番号"
        Me.Label659.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label659.Visible = False
        '
        'Label660
        '
        Me.Label660.BackColor = System.Drawing.SystemColors.Control
        Me.Label660.Location = New System.Drawing.Point(2, 125)
        Me.Label660.Name = "Label660"
        Me.Label660.Size = New System.Drawing.Size(90, 19)
        Me.Label660.TabIndex = 86
        Me.Label660.Text = "番地"
        Me.Label660.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label661
        '
        Me.Label661.BackColor = System.Drawing.SystemColors.Control
        Me.Label661.Location = New System.Drawing.Point(2, 105)
        Me.Label661.Name = "Label661"
        Me.Label661.Size = New System.Drawing.Size(90, 19)
        Me.Label661.TabIndex = 85
        Me.Label661.Text = "区町村"
        Me.Label661.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label662
        '
        Me.Label662.BackColor = System.Drawing.SystemColors.Control
        Me.Label662.Location = New System.Drawing.Point(2, 85)
        Me.Label662.Name = "Label662"
        Me.Label662.Size = New System.Drawing.Size(90, 19)
        Me.Label662.TabIndex = 84
        Me.Label662.Text = "都道府県"
        Me.Label662.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label663
        '
        Me.Label663.BackColor = System.Drawing.SystemColors.Control
        Me.Label663.Location = New System.Drawing.Point(248, 163)
        Me.Label663.Name = "Label663"
        Me.Label663.Size = New System.Drawing.Size(90, 19)
        Me.Label663.TabIndex = 83
        Me.Label663.Text = "郵便番号"
        Me.Label663.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label663.Visible = False
        '
        'Label664
        '
        Me.Label664.BackColor = System.Drawing.SystemColors.Control
        Me.Label664.Location = New System.Drawing.Point(2, 64)
        Me.Label664.Name = "Label664"
        Me.Label664.Size = New System.Drawing.Size(90, 19)
        Me.Label664.TabIndex = 82
        Me.Label664.Text = "氏名"
        Me.Label664.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label665
        '
        Me.Label665.BackColor = System.Drawing.SystemColors.Control
        Me.Label665.Location = New System.Drawing.Point(2, 44)
        Me.Label665.Name = "Label665"
        Me.Label665.Size = New System.Drawing.Size(109, 19)
        Me.Label665.TabIndex = 81
        Me.Label665.Text = "氏名のフリガナ(半角)"
        Me.Label665.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label666
        '
        Me.Label666.BackColor = System.Drawing.SystemColors.Control
        Me.Label666.Location = New System.Drawing.Point(2, 24)
        Me.Label666.Name = "Label666"
        Me.Label666.Size = New System.Drawing.Size(90, 19)
        Me.Label666.TabIndex = 80
        Me.Label666.Text = "会社名"
        Me.Label666.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label667
        '
        Me.Label667.BackColor = System.Drawing.SystemColors.Control
        Me.Label667.Location = New System.Drawing.Point(2, 4)
        Me.Label667.Name = "Label667"
        Me.Label667.Size = New System.Drawing.Size(120, 19)
        Me.Label667.TabIndex = 79
        Me.Label667.Text = "会社名のフリガナ(半角)"
        Me.Label667.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtIraAdd_4_4
        '
        Me.txtIraAdd_4_4.BackColor = System.Drawing.Color.White
        Me.txtIraAdd_4_4.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtIraAdd_4_4.Location = New System.Drawing.Point(122, 124)
        Me.txtIraAdd_4_4.Name = "txtIraAdd_4_4"
        Me.txtIraAdd_4_4.Size = New System.Drawing.Size(495, 19)
        Me.txtIraAdd_4_4.TabIndex = 8
        '
        'txtIraAdd_4_3
        '
        Me.txtIraAdd_4_3.BackColor = System.Drawing.Color.White
        Me.txtIraAdd_4_3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtIraAdd_4_3.Location = New System.Drawing.Point(122, 104)
        Me.txtIraAdd_4_3.Name = "txtIraAdd_4_3"
        Me.txtIraAdd_4_3.Size = New System.Drawing.Size(495, 19)
        Me.txtIraAdd_4_3.TabIndex = 7
        '
        'txtIraAdd_4_2
        '
        Me.txtIraAdd_4_2.BackColor = System.Drawing.Color.White
        Me.txtIraAdd_4_2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtIraAdd_4_2.Location = New System.Drawing.Point(284, 84)
        Me.txtIraAdd_4_2.Name = "txtIraAdd_4_2"
        Me.txtIraAdd_4_2.Size = New System.Drawing.Size(333, 19)
        Me.txtIraAdd_4_2.TabIndex = 6
        '
        'txtIraName_4
        '
        Me.txtIraName_4.BackColor = System.Drawing.Color.White
        Me.txtIraName_4.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtIraName_4.Location = New System.Drawing.Point(122, 63)
        Me.txtIraName_4.Name = "txtIraName_4"
        Me.txtIraName_4.Size = New System.Drawing.Size(495, 19)
        Me.txtIraName_4.TabIndex = 3
        '
        'txtIraName_K_4
        '
        Me.txtIraName_K_4.BackColor = System.Drawing.Color.White
        Me.txtIraName_K_4.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtIraName_K_4.Location = New System.Drawing.Point(122, 43)
        Me.txtIraName_K_4.Name = "txtIraName_K_4"
        Me.txtIraName_K_4.Size = New System.Drawing.Size(495, 19)
        Me.txtIraName_K_4.TabIndex = 2
        '
        'txtIraComp_4
        '
        Me.txtIraComp_4.BackColor = System.Drawing.Color.White
        Me.txtIraComp_4.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtIraComp_4.Location = New System.Drawing.Point(122, 23)
        Me.txtIraComp_4.Name = "txtIraComp_4"
        Me.txtIraComp_4.Size = New System.Drawing.Size(495, 19)
        Me.txtIraComp_4.TabIndex = 1
        '
        'txtIraComp_K_4
        '
        Me.txtIraComp_K_4.BackColor = System.Drawing.Color.White
        Me.txtIraComp_K_4.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtIraComp_K_4.Location = New System.Drawing.Point(122, 3)
        Me.txtIraComp_K_4.Name = "txtIraComp_K_4"
        Me.txtIraComp_K_4.Size = New System.Drawing.Size(495, 19)
        Me.txtIraComp_K_4.TabIndex = 0
        '
        'Label668
        '
        Me.Label668.BackColor = System.Drawing.SystemColors.Control
        Me.Label668.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label668.ForeColor = System.Drawing.Color.Green
        Me.Label668.Location = New System.Drawing.Point(14, 726)
        Me.Label668.Name = "Label668"
        Me.Label668.Size = New System.Drawing.Size(74, 20)
        Me.Label668.TabIndex = 213
        Me.Label668.Text = "4.依頼者"
        Me.Label668.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel23
        '
        Me.Panel23.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel23.Controls.Add(Me.btnIraAddCopy3)
        Me.Panel23.Controls.Add(Me._iraSel3)
        Me.Panel23.Controls.Add(Me.txtIraTel_3)
        Me.Panel23.Controls.Add(Me.cmbIraAdd_3_1)
        Me.Panel23.Controls.Add(Me.txtIraZip_3)
        Me.Panel23.Controls.Add(Me.btnIraClear3)
        Me.Panel23.Controls.Add(Me.Label669)
        Me.Panel23.Controls.Add(Me.btnIraSave3)
        Me.Panel23.Controls.Add(Me.Label670)
        Me.Panel23.Controls.Add(Me.btnIraRef3)
        Me.Panel23.Controls.Add(Me.Label671)
        Me.Panel23.Controls.Add(Me.Label672)
        Me.Panel23.Controls.Add(Me.Label673)
        Me.Panel23.Controls.Add(Me.Label674)
        Me.Panel23.Controls.Add(Me.Label675)
        Me.Panel23.Controls.Add(Me.Label676)
        Me.Panel23.Controls.Add(Me.Label677)
        Me.Panel23.Controls.Add(Me.Label678)
        Me.Panel23.Controls.Add(Me.txtIraAdd_3_4)
        Me.Panel23.Controls.Add(Me.txtIraAdd_3_3)
        Me.Panel23.Controls.Add(Me.txtIraAdd_3_2)
        Me.Panel23.Controls.Add(Me.txtIraName_3)
        Me.Panel23.Controls.Add(Me.txtIraName_K_3)
        Me.Panel23.Controls.Add(Me.txtIraComp_3)
        Me.Panel23.Controls.Add(Me.txtIraComp_K_3)
        Me.Panel23.Location = New System.Drawing.Point(16, 519)
        Me.Panel23.Name = "Panel23"
        Me.Panel23.Size = New System.Drawing.Size(718, 190)
        Me.Panel23.TabIndex = 206
        '
        'btnIraAddCopy3
        '
        Me.btnIraAddCopy3.Location = New System.Drawing.Point(529, 153)
        Me.btnIraAddCopy3.Name = "btnIraAddCopy3"
        Me.btnIraAddCopy3.Size = New System.Drawing.Size(168, 22)
        Me.btnIraAddCopy3.TabIndex = 14
        Me.btnIraAddCopy3.Text = "代表の依頼者の住所をコピー"
        Me.btnIraAddCopy3.UseVisualStyleBackColor = True
        '
        '_iraSel3
        '
        Me._iraSel3.AutoSize = True
        Me._iraSel3.Location = New System.Drawing.Point(622, 72)
        Me._iraSel3.Name = "_iraSel3"
        Me._iraSel3.Size = New System.Drawing.Size(96, 40)
        Me._iraSel3.TabIndex = 13
        Me._iraSel3.Text = "依頼書表紙、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "申請書第一面" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "に表記する"
        Me._iraSel3.UseVisualStyleBackColor = True
        '
        'txtIraTel_3
        '
        Me.txtIraTel_3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtIraTel_3.Location = New System.Drawing.Point(122, 163)
        Me.txtIraTel_3.Name = "txtIraTel_3"
        Me.txtIraTel_3.Size = New System.Drawing.Size(120, 19)
        Me.txtIraTel_3.TabIndex = 9
        Me.txtIraTel_3.Visible = False
        '
        'cmbIraAdd_3_1
        '
        Me.cmbIraAdd_3_1.FormattingEnabled = True
        Me.cmbIraAdd_3_1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmbIraAdd_3_1.Location = New System.Drawing.Point(122, 83)
        Me.cmbIraAdd_3_1.Name = "cmbIraAdd_3_1"
        Me.cmbIraAdd_3_1.Size = New System.Drawing.Size(106, 20)
        Me.cmbIraAdd_3_1.TabIndex = 5
        '
        'txtIraZip_3
        '
        Me.txtIraZip_3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtIraZip_3.Location = New System.Drawing.Point(380, 163)
        Me.txtIraZip_3.Mask = "000-0000"
        Me.txtIraZip_3.Name = "txtIraZip_3"
        Me.txtIraZip_3.Size = New System.Drawing.Size(85, 19)
        Me.txtIraZip_3.TabIndex = 4
        Me.txtIraZip_3.Visible = False
        '
        'btnIraClear3
        '
        Me.btnIraClear3.Location = New System.Drawing.Point(622, 47)
        Me.btnIraClear3.Name = "btnIraClear3"
        Me.btnIraClear3.Size = New System.Drawing.Size(75, 23)
        Me.btnIraClear3.TabIndex = 12
        Me.btnIraClear3.Text = "クリア"
        Me.btnIraClear3.UseVisualStyleBackColor = True
        '
        'Label669
        '
        Me.Label669.BackColor = System.Drawing.SystemColors.Control
        Me.Label669.Location = New System.Drawing.Point(240, 85)
        Me.Label669.Name = "Label669"
        Me.Label669.Size = New System.Drawing.Size(43, 19)
        Me.Label669.TabIndex = 88
        Me.Label669.Text = "市区郡"
        Me.Label669.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnIraSave3
        '
        Me.btnIraSave3.Location = New System.Drawing.Point(622, 25)
        Me.btnIraSave3.Name = "btnIraSave3"
        Me.btnIraSave3.Size = New System.Drawing.Size(75, 23)
        Me.btnIraSave3.TabIndex = 11
        Me.btnIraSave3.Text = "登録"
        Me.btnIraSave3.UseVisualStyleBackColor = True
        '
        'Label670
        '
        Me.Label670.BackColor = System.Drawing.SystemColors.Control
        Me.Label670.Location = New System.Drawing.Point(2, 164)
        Me.Label670.Name = "Label670"
        Me.Label670.Size = New System.Drawing.Size(90, 19)
        Me.Label670.TabIndex = 87
        Me.Label670.Text = "電話番号"
        Me.Label670.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label670.Visible = False
        '
        'btnIraRef3
        '
        Me.btnIraRef3.Location = New System.Drawing.Point(622, 3)
        Me.btnIraRef3.Name = "btnIraRef3"
        Me.btnIraRef3.Size = New System.Drawing.Size(75, 23)
        Me.btnIraRef3.TabIndex = 10
        Me.btnIraRef3.Text = "参照"
        Me.btnIraRef3.UseVisualStyleBackColor = True
        '
        'Label671
        '
        Me.Label671.BackColor = System.Drawing.SystemColors.Control
        Me.Label671.Location = New System.Drawing.Point(2, 125)
        Me.Label671.Name = "Label671"
        Me.Label671.Size = New System.Drawing.Size(93, 19)
        Me.Label671.TabIndex = 86
        Me.Label671.Text = "番地"
        Me.Label671.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label672
        '
        Me.Label672.BackColor = System.Drawing.SystemColors.Control
        Me.Label672.Location = New System.Drawing.Point(2, 105)
        Me.Label672.Name = "Label672"
        Me.Label672.Size = New System.Drawing.Size(90, 19)
        Me.Label672.TabIndex = 85
        Me.Label672.Text = "区町村"
        Me.Label672.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label673
        '
        Me.Label673.BackColor = System.Drawing.SystemColors.Control
        Me.Label673.Location = New System.Drawing.Point(2, 85)
        Me.Label673.Name = "Label673"
        Me.Label673.Size = New System.Drawing.Size(90, 19)
        Me.Label673.TabIndex = 84
        Me.Label673.Text = "都道府県"
        Me.Label673.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label674
        '
        Me.Label674.BackColor = System.Drawing.SystemColors.Control
        Me.Label674.Location = New System.Drawing.Point(260, 165)
        Me.Label674.Name = "Label674"
        Me.Label674.Size = New System.Drawing.Size(90, 19)
        Me.Label674.TabIndex = 83
        Me.Label674.Text = "郵便番号"
        Me.Label674.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label674.Visible = False
        '
        'Label675
        '
        Me.Label675.BackColor = System.Drawing.SystemColors.Control
        Me.Label675.Location = New System.Drawing.Point(2, 64)
        Me.Label675.Name = "Label675"
        Me.Label675.Size = New System.Drawing.Size(90, 19)
        Me.Label675.TabIndex = 82
        Me.Label675.Text = "氏名"
        Me.Label675.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label676
        '
        Me.Label676.BackColor = System.Drawing.SystemColors.Control
        Me.Label676.Location = New System.Drawing.Point(2, 44)
        Me.Label676.Name = "Label676"
        Me.Label676.Size = New System.Drawing.Size(107, 19)
        Me.Label676.TabIndex = 81
        Me.Label676.Text = "氏名のフリガナ(半角)"
        Me.Label676.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label677
        '
        Me.Label677.BackColor = System.Drawing.SystemColors.Control
        Me.Label677.Location = New System.Drawing.Point(2, 24)
        Me.Label677.Name = "Label677"
        Me.Label677.Size = New System.Drawing.Size(90, 19)
        Me.Label677.TabIndex = 80
        Me.Label677.Text = "会社名"
        Me.Label677.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label678
        '
        Me.Label678.BackColor = System.Drawing.SystemColors.Control
        Me.Label678.Location = New System.Drawing.Point(2, 4)
        Me.Label678.Name = "Label678"
        Me.Label678.Size = New System.Drawing.Size(120, 19)
        Me.Label678.TabIndex = 79
        Me.Label678.Text = "会社名のフリガナ(半角)"
        Me.Label678.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtIraAdd_3_4
        '
        Me.txtIraAdd_3_4.BackColor = System.Drawing.Color.White
        Me.txtIraAdd_3_4.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtIraAdd_3_4.Location = New System.Drawing.Point(122, 124)
        Me.txtIraAdd_3_4.Name = "txtIraAdd_3_4"
        Me.txtIraAdd_3_4.Size = New System.Drawing.Size(495, 19)
        Me.txtIraAdd_3_4.TabIndex = 8
        '
        'txtIraAdd_3_3
        '
        Me.txtIraAdd_3_3.BackColor = System.Drawing.Color.White
        Me.txtIraAdd_3_3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtIraAdd_3_3.Location = New System.Drawing.Point(122, 104)
        Me.txtIraAdd_3_3.Name = "txtIraAdd_3_3"
        Me.txtIraAdd_3_3.Size = New System.Drawing.Size(495, 19)
        Me.txtIraAdd_3_3.TabIndex = 7
        '
        'txtIraAdd_3_2
        '
        Me.txtIraAdd_3_2.BackColor = System.Drawing.Color.White
        Me.txtIraAdd_3_2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtIraAdd_3_2.Location = New System.Drawing.Point(284, 84)
        Me.txtIraAdd_3_2.Name = "txtIraAdd_3_2"
        Me.txtIraAdd_3_2.Size = New System.Drawing.Size(333, 19)
        Me.txtIraAdd_3_2.TabIndex = 6
        '
        'txtIraName_3
        '
        Me.txtIraName_3.BackColor = System.Drawing.Color.White
        Me.txtIraName_3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtIraName_3.Location = New System.Drawing.Point(122, 63)
        Me.txtIraName_3.Name = "txtIraName_3"
        Me.txtIraName_3.Size = New System.Drawing.Size(495, 19)
        Me.txtIraName_3.TabIndex = 3
        '
        'txtIraName_K_3
        '
        Me.txtIraName_K_3.BackColor = System.Drawing.Color.White
        Me.txtIraName_K_3.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtIraName_K_3.Location = New System.Drawing.Point(122, 43)
        Me.txtIraName_K_3.Name = "txtIraName_K_3"
        Me.txtIraName_K_3.Size = New System.Drawing.Size(495, 19)
        Me.txtIraName_K_3.TabIndex = 2
        '
        'txtIraComp_3
        '
        Me.txtIraComp_3.BackColor = System.Drawing.Color.White
        Me.txtIraComp_3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtIraComp_3.Location = New System.Drawing.Point(122, 23)
        Me.txtIraComp_3.Name = "txtIraComp_3"
        Me.txtIraComp_3.Size = New System.Drawing.Size(495, 19)
        Me.txtIraComp_3.TabIndex = 1
        '
        'txtIraComp_K_3
        '
        Me.txtIraComp_K_3.BackColor = System.Drawing.Color.White
        Me.txtIraComp_K_3.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtIraComp_K_3.Location = New System.Drawing.Point(122, 3)
        Me.txtIraComp_K_3.Name = "txtIraComp_K_3"
        Me.txtIraComp_K_3.Size = New System.Drawing.Size(495, 19)
        Me.txtIraComp_K_3.TabIndex = 0
        '
        'Label679
        '
        Me.Label679.BackColor = System.Drawing.SystemColors.Control
        Me.Label679.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label679.ForeColor = System.Drawing.Color.Green
        Me.Label679.Location = New System.Drawing.Point(14, 487)
        Me.Label679.Name = "Label679"
        Me.Label679.Size = New System.Drawing.Size(74, 20)
        Me.Label679.TabIndex = 212
        Me.Label679.Text = "3.依頼者"
        Me.Label679.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label680
        '
        Me.Label680.BackColor = System.Drawing.Color.Green
        Me.Label680.ForeColor = System.Drawing.Color.White
        Me.Label680.Location = New System.Drawing.Point(14, 272)
        Me.Label680.Name = "Label680"
        Me.Label680.Size = New System.Drawing.Size(720, 2)
        Me.Label680.TabIndex = 205
        Me.Label680.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel24
        '
        Me.Panel24.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel24.Controls.Add(Me.btnIraAddCopy2)
        Me.Panel24.Controls.Add(Me._iraSel2)
        Me.Panel24.Controls.Add(Me.txtIraTel_2)
        Me.Panel24.Controls.Add(Me.cmbIraAdd_2_1)
        Me.Panel24.Controls.Add(Me.txtIraZip_2)
        Me.Panel24.Controls.Add(Me.btnIraClear2)
        Me.Panel24.Controls.Add(Me.btnIraSave2)
        Me.Panel24.Controls.Add(Me.btnIraRef2)
        Me.Panel24.Controls.Add(Me.Label681)
        Me.Panel24.Controls.Add(Me.Label682)
        Me.Panel24.Controls.Add(Me.Label683)
        Me.Panel24.Controls.Add(Me.Label684)
        Me.Panel24.Controls.Add(Me.Label685)
        Me.Panel24.Controls.Add(Me.Label686)
        Me.Panel24.Controls.Add(Me.Label687)
        Me.Panel24.Controls.Add(Me.Label688)
        Me.Panel24.Controls.Add(Me.Label689)
        Me.Panel24.Controls.Add(Me.Label690)
        Me.Panel24.Controls.Add(Me.txtIraAdd_2_4)
        Me.Panel24.Controls.Add(Me.txtIraAdd_2_3)
        Me.Panel24.Controls.Add(Me.txtIraAdd_2_2)
        Me.Panel24.Controls.Add(Me.txtIraName_2)
        Me.Panel24.Controls.Add(Me.txtIraName_K_2)
        Me.Panel24.Controls.Add(Me.txtIraComp_2)
        Me.Panel24.Controls.Add(Me.txtIraComp_K_2)
        Me.Panel24.Location = New System.Drawing.Point(16, 282)
        Me.Panel24.Name = "Panel24"
        Me.Panel24.Size = New System.Drawing.Size(718, 190)
        Me.Panel24.TabIndex = 201
        '
        'btnIraAddCopy2
        '
        Me.btnIraAddCopy2.Location = New System.Drawing.Point(529, 155)
        Me.btnIraAddCopy2.Name = "btnIraAddCopy2"
        Me.btnIraAddCopy2.Size = New System.Drawing.Size(168, 22)
        Me.btnIraAddCopy2.TabIndex = 14
        Me.btnIraAddCopy2.Text = "代表の依頼者の住所をコピー"
        Me.btnIraAddCopy2.UseVisualStyleBackColor = True
        '
        '_iraSel2
        '
        Me._iraSel2.AutoSize = True
        Me._iraSel2.Location = New System.Drawing.Point(622, 72)
        Me._iraSel2.Name = "_iraSel2"
        Me._iraSel2.Size = New System.Drawing.Size(96, 40)
        Me._iraSel2.TabIndex = 13
        Me._iraSel2.Text = "依頼書表紙、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "申請書第一面" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "に表記する"
        Me._iraSel2.UseVisualStyleBackColor = True
        '
        'txtIraTel_2
        '
        Me.txtIraTel_2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtIraTel_2.Location = New System.Drawing.Point(122, 163)
        Me.txtIraTel_2.Name = "txtIraTel_2"
        Me.txtIraTel_2.Size = New System.Drawing.Size(120, 19)
        Me.txtIraTel_2.TabIndex = 9
        Me.txtIraTel_2.Visible = False
        '
        'cmbIraAdd_2_1
        '
        Me.cmbIraAdd_2_1.FormattingEnabled = True
        Me.cmbIraAdd_2_1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmbIraAdd_2_1.Location = New System.Drawing.Point(122, 84)
        Me.cmbIraAdd_2_1.Name = "cmbIraAdd_2_1"
        Me.cmbIraAdd_2_1.Size = New System.Drawing.Size(106, 20)
        Me.cmbIraAdd_2_1.TabIndex = 5
        '
        'txtIraZip_2
        '
        Me.txtIraZip_2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtIraZip_2.Location = New System.Drawing.Point(368, 161)
        Me.txtIraZip_2.Mask = "000-0000"
        Me.txtIraZip_2.Name = "txtIraZip_2"
        Me.txtIraZip_2.Size = New System.Drawing.Size(85, 19)
        Me.txtIraZip_2.TabIndex = 4
        Me.txtIraZip_2.Visible = False
        '
        'btnIraClear2
        '
        Me.btnIraClear2.Location = New System.Drawing.Point(622, 47)
        Me.btnIraClear2.Name = "btnIraClear2"
        Me.btnIraClear2.Size = New System.Drawing.Size(75, 23)
        Me.btnIraClear2.TabIndex = 12
        Me.btnIraClear2.Text = "クリア"
        Me.btnIraClear2.UseVisualStyleBackColor = True
        '
        'btnIraSave2
        '
        Me.btnIraSave2.Location = New System.Drawing.Point(622, 25)
        Me.btnIraSave2.Name = "btnIraSave2"
        Me.btnIraSave2.Size = New System.Drawing.Size(75, 23)
        Me.btnIraSave2.TabIndex = 11
        Me.btnIraSave2.Text = "登録"
        Me.btnIraSave2.UseVisualStyleBackColor = True
        '
        'btnIraRef2
        '
        Me.btnIraRef2.Location = New System.Drawing.Point(622, 3)
        Me.btnIraRef2.Name = "btnIraRef2"
        Me.btnIraRef2.Size = New System.Drawing.Size(75, 23)
        Me.btnIraRef2.TabIndex = 10
        Me.btnIraRef2.Text = "参照"
        Me.btnIraRef2.UseVisualStyleBackColor = True
        '
        'Label681
        '
        Me.Label681.BackColor = System.Drawing.SystemColors.Control
        Me.Label681.Location = New System.Drawing.Point(240, 86)
        Me.Label681.Name = "Label681"
        Me.Label681.Size = New System.Drawing.Size(43, 19)
        Me.Label681.TabIndex = 88
        Me.Label681.Text = "市区郡"
        Me.Label681.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label682
        '
        Me.Label682.BackColor = System.Drawing.SystemColors.Control
        Me.Label682.Location = New System.Drawing.Point(2, 164)
        Me.Label682.Name = "Label682"
        Me.Label682.Size = New System.Drawing.Size(90, 19)
        Me.Label682.TabIndex = 87
        Me.Label682.Text = "電話番号"
        Me.Label682.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label682.Visible = False
        '
        'Label683
        '
        Me.Label683.BackColor = System.Drawing.SystemColors.Control
        Me.Label683.Location = New System.Drawing.Point(2, 126)
        Me.Label683.Name = "Label683"
        Me.Label683.Size = New System.Drawing.Size(90, 19)
        Me.Label683.TabIndex = 86
        Me.Label683.Text = "番地"
        Me.Label683.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label684
        '
        Me.Label684.BackColor = System.Drawing.SystemColors.Control
        Me.Label684.Location = New System.Drawing.Point(2, 106)
        Me.Label684.Name = "Label684"
        Me.Label684.Size = New System.Drawing.Size(90, 19)
        Me.Label684.TabIndex = 85
        Me.Label684.Text = "区町村"
        Me.Label684.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label685
        '
        Me.Label685.BackColor = System.Drawing.SystemColors.Control
        Me.Label685.Location = New System.Drawing.Point(2, 86)
        Me.Label685.Name = "Label685"
        Me.Label685.Size = New System.Drawing.Size(90, 19)
        Me.Label685.TabIndex = 84
        Me.Label685.Text = "都道府県"
        Me.Label685.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label686
        '
        Me.Label686.BackColor = System.Drawing.SystemColors.Control
        Me.Label686.Location = New System.Drawing.Point(248, 163)
        Me.Label686.Name = "Label686"
        Me.Label686.Size = New System.Drawing.Size(90, 19)
        Me.Label686.TabIndex = 83
        Me.Label686.Text = "郵便番号"
        Me.Label686.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label686.Visible = False
        '
        'Label687
        '
        Me.Label687.BackColor = System.Drawing.SystemColors.Control
        Me.Label687.Location = New System.Drawing.Point(2, 64)
        Me.Label687.Name = "Label687"
        Me.Label687.Size = New System.Drawing.Size(90, 19)
        Me.Label687.TabIndex = 82
        Me.Label687.Text = "氏名"
        Me.Label687.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label688
        '
        Me.Label688.BackColor = System.Drawing.SystemColors.Control
        Me.Label688.Location = New System.Drawing.Point(2, 44)
        Me.Label688.Name = "Label688"
        Me.Label688.Size = New System.Drawing.Size(110, 19)
        Me.Label688.TabIndex = 81
        Me.Label688.Text = "氏名のフリガナ(半角)"
        Me.Label688.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label689
        '
        Me.Label689.BackColor = System.Drawing.SystemColors.Control
        Me.Label689.Location = New System.Drawing.Point(2, 24)
        Me.Label689.Name = "Label689"
        Me.Label689.Size = New System.Drawing.Size(90, 19)
        Me.Label689.TabIndex = 80
        Me.Label689.Text = "会社名"
        Me.Label689.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label690
        '
        Me.Label690.BackColor = System.Drawing.SystemColors.Control
        Me.Label690.Location = New System.Drawing.Point(2, 4)
        Me.Label690.Name = "Label690"
        Me.Label690.Size = New System.Drawing.Size(119, 19)
        Me.Label690.TabIndex = 79
        Me.Label690.Text = "会社名のフリガナ(半角)"
        Me.Label690.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtIraAdd_2_4
        '
        Me.txtIraAdd_2_4.BackColor = System.Drawing.Color.White
        Me.txtIraAdd_2_4.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtIraAdd_2_4.Location = New System.Drawing.Point(122, 125)
        Me.txtIraAdd_2_4.Name = "txtIraAdd_2_4"
        Me.txtIraAdd_2_4.Size = New System.Drawing.Size(495, 19)
        Me.txtIraAdd_2_4.TabIndex = 8
        '
        'txtIraAdd_2_3
        '
        Me.txtIraAdd_2_3.BackColor = System.Drawing.Color.White
        Me.txtIraAdd_2_3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtIraAdd_2_3.Location = New System.Drawing.Point(122, 105)
        Me.txtIraAdd_2_3.Name = "txtIraAdd_2_3"
        Me.txtIraAdd_2_3.Size = New System.Drawing.Size(495, 19)
        Me.txtIraAdd_2_3.TabIndex = 7
        '
        'txtIraAdd_2_2
        '
        Me.txtIraAdd_2_2.BackColor = System.Drawing.Color.White
        Me.txtIraAdd_2_2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtIraAdd_2_2.Location = New System.Drawing.Point(284, 85)
        Me.txtIraAdd_2_2.Name = "txtIraAdd_2_2"
        Me.txtIraAdd_2_2.Size = New System.Drawing.Size(333, 19)
        Me.txtIraAdd_2_2.TabIndex = 6
        '
        'txtIraName_2
        '
        Me.txtIraName_2.BackColor = System.Drawing.Color.White
        Me.txtIraName_2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtIraName_2.Location = New System.Drawing.Point(122, 63)
        Me.txtIraName_2.Name = "txtIraName_2"
        Me.txtIraName_2.Size = New System.Drawing.Size(495, 19)
        Me.txtIraName_2.TabIndex = 3
        '
        'txtIraName_K_2
        '
        Me.txtIraName_K_2.BackColor = System.Drawing.Color.White
        Me.txtIraName_K_2.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtIraName_K_2.Location = New System.Drawing.Point(122, 43)
        Me.txtIraName_K_2.Name = "txtIraName_K_2"
        Me.txtIraName_K_2.Size = New System.Drawing.Size(495, 19)
        Me.txtIraName_K_2.TabIndex = 2
        '
        'txtIraComp_2
        '
        Me.txtIraComp_2.BackColor = System.Drawing.Color.White
        Me.txtIraComp_2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtIraComp_2.Location = New System.Drawing.Point(122, 23)
        Me.txtIraComp_2.Name = "txtIraComp_2"
        Me.txtIraComp_2.Size = New System.Drawing.Size(495, 19)
        Me.txtIraComp_2.TabIndex = 1
        '
        'txtIraComp_K_2
        '
        Me.txtIraComp_K_2.BackColor = System.Drawing.Color.White
        Me.txtIraComp_K_2.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtIraComp_K_2.Location = New System.Drawing.Point(122, 3)
        Me.txtIraComp_K_2.Name = "txtIraComp_K_2"
        Me.txtIraComp_K_2.Size = New System.Drawing.Size(495, 19)
        Me.txtIraComp_K_2.TabIndex = 0
        '
        'Label691
        '
        Me.Label691.BackColor = System.Drawing.SystemColors.Control
        Me.Label691.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label691.ForeColor = System.Drawing.Color.Green
        Me.Label691.Location = New System.Drawing.Point(14, 252)
        Me.Label691.Name = "Label691"
        Me.Label691.Size = New System.Drawing.Size(74, 20)
        Me.Label691.TabIndex = 204
        Me.Label691.Text = "2.依頼者"
        Me.Label691.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label692
        '
        Me.Label692.BackColor = System.Drawing.Color.Green
        Me.Label692.ForeColor = System.Drawing.Color.White
        Me.Label692.Location = New System.Drawing.Point(14, 33)
        Me.Label692.Name = "Label692"
        Me.Label692.Size = New System.Drawing.Size(720, 2)
        Me.Label692.TabIndex = 200
        Me.Label692.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel25
        '
        Me.Panel25.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel25.Controls.Add(Me.btnIraAddCopy1)
        Me.Panel25.Controls.Add(Me._iraSel1)
        Me.Panel25.Controls.Add(Me.txtIraTel_1)
        Me.Panel25.Controls.Add(Me.cmbIraAdd_1_1)
        Me.Panel25.Controls.Add(Me.txtIraZip_1)
        Me.Panel25.Controls.Add(Me.txtIraComp_K_1)
        Me.Panel25.Controls.Add(Me.btnIraClear1)
        Me.Panel25.Controls.Add(Me.btnIraSave1)
        Me.Panel25.Controls.Add(Me.Label693)
        Me.Panel25.Controls.Add(Me.btnIraRef1)
    End Sub
End Class
End Namespace
