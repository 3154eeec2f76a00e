Namespace WELDATIA
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OutputPDFWorkPage
    Inherits WorkPageFormBase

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
        Me._pdfTreeView = New WELDATIA.TreeViewEx()
        Me._outputPDFButton = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me._folderGroupBox = New System.Windows.Forms.GroupBox()
        Me._exportFolderPathRefButton = New System.Windows.Forms.Button()
        Me._exportFolderPathTextBox = New System.Windows.Forms.TextBox()
        Me._openPDFCheckBox = New System.Windows.Forms.CheckBox()
        Me.GroupBox1.SuspendLayout
        Me.GroupBox2.SuspendLayout
        Me._folderGroupBox.SuspendLayout
        Me.SuspendLayout
        '
        '_pdfTreeView
        '
        Me._pdfTreeView.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom)  _
            Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me._pdfTreeView.CheckBoxes = true
        Me._pdfTreeView.ItemHeight = 18
        Me._pdfTreeView.Location = New System.Drawing.Point(15, 23)
        Me._pdfTreeView.Margin = New System.Windows.Forms.Padding(12, 8, 12, 12)
        Me._pdfTreeView.Name = "_pdfTreeView"
        Me._pdfTreeView.Size = New System.Drawing.Size(450, 412)
        Me._pdfTreeView.TabIndex = 55
        '
        '_outputPDFButton
        '
        Me._outputPDFButton.Image = Global.My.Resources.Resources.pdficon_small
        Me._outputPDFButton.Location = New System.Drawing.Point(515, 74)
        Me._outputPDFButton.Margin = New System.Windows.Forms.Padding(12, 8, 3, 3)
        Me._outputPDFButton.Name = "_outputPDFButton"
        Me._outputPDFButton.Padding = New System.Windows.Forms.Padding(12, 0, 0, 0)
        Me._outputPDFButton.Size = New System.Drawing.Size(148, 39)
        Me._outputPDFButton.TabIndex = 66
        Me._outputPDFButton.Text = " チェックした帳票のPDFを作成する"
        Me._outputPDFButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me._outputPDFButton.UseVisualStyleBackColor = true
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom)  _
            Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me._pdfTreeView)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 74)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(3, 8, 3, 3)
        Me.GroupBox1.MaximumSize = New System.Drawing.Size(400, 450)
        Me.GroupBox1.MinimumSize = New System.Drawing.Size(480, 200)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(480, 450)
        Me.GroupBox1.TabIndex = 68
        Me.GroupBox1.TabStop = false
        Me.GroupBox1.Text = "出力帳票一覧:"
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = true
        Me.RadioButton1.Checked = true
        Me.RadioButton1.Location = New System.Drawing.Point(15, 18)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(133, 16)
        Me.RadioButton1.TabIndex = 69
        Me.RadioButton1.TabStop = true
        Me.RadioButton1.Text = "一つのファイルにまとめる"
        Me.RadioButton1.UseVisualStyleBackColor = true
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.RadioButton3)
        Me.GroupBox2.Controls.Add(Me.RadioButton2)
        Me.GroupBox2.Controls.Add(Me.RadioButton1)
        Me.GroupBox2.Location = New System.Drawing.Point(512, 337)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(6, 8, 3, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(180, 90)
        Me.GroupBox2.TabIndex = 70
        Me.GroupBox2.TabStop = false
        Me.GroupBox2.Text = "PDF出力ファイル設定"
        Me.GroupBox2.Visible = false
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = true
        Me.RadioButton3.Location = New System.Drawing.Point(15, 62)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(87, 16)
        Me.RadioButton3.TabIndex = 69
        Me.RadioButton3.Text = "全て分割する"
        Me.RadioButton3.UseVisualStyleBackColor = true
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = true
        Me.RadioButton2.Location = New System.Drawing.Point(15, 40)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(120, 16)
        Me.RadioButton2.TabIndex = 69
        Me.RadioButton2.Text = "フォルダごとにまとめる"
        Me.RadioButton2.UseVisualStyleBackColor = true
        '
        '_folderGroupBox
        '
        Me._folderGroupBox.Controls.Add(Me._exportFolderPathRefButton)
        Me._folderGroupBox.Controls.Add(Me._exportFolderPathTextBox)
        Me._folderGroupBox.Location = New System.Drawing.Point(12, 17)
        Me._folderGroupBox.Margin = New System.Windows.Forms.Padding(3, 8, 3, 3)
        Me._folderGroupBox.Name = "_folderGroupBox"
        Me._folderGroupBox.Size = New System.Drawing.Size(669, 46)
        Me._folderGroupBox.TabIndex = 269
        Me._folderGroupBox.TabStop = false
        Me._folderGroupBox.Text = "出力フォルダ"
        '
        '_exportFolderPathRefButton
        '
        Me._exportFolderPathRefButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me._exportFolderPathRefButton.Location = New System.Drawing.Point(637, 18)
        Me._exportFolderPathRefButton.Margin = New System.Windows.Forms.Padding(3, 3, 8, 3)
        Me._exportFolderPathRefButton.Name = "_exportFolderPathRefButton"
        Me._exportFolderPathRefButton.Size = New System.Drawing.Size(21, 19)
        Me._exportFolderPathRefButton.TabIndex = 1
        Me._exportFolderPathRefButton.Text = "..."
        Me._exportFolderPathRefButton.UseVisualStyleBackColor = true
        '
        '_exportFolderPathTextBox
        '
        Me._exportFolderPathTextBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me._exportFolderPathTextBox.ImeMode = System.Windows.Forms.ImeMode.Off
        Me._exportFolderPathTextBox.Location = New System.Drawing.Point(11, 18)
        Me._exportFolderPathTextBox.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me._exportFolderPathTextBox.MaxLength = 255
        Me._exportFolderPathTextBox.Name = "_exportFolderPathTextBox"
        Me._exportFolderPathTextBox.Size = New System.Drawing.Size(623, 19)
        Me._exportFolderPathTextBox.TabIndex = 0
        '
        '_openPDFCheckBox
        '
        Me._openPDFCheckBox.AutoSize = true
        Me._openPDFCheckBox.Checked = true
        Me._openPDFCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me._openPDFCheckBox.Location = New System.Drawing.Point(515, 124)
        Me._openPDFCheckBox.Margin = New System.Windows.Forms.Padding(3, 8, 3, 3)
        Me._openPDFCheckBox.Name = "_openPDFCheckBox"
        Me._openPDFCheckBox.Size = New System.Drawing.Size(152, 16)
        Me._openPDFCheckBox.TabIndex = 270
        Me._openPDFCheckBox.Text = "作成後にPDFファイルを開く"
        Me._openPDFCheckBox.UseVisualStyleBackColor = true
        '
        'OutputPDFWorkPage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 12!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(695, 536)
        Me.Controls.Add(Me._openPDFCheckBox)
        Me.Controls.Add(Me._folderGroupBox)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me._outputPDFButton)
        Me.Name = "OutputPDFWorkPage"
        Me.Text = "OutputPDFWorkPage"
        Me.GroupBox1.ResumeLayout(false)
        Me.GroupBox2.ResumeLayout(false)
        Me.GroupBox2.PerformLayout
        Me._folderGroupBox.ResumeLayout(false)
        Me._folderGroupBox.PerformLayout
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Friend WithEvents _pdfTreeView As System.Windows.Forms.TreeView
    Friend WithEvents _outputPDFButton As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents _folderGroupBox As System.Windows.Forms.GroupBox
    Private WithEvents _exportFolderPathRefButton As System.Windows.Forms.Button
    Private WithEvents _exportFolderPathTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _openPDFCheckBox As System.Windows.Forms.CheckBox
End Class
End Namespace
