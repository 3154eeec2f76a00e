' Loads application settings from Root.AppConfig into the dialog's controls when it is built, and
' writes them back when OK is clicked. The shared data folder is handled apart from the other
' settings. The focus and browse handlers record the folder in effect before editing
' (_oldCommonFilePath) and the accepted new folder (_newCommonFliePath). CheckNewFolder tests a
' candidate folder with a throwaway file. On OK, commonFileCheck switches the common data file to
' the new folder before SaveDatas stores everything else. A missing external font file blocks OK
' only while the default-font box is unchecked and the file name box is visible.
Imports System.Windows.Forms, System.Drawing
Imports System.IO

Namespace DialogObjects
Public Class OptionDialog
    Inherits DialogBase
    Protected ReadOnly colorImageSize As System.Drawing.Size = New Size(48, 21)
    Protected customColors() As Integer = Nothing
    ''' <summary>
    ''' 色設定用のコントロールリスト
    ''' </summary>
    ''' <remarks></remarks>
    Private _toolStripItems As List(Of ToolStripItem) = Nothing
    ''' <summary>
    ''' 共通ファイルフォルダパスの変更チェック用フィールド
    ''' </summary>
    ''' <remarks></remarks>
    Private _oldCommonFilePath As String = ""
    ''' <summary>
    ''' 更新後の共通ファイルフォルダパス
    ''' </summary>
    ''' <remarks></remarks>
    Private _newCommonFliePath As String = ""

    ''' <summary>
    ''' コンストラクタエントリーポイント
    ''' </summary>
    ''' <param name="root"></param>
    ''' <remarks></remarks>
    Public Sub New(ByVal root As WELDATIA.Root)
        MyBase.New(root)
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        Me.InitializeForm()

        ' Runs after InitializeComponent and InitializeForm so that the controls it fills already
        ' exist.
        Me.LoadDatas()

    End Sub

    ''' <summary>
    ''' データの読込
    ''' </summary>
    ''' <remarks></remarks>
    Protected Sub LoadDatas()
        '''カレントフォルダ
        Me.currentFolderPathTextBox.Text = Me.Root.AppConfig.CurrentFolderPath
        '''共通データファイル格納フォルダ
        Me._localAppDataPathTextBox.Text = Me.Root.AppConfig.CommonFilePath
        '''外字フォントファイル使用設定
        If Root.AppConfig.UseSystemDefaultExternalCharacterFontFile Then
            ' With the system default font selected, the name box is cleared; SaveDatas then
            ' stores the EUDC.TTE path from the Fonts folder, not the box text.
            Me._useDefaultExternalFontFileCheckBox.Checked = True
            Me._externalCharacterFileNameTextBox.Text = ""
        Else
            Me._useDefaultExternalFontFileCheckBox.Checked = False
            Me._externalCharacterFileNameTextBox.Text = Root.AppConfig.ExternalCharacterFontFileName
        End If
        '''機関名称
        Me._evaluationOrganizationNameTextBox.Text = Root.AppConfig.EvaluationOrganizationName
        '''代表者名
        Me._personNameTextBox.Text = Root.AppConfig.PersonName
    End Sub

    ''' <summary>
    ''' データの保存
    ''' </summary>
    ''' <remarks></remarks>
    Protected Sub SaveDatas()
        '''カレントフォルダーを保存
        Me.Root.AppConfig.CurrentFolderPath = Me.currentFolderPathTextBox.Text
        ' The current folder is also copied to the active document's Excel export folder, so
        ' Root.ActiveDocument must be set when OK is pressed.
        Me.Root.ActiveDocument.Properties.ExcelExportFolder = Me.currentFolderPathTextBox.Text
        '''外字フォントファイルの保存
        If Me._useDefaultExternalFontFileCheckBox.Checked Then
            Me.Root.AppConfig.UseSystemDefaultExternalCharacterFontFile = True
            ' Built from the Windows Fonts special folder, so the stored name follows that
            ' machine's font directory.
            Dim systemDefaultExternalCharacterFontFileName As String = System.IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Fonts), "EUDC.TTE")
            Me.Root.AppConfig.ExternalCharacterFontFileName = systemDefaultExternalCharacterFontFileName
        Else
            Me.Root.AppConfig.UseSystemDefaultExternalCharacterFontFile = False
            Me.Root.AppConfig.ExternalCharacterFontFileName = Me._externalCharacterFileNameTextBox.Text
        End If
        '''機関名称
        Root.AppConfig.EvaluationOrganizationName = Me._evaluationOrganizationNameTextBox.Text
        '''代表者名
        Root.AppConfig.PersonName = Me._personNameTextBox.Text
    End Sub

    ''' <summary>
    ''' 共通データフォルダの場所の更新確認
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub commonFileCheck()
        ' _newCommonFliePath stays empty until some folder passes CheckNewFolder, so with no
        ' accepted change this does nothing.
        If Me._newCommonFliePath.Length > 0 Then
            If _newCommonFliePath = _oldCommonFilePath Then
                '''フォルダ変更せず
            Else
                ' The leading backslash lets the name be appended directly to a folder path with
                ' no trailing separator.
                Dim commonFileName As String = "\" + CommonDataObjects.CommonData.CommonFileName + CommonDataObjects.CommonData.DefaultFileExtension
                ' If the new folder has no common file yet, current data is saved to the old
                ' location first and then copied across, so nothing is lost. Overwrite is False.
                ' If a file already exists there, it is kept and loaded instead, as the user
                ' agreed in CheckNewFolder.
                If Not System.IO.File.Exists(_newCommonFliePath + commonFileName) Then
                    Me.Root.CommonData.FilePath = _oldCommonFilePath + commonFileName
                    Me.Root.CommonData.Save()
                    System.IO.File.Copy(_oldCommonFilePath + commonFileName, _newCommonFliePath + commonFileName, False)
                End If
                ' A read-only flag would make the Save below fail, so it is removed first.
                Dim fileInfo As System.IO.FileAttributes = System.IO.File.GetAttributes(_newCommonFliePath + commonFileName)
                'ファイルで読み取り専用属性が使われているかどうか調べる
                If (fileInfo And System.IO.FileAttributes.ReadOnly) = System.IO.FileAttributes.ReadOnly Then
                    '読み取り専用を解除する
                    fileInfo = fileInfo And Not System.IO.FileAttributes.ReadOnly
                    System.IO.File.SetAttributes(_newCommonFliePath + commonFileName, fileInfo)
                End If
                ' Open loads the data from the new file, FilePath redirects later saves there, and
                ' Save writes it once. AppConfig.CommonFilePath changes only after all of these
                ' return, so an exception leaves the old folder configured.
                Me.Root.CommonData.Open(_newCommonFliePath + commonFileName)
                Me.Root.CommonData.FilePath = _newCommonFliePath + commonFileName
                Me.Root.CommonData.Save()
                Me.Root.AppConfig.CommonFilePath = _newCommonFliePath
            End If
        End If
    End Sub
    ''' <summary>
    ''' 指定されたフォルダにファイルの書込みを行えるか確認する
    ''' </summary>
    ''' <param name="testPath"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function CheckNewFolder(ByVal testPath As String) As Boolean
        ' Stays False unless the create test and the append test both pass and, where a common
        ' file already exists, the user presses OK.
        CheckNewFolder = False
        Dim testFile As String = testPath + "\testWrite.txt"
        ' Avoids touching a user file: if testWrite.txt exists, it tries testWrite_1.txt,
        ' testWrite_2.txt and so on, stopping at the first free name.
        If System.IO.File.Exists(testFile) Then
            For tI As Integer = 1 To 100000 Step 1
                testFile = testPath + "\testWrite_" + tI.ToString() + ".txt"
                If Not System.IO.File.Exists(testFile) Then
                    Exit For
                End If
            Next tI

        End If

        Dim errFlg1 As Boolean = False
        Dim testFileStream As FileStream = Nothing
        Try
            ' Any exception here, such as a missing folder or no permission, counts as "cannot
            ' create a file in this folder".
            testFileStream = System.IO.File.Create(testFile)
        Catch ex As Exception
            errFlg1 = True
        Finally
            If testFileStream IsNot Nothing Then
                testFileStream.Close()
                testFileStream.Dispose()
            End If
        End Try
        If errFlg1 Then
            Dim message As String = "指定フォルダにはファイルが作成できません。"
            MessageBox.Show(message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Function
        End If
        Dim errFlg As Boolean = False
        Dim testWriteFile As StreamWriter = Nothing
        Try
            ' Reopens the new file in append mode and writes to it, proving files there can be
            ' edited and not merely created.
            testWriteFile = New StreamWriter(testFile, True, System.Text.Encoding.Default)
            testWriteFile.Write("TestWrite1234")
            testWriteFile.Flush()
        Catch ex As Exception
            errFlg = True
        Finally
            If testWriteFile IsNot Nothing Then
                testWriteFile.Close()
                testWriteFile.Dispose()
            End If
        End Try
        If errFlg Then
            Dim message As String = "指定フォルダには編集可能なファイルが作成できません。"
            MessageBox.Show(message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            Dim commonFileName As String = "\" + CommonDataObjects.CommonData.CommonFileName + CommonDataObjects.CommonData.DefaultFileExtension
            Dim isExistFlg As Boolean = If(System.IO.File.Exists(testPath + commonFileName), True, False)
            If isExistFlg Then
                Dim message1 As String = "指定フォルダには既に共通データファイルが存在しますので" & vbCrLf & "既存データを読込んで利用します。"
                ' OK accepts the folder, and commonFileCheck will later load the existing file;
                ' Cancel rejects the folder.
                If MessageBox.Show(message1, Application.ProductName, MessageBoxButtons.OKCancel, MessageBoxIcon.Information) = Windows.Forms.DialogResult.OK Then
                    CheckNewFolder = True
                End If
            Else
                CheckNewFolder = True
            End If
        End If
        ' Reached after both outcomes of the write test, so the probe file is removed whether or
        ' not the folder is accepted.
        System.IO.File.Delete(testFile)
    End Function

    Private Sub currentFolderPathRefButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles currentFolderPathRefButton.Click
        Dim browsDialog As New FolderBrowserDialog
        browsDialog.Description = "カレントフォルダを選択してください。"
        browsDialog.SelectedPath = Me.currentFolderPathTextBox.Text
        If browsDialog.ShowDialog = DialogResult.OK Then
            Me.currentFolderPathTextBox.Text = browsDialog.SelectedPath
        End If
        browsDialog.Dispose()
    End Sub

    Private Sub _localAppDataPathTextBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles _localAppDataPathTextBox.GotFocus
        ' The old path is captured only while no new folder has been accepted. After several
        ' changes it still holds the original folder, which is the copy source and the fallback
        ' text.
        If Me._newCommonFliePath.Length = 0 Then
            Me._oldCommonFilePath = Me._localAppDataPathTextBox.Text
        End If

    End Sub

    Private Sub _localAppDataPathTextBox_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles _localAppDataPathTextBox.LostFocus
        ' Runs on every loss of focus, even if the text did not change. On failure the box reverts
        ' to the last accepted folder, or to the original if none was accepted.
        If CheckNewFolder(Me._localAppDataPathTextBox.Text) Then
            Me._newCommonFliePath = _localAppDataPathTextBox.Text
        Else
            Me._localAppDataPathTextBox.Text = If(Me._newCommonFliePath.Length > 0, Me._newCommonFliePath, _oldCommonFilePath)
        End If
    End Sub
    Private Sub _localAppDataPathRefButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _localAppDataPathRefButton.Click
        Dim browsDialog As New FolderBrowserDialog
        browsDialog.Description = "共通データ保存フォルダを選択してください。"
        browsDialog.SelectedPath = Me._localAppDataPathTextBox.Text
        ' Same capture as the GotFocus handler, because the browse button can be used without the
        ' text box ever getting focus.
        If Me._newCommonFliePath.Length = 0 Then
            Me._oldCommonFilePath = Me._localAppDataPathTextBox.Text
        End If
        If browsDialog.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            ' Picking the folder already shown returns early without testing it or changing any
            ' state.
            If browsDialog.SelectedPath = Me._localAppDataPathTextBox.Text Then
                browsDialog.Dispose()
                Exit Sub
            End If
            If CheckNewFolder(browsDialog.SelectedPath) Then
                Me._localAppDataPathTextBox.Text = browsDialog.SelectedPath
                Me._newCommonFliePath = browsDialog.SelectedPath
            End If
        End If
        browsDialog.Dispose()
    End Sub

    Private Sub ClearFileAccessHistrysButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles clearFileAccessHistrysButton.Click
        Dim message As String = "最近使ったファイルの一覧をクリアします。"
        If MessageBox.Show(message, Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then
            ' The history is cleared only when the user answers Yes.
            Me.Root.Documents.ClearFileAccessHistrys()
        End If
    End Sub

    ''' <summary>
    ''' OKボタンクリック時
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub _okButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _okButton.Click
        ' These controls are hidden in the designer, so this check applies only while they are
        ' shown.
        If Not Me._useDefaultExternalFontFileCheckBox.Checked AndAlso Me._externalCharacterFileNameTextBox.Visible Then
            If Not File.Exists(Me._externalCharacterFileNameTextBox.Text) Then
                Dim msg As String = "Windows標準の外字ファイル以外を使用する場合、" & vbCrLf & _
                           "有効な外字ファイル名を指定してください。"
                MessageBox.Show(msg, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Me._externalCharacterFileNameTextBox.Focus()
                ' Resetting DialogResult to None keeps the dialog open after the OK button's own
                ' result was applied, so the user can correct the name.
                Me.DialogResult = System.Windows.Forms.DialogResult.None
                Exit Sub
            End If
        End If
        ' commonFileCheck runs first because it alone updates AppConfig.CommonFilePath, and only
        ' after a successful switch; SaveDatas never writes that setting.
        Me.commonFileCheck()
        Me.SaveDatas()

    End Sub

    Private Sub _externalCharacterFileNameBrowsButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _externalCharacterFileNameBrowsButton.Click
        Dim browsDialog As New OpenFileDialog
        browsDialog.FileName = Path.GetFileName(Me._externalCharacterFileNameTextBox.Text)
        ' The dialog starts in the current file's folder only when the text names an existing
        ' file; otherwise the default start location is used.
        If Me._externalCharacterFileNameTextBox.Text.Length > 0 Then
            If File.Exists(Me._externalCharacterFileNameTextBox.Text) Then
                browsDialog.InitialDirectory = Path.GetDirectoryName(Me._externalCharacterFileNameTextBox.Text)
            End If
        End If
        browsDialog.Filter = "外字フォントファイル(*.tte, *.ttf)|*.tte;*.ttf|全てのファイル(*.*)|*.*"
        If browsDialog.ShowDialog = DialogResult.OK Then
            Me._externalCharacterFileNameTextBox.Text = browsDialog.FileName
        End If
    End Sub

    Private Sub _useDefaultExternalFontFileCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _useDefaultExternalFontFileCheckBox.CheckedChanged
        ' The browse button copies the text box's enabled state, so both are disabled together
        ' while the system default font is chosen.
        Me._externalCharacterFileNameTextBox.Enabled = Not Me._useDefaultExternalFontFileCheckBox.Checked
        Me._externalCharacterFileNameBrowsButton.Enabled = Me._externalCharacterFileNameTextBox.Enabled
    End Sub
End Class
End Namespace
