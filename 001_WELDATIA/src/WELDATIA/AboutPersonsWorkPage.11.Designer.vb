Namespace WELDATIA
Partial Class AboutPersonsWorkPage
    Inherits WorkPageFormBase

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart11()
        Me.Panel25.Controls.Add(Me.Label694)
        Me.Panel25.Controls.Add(Me.Label695)
        Me.Panel25.Controls.Add(Me.Label696)
        Me.Panel25.Controls.Add(Me.Label697)
        Me.Panel25.Controls.Add(Me.Label698)
        Me.Panel25.Controls.Add(Me.Label699)
        Me.Panel25.Controls.Add(Me.Label700)
        Me.Panel25.Controls.Add(Me.Label701)
        Me.Panel25.Controls.Add(Me.Label702)
        Me.Panel25.Controls.Add(Me.txtIraAdd_1_4)
        Me.Panel25.Controls.Add(Me.txtIraAdd_1_3)
        Me.Panel25.Controls.Add(Me.txtIraAdd_1_2)
        Me.Panel25.Controls.Add(Me.txtIraName_1)
        Me.Panel25.Controls.Add(Me.txtIraName_K_1)
        Me.Panel25.Controls.Add(Me.txtIraComp_1)
        Me.Panel25.Location = New System.Drawing.Point(16, 43)
        Me.Panel25.Name = "Panel25"
        Me.Panel25.Size = New System.Drawing.Size(718, 190)
        Me.Panel25.TabIndex = 196
        '
        'btnIraAddCopy1
        '
        Me.btnIraAddCopy1.Location = New System.Drawing.Point(529, 153)
        Me.btnIraAddCopy1.Name = "btnIraAddCopy1"
        Me.btnIraAddCopy1.Size = New System.Drawing.Size(168, 22)
        Me.btnIraAddCopy1.TabIndex = 14
        Me.btnIraAddCopy1.Text = "代表の依頼者の住所をコピー"
        Me.btnIraAddCopy1.UseVisualStyleBackColor = True
        '
        '_iraSel1
        '
        Me._iraSel1.AutoSize = True
        Me._iraSel1.Location = New System.Drawing.Point(622, 72)
        Me._iraSel1.Name = "_iraSel1"
        Me._iraSel1.Size = New System.Drawing.Size(96, 40)
        Me._iraSel1.TabIndex = 13
        Me._iraSel1.Text = "依頼書表紙、" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "申請書第一面" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "に表記する"
        Me._iraSel1.UseVisualStyleBackColor = True
        '
        'txtIraTel_1
        '
        Me.txtIraTel_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtIraTel_1.Location = New System.Drawing.Point(122, 163)
        Me.txtIraTel_1.Name = "txtIraTel_1"
        Me.txtIraTel_1.Size = New System.Drawing.Size(120, 19)
        Me.txtIraTel_1.TabIndex = 9
        Me.txtIraTel_1.Visible = False
        '
        'cmbIraAdd_1_1
        '
        Me.cmbIraAdd_1_1.FormattingEnabled = True
        Me.cmbIraAdd_1_1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.cmbIraAdd_1_1.Location = New System.Drawing.Point(122, 83)
        Me.cmbIraAdd_1_1.Name = "cmbIraAdd_1_1"
        Me.cmbIraAdd_1_1.Size = New System.Drawing.Size(106, 20)
        Me.cmbIraAdd_1_1.TabIndex = 5
        '
        'txtIraZip_1
        '
        Me.txtIraZip_1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtIraZip_1.Location = New System.Drawing.Point(368, 161)
        Me.txtIraZip_1.Mask = "000-0000"
        Me.txtIraZip_1.Name = "txtIraZip_1"
        Me.txtIraZip_1.Size = New System.Drawing.Size(85, 19)
        Me.txtIraZip_1.TabIndex = 4
        Me.txtIraZip_1.Visible = False
        '
        'txtIraComp_K_1
        '
        Me.txtIraComp_K_1.BackColor = System.Drawing.Color.White
        Me.txtIraComp_K_1.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtIraComp_K_1.Location = New System.Drawing.Point(122, 3)
        Me.txtIraComp_K_1.Name = "txtIraComp_K_1"
        Me.txtIraComp_K_1.Size = New System.Drawing.Size(495, 19)
        Me.txtIraComp_K_1.TabIndex = 0
        '
        'btnIraClear1
        '
        Me.btnIraClear1.Location = New System.Drawing.Point(622, 47)
        Me.btnIraClear1.Name = "btnIraClear1"
        Me.btnIraClear1.Size = New System.Drawing.Size(75, 23)
        Me.btnIraClear1.TabIndex = 12
        Me.btnIraClear1.Text = "クリア"
        Me.btnIraClear1.UseVisualStyleBackColor = True
        '
        'btnIraSave1
        '
        Me.btnIraSave1.Location = New System.Drawing.Point(622, 25)
        Me.btnIraSave1.Name = "btnIraSave1"
        Me.btnIraSave1.Size = New System.Drawing.Size(75, 23)
        Me.btnIraSave1.TabIndex = 11
        Me.btnIraSave1.Text = "登録"
        Me.btnIraSave1.UseVisualStyleBackColor = True
        '
        'Label693
        '
        Me.Label693.BackColor = System.Drawing.SystemColors.Control
        Me.Label693.Location = New System.Drawing.Point(240, 85)
        Me.Label693.Name = "Label693"
        Me.Label693.Size = New System.Drawing.Size(43, 19)
        Me.Label693.TabIndex = 88
        Me.Label693.Text = "市区郡"
        Me.Label693.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnIraRef1
        '
        Me.btnIraRef1.Location = New System.Drawing.Point(622, 3)
        Me.btnIraRef1.Name = "btnIraRef1"
        Me.btnIraRef1.Size = New System.Drawing.Size(75, 23)
        Me.btnIraRef1.TabIndex = 10
        Me.btnIraRef1.Text = "参照"
        Me.btnIraRef1.UseVisualStyleBackColor = True
        '
        'Label694
        '
        Me.Label694.BackColor = System.Drawing.SystemColors.Control
        Me.Label694.Location = New System.Drawing.Point(2, 164)
        Me.Label694.Name = "Label694"
        Me.Label694.Size = New System.Drawing.Size(90, 19)
        Me.Label694.TabIndex = 87
        Me.Label694.Text = "電話番号"
        Me.Label694.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label694.Visible = False
        '
        'Label695
        '
        Me.Label695.BackColor = System.Drawing.SystemColors.Control
        Me.Label695.Location = New System.Drawing.Point(2, 125)
        Me.Label695.Name = "Label695"
        Me.Label695.Size = New System.Drawing.Size(90, 19)
        Me.Label695.TabIndex = 86
        Me.Label695.Text = "番地"
        Me.Label695.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label696
        '
        Me.Label696.BackColor = System.Drawing.SystemColors.Control
        Me.Label696.Location = New System.Drawing.Point(2, 105)
        Me.Label696.Name = "Label696"
        Me.Label696.Size = New System.Drawing.Size(90, 19)
        Me.Label696.TabIndex = 85
        Me.Label696.Text = "区町村"
        Me.Label696.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label697
        '
        Me.Label697.BackColor = System.Drawing.SystemColors.Control
        Me.Label697.Location = New System.Drawing.Point(2, 85)
        Me.Label697.Name = "Label697"
        Me.Label697.Size = New System.Drawing.Size(90, 19)
        Me.Label697.TabIndex = 84
        Me.Label697.Text = "都道府県"
        Me.Label697.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label698
        '
        Me.Label698.BackColor = System.Drawing.SystemColors.Control
        Me.Label698.Location = New System.Drawing.Point(248, 163)
        Me.Label698.Name = "Label698"
        Me.Label698.Size = New System.Drawing.Size(90, 19)
        Me.Label698.TabIndex = 83
        Me.Label698.Text = "郵便番号"
        Me.Label698.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label698.Visible = False
        '
        'Label699
        '
        Me.Label699.BackColor = System.Drawing.SystemColors.Control
        Me.Label699.Location = New System.Drawing.Point(2, 64)
        Me.Label699.Name = "Label699"
        Me.Label699.Size = New System.Drawing.Size(90, 19)
        Me.Label699.TabIndex = 82
        Me.Label699.Text = "氏名"
        Me.Label699.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label700
        '
        Me.Label700.BackColor = System.Drawing.SystemColors.Control
        Me.Label700.Location = New System.Drawing.Point(2, 44)
        Me.Label700.Name = "Label700"
        Me.Label700.Size = New System.Drawing.Size(119, 19)
        Me.Label700.TabIndex = 81
        Me.Label700.Text = "氏名のフリガナ(半角)"
        Me.Label700.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label701
        '
        Me.Label701.BackColor = System.Drawing.SystemColors.Control
        Me.Label701.Location = New System.Drawing.Point(2, 24)
        Me.Label701.Name = "Label701"
        Me.Label701.Size = New System.Drawing.Size(90, 19)
        Me.Label701.TabIndex = 80
        Me.Label701.Text = "会社名"
        Me.Label701.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label702
        '
        Me.Label702.BackColor = System.Drawing.SystemColors.Control
        Me.Label702.Location = New System.Drawing.Point(2, 4)
        Me.Label702.Name = "Label702"
        Me.Label702.Size = New System.Drawing.Size(119, 19)
        Me.Label702.TabIndex = 79
        Me.Label702.Text = "会社名のフリガナ(半角)"
        Me.Label702.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtIraAdd_1_4
        '
        Me.txtIraAdd_1_4.BackColor = System.Drawing.Color.White
        Me.txtIraAdd_1_4.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtIraAdd_1_4.Location = New System.Drawing.Point(122, 124)
        Me.txtIraAdd_1_4.Name = "txtIraAdd_1_4"
        Me.txtIraAdd_1_4.Size = New System.Drawing.Size(496, 19)
        Me.txtIraAdd_1_4.TabIndex = 8
        '
        'txtIraAdd_1_3
        '
        Me.txtIraAdd_1_3.BackColor = System.Drawing.Color.White
        Me.txtIraAdd_1_3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtIraAdd_1_3.Location = New System.Drawing.Point(122, 104)
        Me.txtIraAdd_1_3.Name = "txtIraAdd_1_3"
        Me.txtIraAdd_1_3.Size = New System.Drawing.Size(496, 19)
        Me.txtIraAdd_1_3.TabIndex = 7
        '
        'txtIraAdd_1_2
        '
        Me.txtIraAdd_1_2.BackColor = System.Drawing.Color.White
        Me.txtIraAdd_1_2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtIraAdd_1_2.Location = New System.Drawing.Point(284, 84)
        Me.txtIraAdd_1_2.Name = "txtIraAdd_1_2"
        Me.txtIraAdd_1_2.Size = New System.Drawing.Size(333, 19)
        Me.txtIraAdd_1_2.TabIndex = 6
        '
        'txtIraName_1
        '
        Me.txtIraName_1.BackColor = System.Drawing.Color.White
        Me.txtIraName_1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtIraName_1.Location = New System.Drawing.Point(122, 63)
        Me.txtIraName_1.Name = "txtIraName_1"
        Me.txtIraName_1.Size = New System.Drawing.Size(496, 19)
        Me.txtIraName_1.TabIndex = 3
        '
        'txtIraName_K_1
        '
        Me.txtIraName_K_1.BackColor = System.Drawing.Color.White
        Me.txtIraName_K_1.ImeMode = System.Windows.Forms.ImeMode.KatakanaHalf
        Me.txtIraName_K_1.Location = New System.Drawing.Point(122, 43)
        Me.txtIraName_K_1.Name = "txtIraName_K_1"
        Me.txtIraName_K_1.Size = New System.Drawing.Size(496, 19)
        Me.txtIraName_K_1.TabIndex = 2
        '
        'txtIraComp_1
        '
        Me.txtIraComp_1.BackColor = System.Drawing.Color.White
        Me.txtIraComp_1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me.txtIraComp_1.Location = New System.Drawing.Point(122, 23)
        Me.txtIraComp_1.Name = "txtIraComp_1"
        Me.txtIraComp_1.Size = New System.Drawing.Size(496, 19)
        Me.txtIraComp_1.TabIndex = 1
        '
        'Label703
        '
        Me.Label703.BackColor = System.Drawing.SystemColors.Control
        Me.Label703.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label703.ForeColor = System.Drawing.Color.Green
        Me.Label703.Location = New System.Drawing.Point(14, 13)
        Me.Label703.Name = "Label703"
        Me.Label703.Size = New System.Drawing.Size(74, 20)
        Me.Label703.TabIndex = 199
        Me.Label703.Text = "1.依頼者"
        Me.Label703.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'AboutPersonsWorkPage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(903, 751)
        Me.Controls.Add(Me._personTabs)
        Me.Name = "AboutPersonsWorkPage"
        Me.Text = "AboutPersonsWorkPage"
        Me._personTabs.ResumeLayout(False)
        Me.TabDaihyou.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.pnlKouzi.ResumeLayout(False)
        Me.pnlKouzi.PerformLayout()
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.pnlSek.ResumeLayout(False)
        Me.pnlSek.PerformLayout()
        Me.pnlKen.ResumeLayout(False)
        Me.pnlKen.PerformLayout()
        Me.pnlDairi.ResumeLayout(False)
        Me.pnlDairi.PerformLayout()
        Me.pnlShin.ResumeLayout(False)
        Me.pnlShin.PerformLayout()
        Me.TabFukuShin.ResumeLayout(False)
        Me.pnlFukuShin.ResumeLayout(False)
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        Me.pnlShin4.ResumeLayout(False)
        Me.pnlShin4.PerformLayout()
        Me.pnlShin5.ResumeLayout(False)
        Me.pnlShin5.PerformLayout()
        Me.pnlShin3.ResumeLayout(False)
        Me.pnlShin3.PerformLayout()
        Me.pnlShin2.ResumeLayout(False)
        Me.pnlShin2.PerformLayout()
        Me.pnlShin1.ResumeLayout(False)
        Me.pnlShin1.PerformLayout()
        Me.TabFukuKen.ResumeLayout(False)
        Me.pnlFukuKen.ResumeLayout(False)
        Me.Panel14.ResumeLayout(False)
        Me.Panel14.PerformLayout()
        Me.pnlKen5.ResumeLayout(False)
        Me.pnlKen5.PerformLayout()
        Me.pnlKen4.ResumeLayout(False)
        Me.pnlKen4.PerformLayout()
        Me.pnlKen3.ResumeLayout(False)
        Me.pnlKen3.PerformLayout()
        Me.pnlKen2.ResumeLayout(False)
        Me.pnlKen2.PerformLayout()
        Me.pnlKen1.ResumeLayout(False)
        Me.pnlKen1.PerformLayout()
        Me.TabFukuSek.ResumeLayout(False)
        Me.pnlFukuSek.ResumeLayout(False)
        Me.Panel15.ResumeLayout(False)
        Me.Panel15.PerformLayout()
        Me.pnlSek5.ResumeLayout(False)
        Me.pnlSek5.PerformLayout()
        Me.pnlSek4.ResumeLayout(False)
        Me.pnlSek4.PerformLayout()
        Me.pnlSek3.ResumeLayout(False)
        Me.pnlSek3.PerformLayout()
        Me.pnlSek2.ResumeLayout(False)
        Me.pnlSek2.PerformLayout()
        Me.pnlSek1.ResumeLayout(False)
        Me.pnlSek1.PerformLayout()
        Me.TabFukuKanri.ResumeLayout(False)
        Me.pnlFukuKouji.ResumeLayout(False)
        Me.Panel17.ResumeLayout(False)
        Me.Panel17.PerformLayout()
        Me.pnlKanri5.ResumeLayout(False)
        Me.pnlKanri5.PerformLayout()
        Me.pnlKanri4.ResumeLayout(False)
        Me.pnlKanri4.PerformLayout()
        Me.pnlKanri3.ResumeLayout(False)
        Me.pnlKanri3.PerformLayout()
        Me.pnlKanri2.ResumeLayout(False)
        Me.pnlKanri2.PerformLayout()
        Me.pnlKanri1.ResumeLayout(False)
        Me.pnlKanri1.PerformLayout()
        Me.TabFukuSekou.ResumeLayout(False)
        Me.pnlFukuSekou.ResumeLayout(False)
        Me.Panel19.ResumeLayout(False)
        Me.Panel19.PerformLayout()
        Me.pnlSekou5.ResumeLayout(False)
        Me.pnlSekou5.PerformLayout()
        Me.pnlSekou4.ResumeLayout(False)
        Me.pnlSekou4.PerformLayout()
        Me.pnlSekou3.ResumeLayout(False)
        Me.pnlSekou3.PerformLayout()
        Me.pnlSekou2.ResumeLayout(False)
        Me.pnlSekou2.PerformLayout()
        Me.pnlSekou1.ResumeLayout(False)
        Me.pnlSekou1.PerformLayout()
        Me.TabFukuIra.ResumeLayout(False)
        Me.Panel20.ResumeLayout(False)
        Me.Panel21.ResumeLayout(False)
        Me.Panel21.PerformLayout()
        Me.Panel22.ResumeLayout(False)
        Me.Panel22.PerformLayout()
        Me.Panel23.ResumeLayout(False)
        Me.Panel23.PerformLayout()
        Me.Panel24.ResumeLayout(False)
        Me.Panel24.PerformLayout()
        Me.Panel25.ResumeLayout(False)
        Me.Panel25.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
