Namespace WELDATIA
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StartModifyWorkPage
    Inherits WELDATIA.WorkPageFormBase

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me._fileNameGroupBox = New System.Windows.Forms.GroupBox
        Me._browsButton = New System.Windows.Forms.Button
        Me._fileNameTextBox = New System.Windows.Forms.TextBox
        Me._startModifyButton = New System.Windows.Forms.Button
        Me._fileNamePanel = New System.Windows.Forms.Panel
        Me._aboutNew = New System.Windows.Forms.RadioButton
        Me._aboutCurrent = New System.Windows.Forms.RadioButton
        Me._bodyPanel = New System.Windows.Forms.Panel
        Me._commandPanel = New System.Windows.Forms.Panel
        Me._stackTabControl = New System.Windows.Forms.TabControl
        Me._designTabPage = New System.Windows.Forms.TabPage
        Me._designPanel = New System.Windows.Forms.Panel
        Me._deliverer = New System.Windows.Forms.ComboBox
        Me.Label262 = New System.Windows.Forms.Label
        Me.Label261 = New System.Windows.Forms.Label
        Me.Label260 = New System.Windows.Forms.Label
        Me.Label259 = New System.Windows.Forms.Label
        Me._summary5 = New System.Windows.Forms.TextBox
        Me._summary4 = New System.Windows.Forms.TextBox
        Me._summary3 = New System.Windows.Forms.TextBox
        Me._summary2 = New System.Windows.Forms.TextBox
        Me._summary1 = New System.Windows.Forms.TextBox
        Me.Label237 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me._designUnitChange = New System.Windows.Forms.CheckBox
        Me._evaluationReportNo = New WELDATIA.MaskedTextBoxEx
        Me._fileNameGroupBox.SuspendLayout()
        Me._fileNamePanel.SuspendLayout()
        Me._commandPanel.SuspendLayout()
        Me._stackTabControl.SuspendLayout()
        Me._designTabPage.SuspendLayout()
        Me._designPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        '_fileNameGroupBox
        '
        Me._fileNameGroupBox.Controls.Add(Me._browsButton)
        Me._fileNameGroupBox.Controls.Add(Me._fileNameTextBox)
        Me._fileNameGroupBox.Location = New System.Drawing.Point(12, 17)
        Me._fileNameGroupBox.Margin = New System.Windows.Forms.Padding(3, 8, 3, 3)
        Me._fileNameGroupBox.Name = "_fileNameGroupBox"
        Me._fileNameGroupBox.Size = New System.Drawing.Size(669, 46)
        Me._fileNameGroupBox.TabIndex = 0
        Me._fileNameGroupBox.TabStop = False
        Me._fileNameGroupBox.Text = "作成する変更設計のファイル名:"
        '
        '_browsButton
        '
        Me._browsButton.Location = New System.Drawing.Point(637, 18)
        Me._browsButton.Margin = New System.Windows.Forms.Padding(3, 3, 8, 3)
        Me._browsButton.Name = "_browsButton"
        Me._browsButton.Size = New System.Drawing.Size(21, 19)
        Me._browsButton.TabIndex = 2
        Me._browsButton.Text = "..."
        Me._browsButton.UseVisualStyleBackColor = True
        '
        '_fileNameTextBox
        '
        Me._fileNameTextBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._fileNameTextBox.Location = New System.Drawing.Point(11, 18)
        Me._fileNameTextBox.Margin = New System.Windows.Forms.Padding(8, 6, 0, 3)
        Me._fileNameTextBox.Name = "_fileNameTextBox"
        Me._fileNameTextBox.Size = New System.Drawing.Size(623, 19)
        Me._fileNameTextBox.TabIndex = 0
        '
        '_startModifyButton
        '
        Me._startModifyButton.Location = New System.Drawing.Point(512, 0)
        Me._startModifyButton.Margin = New System.Windows.Forms.Padding(3, 6, 3, 3)
        Me._startModifyButton.Name = "_startModifyButton"
        Me._startModifyButton.Size = New System.Drawing.Size(169, 39)
        Me._startModifyButton.TabIndex = 65
        Me._startModifyButton.Text = "変更申請を開始する"
        Me._startModifyButton.UseVisualStyleBackColor = True
        '
        '_fileNamePanel
        '
        Me._fileNamePanel.Controls.Add(Me._aboutNew)
        Me._fileNamePanel.Controls.Add(Me._aboutCurrent)
        Me._fileNamePanel.Controls.Add(Me._fileNameGroupBox)
        Me._fileNamePanel.Location = New System.Drawing.Point(0, 0)
        Me._fileNamePanel.Name = "_fileNamePanel"
        Me._fileNamePanel.Size = New System.Drawing.Size(850, 128)
        Me._fileNamePanel.TabIndex = 67
        '
        '_aboutNew
        '
        Me._aboutNew.AutoSize = True
        Me._aboutNew.Location = New System.Drawing.Point(23, 100)
        Me._aboutNew.Name = "_aboutNew"
        Me._aboutNew.Size = New System.Drawing.Size(171, 16)
        Me._aboutNew.TabIndex = 2
        Me._aboutNew.TabStop = True
        Me._aboutNew.Text = "2回目の変更（元に戻せません）"
        Me._aboutNew.UseVisualStyleBackColor = True
        '
        '_aboutCurrent
        '
        Me._aboutCurrent.AutoSize = True
        Me._aboutCurrent.Location = New System.Drawing.Point(23, 78)
        Me._aboutCurrent.Name = "_aboutCurrent"
        Me._aboutCurrent.Size = New System.Drawing.Size(121, 16)
        Me._aboutCurrent.TabIndex = 1
        Me._aboutCurrent.TabStop = True
        Me._aboutCurrent.Text = "1回目の変更の編集"
        Me._aboutCurrent.UseVisualStyleBackColor = True
        '
        '_bodyPanel
        '
        Me._bodyPanel.Location = New System.Drawing.Point(0, 134)
        Me._bodyPanel.Name = "_bodyPanel"
        Me._bodyPanel.Size = New System.Drawing.Size(850, 14)
        Me._bodyPanel.TabIndex = 68
        '
        '_commandPanel
        '
        Me._commandPanel.Controls.Add(Me._startModifyButton)
        Me._commandPanel.Location = New System.Drawing.Point(0, 154)
        Me._commandPanel.Name = "_commandPanel"
        Me._commandPanel.Size = New System.Drawing.Size(850, 50)
        Me._commandPanel.TabIndex = 69
        '
        '_stackTabControl
        '
        Me._stackTabControl.Controls.Add(Me._designTabPage)
        Me._stackTabControl.Location = New System.Drawing.Point(0, 210)
        Me._stackTabControl.Name = "_stackTabControl"
        Me._stackTabControl.SelectedIndex = 0
        Me._stackTabControl.Size = New System.Drawing.Size(955, 300)
        Me._stackTabControl.TabIndex = 70
        Me._stackTabControl.Visible = False
        '
        '_designTabPage
        '
        Me._designTabPage.BackColor = System.Drawing.SystemColors.Control
        Me._designTabPage.Controls.Add(Me._designPanel)
        Me._designTabPage.Location = New System.Drawing.Point(4, 22)
        Me._designTabPage.Name = "_designTabPage"
        Me._designTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me._designTabPage.Size = New System.Drawing.Size(947, 274)
        Me._designTabPage.TabIndex = 0
        Me._designTabPage.Text = "設計"
        '
        '_designPanel
        '
        Me._designPanel.Controls.Add(Me._evaluationReportNo)
        Me._designPanel.Controls.Add(Me._deliverer)
        Me._designPanel.Controls.Add(Me.Label262)
        Me._designPanel.Controls.Add(Me.Label261)
        Me._designPanel.Controls.Add(Me.Label260)
        Me._designPanel.Controls.Add(Me.Label259)
        Me._designPanel.Controls.Add(Me._summary5)
        Me._designPanel.Controls.Add(Me._summary4)
        Me._designPanel.Controls.Add(Me._summary3)
        Me._designPanel.Controls.Add(Me._summary2)
        Me._designPanel.Controls.Add(Me._summary1)
        Me._designPanel.Controls.Add(Me.Label237)
        Me._designPanel.Controls.Add(Me.Label1)
        Me._designPanel.Controls.Add(Me.Label8)
        Me._designPanel.Controls.Add(Me._designUnitChange)
        Me._designPanel.Location = New System.Drawing.Point(6, 6)
        Me._designPanel.Name = "_designPanel"
        Me._designPanel.Size = New System.Drawing.Size(935, 260)
        Me._designPanel.TabIndex = 32
        '
        '_deliverer
        '
        Me._deliverer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._deliverer.FormattingEnabled = True
        Me._deliverer.Items.AddRange(New Object() {"サンプル評価株式会社  代表取締役　山田 太郎"})
        Me._deliverer.Location = New System.Drawing.Point(169, 117)
        Me._deliverer.Name = "_deliverer"
        Me._deliverer.Size = New System.Drawing.Size(491, 20)
        Me._deliverer.TabIndex = 8
        '
        'Label262
        '
        Me.Label262.AutoSize = True
        Me.Label262.Location = New System.Drawing.Point(317, 94)
        Me.Label262.Name = "Label262"
        Me.Label262.Size = New System.Drawing.Size(17, 12)
        Me.Label262.TabIndex = 6
        Me.Label262.Text = "号"
        '
        'Label261
        '
        Me.Label261.AutoSize = True
        Me.Label261.Location = New System.Drawing.Point(170, 93)
        Me.Label261.Name = "Label261"
        Me.Label261.Size = New System.Drawing.Size(17, 12)
        Me.Label261.TabIndex = 4
        Me.Label261.Text = "第"
        '
        'Label260
        '
        Me.Label260.AutoSize = True
        Me.Label260.Location = New System.Drawing.Point(43, 93)
        Me.Label260.Name = "Label260"
        Me.Label260.Size = New System.Drawing.Size(123, 12)
        Me.Label260.TabIndex = 3
        Me.Label260.Text = "BELS評価書交付番号："
        '
        'Label259
        '
        Me.Label259.AutoSize = True
        Me.Label259.Location = New System.Drawing.Point(43, 118)
        Me.Label259.Name = "Label259"
        Me.Label259.Size = New System.Drawing.Size(111, 12)
        Me.Label259.TabIndex = 7
        Me.Label259.Text = "BELS評価書交付者："
        '
        '_summary5
        '
        Me._summary5.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me._summary5.Location = New System.Drawing.Point(169, 219)
        Me._summary5.MaxLength = 37
        Me._summary5.Name = "_summary5"
        Me._summary5.Size = New System.Drawing.Size(491, 19)
        Me._summary5.TabIndex = 14
        '
        '_summary4
        '
        Me._summary4.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me._summary4.Location = New System.Drawing.Point(169, 199)
        Me._summary4.MaxLength = 37
        Me._summary4.Name = "_summary4"
        Me._summary4.Size = New System.Drawing.Size(491, 19)
        Me._summary4.TabIndex = 13
        '
        '_summary3
        '
        Me._summary3.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me._summary3.Location = New System.Drawing.Point(169, 179)
        Me._summary3.MaxLength = 37
        Me._summary3.Name = "_summary3"
        Me._summary3.Size = New System.Drawing.Size(491, 19)
        Me._summary3.TabIndex = 12
        '
        '_summary2
        '
        Me._summary2.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me._summary2.Location = New System.Drawing.Point(169, 159)
        Me._summary2.MaxLength = 37
        Me._summary2.Name = "_summary2"
        Me._summary2.Size = New System.Drawing.Size(491, 19)
        Me._summary2.TabIndex = 11
        '
        '_summary1
        '
        Me._summary1.ImeMode = System.Windows.Forms.ImeMode.Hiragana
        Me._summary1.Location = New System.Drawing.Point(169, 139)
        Me._summary1.MaxLength = 37
        Me._summary1.Name = "_summary1"
        Me._summary1.Size = New System.Drawing.Size(491, 19)
        Me._summary1.TabIndex = 10
        '
        'Label237
        '
        Me.Label237.AutoSize = True
        Me.Label237.Location = New System.Drawing.Point(43, 142)
        Me.Label237.Name = "Label237"
        Me.Label237.Size = New System.Drawing.Size(69, 12)
        Me.Label237.TabIndex = 9
        Me.Label237.Text = "変更の概要："
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(14, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(175, 12)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "【計画を変更するBELSに係る評価】"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(43, 35)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(65, 12)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "申請書情報"
        '
        '_designUnitChange
        '
        Me._designUnitChange.AutoSize = True
        Me._designUnitChange.Location = New System.Drawing.Point(45, 57)
        Me._designUnitChange.Name = "_designUnitChange"
        Me._designUnitChange.Size = New System.Drawing.Size(176, 16)
        Me._designUnitChange.TabIndex = 2
        Me._designUnitChange.Text = "申請書に関する情報を変更する"
        Me._designUnitChange.UseVisualStyleBackColor = True
        '
        '_evaluationReportNo
        '
        Me._evaluationReportNo.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me._evaluationReportNo.Location = New System.Drawing.Point(191, 90)
        Me._evaluationReportNo.Mask = "000-00-0000-00000"
        Me._evaluationReportNo.Name = "_evaluationReportNo"
        Me._evaluationReportNo.Size = New System.Drawing.Size(120, 19)
        Me._evaluationReportNo.TabIndex = 5
        '
        'StartModifyWorkPage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1024, 515)
        Me.Controls.Add(Me._stackTabControl)
        Me.Controls.Add(Me._commandPanel)
        Me.Controls.Add(Me._bodyPanel)
        Me.Controls.Add(Me._fileNamePanel)
        Me.Name = "StartModifyWorkPage"
        Me.Text = "StartModifyWorkPage"
        Me._fileNameGroupBox.ResumeLayout(False)
        Me._fileNameGroupBox.PerformLayout()
        Me._fileNamePanel.ResumeLayout(False)
        Me._fileNamePanel.PerformLayout()
        Me._commandPanel.ResumeLayout(False)
        Me._stackTabControl.ResumeLayout(False)
        Me._designTabPage.ResumeLayout(False)
        Me._designPanel.ResumeLayout(False)
        Me._designPanel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents _fileNameGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents _browsButton As System.Windows.Forms.Button
    Friend WithEvents _fileNameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _startModifyButton As System.Windows.Forms.Button
    Friend WithEvents _fileNamePanel As System.Windows.Forms.Panel
    Friend WithEvents _bodyPanel As System.Windows.Forms.Panel
    Friend WithEvents _commandPanel As System.Windows.Forms.Panel
    Friend WithEvents _stackTabControl As System.Windows.Forms.TabControl
    Friend WithEvents _designTabPage As System.Windows.Forms.TabPage
    Friend WithEvents _designPanel As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents _designUnitChange As System.Windows.Forms.CheckBox
    Friend WithEvents _aboutNew As System.Windows.Forms.RadioButton
    Friend WithEvents _aboutCurrent As System.Windows.Forms.RadioButton
    Friend WithEvents Label262 As System.Windows.Forms.Label
    Friend WithEvents Label261 As System.Windows.Forms.Label
    Friend WithEvents Label260 As System.Windows.Forms.Label
    Friend WithEvents Label259 As System.Windows.Forms.Label
    Friend WithEvents _summary5 As System.Windows.Forms.TextBox
    Friend WithEvents _summary4 As System.Windows.Forms.TextBox
    Friend WithEvents _summary3 As System.Windows.Forms.TextBox
    Friend WithEvents _summary2 As System.Windows.Forms.TextBox
    Friend WithEvents _summary1 As System.Windows.Forms.TextBox
    Friend WithEvents Label237 As System.Windows.Forms.Label
    Friend WithEvents _deliverer As System.Windows.Forms.ComboBox
    Friend WithEvents _evaluationReportNo As WELDATIA.MaskedTextBoxEx
End Class
End Namespace
