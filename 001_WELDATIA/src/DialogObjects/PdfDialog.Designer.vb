Namespace DialogObjects
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PdfDialog
    Inherits DialogBase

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
        Dim TreeNode1 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("第一面")
        Dim TreeNode2 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("第二面")
        Dim TreeNode3 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("第三面")
        Dim TreeNode4 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("設計評価申請書", New System.Windows.Forms.TreeNode() {TreeNode1, TreeNode2, TreeNode3})
        Dim TreeNode5 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("申請者")
        Dim TreeNode6 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("建築主")
        Dim TreeNode7 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("設計者")
        Dim TreeNode8 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("複数申請者等用別紙", New System.Windows.Forms.TreeNode() {TreeNode5, TreeNode6, TreeNode7})
        Dim TreeNode9 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("委任状")
        Dim TreeNode10 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("評価方法")
        Dim TreeNode11 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("1.構造,2.火災")
        Dim TreeNode12 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("3.劣化,4.維持,5.温熱")
        Dim TreeNode13 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("6.空気,7.光,9.高齢者")
        Dim TreeNode14 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("10.防犯,8.音")
        Dim TreeNode15 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("設計内容説明書", New System.Windows.Forms.TreeNode() {TreeNode11, TreeNode12, TreeNode13, TreeNode14})
        Me._cancelButton = New System.Windows.Forms.Button()
        Me._printButton = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me._targetTreeView = New System.Windows.Forms.TreeView()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        '_cancelButton
        '
        Me._cancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._cancelButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me._cancelButton.Location = New System.Drawing.Point(388, 271)
        Me._cancelButton.Margin = New System.Windows.Forms.Padding(0)
        Me._cancelButton.Name = "_cancelButton"
        Me._cancelButton.Size = New System.Drawing.Size(75, 23)
        Me._cancelButton.TabIndex = 49
        Me._cancelButton.Text = "キャンセル"
        Me._cancelButton.UseVisualStyleBackColor = True
        '
        '_printButton
        '
        Me._printButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._printButton.Location = New System.Drawing.Point(305, 271)
        Me._printButton.Margin = New System.Windows.Forms.Padding(3, 3, 8, 3)
        Me._printButton.Name = "_printButton"
        Me._printButton.Size = New System.Drawing.Size(75, 23)
        Me._printButton.TabIndex = 48
        Me._printButton.Text = "PDF出力"
        Me._printButton.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.RadioButton3)
        Me.Panel1.Controls.Add(Me.RadioButton2)
        Me.Panel1.Controls.Add(Me.RadioButton1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(472, 31)
        Me.Panel1.TabIndex = 50
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(299, 9)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(68, 16)
        Me.RadioButton3.TabIndex = 52
        Me.RadioButton3.Text = "全て出力"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Checked = True
        Me.RadioButton2.Location = New System.Drawing.Point(161, 8)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(122, 16)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "対象を選択して出力"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(14, 8)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(132, 16)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.Text = "表示中のページを出力"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        '_targetTreeView
        '
        Me._targetTreeView.CheckBoxes = True
        Me._targetTreeView.ItemHeight = 18
        Me._targetTreeView.Location = New System.Drawing.Point(12, 40)
        Me._targetTreeView.Margin = New System.Windows.Forms.Padding(3, 6, 3, 3)
        Me._targetTreeView.Name = "_targetTreeView"
        TreeNode1.Name = "ノード2"
        TreeNode1.Text = "第一面"
        TreeNode2.Name = "ノード3"
        TreeNode2.Text = "第二面"
        TreeNode3.Name = "ノード4"
        TreeNode3.Text = "第三面"
        TreeNode4.Name = "ノード0"
        TreeNode4.Text = "設計評価申請書"
        TreeNode5.Name = "ノード5"
        TreeNode5.Text = "申請者"
        TreeNode6.Name = "ノード6"
        TreeNode6.Text = "建築主"
        TreeNode7.Name = "ノード7"
        TreeNode7.Text = "設計者"
        TreeNode8.Name = "ノード1"
        TreeNode8.Text = "複数申請者等用別紙"
        TreeNode9.Name = "ノード8"
        TreeNode9.Text = "委任状"
        TreeNode10.Name = "ノード9"
        TreeNode10.Text = "評価方法"
        TreeNode11.Name = "ノード11"
        TreeNode11.Text = "1.構造,2.火災"
        TreeNode12.Name = "ノード12"
        TreeNode12.Text = "3.劣化,4.維持,5.温熱"
        TreeNode13.Name = "ノード13"
        TreeNode13.Text = "6.空気,7.光,9.高齢者"
        TreeNode14.Name = "ノード14"
        TreeNode14.Text = "10.防犯,8.音"
        TreeNode15.Name = "ノード10"
        TreeNode15.Text = "設計内容説明書"
        Me._targetTreeView.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode4, TreeNode8, TreeNode9, TreeNode10, TreeNode15})
        Me._targetTreeView.Size = New System.Drawing.Size(448, 217)
        Me._targetTreeView.TabIndex = 51
        '
        'PdfDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(472, 303)
        Me.Controls.Add(Me._targetTreeView)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me._cancelButton)
        Me.Controls.Add(Me._printButton)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PdfDialog"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "PDF出力"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents _cancelButton As System.Windows.Forms.Button
    Private WithEvents _printButton As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents _targetTreeView As System.Windows.Forms.TreeView
End Class
End Namespace
