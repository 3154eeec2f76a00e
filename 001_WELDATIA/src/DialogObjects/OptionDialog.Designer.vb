Namespace DialogObjects
Partial Class OptionDialog
    Inherits DialogObjects.DialogBase

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer = Nothing

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    '''<summary>
    ''' 使用中のリソースをすべてクリーンアップします。
    ''' </summary>
    ''' <param name="disposing">マネージ リソースが破棄される場合 true、破棄されない場合は false です。</param>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub


    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me._cancelButton = New System.Windows.Forms.Button()
        Me._okButton = New System.Windows.Forms.Button()
        Me.tabControl = New System.Windows.Forms.TabControl()
        Me.generalTabPage = New System.Windows.Forms.TabPage()
        Me._useDefaultExternalFontFileCheckBox = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me._externalCharacterFileNameBrowsButton = New System.Windows.Forms.Button()
        Me._externalCharacterFileNameTextBox = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me._localAppDataPathRefButton = New System.Windows.Forms.Button()
        Me._localAppDataPathTextBox = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.TreeView1 = New System.Windows.Forms.TreeView()
        Me.groupBox1 = New System.Windows.Forms.GroupBox()
        Me.clearFileAccessHistrysButton = New System.Windows.Forms.Button()
        Me.label3 = New System.Windows.Forms.Label()
        Me.currentFolderPathRefButton = New System.Windows.Forms.Button()
        Me.label1 = New System.Windows.Forms.Label()
        Me.currentFolderPathTextBox = New System.Windows.Forms.TextBox()
        Me._otherSettingsTabPage = New System.Windows.Forms.TabPage()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me._personNameTextBox = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me._organizerNameLabel = New System.Windows.Forms.Label()
        Me._evaluationOrganizationNameTextBox = New System.Windows.Forms.TextBox()
        Me.startingUpdateCheckedCheckBox = New System.Windows.Forms.CheckBox()
        Me.colorImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.tabControl.SuspendLayout()
        Me.generalTabPage.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.groupBox1.SuspendLayout()
        Me._otherSettingsTabPage.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        '_cancelButton
        '
        Me._cancelButton.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me._cancelButton.Location = New System.Drawing.Point(398, 357)
        Me._cancelButton.Name = "_cancelButton"
        Me._cancelButton.Size = New System.Drawing.Size(75, 23)
        Me._cancelButton.TabIndex = 11
        Me._cancelButton.Text = "キャンセル"
        Me._cancelButton.UseVisualStyleBackColor = True
        '
        '_okButton
        '
        Me._okButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._okButton.DialogResult = System.Windows.Forms.DialogResult.OK
        Me._okButton.Location = New System.Drawing.Point(317, 357)
        Me._okButton.Name = "_okButton"
        Me._okButton.Size = New System.Drawing.Size(75, 23)
        Me._okButton.TabIndex = 10
        Me._okButton.Text = "OK"
        Me._okButton.UseVisualStyleBackColor = True
        '
        'tabControl
        '
        Me.tabControl.Controls.Add(Me.generalTabPage)
        Me.tabControl.Controls.Add(Me._otherSettingsTabPage)
        Me.tabControl.Location = New System.Drawing.Point(8, 8)
        Me.tabControl.Name = "tabControl"
        Me.tabControl.SelectedIndex = 0
        Me.tabControl.Size = New System.Drawing.Size(470, 335)
        Me.tabControl.TabIndex = 0
        '
        'generalTabPage
        '
        Me.generalTabPage.Controls.Add(Me._useDefaultExternalFontFileCheckBox)
        Me.generalTabPage.Controls.Add(Me.Label4)
        Me.generalTabPage.Controls.Add(Me._externalCharacterFileNameBrowsButton)
        Me.generalTabPage.Controls.Add(Me._externalCharacterFileNameTextBox)
        Me.generalTabPage.Controls.Add(Me.Label8)
        Me.generalTabPage.Controls.Add(Me._localAppDataPathRefButton)
        Me.generalTabPage.Controls.Add(Me._localAppDataPathTextBox)
        Me.generalTabPage.Controls.Add(Me.GroupBox2)
        Me.generalTabPage.Controls.Add(Me.groupBox1)
        Me.generalTabPage.Controls.Add(Me.currentFolderPathRefButton)
        Me.generalTabPage.Controls.Add(Me.label1)
        Me.generalTabPage.Controls.Add(Me.currentFolderPathTextBox)
        Me.generalTabPage.Location = New System.Drawing.Point(4, 22)
        Me.generalTabPage.Name = "generalTabPage"
        Me.generalTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.generalTabPage.Size = New System.Drawing.Size(462, 309)
        Me.generalTabPage.TabIndex = 0
        Me.generalTabPage.Text = "全般"
        Me.generalTabPage.UseVisualStyleBackColor = True
        '
        '_useDefaultExternalFontFileCheckBox
        '
        Me._useDefaultExternalFontFileCheckBox.AutoSize = True
        Me._useDefaultExternalFontFileCheckBox.Location = New System.Drawing.Point(18, 176)
        Me._useDefaultExternalFontFileCheckBox.Name = "_useDefaultExternalFontFileCheckBox"
        Me._useDefaultExternalFontFileCheckBox.Size = New System.Drawing.Size(245, 16)
        Me._useDefaultExternalFontFileCheckBox.TabIndex = 17
        Me._useDefaultExternalFontFileCheckBox.Text = "Windows標準の外字フォントファイルを使用する"
        Me._useDefaultExternalFontFileCheckBox.UseVisualStyleBackColor = True
        Me._useDefaultExternalFontFileCheckBox.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 154)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(98, 12)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "外字フォントファイル:"
        Me.Label4.Visible = False
        '
        '_externalCharacterFileNameBrowsButton
        '
        Me._externalCharacterFileNameBrowsButton.Location = New System.Drawing.Point(420, 197)
        Me._externalCharacterFileNameBrowsButton.Name = "_externalCharacterFileNameBrowsButton"
        Me._externalCharacterFileNameBrowsButton.Size = New System.Drawing.Size(32, 21)
        Me._externalCharacterFileNameBrowsButton.TabIndex = 15
        Me._externalCharacterFileNameBrowsButton.Text = "..."
        Me._externalCharacterFileNameBrowsButton.UseVisualStyleBackColor = True
        Me._externalCharacterFileNameBrowsButton.Visible = False
        '
        '_externalCharacterFileNameTextBox
        '
        Me._externalCharacterFileNameTextBox.ImeMode = System.Windows.Forms.ImeMode.Off
        Me._externalCharacterFileNameTextBox.Location = New System.Drawing.Point(8, 198)
        Me._externalCharacterFileNameTextBox.MaxLength = 255
        Me._externalCharacterFileNameTextBox.Name = "_externalCharacterFileNameTextBox"
        Me._externalCharacterFileNameTextBox.Size = New System.Drawing.Size(408, 19)
        Me._externalCharacterFileNameTextBox.TabIndex = 14
        Me._externalCharacterFileNameTextBox.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 59)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(202, 24)
        Me.Label8.TabIndex = 10
        Me.Label8.Text = "共通データ保存フォルダ:" & Global.Microsoft.VisualBasic.ChrW(10) & "(ユーザー共通のデータを格納するフォルダ)"
        '
        '_localAppDataPathRefButton
        '
        Me._localAppDataPathRefButton.Location = New System.Drawing.Point(420, 85)
        Me._localAppDataPathRefButton.Name = "_localAppDataPathRefButton"
        Me._localAppDataPathRefButton.Size = New System.Drawing.Size(32, 21)
        Me._localAppDataPathRefButton.TabIndex = 9
        Me._localAppDataPathRefButton.Text = "..."
        Me._localAppDataPathRefButton.UseVisualStyleBackColor = True
        '
        '_localAppDataPathTextBox
        '
        Me._localAppDataPathTextBox.ImeMode = System.Windows.Forms.ImeMode.Off
        Me._localAppDataPathTextBox.Location = New System.Drawing.Point(8, 86)
        Me._localAppDataPathTextBox.MaxLength = 255
        Me._localAppDataPathTextBox.Name = "_localAppDataPathTextBox"
        Me._localAppDataPathTextBox.Size = New System.Drawing.Size(408, 19)
        Me._localAppDataPathTextBox.TabIndex = 8
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Button2)
        Me.GroupBox2.Controls.Add(Me.Button1)
        Me.GroupBox2.Controls.Add(Me.TreeView1)
        Me.GroupBox2.Location = New System.Drawing.Point(374, 247)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(444, 95)
        Me.GroupBox2.TabIndex = 6
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "色の設定"
        Me.GroupBox2.Visible = False
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(346, 47)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(92, 23)
        Me.Button2.TabIndex = 2
        Me.Button2.Text = "背景色の選択..."
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(346, 18)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(92, 23)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "前景色の選択..."
        Me.Button1.UseVisualStyleBackColor = True
        '
        'TreeView1
        '
        Me.TreeView1.Location = New System.Drawing.Point(11, 18)
        Me.TreeView1.Margin = New System.Windows.Forms.Padding(8, 3, 8, 8)
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.Size = New System.Drawing.Size(324, 66)
        Me.TreeView1.TabIndex = 0
        '
        'groupBox1
        '
        Me.groupBox1.Controls.Add(Me.clearFileAccessHistrysButton)
        Me.groupBox1.Controls.Add(Me.label3)
        Me.groupBox1.Location = New System.Drawing.Point(8, 223)
        Me.groupBox1.Name = "groupBox1"
        Me.groupBox1.Size = New System.Drawing.Size(444, 65)
        Me.groupBox1.TabIndex = 5
        Me.groupBox1.TabStop = False
        Me.groupBox1.Text = "最近使ったファイル"
        '
        'clearFileAccessHistrysButton
        '
        Me.clearFileAccessHistrysButton.Location = New System.Drawing.Point(336, 36)
        Me.clearFileAccessHistrysButton.Name = "clearFileAccessHistrysButton"
        Me.clearFileAccessHistrysButton.Size = New System.Drawing.Size(101, 21)
        Me.clearFileAccessHistrysButton.TabIndex = 1
        Me.clearFileAccessHistrysButton.Text = "一覧のクリア..."
        Me.clearFileAccessHistrysButton.UseVisualStyleBackColor = True
        '
        'label3
        '
        Me.label3.AutoSize = True
        Me.label3.Location = New System.Drawing.Point(8, 19)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(350, 24)
        Me.label3.TabIndex = 0
        Me.label3.Text = "ファイルメニューの下方に表示する最近使ったファイルの一覧をクリアします。" & Global.Microsoft.VisualBasic.ChrW(10) & "一覧をクリアしてもファイルは削除されません。"
        '
        'currentFolderPathRefButton
        '
        Me.currentFolderPathRefButton.Location = New System.Drawing.Point(420, 33)
        Me.currentFolderPathRefButton.Name = "currentFolderPathRefButton"
        Me.currentFolderPathRefButton.Size = New System.Drawing.Size(32, 21)
        Me.currentFolderPathRefButton.TabIndex = 2
        Me.currentFolderPathRefButton.Text = "..."
        Me.currentFolderPathRefButton.UseVisualStyleBackColor = True
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.Location = New System.Drawing.Point(6, 7)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(347, 24)
        Me.label1.TabIndex = 0
        Me.label1.Text = "カレントフォルダ:" & Global.Microsoft.VisualBasic.ChrW(10) & "(「開く」や新規に「名前を付けて保存」をする時の最初に表示するフォルダ)"
        '
        'currentFolderPathTextBox
        '
        Me.currentFolderPathTextBox.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.currentFolderPathTextBox.Location = New System.Drawing.Point(8, 34)
        Me.currentFolderPathTextBox.MaxLength = 255
        Me.currentFolderPathTextBox.Name = "currentFolderPathTextBox"
        Me.currentFolderPathTextBox.Size = New System.Drawing.Size(408, 19)
        Me.currentFolderPathTextBox.TabIndex = 1
        '
        '_otherSettingsTabPage
        '
        Me._otherSettingsTabPage.Controls.Add(Me.GroupBox3)
        Me._otherSettingsTabPage.Location = New System.Drawing.Point(4, 22)
        Me._otherSettingsTabPage.Name = "_otherSettingsTabPage"
        Me._otherSettingsTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me._otherSettingsTabPage.Size = New System.Drawing.Size(462, 309)
        Me._otherSettingsTabPage.TabIndex = 1
        Me._otherSettingsTabPage.Text = "その他"
        Me._otherSettingsTabPage.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me._personNameTextBox)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me._organizerNameLabel)
        Me.GroupBox3.Controls.Add(Me._evaluationOrganizationNameTextBox)
        Me.GroupBox3.Location = New System.Drawing.Point(3, 6)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(450, 118)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "提出先評価機関情報"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(146, 90)
        Me.Label6.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(293, 12)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "※申請先の評価機関名称・代表者名称を入力してください。"
        '
        '_personNameTextBox
        '
        Me._personNameTextBox.Location = New System.Drawing.Point(68, 56)
        Me._personNameTextBox.Margin = New System.Windows.Forms.Padding(8, 3, 8, 3)
        Me._personNameTextBox.Name = "_personNameTextBox"
        Me._personNameTextBox.Size = New System.Drawing.Size(371, 19)
        Me._personNameTextBox.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(9, 59)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(53, 12)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "代表者名"
        '
        '_organizerNameLabel
        '
        Me._organizerNameLabel.AutoSize = True
        Me._organizerNameLabel.Location = New System.Drawing.Point(9, 31)
        Me._organizerNameLabel.Name = "_organizerNameLabel"
        Me._organizerNameLabel.Size = New System.Drawing.Size(41, 12)
        Me._organizerNameLabel.TabIndex = 8
        Me._organizerNameLabel.Text = "機関名"
        '
        '_evaluationOrganizationNameTextBox
        '
        Me._evaluationOrganizationNameTextBox.Location = New System.Drawing.Point(68, 28)
        Me._evaluationOrganizationNameTextBox.Margin = New System.Windows.Forms.Padding(8, 3, 8, 3)
        Me._evaluationOrganizationNameTextBox.Name = "_evaluationOrganizationNameTextBox"
        Me._evaluationOrganizationNameTextBox.Size = New System.Drawing.Size(371, 19)
        Me._evaluationOrganizationNameTextBox.TabIndex = 0
        '
        'startingUpdateCheckedCheckBox
        '
        Me.startingUpdateCheckedCheckBox.AutoSize = True
        Me.startingUpdateCheckedCheckBox.Location = New System.Drawing.Point(12, 360)
        Me.startingUpdateCheckedCheckBox.Name = "startingUpdateCheckedCheckBox"
        Me.startingUpdateCheckedCheckBox.Size = New System.Drawing.Size(174, 16)
        Me.startingUpdateCheckedCheckBox.TabIndex = 10
        Me.startingUpdateCheckedCheckBox.Text = "起動時に最新版のチェックをする"
        Me.startingUpdateCheckedCheckBox.UseVisualStyleBackColor = True
        Me.startingUpdateCheckedCheckBox.Visible = False
        '
        'colorImageList
        '
        Me.colorImageList.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.colorImageList.ImageSize = New System.Drawing.Size(16, 16)
        Me.colorImageList.TransparentColor = System.Drawing.Color.Transparent
        '
        'OptionDialog
        '
        Me.AcceptButton = Me._okButton
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(485, 388)
        Me.Controls.Add(Me.tabControl)
        Me.Controls.Add(Me._cancelButton)
        Me.Controls.Add(Me._okButton)
        Me.Controls.Add(Me.startingUpdateCheckedCheckBox)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "OptionDialog"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "オプション"
        Me.tabControl.ResumeLayout(False)
        Me.generalTabPage.ResumeLayout(False)
        Me.generalTabPage.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.groupBox1.ResumeLayout(False)
        Me.groupBox1.PerformLayout()
        Me._otherSettingsTabPage.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents _cancelButton As System.Windows.Forms.Button
    Private WithEvents _okButton As System.Windows.Forms.Button
    Private tabControl As System.Windows.Forms.TabControl
    Private generalTabPage As System.Windows.Forms.TabPage
    Private groupBox1 As System.Windows.Forms.GroupBox
    Private WithEvents clearFileAccessHistrysButton As System.Windows.Forms.Button
    Private label3 As System.Windows.Forms.Label
    Private WithEvents currentFolderPathRefButton As System.Windows.Forms.Button
    Private label1 As System.Windows.Forms.Label
    Private currentFolderPathTextBox As System.Windows.Forms.TextBox
    Private colorImageList As System.Windows.Forms.ImageList
    Private startingUpdateCheckedCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Private WithEvents Button2 As System.Windows.Forms.Button
    Private WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Private WithEvents Label8 As System.Windows.Forms.Label
    Private WithEvents _localAppDataPathRefButton As System.Windows.Forms.Button
    Private WithEvents _localAppDataPathTextBox As System.Windows.Forms.TextBox
    Private WithEvents Label4 As System.Windows.Forms.Label
    Private WithEvents _externalCharacterFileNameBrowsButton As System.Windows.Forms.Button
    Private WithEvents _externalCharacterFileNameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents _useDefaultExternalFontFileCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents _otherSettingsTabPage As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents _personNameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents _organizerNameLabel As System.Windows.Forms.Label
    Friend WithEvents _evaluationOrganizationNameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
End Class
End Namespace
