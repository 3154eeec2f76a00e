Imports WELDATIA
Imports ExcelToWPF.OutputPDF
Imports ExcelElements
Namespace CommandObjects
Public Class OutputPDFSinglePageCommand
    Inherits Command

    Public Sub New(ByVal ownerCollection As Commands, ByVal image As Image)
        MyBase.New(ownerCollection, image)
    End Sub

    Public Overrides ReadOnly Property Text As String
        Get
            Return "現在のページをPDF出力"
        End Get
    End Property

    Public Overrides ReadOnly Property Enabled As Boolean
        Get
            ' The command stays greyed out until a document is active, even while it is visible.
            Return Root.ActiveDocument IsNot Nothing
        End Get
    End Property

    Public Overrides ReadOnly Property Visible As Boolean
        Get
            Dim ret As Boolean = False
            If Root.MainWindow IsNot Nothing Then
                ' Visible only in Detail menu mode; with no main window the command is hidden.
                If Root.MainWindow.MenuMode = MainWindow.MenuModeKeys.Detail Then
                    ret = True
                End If
            End If
            Return ret
        End Get
    End Property


    Public Overrides Sub Click()
        If Root.ActiveWorkPage Is Nothing Then Exit Sub

        If TypeOf Root.ActiveWorkPage.WorkPageForm Is AutoGenerateWorkPageBase = False Then
            Exit Sub
        End If
        '--入力規則チェック
        Root.ActiveWorkPage.Validate()
        ' The page is validated and stored before export.
        Root.ActiveWorkPage.StorePage()

        Dim ti As TemplatePageInfo = Nothing

        'PDF出力対象のTemplatePageInfo
        For Each templateWorkPagePageInfo As TemplatePageInfo In CType(Root.ActiveWorkPage.WorkPageForm, AutoGenerateWorkPageBase).TemplateWorkPageInfo.Pages
            ' The template page is chosen by comparing its title with the selected tab's caption,
            ' so the export depends on these strings matching exactly. The match is also tagged
            ' with the active page key, which the file name and font scaling below read.
            If templateWorkPagePageInfo.PageTitle = CType(Root.ActiveWorkPage.WorkPageForm, AutoGenerateWorkPageBase)._mainTabControl.SelectedTab.Text Then
                ti = templateWorkPagePageInfo
                templateWorkPagePageInfo.ParentWorkPageKey = Root.ActiveWorkPage.Key
                Exit For
            End If
        Next

        ' ppRows is the page row count, at least 35, while rowCount is the actual count plus one.
        ' For example, GetRows returning 20 gives rowCount 21 and ppRows 35, and 40 gives 41 for
        ' both.
        Dim rowCount As Integer = ti.GetRows() + 1
        '35行未満なら35行にする
        Dim ppRows As Integer = rowCount
        If ppRows < 35 Then ppRows = 35

        ' Starts as an empty dictionary and is replaced by the document's template data only in
        ' BELS申請 mode.
        Dim ht As New Dictionary(Of Integer, String)

        Dim pg As New ExcelToWPF.OutputPDF(Root, 0)
        pg.DataDictionary = ht

        Dim fn As String = ""

        Dim sfd As New SaveFileDialog

        sfd.InitialDirectory = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location)
        sfd.Filter = "*.pdf|*.pdf|*.*|*.*"
        sfd.FilterIndex = 0

        'ファイル名初期値設定）
        '物件名
        Dim DefaultFileName As String = Root.ActiveDocument.Properties.SubjectName & " "
        '---BELS
        '操作モードによってBELS手法変更
        Select Case Root.MainWindow.OperationMode
            Case MainWindow.OperationModeKeys.BELS申請
                '手法
                If Root.ActiveDocument.Properties.IsModifiedBELS Then
                    'BELS変更申請
                    DefaultFileName = DefaultFileName & "BELS変更申請"
                Else
                    'BELS
                    DefaultFileName = DefaultFileName & "BELS申請"
                End If
        End Select


        Dim pcode As String = ""

        pcode = ti.ParentWorkPageKey.ToString.Replace("BELS_", "")

        ' The suggested name is the subject name, the mode text in BELS申請 mode, then the page key
        ' with "BELS_" removed and the page title, separated by spaces. Outside that mode the
        ' subject name is followed by two spaces.
        DefaultFileName = DefaultFileName & " " & pcode
        DefaultFileName = DefaultFileName & " " & ti.PageTitle

        sfd.FileName = DefaultFileName

        If sfd.ShowDialog() = DialogResult.OK Then
            fn = sfd.FileName

            Try
                Dim doInit As Boolean
                'XlsmからPDF変換

                '申請（PDF）
                Select Case Root.MainWindow.OperationMode
                    Case MainWindow.OperationModeKeys.BELS申請
                        pg.DataDictionary = Root.ActiveDocument.TemplateDesign.DataDictionary
                End Select

                ' StartOutputPDF must run before any settings or layouts are added, and
                ' EndOutputPDF closes the output at the end.
                pg.StartOutputPDF(fn)

                doInit = True
                'タイトル行の繰り返し
                For Each ti_item As TemplateItem In ti.TemplateItems
                    Dim l As String = ti_item.ToString
                    If ti_item.Type = TemplateItem.ItemType.テンプレート Then
                        '各テンプレートごとにレイアウト
                        Dim layout1 As ExcelLayoutManager = ti_item.Layout

                        ' Only the first template item sets the page geometry, so later layouts
                        ' follow its settings.
                        If doInit Then
                            pg.SetInitialSettings(layout1, ppRows, rowCount)

                            ' These three pages are written with fonts scaled to 85 percent, and
                            ' other pages keep the default ratio.
                            Select Case ti.ParentWorkPageKey
                                Case WorkPageKeys.BELS_設計内容説明書
                                    pg.FontRatio = 0.85D
                                Case WorkPageKeys.BELS_ゼロエネ相当計算書
                                    pg.FontRatio = 0.85D
                                Case WorkPageKeys.BELS_掲載承諾書
                                    pg.FontRatio = 0.85D
                            End Select

                            doInit = False
                        End If

                        ' Template layouts and title rows are appended in the order the template
                        ' lists them, and items of any other type are skipped.
                        pg.AddLayout(layout1)
                    ElseIf ti_item.Type = TemplateItem.ItemType.タイトル行 Then
                        pg.InsertTitleRow(ti_item.Text)

                    End If
                Next

                Dim headerInfo As ExcelToWPF.OutputPDF.HeaderFooterInfo
                headerInfo = New ExcelToWPF.OutputPDF.HeaderFooterInfo()
                headerInfo.RightHeader = "Program Version: " & Application.ProductVersion
                headerInfo.CenterFooter = ""
                headerInfo.LeftFooter = Root.ActiveDocument.Properties.SubjectName

                ' The header and footer are written after all layouts have been added.
                pg.WriteHeaderFooter(headerInfo)

                pg.EndOutputPDF()

                If System.IO.File.Exists(fn) Then
                    Try
                        ' Opens the PDF with its default viewer and reports any failure in a
                        ' warning box without stopping the command.
                        System.Diagnostics.Process.Start(fn)
                    Catch ex As Exception
                        Dim mg As String
                        mg = "'" & fn & "' を開くことができませんでした。" & Environment.NewLine & Environment.NewLine & ex.Message
                        System.Windows.Forms.MessageBox.Show(mg, Application.ProductName, Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Exclamation)
                    End Try
                End If


            Catch ex As Exception
                ' Any error during generation is shown as a plain message.
                System.Windows.Forms.MessageBox.Show(ex.Message)
            Finally

            End Try


        End If
        ' The dialog is disposed whether or not the user saved a file.
        sfd.Dispose()
    End Sub

End Class
End Namespace
