Namespace WELDATIA
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OutputXMLWorkPage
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me._folderGroupBox = New System.Windows.Forms.GroupBox()
        Me._browsButton = New System.Windows.Forms.Button()
        Me._fileNameTextBox = New System.Windows.Forms.TextBox()
        Me._outputXMLButton = New System.Windows.Forms.Button()
        Me._outputXMLStatusLabel = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me._openOutputFolderCheckBox = New System.Windows.Forms.CheckBox()
        Me._receiptNumberTextBox = New System.Windows.Forms.TextBox()
        Me._receiptNumberCommentLabel = New System.Windows.Forms.Label()
        Me._receiptNumberLabel = New System.Windows.Forms.Label()
        Me._folderGroupBox.SuspendLayout()
        Me.SuspendLayout()
        '
        '_folderGroupBox
        '
        Me._folderGroupBox.Controls.Add(Me._browsButton)
        Me._folderGroupBox.Controls.Add(Me._fileNameTextBox)
        Me._folderGroupBox.Location = New System.Drawing.Point(12, 85)
        Me._folderGroupBox.Margin = New System.Windows.Forms.Padding(3, 8, 3, 3)
        Me._folderGroupBox.Name = "_folderGroupBox"
        Me._folderGroupBox.Size = New System.Drawing.Size(669, 46)
        Me._folderGroupBox.TabIndex = 270
        Me._folderGroupBox.TabStop = False
        Me._folderGroupBox.Text = "出力する申請ファイル名"
        '
        '_browsButton
        '
        Me._browsButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._browsButton.Location = New System.Drawing.Point(637, 18)
        Me._browsButton.Margin = New System.Windows.Forms.Padding(3, 3, 8, 3)
        Me._browsButton.Name = "_browsButton"
        Me._browsButton.Size = New System.Drawing.Size(21, 19)
        Me._browsButton.TabIndex = 1
        Me._browsButton.Text = "..."
        Me._browsButton.UseVisualStyleBackColor = True
        '
        '_fileNameTextBox
        '
        Me._fileNameTextBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._fileNameTextBox.ImeMode = System.Windows.Forms.ImeMode.Off
        Me._fileNameTextBox.Location = New System.Drawing.Point(11, 18)
        Me._fileNameTextBox.Margin = New System.Windows.Forms.Padding(8, 6, 0, 3)
        Me._fileNameTextBox.MaxLength = 255
        Me._fileNameTextBox.Name = "_fileNameTextBox"
        Me._fileNameTextBox.Size = New System.Drawing.Size(623, 19)
        Me._fileNameTextBox.TabIndex = 0
        '
        '_outputXMLButton
        '
        Me._outputXMLButton.Location = New System.Drawing.Point(515, 142)
        Me._outputXMLButton.Margin = New System.Windows.Forms.Padding(3, 6, 3, 3)
        Me._outputXMLButton.Name = "_outputXMLButton"
        Me._outputXMLButton.Size = New System.Drawing.Size(169, 39)
        Me._outputXMLButton.TabIndex = 271
        Me._outputXMLButton.Text = "申請ファイルを作成する"
        Me._outputXMLButton.UseVisualStyleBackColor = True
        '
        '_outputXMLStatusLabel
        '
        Me._outputXMLStatusLabel.AutoSize = True
        Me._outputXMLStatusLabel.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me._outputXMLStatusLabel.ForeColor = System.Drawing.Color.Blue
        Me._outputXMLStatusLabel.Location = New System.Drawing.Point(175, 149)
        Me._outputXMLStatusLabel.Name = "_outputXMLStatusLabel"
        Me._outputXMLStatusLabel.Size = New System.Drawing.Size(29, 16)
        Me._outputXMLStatusLabel.TabIndex = 272
        Me._outputXMLStatusLabel.Text = "???"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("MS UI Gothic", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Label1.Location = New System.Drawing.Point(20, 149)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(149, 16)
        Me.Label1.TabIndex = 272
        Me.Label1.Text = "申請ファイル作成状況"
        '
        '_openOutputFolderCheckBox
        '
        Me._openOutputFolderCheckBox.AutoSize = True
        Me._openOutputFolderCheckBox.Checked = True
        Me._openOutputFolderCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me._openOutputFolderCheckBox.Location = New System.Drawing.Point(515, 192)
        Me._openOutputFolderCheckBox.Name = "_openOutputFolderCheckBox"
        Me._openOutputFolderCheckBox.Size = New System.Drawing.Size(155, 16)
        Me._openOutputFolderCheckBox.TabIndex = 273
        Me._openOutputFolderCheckBox.Text = "作成後に出力フォルダを開く"
        Me._openOutputFolderCheckBox.UseVisualStyleBackColor = True
        '
        '_receiptNumberTextBox
        '
        Me._receiptNumberTextBox.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me._receiptNumberTextBox.Location = New System.Drawing.Point(109, 22)
        Me._receiptNumberTextBox.Margin = New System.Windows.Forms.Padding(3, 3, 12, 3)
        Me._receiptNumberTextBox.MaxLength = 8
        Me._receiptNumberTextBox.Name = "_receiptNumberTextBox"
        Me._receiptNumberTextBox.Size = New System.Drawing.Size(86, 19)
        Me._receiptNumberTextBox.TabIndex = 275
        Me._receiptNumberTextBox.Text = "00000000"
        '
        '_receiptNumberCommentLabel
        '
        Me._receiptNumberCommentLabel.AutoSize = True
        Me._receiptNumberCommentLabel.Location = New System.Drawing.Point(12, 44)
        Me._receiptNumberCommentLabel.Name = "_receiptNumberCommentLabel"
        Me._receiptNumberCommentLabel.Size = New System.Drawing.Size(220, 12)
        Me._receiptNumberCommentLabel.TabIndex = 276
        Me._receiptNumberCommentLabel.Text = "※受付番号は8桁の数字で入力してください。"
        '
        '_receiptNumberLabel
        '
        Me._receiptNumberLabel.AutoSize = True
        Me._receiptNumberLabel.Location = New System.Drawing.Point(12, 25)
        Me._receiptNumberLabel.Name = "_receiptNumberLabel"
        Me._receiptNumberLabel.Size = New System.Drawing.Size(91, 12)
        Me._receiptNumberLabel.TabIndex = 274
        Me._receiptNumberLabel.Text = "受付番号(任意)："
        '
        'OutputXMLWorkPage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(703, 543)
        Me.Controls.Add(Me._receiptNumberTextBox)
        Me.Controls.Add(Me._receiptNumberCommentLabel)
        Me.Controls.Add(Me._receiptNumberLabel)
        Me.Controls.Add(Me._openOutputFolderCheckBox)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me._outputXMLStatusLabel)
        Me.Controls.Add(Me._outputXMLButton)
        Me.Controls.Add(Me._folderGroupBox)
        Me.Name = "OutputXMLWorkPage"
        Me.Text = "OutputXMLWorkPage"
        Me._folderGroupBox.ResumeLayout(False)
        Me._folderGroupBox.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents _folderGroupBox As System.Windows.Forms.GroupBox
    Private WithEvents _browsButton As System.Windows.Forms.Button
    Private WithEvents _fileNameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _outputXMLButton As System.Windows.Forms.Button
    Friend WithEvents _outputXMLStatusLabel As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents _openOutputFolderCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents _receiptNumberTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _receiptNumberCommentLabel As System.Windows.Forms.Label
    Friend WithEvents _receiptNumberLabel As System.Windows.Forms.Label
End Class
End Namespace
