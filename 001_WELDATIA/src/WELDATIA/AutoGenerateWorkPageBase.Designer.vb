Namespace WELDATIA
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AutoGenerateWorkPageBase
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
        Me._mainTabControl = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.btnCopy2 = New System.Windows.Forms.Button()
        Me.btnCopy1 = New System.Windows.Forms.Button()
        Me._extendFunction = New System.Windows.Forms.Button()
        Me._mainTabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.SuspendLayout()
        '
        '_mainTabControl
        '
        Me._mainTabControl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._mainTabControl.Controls.Add(Me.TabPage1)
        Me._mainTabControl.Location = New System.Drawing.Point(6, 6)
        Me._mainTabControl.Margin = New System.Windows.Forms.Padding(0)
        Me._mainTabControl.Name = "_mainTabControl"
        Me._mainTabControl.Padding = New System.Drawing.Point(6, 4)
        Me._mainTabControl.SelectedIndex = 0
        Me._mainTabControl.Size = New System.Drawing.Size(785, 629)
        Me._mainTabControl.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.btnCopy2)
        Me.TabPage1.Controls.Add(Me.btnCopy1)
        Me.TabPage1.Controls.Add(Me._extendFunction)
        Me.TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(777, 601)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "TabPage1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'btnCopy2
        '
        Me.btnCopy2.Location = New System.Drawing.Point(681, 178)
        Me.btnCopy2.Name = "btnCopy2"
        Me.btnCopy2.Size = New System.Drawing.Size(96, 28)
        Me.btnCopy2.TabIndex = 2
        Me.btnCopy2.Text = "代理者を転記"
        Me.btnCopy2.UseVisualStyleBackColor = True
        '
        'btnCopy1
        '
        Me.btnCopy1.Location = New System.Drawing.Point(681, 144)
        Me.btnCopy1.Name = "btnCopy1"
        Me.btnCopy1.Size = New System.Drawing.Size(96, 28)
        Me.btnCopy1.TabIndex = 1
        Me.btnCopy1.Text = "申請者を転記"
        Me.btnCopy1.UseVisualStyleBackColor = True
        '
        '_extendFunction
        '
        Me._extendFunction.Location = New System.Drawing.Point(681, 0)
        Me._extendFunction.Name = "_extendFunction"
        Me._extendFunction.Size = New System.Drawing.Size(96, 33)
        Me._extendFunction.TabIndex = 0
        Me._extendFunction.Text = "入力値クリア"
        Me._extendFunction.UseVisualStyleBackColor = True
        '
        'AutoGenerateWorkPageBase
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(797, 641)
        Me.Controls.Add(Me._mainTabControl)
        Me.Name = "AutoGenerateWorkPageBase"
        Me.Text = "DesignContentsWorkPage"
        Me._mainTabControl.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents _mainTabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents _extendFunction As System.Windows.Forms.Button
    Friend WithEvents btnCopy2 As System.Windows.Forms.Button
    Friend WithEvents btnCopy1 As System.Windows.Forms.Button
End Class
End Namespace
