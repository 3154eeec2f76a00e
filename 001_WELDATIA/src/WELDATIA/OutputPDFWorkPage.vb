' Builds a work page where the user picks template pages in a tree and exports them into a single
' PDF file. RefreshPage sets the default output folder and rebuilds the tree through
' InitializePDFTreeView, which first calls Cleanup to dispose the previous template data. It then
' sets the output button through RefreshEnabled and chkValues. Checking a node pushes its state
' down to its descendants in AfterCheck, guarded by _checkEventCancel. OutputPDFFile derives a
' default file name from the checked leaves, asks for a save path, feeds each checked page's
' layouts to ExcelToWPF.OutputPDF, and finally calls RefreshPage, which rebuilds the tree. Page
' nodes carry a TemplatePageInfo in Tag, taken from the TemplateWorkPageInfo objects kept in
' _templateInformations until Cleanup disposes them.
Namespace WELDATIA
Public Class OutputPDFWorkPage
    ' 出力対象のテンプレート情報を保持するリスト
    Private _templateInformations As List(Of TemplateWorkPageInfo) = Nothing

    ''' <summary>
    ''' Set while AfterCheck changes the children's Checked state, so the AfterCheck events raised
    ''' by those changes return at once instead of cascading again.
    ''' </summary>
    Private _checkEventCancel As Boolean = False

    Public Sub New()
        ' この呼び出しは、Windows フォーム デザイナーで必要です。
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' 帳票メニューのリストを受け取るコンストラクタ
    ''' </summary>
    ''' <param name="root"></param>
    ''' <param name="workpageKeyValue"></param>
    ''' <remarks>ワークページを作成するコンストラクタ</remarks>
    Public Sub New(ByVal root As Root, ByVal workpageKeyValue As WorkPageKeys)
        MyBase.New(root, workpageKeyValue)
        ' この呼び出しは、Windows フォーム デザイナーで必要です。
        InitializeComponent()
        ' Cleanup reads this list's Count, so the list has to exist before the first RefreshPage
        ' or WorkPageClosing.
        _templateInformations = New List(Of TemplateWorkPageInfo) 'ツリーの再描画のときに必要。デザイナーで入れようとすると二重に初期化されてしまう
    End Sub

    ''' <summary>
    ''' Clears the TemplatePageInfo tags first so no node still refers to page data, then empties
    ''' the tree and disposes every held TemplateWorkPageInfo; runs before each rebuild and when the
    ''' page closes.
    ''' </summary>
    Private Sub Cleanup()
        'すべてのツリーノードに持たせてあるPageTagをリセット
        Dim items As New List(Of TreeNode)
        WELDATIAConstants.GetAllTreeViewItems(_pdfTreeView.Nodes, items, True)

        For Each itm As TreeNode In items
            If itm.Tag IsNot Nothing AndAlso TypeOf itm.Tag Is TemplatePageInfo Then
                itm.Tag = Nothing
            End If
        Next

        _pdfTreeView.Nodes.Clear()
        ' Always takes the first item and removes it after disposing, so the list ends empty; a
        ' For Each could not be used because the list changes during the loop.
        Do While _templateInformations.Count > 0
            Dim templateWorkPageInfo As TemplateWorkPageInfo = _templateInformations(0)
            templateWorkPageInfo.Dispose()
            _templateInformations.Remove(templateWorkPageInfo)
        Loop

    End Sub
    ''' <summary>
    ''' PDF出力ツリービューを初期化する
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub InitializePDFTreeView()
        Cleanup()

        Dim selectedPermission As String = Me._document.Overview.GetValue(DocumentObjects.DocumentOverviewKeys.一部)

        'PDF出力対象のテンプレートの一覧を作成する
        Dim pdfTemplates As New List(Of WorkPageKeys)

        ' Only BELS申請 mode adds templates; in any other mode the list stays empty and the tree
        ' shows just the root node.
        Select Case _root.MainWindow.OperationMode
            Case MainWindow.OperationModeKeys.BELS申請
                pdfTemplates.Add(WorkPageKeys.BELS_申請書)
                pdfTemplates.Add(WorkPageKeys.BELS_申込書)
                pdfTemplates.Add(WorkPageKeys.BELS_設計内容説明書)
                pdfTemplates.Add(WorkPageKeys.BELS_掲載承諾書)
                'ゼロエネ相当値
                '旧基準のみ
                If _document.Properties.ApplicationDtStyle.Equals(DocumentObjects.ApplicationDtStyle.旧基準) Then
                    ' The zero-energy equivalence sheet is added only when the "do not include"
                    ' overview value is an empty string.
                    If _document.Overview.GetValue(DocumentObjects.DocumentOverviewKeys.ゼロエネ_記載しない).Length = 0 Then
                        pdfTemplates.Add(WorkPageKeys.BELS_ゼロエネ相当計算書)
                    End If
                    ' The condition holds when ZEB_ZEB or ZEB_Neary is "1", or ZEB_Ready is "1";
                    ' e.g. ZEB_ZEB "0", ZEB_Neary "1" adds the ZEB sheet, while all three "0" does
                    ' not.
                    If Not (_document.Overview.GetValue(DocumentObjects.DocumentOverviewKeys.ZEB_ZEB) <> "1" AndAlso _document.Overview.GetValue(DocumentObjects.DocumentOverviewKeys.ZEB_Neary) <> "1") _
                     OrElse _document.Overview.GetValue(DocumentObjects.DocumentOverviewKeys.ZEB_Ready) = "1" Then
                        pdfTemplates.Add(WorkPageKeys.BELS_ZEB計算書)
                    End If

                End If

        End Select

        ' Checking this root cascades through AfterCheck to every template and page node.
        Dim rootNode As TreeNode = _pdfTreeView.Nodes.Add("全ての帳票")
        For Each templatePage As WorkPageKeys In pdfTemplates
            ' Templates that yield no pages get no tree node and are not kept in
            ' _templateInformations.
            Dim templateWorkPageInfo As New TemplateWorkPageInfo(_document, templatePage, TemplateWorkPageInfo.TemplateWorkPageInfoPurposeKeys.PDF)
            If templateWorkPageInfo.Pages.Count > 0 Then
                Dim pageNumber As Integer = 0       '作成するテンプレートページ毎にカウンタをリセット
                ' The template node text comes from the display item's Note and is later used as
                ' part of the suggested file name.
                Dim templateNode As TreeNode = rootNode.Nodes.Add(Belsara.FixedDataObjects.FixedDatas.DisplayItemTypes(templatePage).Note)
                ' ページ単位にノードを作成
                Dim pages As New List(Of TemplatePageInfo)
                For Each pageInfo As TemplatePageInfo In templateWorkPageInfo.Pages
                    ' Application-form pages whose title contains "申込書" are skipped, so they get
                    ' no node and are left out of the numbering; e.g. with three pages and the
                    ' second skipped, the others become 1 and 2, both with maximum 2.
                    If templatePage = WorkPageKeys.BELS_申請書 And pageInfo.PageTitle.IndexOf("申込書") >= 0 Then
                    Else
                        Dim pageNode As TreeNode = templateNode.Nodes.Add(pageInfo.PageTitle)
                        pageNumber += 1
                        ' Numbers restart at 1 for each template and count only the pages added to
                        ' the tree; they feed the "Page n/m" footer.
                        pageInfo.PageNumber = pageNumber
                        pageInfo.ParentWorkPageKey = templateWorkPageInfo.Key
                        pageNode.Tag = pageInfo
                        pages.Add(pageInfo)
                    End If
                Next
                '最終ページ番号をセット
                For Each pageInfo As TemplatePageInfo In pages
                    pageInfo.MaxPageNumber = pageNumber
                Next

                templateNode.Expand()
                _templateInformations.Add(templateWorkPageInfo)
            End If
        Next
        rootNode.Expand()

    End Sub


    ''' <summary>
    ''' The browser starts at the current text box path; cancelling leaves the text unchanged.
    ''' </summary>
    Private Sub _exportFolderPathRefButton_Click(sender As Object, e As EventArgs) Handles _exportFolderPathRefButton.Click
        Dim dlg As New FolderBrowserDialog
        dlg.Description = "PDFファイルを出力するフォルダを選択してください。"
        dlg.ShowNewFolderButton = True
        dlg.SelectedPath = _exportFolderPathTextBox.Text
        If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then
            _exportFolderPathTextBox.Text = dlg.SelectedPath
        End If
        dlg.Dispose()
    End Sub

    Public Overrides Sub RefreshPage()
        MyBase.RefreshPage()

        ' An unsaved document has an empty FilePath, so the default save path is used instead;
        ' only its directory part goes into the text box.
        Dim exportFolder As String = _root.ActiveDocument.FilePath
        ' 出力フォルダは保存されているシステムデータファイルと同じ場所
        If exportFolder.Length = 0 Then
            exportFolder = _root.ActiveDocument.GetDefaultSaveFilePath
        End If
        _exportFolderPathTextBox.Text = IO.Path.GetDirectoryName(exportFolder)
        ' PDF出力ツリービューを作成する
        InitializePDFTreeView()
        ' The rebuilt tree has no checked nodes yet, so RefreshEnabled leaves the button off; a
        ' failed chkValues also disables the tree itself.
        RefreshEnabled()
        If chkValues() = False Then
            _outputPDFButton.Enabled = False
            _pdfTreeView.Enabled = False
        Else
            _pdfTreeView.Enabled = True
        End If
    End Sub


    Public Overrides Sub WorkPageClosing()
        MyBase.WorkPageClosing()

        ' Releases the TemplateWorkPageInfo objects and node tags when the page closes.
        Cleanup()

    End Sub

    ''' <summary>
    ''' The check state only flows downward; checking or unchecking a page does not change its
    ''' parent's check box.
    ''' </summary>
    Private Sub _pdfTreeView_AfterCheck(sender As Object, e As TreeViewEventArgs) Handles _pdfTreeView.AfterCheck
        ' 子ノードのチェック処理中は何も処理しない
        If _checkEventCancel Then Exit Sub
        ' チェックされたらそのノード配下に存在するノードを全てチェックする
        If e.Node.Nodes.Count > 0 Then
            Dim items As New List(Of TreeNode)
            WELDATIAConstants.GetAllTreeViewItems(e.Node.Nodes, items, False)

            ' Finally clears the flag even if setting a child throws; otherwise every later check
            ' event would be ignored.
            Try
                ' 子要素のチェック処理を行う
                _checkEventCancel = True
                For Each item As TreeNode In items
                    item.Checked = e.Node.Checked
                Next
            Finally
                _checkEventCancel = False
            End Try

        End If

        RefreshEnabled()
    End Sub


    ''' <summary>
    ''' ボタンの状態を更新する
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub RefreshEnabled()
        ' Only nodes without children count, so output is enabled once at least one page node is
        ' checked.
        Dim items As New List(Of TreeNode)
        WELDATIAConstants.GetAllTreeViewItems(_pdfTreeView.Nodes, items, False)

        Dim isChecked As Boolean = False
        For Each item As TreeNode In items
            If item.Nodes.Count = 0 AndAlso item.Checked Then
                isChecked = True
                Exit For
            End If
        Next

        _outputPDFButton.Enabled = isChecked
    End Sub

    Private Sub _outputPDFButton_Click(sender As Object, e As EventArgs) Handles _outputPDFButton.Click
        Dim statement As String = "チェックされている帳票のPDFファイルを作成します。" & vbCrLf &
                       "よろしいですか?"

        ' Any answer other than Yes cancels the export.
        If MessageBox.Show(statement, Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Information) <> Windows.Forms.DialogResult.Yes Then
            Exit Sub
        End If

        Try
            ' Errors escaping OutputPDFFile, such as from building the file name or showing the
            ' dialog, end up in this warning box.
            OutputPDFFile(_exportFolderPathTextBox.Text)
        Catch ex As Exception
            MessageBox.Show(ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

    End Sub

    ''' <summary>
    ''' ワークシート毎にPDFファイルを出力する
    ''' </summary>
    ''' <param name="outputFolder"></param>
    ''' <remarks></remarks>
    Private Sub OutputPDFFile(ByVal outputFolder As String)
        ' ツリーオブジェクトを全部列挙
        Dim items As New List(Of TreeNode)
        WELDATIAConstants.GetAllTreeViewItems(_pdfTreeView.Nodes, items, False)

        ' SaveFileDialog を作成する
        Dim sfd As New SaveFileDialog()
        sfd.InitialDirectory = outputFolder
        sfd.Filter = "*.pdf|*.pdf|*.*|*.*"
        sfd.FilterIndex = 0

        ' In BELS mode the base name is the subject name, a space, then "BELS申請" or "BELS変更申請"
        ' when the document is a change application.
        Dim baseFileName As String = Me._root.ActiveDocument.Properties.SubjectName & " "
        Select Case _root.MainWindow.OperationMode
            Case MainWindow.OperationModeKeys.BELS申請
                If _document.Properties.IsModifiedBELS Then
                    baseFileName = baseFileName & "BELS変更申請"
                Else
                    baseFileName = baseFileName & "BELS申請"
                End If
        End Select
        ' デフォルトのファイル名を入れておく  一部の帳票だけの場合はファイル名に帳票名を入れておく
        Dim selectPageCounter As Integer = 0
        Dim selectPageNode As TreeNode = Nothing
        Dim suggestPDFFileName As String = ""
        Dim isApplying As Boolean = True
        ' The first checked page sets the suggested name to its template's text; isApplying turns
        ' False once a checked page under another template is seen.
        For Each pdfPageTreeNode As TreeNode In items
            If pdfPageTreeNode.Checked AndAlso pdfPageTreeNode.Nodes.Count = 0 Then
                If suggestPDFFileName.Length = 0 Then
                    suggestPDFFileName = pdfPageTreeNode.Parent.Text
                Else
                    If pdfPageTreeNode.Parent.Text <> suggestPDFFileName Then
                        isApplying = False
                    End If
                End If
                selectPageCounter += 1
                selectPageNode = pdfPageTreeNode
            End If
        Next
        ' E.g. subject "X" with pages checked only under one template "A" gives "X BELS申請 A";
        ' pages from two templates give "X BELS申請".
        If isApplying Then
            baseFileName = baseFileName & " " & suggestPDFFileName
        End If
        ' With exactly one page checked, the page title replaces the template name: for template
        ' "A" and page "A 1", "X BELS申請 A" loses " A" and becomes "X BELS申請 A 1", avoiding "A A
        ' 1".
        If selectPageCounter = 1 AndAlso selectPageNode IsNot Nothing AndAlso selectPageNode.Tag IsNot Nothing AndAlso TypeOf selectPageNode.Tag Is TemplatePageInfo Then
            If selectPageNode.Text.IndexOf(suggestPDFFileName) >= 0 Then
                baseFileName = baseFileName.Replace(" " & suggestPDFFileName, "")
            End If
            Dim selectPageInfo As TemplatePageInfo = CType(selectPageNode.Tag, TemplatePageInfo)
            baseFileName = baseFileName & " " & selectPageInfo.PageTitle
        End If

        sfd.FileName = baseFileName

        ' ダイアログを表示し、PDFファイルを保存する場所とファイル名を選択する
        If sfd.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' チェックされているノードを列挙
            Dim selectPages As New List(Of TemplatePageInfo)    '出力対象ページの一覧
            Dim maxRows As Integer = 0  '最大行数

            Dim topPages As New List(Of TemplatePageInfo)   'ページの最上部のみを格納
            ' すべてのPDFTreeViewノードをリストに格納
            For Each pdfPageTreeNode As TreeNode In items
                If pdfPageTreeNode.Nodes.Count = 0 AndAlso pdfPageTreeNode.Checked Then
                    If TypeOf (pdfPageTreeNode.Tag) Is TemplatePageInfo Then
                        Dim pageInfo As TemplatePageInfo = CType(pdfPageTreeNode.Tag, TemplatePageInfo)
                        selectPages.Add(pageInfo)
                        If pageInfo.MaxRows > maxRows Then
                            maxRows = pageInfo.MaxRows
                        End If
                        If pdfPageTreeNode.Parent IsNot Nothing AndAlso pdfPageTreeNode Is pdfPageTreeNode.Parent.FirstNode Then
                            topPages.Add(pageInfo)
                        End If
                    End If
                End If
            Next

            ' PDF ファイルの出力
            Dim outputPDF As New ExcelToWPF.OutputPDF(_root, 0)

            Dim pdfFileName As String = sfd.FileName
            Dim defaultHeight As Integer = 0

            Try
                Dim rows As Integer
                ' ページ単位にレイアウトの初期設定をする
                'ここでシステムデータと同期をとる
                Select Case _root.MainWindow.OperationMode
                    Case MainWindow.OperationModeKeys.BELS申請
                        _document.TemplateDesign.SyncDesignAll()
                        outputPDF.DataDictionary = _root.ActiveDocument.TemplateDesign.DataDictionary
                End Select

                outputPDF.StartOutputPDF(pdfFileName)

                ' 各ページに対して処理を行う
                For Each pageInfo As TemplatePageInfo In selectPages

                    Select Case _root.MainWindow.OperationMode
                        Case MainWindow.OperationModeKeys.BELS申請
                            Select Case pageInfo.ParentWorkPageKey
                                ' Design description pages resynchronize that template and
                                ' reassign the dictionary before their layouts are added.
                                Case WorkPageKeys.BELS_設計内容説明書

                                    _document.TemplateDesign.SyncDesign(WorkPageKeys.BELS_設計内容説明書)
                                    outputPDF.DataDictionary = _root.ActiveDocument.TemplateDesign.DataDictionary
                            End Select
                    End Select

                    ' Initial settings are applied once per page, from the first template-type
                    ' item; title rows met before it are inserted before those settings.
                    Dim firstLayout As Boolean = True
                    For Each template As TemplateItem In pageInfo.TemplateItems
                        If template.Type = TemplateItem.ItemType.テンプレート Then
                            Dim laySource As ExcelElements.ExcelLayoutManager = template.Layout

                            ' ページに一度だけレイアウトの初期設定をする
                            If firstLayout Then
                                ' Rows are the page's rows plus one, floored at 35 for scaling:
                                ' GetRows 20 gives 21 actual rows but 35 for layout, while GetRows
                                ' 50 gives 51 for both.
                                Dim pageRowns = pageInfo.GetRows + 1
                                rows = pageRowns
                                '行数が少ないと文字列が大きくなりすぎるので調整する
                                If rows < 35 Then
                                    rows = 35
                                End If
                                outputPDF.SetInitialSettings(laySource, rows, pageRowns)
                                ' レイアウトのフォントサイズを設定する
                                Select Case pageInfo.ParentWorkPageKey
                                    Case WorkPageKeys.BELS_設計内容説明書
                                        outputPDF.FontRatio = New Decimal(85 / 100)
                                    Case WorkPageKeys.BELS_ゼロエネ相当計算書
                                        outputPDF.FontRatio = New Decimal(85 / 100)
                                    Case WorkPageKeys.BELS_掲載承諾書
                                        outputPDF.FontRatio = New Decimal(85 / 100)
                                    Case WorkPageKeys.BELS_申請書
                                        outputPDF.FontRatio = 1
                                End Select

                                firstLayout = False
                            End If

                            ' テンプレートページのレイアウトを順に追加する
                            outputPDF.AddLayout(laySource)
                        ElseIf template.Type = TemplateItem.ItemType.タイトル行 Then
                            ' タイトル行のテキストを追加する
                            outputPDF.InsertTitleRow(template.Text)
                        End If
                    Next

                    ' ヘッダー【右】 ヘッダー【中央】 フッダー【左】 フッダー【中央】参照
                    Dim hederFooterInfo As New ExcelToWPF.OutputPDF.HeaderFooterInfo()
                    hederFooterInfo.RightHeader = "Program Version: " & Application.ProductVersion
                    ' The numbers come from the tree build, so they show the page's place within
                    ' its template rather than within the file; checking only page 2 of 3 prints
                    ' "Page 2/3".
                    hederFooterInfo.RightFooter = "Page " & pageInfo.PageNumber.ToString & "/" & pageInfo.MaxPageNumber.ToString
                    hederFooterInfo.CenterFooter = ""       '左のルーチンで自動的にセットされる
                    hederFooterInfo.LeftFooter = _root.ActiveDocument.Properties.SubjectName

                    outputPDF.WriteHeaderFooter(hederFooterInfo)

                    ' 最後のページでない場合
                    If pageInfo IsNot selectPages.Last Then
                        ' ページ送りする
                        outputPDF.NextPage()
                    End If
                Next
                PDFのオープン:
                ' The output is finished before the file is checked for and opened.
                outputPDF.EndOutputPDF()

                ' With the box checked, the finished file is opened with the application
                ' associated with .pdf; otherwise a completion message is shown.
                If Me._openPDFCheckBox.Checked Then
                    If System.IO.File.Exists(pdfFileName) Then
                        Try
                            System.Diagnostics.Process.Start(pdfFileName)
                        Catch ex As Exception
                            Dim msg As String = "'" & pdfFileName & "' を開くことができませんでした。" & Environment.NewLine & Environment.NewLine & ex.Message
                            MessageBox.Show(msg, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        End Try
                    End If
                Else
                    MessageBox.Show("PDFファイルの作成が正常に終了しました。", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                End If


            Catch ex As Exception
                ' After reporting the error, the output is ended so the file is closed before
                ' disposal.
                MessageBox.Show(ex.Message)
                outputPDF.EndOutputPDF()
            Finally
                If outputPDF IsNot Nothing Then
                    outputPDF.Dispose()
                End If
                ' Runs on success and failure alike, rebuilding the tree, which clears all checks
                ' and page tags.
                RefreshPage()
            End Try

        End If
        ' Disposed whether or not the user confirmed the dialog.
        sfd.Dispose()

    End Sub
    ''' <summary>
    ''' Returns the result of clsValueCheck.ChkDataValues for the root; RefreshPage uses False to
    ''' disable the output button and tree.
    ''' </summary>
    Private Function chkValues() As Boolean
        Dim clsvc = New clsValueCheck
        Dim strMSg As String = String.Empty
        Dim blnRet As Boolean

        blnRet = clsvc.ChkDataValues(_root)

        Return blnRet
    End Function


End Class
End Namespace
