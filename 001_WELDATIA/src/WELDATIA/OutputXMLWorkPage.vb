' Shows and produces the BELS application XML file for the active document. RefreshPage enables
' the output button from a whole-document value check, then builds a default file path in the
' document's folder from the receipt number (or the subject name) plus "BELS". StorePage writes
' that path and the trimmed receipt number back to document properties. The output button
' validates the receipt number, asks for confirmation and for overwrite permission, then runs
' OutputXmlDocument and, on success, marks the document as having created its XML.
Namespace WELDATIA
Public Class OutputXMLWorkPage

#Region " 基本処理 "

    ''' <summary>
    ''' ワークページを開く画面へのリンク用コンストラクタ
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' デフォルトコンストラクタ
    ''' </summary>
    ''' <param name="root">ルートオブジェクト</param>
    ''' <param name="workpageKeyValue">ワークページキー</param>
    ''' <remarks></remarks>
    Public Sub New(ByVal root As Root, ByVal workpageKeyValue As WorkPageKeys)
        MyBase.New(root, workpageKeyValue)

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

    End Sub

#End Region

#Region " メソッド "

    ''' <summary>
    ''' 再表示
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides Sub RefreshPage()
        MyBase.RefreshPage()


        ' The output button is usable only while clsValueCheck.ChkDataValues passes for the whole
        ' root.
        If chkValues() = False Then
            _outputXMLButton.Enabled = False
        Else
            _outputXMLButton.Enabled = True
        End If

        Dim xmlFileName As String = ""

        '受付番号・申請名取得
        Dim applicationName As String = _root.ActiveDocument.Properties.DesignReceiptNumber
        ' An empty or whitespace-only receipt number falls back to the subject name, made usable
        ' as a file name.
        If applicationName.Trim.Length = 0 Then
            applicationName = Belsara.Utilitys.TextTools.GetValidateFileName(_document.Properties.SubjectName)
        End If

        'BELS用申請ファイル名に表示する受付番号を表示
        _receiptNumberTextBox.Text = _document.Properties.DesignReceiptNumber

        ' Example: receipt number "12345678" on a modified BELS application with alteration count
        ' 2 gives "12345678BELSH2.xml".
        xmlFileName &= applicationName
        xmlFileName &= "BELS"

        '変更申請ファイル出力時、変更回数をファイル名にセット
        Select Case _root.MainWindow.OperationMode
            Case WELDATIA.MainWindow.OperationModeKeys.BELS申請
                ' Only BELS申請 mode with IsModifiedBELS set adds the "H" plus count suffix; every
                ' other case leaves the name unsuffixed.
                If Not _document.Properties.IsModifiedBELS = True Then
                    '通常申請の場合は変更回数非表示
                Else
                    Dim modifyNumber As Integer = _document.Alteration.GetIntValue(DocumentObjects.DocumentAlterationKeys.設計_回数)
                    xmlFileName &= "H" & modifyNumber.ToString
                End If

        End Select

        Dim filePath As String = _root.ActiveDocument.FilePath
        ' An unsaved document has an empty FilePath, so the default save path supplies the folder
        ' that GetDirectoryName needs.
        If filePath.Length = 0 Then
            filePath = _root.ActiveDocument.GetDefaultSaveFilePath
        End If
        ' Every refresh rebuilds this path, replacing whatever a browse choice had put in the box.
        _fileNameTextBox.Text = IO.Path.Combine(IO.Path.GetDirectoryName(filePath), xmlFileName & ".xml")

        ' XMLファイル作成ステータスの表示更新
        RefreshOutputXMLStatus()

    End Sub

    ''' <summary>
    ''' 変更内容を格納する
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides Sub StorePage()
        MyBase.StorePage()

        ' XMLファイル出力先の記録
        _root.ActiveDocument.Properties.XMLFileOutputFolder = _fileNameTextBox.Text

        ' ファイル名用受付番号の記録
        _document.Properties.DesignReceiptNumber = _receiptNumberTextBox.Text.Trim

    End Sub

    ''' <summary>
    ''' XMLファイルの作成状況を更新する
    ''' </summary>
    ''' <remarks></remarks>
    Protected Sub RefreshOutputXMLStatus()
        Dim flag As Boolean = False
        ' The stored flag is shown only in BELS申請 mode; any other mode always shows 未作成.
        Select Case _root.MainWindow.OperationMode
            Case WELDATIA.MainWindow.OperationModeKeys.BELS申請
                flag = _document.Properties.IsDesignCreatedXML
        End Select
        _outputXMLStatusLabel.Text = If(flag = True, "作成済み", "未作成")
    End Sub

    ''' <summary>
    ''' XMLファイル出力
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub _startModifyButton_Click(sender As System.Object, e As System.EventArgs) Handles _outputXMLButton.Click

        Dim mode As MainWindow.OperationModeKeys = _root.MainWindow.OperationMode   '動作モード
        Dim outputFilePath As String = _fileNameTextBox.Text                        '出力ファイルパス

        ' エラーチェック
        If ErrorCheck_ReceiptNumber(_receiptNumberTextBox) = False Then
            Exit Sub
        End If

        ' 実行確認
        If MessageBox.Show("申請ファイルを作成します。" & vbCrLf & "よろしいですか?", _
                            Application.ProductName, _
                            MessageBoxButtons.YesNo, _
                            MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then

            ' 上書き確認
            If IO.File.Exists(outputFilePath) Then
                Dim message As String = String.Concat(outputFilePath, vbCrLf, vbCrLf, "は既に存在しています。" & vbCrLf & "上書きしますか?")
                ' Button2 makes No the default, so pressing Enter cancels the overwrite.
                If MessageBox.Show(message, _
                                        Application.ProductName, _
                                        MessageBoxButtons.YesNo, _
                                        MessageBoxIcon.Warning, _
                                        MessageBoxDefaultButton.Button2) <> Windows.Forms.DialogResult.Yes Then
                    Exit Sub
                End If
            End If

            '受付番号保持
            _document.Properties.DesignReceiptNumber = _receiptNumberTextBox.Text.Trim

            'XMLファイル出力開始
            Dim outputXml As New DocumentObjects.OutputXmlDocument(_root)
            ' On failure the created flag is left unchanged and nothing is opened.
            If outputXml.OutputXmlFile(outputFilePath) = True Then
                '出力成功
                _root.ActiveDocument.Properties.IsDesignCreatedXML = True
                'フォルダを開く場合
                If _openOutputFolderCheckBox.Checked = True Then
                    System.Diagnostics.Process.Start(IO.Path.GetDirectoryName(outputFilePath))
                End If
            End If

        End If

    End Sub

#End Region

#Region " イベント "

    ''' <summary>
    ''' XMLファイル出力先のファイル選択ダイアログを開く
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub _exportFolderPathRefButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _browsButton.Click

        ' 対象フォルダ選択ダイアログの作成
        Dim dialog As New SaveFileDialog
        dialog.Filter = "*.xml|*.xml"
        dialog.FilterIndex = 0

        ' ファイル名が格納されていれば初期フォルダに指定
        dialog.FileName = _fileNameTextBox.Text

        ' 対象ファイル選択ダイアログの作成
        If dialog.ShowDialog = Windows.Forms.DialogResult.OK Then
            _fileNameTextBox.Text = dialog.FileName
        End If

        dialog.Dispose()

    End Sub


    ''' <summary>
    ''' テキストボックスのエラーチェック（受付番号）
    ''' </summary>
    ''' <param name="textBox"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function ErrorCheck_ReceiptNumber(ByVal textBox As TextBox) As Boolean

        Dim ret As Boolean = True
        Dim keyValue As String = ""

        ' Empty text returns True with no warning; whitespace-only text is non-empty, trims to
        ' length 0 and fails.
        If textBox.Text.Length > 0 Then
            Select Case textBox.Name
                ' Any other text box skips the length check and leaves keyValue empty, so the
                ' parse below fails and the result is False.
                Case "_receiptNumberTextBox"
                    ' 8桁に満たない場合はエラー
                    ret = (_receiptNumberTextBox.Text.Trim.Length = 8)
                    keyValue = _receiptNumberTextBox.Text
            End Select
            '数字にコンバートできない入力値ならエラー
            If ret Then
                Dim number As Integer = 0
                ' Only surrounding whitespace is allowed, so a sign or any non-digit fails, e.g.
                ' "-1234567" or "1234567a".
                If Integer.TryParse(keyValue, Globalization.NumberStyles.AllowLeadingWhite Or Globalization.NumberStyles.AllowTrailingWhite, Globalization.CultureInfo.InvariantCulture, number) Then
                Else
                    ret = False
                End If
            End If

            If ret = False Then
                ' Focus returns to the offending box before the warning appears.
                textBox.Focus()
                MessageBox.Show("受付番号は8桁の数字を入力してください。", _
                                 Application.ProductName, _
                                 MessageBoxButtons.OK, _
                                 MessageBoxIcon.Warning)
            End If
        End If

        Return ret
    End Function

#End Region

#Region "申請ファイル作成・編集"

    Private Function chkValues() As Boolean

        Dim valueClass As New clsValueCheck

        Dim errorMessage As String = String.Empty
        Dim rtnValue As Boolean = valueClass.ChkDataValues(_root)

        Return rtnValue

    End Function

#End Region

End Class
End Namespace
