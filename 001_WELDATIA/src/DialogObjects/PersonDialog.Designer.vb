Namespace DialogObjects
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PersonDialog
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me._companyListView = New System.Windows.Forms.ListView()
        Me._companyColumn = New System.Windows.Forms.ColumnHeader()
        Me._nameColumn = New System.Windows.Forms.ColumnHeader()
        Me._itemGrid = New System.Windows.Forms.DataGridView()
        Me._itemColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._valueColumn = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me._saveButton = New System.Windows.Forms.Button()
        Me._okButton = New System.Windows.Forms.Button()
        Me._cancelButton = New System.Windows.Forms.Button()
        CType(Me._itemGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '_companyListView
        '
        Me._companyListView.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me._companyListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me._companyColumn, Me._nameColumn})
        Me._companyListView.FullRowSelect = True
        Me._companyListView.HideSelection = False
        Me._companyListView.Location = New System.Drawing.Point(12, 12)
        Me._companyListView.MultiSelect = False
        Me._companyListView.Name = "_companyListView"
        Me._companyListView.Size = New System.Drawing.Size(280, 350)
        Me._companyListView.TabIndex = 0
        Me._companyListView.UseCompatibleStateImageBehavior = False
        Me._companyListView.View = System.Windows.Forms.View.Details
        '
        '_companyColumn
        '
        Me._companyColumn.Text = "会社名"
        Me._companyColumn.Width = 150
        '
        '_nameColumn
        '
        Me._nameColumn.Text = "氏名"
        Me._nameColumn.Width = 100
        '
        '_itemGrid
        '
        Me._itemGrid.AllowUserToAddRows = False
        Me._itemGrid.AllowUserToDeleteRows = False
        Me._itemGrid.AllowUserToResizeRows = False
        Me._itemGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._itemGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me._itemGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me._itemColumn, Me._valueColumn})
        Me._itemGrid.Location = New System.Drawing.Point(300, 12)
        Me._itemGrid.Name = "_itemGrid"
        Me._itemGrid.RowHeadersVisible = False
        Me._itemGrid.RowTemplate.Height = 21
        Me._itemGrid.Size = New System.Drawing.Size(360, 350)
        Me._itemGrid.TabIndex = 1
        '
        '_itemColumn
        '
        Me._itemColumn.HeaderText = "項目"
        Me._itemColumn.Name = "_itemColumn"
        Me._itemColumn.ReadOnly = True
        Me._itemColumn.Width = 110
        '
        '_valueColumn
        '
        Me._valueColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me._valueColumn.HeaderText = "内容"
        Me._valueColumn.Name = "_valueColumn"
        '
        '_saveButton
        '
        Me._saveButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._saveButton.Location = New System.Drawing.Point(478, 372)
        Me._saveButton.Name = "_saveButton"
        Me._saveButton.Size = New System.Drawing.Size(88, 32)
        Me._saveButton.TabIndex = 2
        Me._saveButton.Text = "登録"
        Me._saveButton.UseVisualStyleBackColor = True
        '
        '_okButton
        '
        Me._okButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._okButton.DialogResult = System.Windows.Forms.DialogResult.OK
        Me._okButton.Location = New System.Drawing.Point(478, 372)
        Me._okButton.Name = "_okButton"
        Me._okButton.Size = New System.Drawing.Size(88, 32)
        Me._okButton.TabIndex = 3
        Me._okButton.Text = "OK"
        Me._okButton.UseVisualStyleBackColor = True
        '
        '_cancelButton
        '
        Me._cancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._cancelButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me._cancelButton.Location = New System.Drawing.Point(572, 372)
        Me._cancelButton.Name = "_cancelButton"
        Me._cancelButton.Size = New System.Drawing.Size(88, 32)
        Me._cancelButton.TabIndex = 4
        Me._cancelButton.Text = "キャンセル"
        Me._cancelButton.UseVisualStyleBackColor = True
        '
        'PersonDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me._cancelButton
        Me.ClientSize = New System.Drawing.Size(672, 416)
        Me.Controls.Add(Me._companyListView)
        Me.Controls.Add(Me._itemGrid)
        Me.Controls.Add(Me._saveButton)
        Me.Controls.Add(Me._okButton)
        Me.Controls.Add(Me._cancelButton)
        Me.MinimizeBox = False
        Me.Name = "PersonDialog"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "申請者等の参照"
        CType(Me._itemGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents _companyListView As System.Windows.Forms.ListView
    Friend WithEvents _companyColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents _nameColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents _itemGrid As System.Windows.Forms.DataGridView
    Friend WithEvents _itemColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _valueColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents _saveButton As System.Windows.Forms.Button
    Friend WithEvents _okButton As System.Windows.Forms.Button
    Friend WithEvents _cancelButton As System.Windows.Forms.Button
End Class
End Namespace
