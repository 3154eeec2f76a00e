' Prepares a BELS change application from the open document and then starts it. RefreshPage reads
' the recorded change count and the stored change summary into the form, and picks the target file
' name. The start button checks that file name, asks the user to confirm, and writes the form back
' through StoreDocumentOnSubmit. It then reopens, converts, saves and closes the document under
' the new path. _currentTimes is shared by these steps and is only set in BELS mode, so
' RefreshPage has to run before a submit.
Imports System.IO
Imports DocumentObjects

Namespace WELDATIA
Partial Public Class StartModifyWorkPage
    Inherits WorkPageFormBase

#Region "Private Field"

    ''' <summary>
    ''' Prefix placed between the chosen folder and the document text when _browsButton_Click builds
    ''' a path; it starts as an empty string.
    ''' </summary>
    Private _modifyHeader As String = ""
    ''' <summary>
    ''' Number of changes already recorded, read from 設計_回数 in RefreshPage; 0 means no change yet.
    ''' It sets the option captions, locks the unit-change option from 2 upward, and the next number
    ''' (value + 1) goes into the file name.
    ''' </summary>
    Private _currentTimes As Integer = 0

#End Region

#Region "Constructor"

    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

    ''' <summary>
    ''' After the base class takes root and the page key, the deliverer list is cut down to the one
    ''' organization name from the app configuration.
    ''' </summary>
    Public Sub New(ByVal root As Root, ByVal workpageKeyValue As WorkPageKeys)

        MyBase.New(root, workpageKeyValue)

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        Me._deliverer.Items.Clear()
        Me._deliverer.Items.Add(root.AppConfig.EvaluationOrganizationName)

    End Sub

#End Region

#Region "Private Method"

    Private Sub DesignCheckClear()
    End Sub

#End Region

#Region "Public Method"

    ''' <summary>
    ''' Fills the form from the document and lays out the panels, so every value shown here comes
    ''' back from storage on each refresh.
    ''' </summary>
    Public Overrides Sub RefreshPage()
        MyBase.RefreshPage()

        Me.DesignCheckClear()

        Dim aboutCurrentText As String
        Select Case _root.MainWindow.OperationMode
            Case MainWindow.OperationModeKeys.BELS申請
                ' From the second recorded change onward the unit-change option is forced off and
                ' locked; before that it shows the stored flag and stays editable.
                _currentTimes = Me._document.Alteration.GetIntValue(DocumentAlterationKeys.設計_回数)
                If _currentTimes >= 2 Then
                    Me._designUnitChange.Checked = False
                    Me._designUnitChange.Enabled = False
                Else
                    Me._designUnitChange.Checked = Me._document.Alteration.GetBoolValue(DocumentAlterationKeys.設計_住戸に関する事項を変更)
                    Me._designUnitChange.Enabled = True
                End If

                aboutCurrentText = ""

                _evaluationReportNo.Text = Me._document.TemplateDesign.GetValue(DocumentDesignKeys.変更第一面一名_交付番号)
                Me._deliverer.Text = Me._document.TemplateDesign.GetValue(DocumentDesignKeys.変更第一面一名_交付者)

                ' The summary is stored as one string with CRLF between lines; with no CRLF the
                ' whole text goes into the first box and the other four are cleared.
                If Me._document.TemplateDesign.GetValue(DocumentDesignKeys.変更第一面一名_変更の概要).IndexOf(vbCrLf) = -1 Then
                    Me._summary1.Text = Me._document.TemplateDesign.GetValue(DocumentDesignKeys.変更第一面一名_変更の概要)
                    Me._summary2.Text = String.Empty
                    Me._summary3.Text = String.Empty
                    Me._summary4.Text = String.Empty
                    Me._summary5.Text = String.Empty
                Else
                    Me._summary1.Text = String.Empty
                    Me._summary2.Text = String.Empty
                    Me._summary3.Text = String.Empty
                    Me._summary4.Text = String.Empty
                    Me._summary5.Text = String.Empty
                    Dim hCr As String = "/くぎり/"
                    ' CRLF is swapped for a marker so Split can cut on a single token. For example
                    ' "A" CRLF "B" CRLF "C" fills boxes one to three and leaves four and five
                    ' empty. A sixth or later line is written into _summary1, replacing what was
                    ' there.
                    Dim target As String = Replace(Me._document.TemplateDesign.GetValue(DocumentDesignKeys.変更第一面一名_変更の概要), vbCrLf, hCr)
                    Dim splitText As String() = Split(target, hCr)
                    Dim Cnt As Integer = splitText.Count
                    For indx As Integer = 1 To Cnt
                        Select Case indx
                            Case 1
                                Me._summary1.Text = splitText(indx - 1)
                            Case 2
                                Me._summary2.Text = splitText(indx - 1)
                            Case 3
                                Me._summary3.Text = splitText(indx - 1)
                            Case 4
                                Me._summary4.Text = splitText(indx - 1)
                            Case 5
                                Me._summary5.Text = splitText(indx - 1)
                            Case Else
                                Me._summary1.Text = splitText(indx - 1)
                        End Select
                    Next
                End If
        End Select

        ' Example: with _currentTimes = 2 the current option reads "2回目の変更の編集" and is disabled,
        ' and the new option reads "3回目の変更（元に戻せません）" and is checked. At 0 only the current option
        ' is shown, checked.
        If _currentTimes = 0 Then
            Me._aboutCurrent.Text = "1回目の変更"
            Me._aboutCurrent.Checked = True
            Me._aboutCurrent.Enabled = True
            Me._aboutNew.Visible = False
        Else
            Me._aboutCurrent.Text = _currentTimes.ToString() + "回目の変更の編集"
            Me._aboutCurrent.Enabled = False
            Me._aboutNew.Visible = True
            Me._aboutNew.Text = (_currentTimes + 1).ToString() + "回目の変更（元に戻せません）"
            Me._aboutNew.Checked = True
        End If

        Select Case _root.MainWindow.OperationMode

            Case MainWindow.OperationModeKeys.BELS申請
                If Me._document.Properties.ConstructionMethod = ConstructionMethodKeys.戸建て住宅 Then
                ElseIf Me._document.Properties.ConstructionMethod = ConstructionMethodKeys.併用住宅 Then
                End If

                ' The design panel is moved into the body panel and the body takes its height, so
                ' the command panel placed next sits directly under it. For example, a body at
                ' Y=40 with height 300 puts the command panel at Y=340.
                Me._designPanel.Parent = _bodyPanel
                Me._bodyPanel.Size = New Size(Me._bodyPanel.Width, Me._designPanel.Height)
        End Select

        Me._commandPanel.Location = New Point(0, Me._bodyPanel.Location.Y + Me._bodyPanel.Size.Height)

        ' The unit-change lock is applied again after layout, for the same count threshold as
        ' above.
        If _currentTimes >= 2 Then
            Select Case _root.MainWindow.OperationMode

                Case MainWindow.OperationModeKeys.BELS申請
                    Me._designUnitChange.Checked = False
                    Me._designUnitChange.Enabled = False

            End Select
        End If

        If Me._aboutCurrent.Checked = False AndAlso Me._aboutNew.Checked = False Then
            ' どちらもチェックされていない場合(非表示で呼ばれた場合)は_aboutCurrentをチェック
            Me._aboutCurrent.Checked = True
        End If

        ' Same rule as target_CheckedChanged: the start button needs one of the two options
        ' checked.
        Me._startModifyButton.Enabled = (Me._aboutCurrent.Checked OrElse Me._aboutNew.Checked)

        ' ファイル名の設定
        Me._fileNameGroupBox.Text = "変更申請のファイル名"

        Dim defaultFileName As String = Me._document.FilePath
        If defaultFileName.Length = 0 Then
            defaultFileName = Me._document.GetDefaultSaveFilePath
        End If

        ' The file name comes from the active document with the next change number; for example
        ' _currentTimes = 0 asks for the name of change 1.
        Me._fileNameTextBox.Text = Me._root.ActiveDocument.GetModifyFileName(Me._root.MainWindow.OperationMode, _currentTimes + 1)
        Me._startModifyButton.Text = "変更申請を開始する"

    End Sub

    ''' <summary>
    ''' Writes the form values back into the document's Alteration and TemplateDesign stores and
    ''' records the change count. Example: a stored count of 2 with the new option enabled and
    ''' checked stores 3; with the current option it stays 2; a count of 0 is raised to 1 first.
    ''' </summary>
    Private Sub StoreDocumentOnSubmit()

        Dim modifySummary = ""
        Dim modifyCount As Integer = _currentTimes
        If modifyCount = 0 Then modifyCount = 1
        If Me._aboutNew.Enabled AndAlso Me._aboutNew.Checked Then
            modifyCount = modifyCount + 1
        End If

        ' オプション設定
        Me._document.Alteration.SetValue(DocumentAlterationKeys.設計_住戸に関する事項を変更, If(Me._designUnitChange.Checked, "True", ""))
        ' Report number and deliverer go into both stores, so the next RefreshPage, which reads
        ' TemplateDesign, shows what was entered here.
        Me._document.Alteration.SetValue(DocumentAlterationKeys.BELS_評価書交付番号, Me._evaluationReportNo.Text)
        Me._document.TemplateDesign.SetValue(DocumentDesignKeys.変更第一面一名_交付番号, Me._evaluationReportNo.Text)
        Me._document.Alteration.SetValue(DocumentAlterationKeys.BELS_評価書交付者, Me._deliverer.Text)
        Me._document.TemplateDesign.SetValue(DocumentDesignKeys.変更第一面一名_交付者, Me._deliverer.Text)
        Me._document.Alteration.SetValue(DocumentAlterationKeys.BELS_変更の概要1, Me._summary1.Text)
        Me._document.Alteration.SetValue(DocumentAlterationKeys.BELS_変更の概要2, Me._summary2.Text)
        Me._document.Alteration.SetValue(DocumentAlterationKeys.BELS_変更の概要3, Me._summary3.Text)
        Me._document.Alteration.SetValue(DocumentAlterationKeys.BELS_変更の概要4, Me._summary4.Text)
        Me._document.Alteration.SetValue(DocumentAlterationKeys.BELS_変更の概要5, Me._summary5.Text)
        ' The five summary lines are rejoined with CRLF, skipping Nothing or empty ones. For
        ' example "A", "", "C" becomes "A" CRLF "C", which RefreshPage later splits back into two
        ' boxes, not three.
        modifySummary = Me._document.Alteration.GetValue(DocumentAlterationKeys.BELS_変更の概要1)
        Dim dumyText As String = ""
        dumyText = Me._document.Alteration.GetValue(DocumentAlterationKeys.BELS_変更の概要2)
        If Not dumyText Is Nothing Then
            If dumyText.Length > 0 Then
                modifySummary = modifySummary & vbCrLf & dumyText
            End If
        End If
        dumyText = Me._document.Alteration.GetValue(DocumentAlterationKeys.BELS_変更の概要3)
        If Not dumyText Is Nothing Then
            If dumyText.Length > 0 Then
                modifySummary = modifySummary & vbCrLf & dumyText
            End If
        End If
        dumyText = Me._document.Alteration.GetValue(DocumentAlterationKeys.BELS_変更の概要4)
        If Not dumyText Is Nothing Then
            If dumyText.Length > 0 Then
                modifySummary = modifySummary & vbCrLf & dumyText
            End If
        End If
        dumyText = Me._document.Alteration.GetValue(DocumentAlterationKeys.BELS_変更の概要5)
        If Not dumyText Is Nothing Then
            If dumyText.Length > 0 Then
                modifySummary = modifySummary & vbCrLf & dumyText
            End If
        End If
        Me._document.TemplateDesign.SetValue(DocumentDesignKeys.変更第一面一名_変更の概要, modifySummary)
        ' The count is written last, as text, and becomes _currentTimes on the next RefreshPage.
        Me._document.Alteration.SetValue(DocumentAlterationKeys.設計_回数, CStr(modifyCount))
    End Sub

    Private Function CanModifyDesign() As Boolean
        Dim modifyDesign As Boolean = True
        Return modifyDesign
    End Function

    Private Function GetControlByName(ByVal parent As Control, ByVal name As String) As Control
        Dim ctrl As Control = Nothing

        Return ctrl
    End Function

#End Region

#Region "Event Handler"

    Private Sub StartModifyWorkPage_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles MyBase.Activated

        ' The next-change option is checked every time the page is activated, while it is shown.
        If Me._aboutNew.Visible Then Me._aboutNew.Checked = True
    End Sub

    Private Sub _browsButton_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim dialog As New FolderBrowserDialog()

        'ダイアログの説明文を指定する
        dialog.Description = "フォルダを指定してください。"

        'デフォルトのディレクトリを指定する
        dialog.SelectedPath = Me._document.Properties.ExcelExportFolder

        '新しいフォルダを作成するボタンを表示する
        dialog.ShowNewFolderButton = True

        'ダイアログを表示し、戻り値が「OK」の場合は、選択したディレクトリを表示する
        If dialog.ShowDialog(Me) = DialogResult.OK Then
            ' The path is the selected folder, a backslash, _modifyHeader and the document text,
            ' with no extension added here.
            Me._fileNameTextBox.Text = dialog.SelectedPath + "\" + Me._modifyHeader + Me._document.Text
        End If

    End Sub

    ''' <summary>
    ''' Checks run in order (file name, save of the current document, prior export, user
    ''' confirmation, overwrite), and any failure exits before the document is changed.
    ''' </summary>
    Private Sub _startModifyButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles _startModifyButton.Click

        Dim modifyEnabled As Boolean = False

        ' The name counts as valid only if its trimmed directory part exists; an exception from
        ' GetDirectoryName on a malformed path is caught, leaving it invalid.
        If Me._fileNameTextBox.Text.Trim().Length > 0 Then
            Try
                Dim directoryName As String = IO.Path.GetDirectoryName(Me._fileNameTextBox.Text.Trim())

                If My.Computer.FileSystem.DirectoryExists(directoryName) Then
                    modifyEnabled = True
                End If
            Catch ex As Exception

            End Try
        End If

        If modifyEnabled = False Then
            MessageBox.Show("有効なファイル名を指定してください。", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' The open document must pass the close validation, which is called with True, or the
        ' change does not start.
        If Me._root.MainWindow.DocumentCloseValidation(True) = False Then
            MessageBox.Show("物件ファイルを保存しない場合は変更を開始できません。", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Dim modeText As MainWindow.OperationModeKeys = Me._root.MainWindow.OperationMode
        Dim aboutNewMsg As String = "現在の物件ファイルを"
        Dim CurrentModeText = "BELS"
        ' The application file must have been exported (IsDesignCreatedXML) before a change can
        ' begin.
        If Me._root.ActiveDocument.Properties.IsDesignCreatedXML = False Then
            MessageBox.Show("変更申請を開始する前に申請ファイルを出力してください。", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' Builds the copy-and-start prompt; anything but Yes cancels.
        aboutNewMsg = aboutNewMsg & CurrentModeText & "変更申請用のファイルとしてコピーし、" & CurrentModeText & "変更申請を開始します。"
        If MessageBox.Show(aboutNewMsg, Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Information) <> Windows.Forms.DialogResult.Yes Then
            Exit Sub
        End If

        ' 変更後に入力したファイル名を使用
        Dim newFilePath As String = Me._fileNameTextBox.Text
        ' This is asked before the summary values and the IsModifiedBELS flag are written, so
        ' answering No leaves the open document as it was.
        If IO.File.Exists(newFilePath) Then
            aboutNewMsg = newFilePath & vbCrLf & vbCrLf & "は既に存在しています。" & vbCrLf & "上書きしますか?"
            If MessageBox.Show(aboutNewMsg, Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) <> Windows.Forms.DialogResult.Yes Then
                Exit Sub
            End If
        End If

        ' ドキュメントの変更情報を更新
        Me.StoreDocumentOnSubmit()

        ' 変更申請済み
        Me._root.ActiveDocument.Properties.IsModifiedBELS = True

        ' The active document after PostOpenDocument is the one converted for the current mode,
        ' given newFilePath, saved and closed; the values stored just above are written before
        ' this reopen.
        Me._root.MainWindow.PostOpenDocument(newFilePath)
        Me._root.ActiveDocument.ConvertModifyDocument(modeText)
        Me._root.ActiveDocument.FilePath = newFilePath
        Me._root.ActiveDocument.Save()
        Me._root.ActiveDocument.Close()

    End Sub

    ''' <summary>
    ''' Save dialog limited to the application's own extension, starting from the current file name;
    ''' the chosen path replaces the text box content, and the dialog is disposed afterwards.
    ''' </summary>
    Private Sub _exportFolderPathRefButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles _browsButton.Click

        ' 保存ファイルダイアログを開く
        Dim fld As New SaveFileDialog()
        fld.Filter = "ERI住宅性能評価申請書作成ツール（戸建住宅等） ファイル (*" & Document.DefaultFileExtension & ")|*" & Document.DefaultFileExtension

        fld.FileName = Me._fileNameTextBox.Text

        If fld.ShowDialog() = DialogResult.OK Then

            'ウィンドウを表示する
            Me._fileNameTextBox.Text = fld.FileName
        End If

        'リソースを解放する
        fld.Dispose()

    End Sub

    ''' <summary>
    ''' Shared by both options, so the start button follows whichever one changes.
    ''' </summary>
    Private Sub target_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles _aboutNew.CheckedChanged, _aboutCurrent.CheckedChanged

        Me._startModifyButton.Enabled = (Me._aboutCurrent.Checked OrElse Me._aboutNew.Checked)
    End Sub

#End Region
End Class
End Namespace
