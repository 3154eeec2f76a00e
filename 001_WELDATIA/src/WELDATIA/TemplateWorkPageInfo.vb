' Builds the set of template pages shown for one work page of a document. The constructor maps the
' work-page key to a template folder, creates a TemplateManager for that folder and fills the page
' list. GetDesignTemplateKeys picks the template keys that apply, based on document properties,
' person counts and overview flags. GenerateApplicationPageInfomations turns each key into a
' layout XML file chosen by the document's application style, loads it and fills name
' placeholders, then wraps it in a TemplatePageInfo titled by GetTabPageName.
' RefreshMaskConditions then reapplies mask conditions from the design data, and Dispose empties
' the page list and disposes each page.
Namespace WELDATIA
    ''' <summary>
    ''' Owns the TemplatePageInfo objects it creates and disposes them with itself. The page list is
    ''' filled once in the constructor and is not rebuilt by any method here, so a settings change
    ''' that alters which templates apply is not reflected in an existing instance.
    ''' </summary>
    Public Class TemplateWorkPageInfo
        Implements IDisposable

        ''' <summary>
        ''' Fixed at construction; it decides both the template folder and which template keys are
        ''' listed.
        ''' </summary>
        Protected _key As WorkPageKeys = WorkPageKeys.None
        ''' <summary>
        ''' Holds pages in the order GetDesignTemplateKeys returns keys. A key whose XML file is
        ''' missing adds no page, so indexes here need not line up with that key list.
        ''' </summary>
        Protected _pages As List(Of TemplatePageInfo) = Nothing
        ''' <summary>
        ''' Every choice in this class is read from this document: application style, modified flag,
        ''' person entry counts, overview flags and the configured organization and person names.
        ''' </summary>
        Protected _document As DocumentObjects.Document = Nothing

        Public ReadOnly Property Key As WorkPageKeys
            Get
                Return _key
            End Get
        End Property

        Public ReadOnly Property Pages As List(Of TemplatePageInfo)
            Get
                Return _pages
            End Get
        End Property

        ''' <summary>
        ''' Paths relative to the application startup directory. Only the application form and
        ''' design description keys map to these; every other key uses the startup directory itself.
        ''' </summary>
        Protected Class TemplateFolderNames
            Public Shared ReadOnly ApplicationFolder As String = "Templates\申請書"
            Public Shared ReadOnly DesignContentFolder As String = "Templates\設計内容説明書"

        End Class


        ''' <summary>
        ''' None (-1) is only the field's initial value; the constructor stores 画面 unless a caller
        ''' passes another purpose.
        ''' </summary>
        Public Enum TemplateWorkPageInfoPurposeKeys
            None = -1
            画面 = 1
            PDF = 2
        End Enum

        ''' <summary>
        ''' Absolute folder computed in the constructor and handed to TemplateManager.
        ''' </summary>
        Protected Property TemplateFolder As String = ""

        ''' <summary>
        ''' Generation code reads this through its backing field _TemplateManager, which is the same
        ''' object.
        ''' </summary>
        Protected Property TemplateManager As TemplateManager = Nothing

        Protected _purpose As TemplateWorkPageInfoPurposeKeys = TemplateWorkPageInfoPurposeKeys.None

        Public ReadOnly Property Purpose As TemplateWorkPageInfoPurposeKeys
            Get
                Return _purpose
            End Get
        End Property

        ''' <summary>
        ''' The order of steps matters: the manager must exist before page generation reads template
        ''' paths, _pages must exist before generation adds to it, and mask refresh runs last
        ''' because it walks the generated pages.
        ''' </summary>
        Public Sub New(ByVal doc As DocumentObjects.Document, ByVal key As WorkPageKeys, Optional ByVal purpose As TemplateWorkPageInfoPurposeKeys = TemplateWorkPageInfoPurposeKeys.画面)
            _document = doc
            Me._key = key
            Me._purpose = purpose
            ' Stays empty for every key except the two handled below.
            Dim FolderName As String = ""
            Select Case Me._key
                Case WorkPageKeys.BELS_申請書
                    FolderName = TemplateFolderNames.ApplicationFolder
                Case WorkPageKeys.BELS_設計内容説明書
                    FolderName = TemplateFolderNames.DesignContentFolder
            End Select

            ' Path.Combine with an empty FolderName returns the startup path unchanged, so for
            ' 掲載承諾書, ゼロエネ相当計算書 and 申込書 the manager is rooted at the application directory.
            TemplateFolder = IO.Path.Combine(Application.StartupPath, FolderName)
            TemplateManager = New TemplateManager(TemplateFolder)

            _pages = New List(Of TemplatePageInfo)

            ' BELS_ZEB計算書 has no generation call, and neither does any key not listed, so _pages
            ' stays empty for those keys.
            Select Case Me._key
                Case WorkPageKeys.BELS_申請書, WorkPageKeys.BELS_設計内容説明書, WorkPageKeys.BELS_掲載承諾書
                    GenerateApplicationPageInfomations()
                Case WorkPageKeys.BELS_ゼロエネ相当計算書
                    GenerateApplicationPageInfomations()
                Case WorkPageKeys.BELS_ZEB計算書
                Case WorkPageKeys.BELS_申込書
                    GenerateApplicationPageInfomations()
            End Select
            Me.RefreshMaskConditions()

        End Sub

        ''' <summary>
        ''' Only the design description work page has a design document; for every other key this
        ''' returns at once. The current DataDictionary is read on each call, so the method can run
        ''' again after data changes without rebuilding pages.
        ''' </summary>
        Public Sub RefreshMaskConditions()
            Dim DesignDoc As DocumentObjects.SimpleDocumentBase = Nothing
            Select Case _key
                Case WorkPageKeys.BELS_設計内容説明書
                    DesignDoc = _document.TemplateDesign
            End Select
            If DesignDoc Is Nothing Then
                Exit Sub
            End If

            ' Only template-type items that have at least one mask range group are refreshed;
            ' other items are skipped.
            For Each template As TemplatePageInfo In _pages
                For Each item As TemplateItem In template.TemplateItems
                    If item.Type = TemplateItem.ItemType.テンプレート Then
                        If item.Layout.MaskRangeGroups.Count > 0 Then
                            item.Layout.RefreshMaskConditions(DesignDoc.DataDictionary)
                        End If
                    End If
                Next
            Next
        End Sub

        ''' <summary>
        ''' Processes keys in list order, so the tab order follows GetDesignTemplateKeys. For each
        ''' key it picks a layout XML, loads it, fills placeholders and adds one page.
        ''' </summary>
        Protected Sub GenerateApplicationPageInfomations()
            Dim ti As TabInfo = Nothing

            Dim OrgName As String = ""
            Dim PName As String = ""
            Dim IsUsed = False

            Dim listTemplateKeys As New List(Of TemplateKeys)

            listTemplateKeys = GetDesignTemplateKeys
            For Each tmpl As TemplateKeys In listTemplateKeys

                Dim TP As String = GetTemplateFilePath(CInt(tmpl))
                Dim xmlManager As ExcelElements.ExcelLayoutManager = Nothing

                ' Variant files are looked up in the directory of the template registered for this
                ' key, so the key must be registered even when a variant file is used.
                Dim folder As String = System.IO.Path.GetDirectoryName(_TemplateManager.Templates(tmpl).Path)

                'テンプレート定義(入力項目、マスク)が切り替わった時に
                '上書きするxmlファイル名を手動で操作する形に変更(v1.0.0.20)
                Dim suffix As String = String.Empty
                ' The file name depends on both the key and the document's ApplicationDtStyle.
                ' Where a branch leaves suffix empty, the registered template file is used
                ' instead. This happens for 旧基準 on the 第四面 and 掲載承諾書 keys, for 旧基準 and 新基準1 on
                ' 設計内容_住戸_第一面, and for any key not listed here.
                Select Case tmpl
                    Case TemplateKeys.BELS申請書_第一面_一名用
                        Select Case _document.Properties.ApplicationDtStyle
                            Case DocumentObjects.ApplicationDtStyle.新制度2404
                                suffix = "第一面（一名用）_R6_04+10.xml"
                            Case Else
                                suffix = "第一面（一名用）+10.xml"
                        End Select
                    Case TemplateKeys.BELS申請書_第二面P1
                        Select Case _document.Properties.ApplicationDtStyle
                            Case DocumentObjects.ApplicationDtStyle.新制度2404
                                suffix = "第二面P1_R6_04+30.xml"
                            Case Else
                                suffix = "第二面P1+30.xml"
                        End Select
                    Case TemplateKeys.BELS申請書_第二面P2
                        Select Case _document.Properties.ApplicationDtStyle
                            Case DocumentObjects.ApplicationDtStyle.新制度2404
                                suffix = "第二面P2_R6_04+31.xml"
                            Case Else
                                suffix = "第二面P2+31.xml"
                        End Select
                    Case TemplateKeys.BELS申請書_第二面_別紙1
                        Select Case _document.Properties.ApplicationDtStyle
                            Case DocumentObjects.ApplicationDtStyle.新制度2404
                                suffix = "第二面（別紙1）_R6_04+40.xml"
                            Case Else
                                suffix = "第二面（別紙1）+40.xml"
                        End Select
                    Case TemplateKeys.BELS申請書_第二面_別紙3
                        Select Case _document.Properties.ApplicationDtStyle
                            Case DocumentObjects.ApplicationDtStyle.新制度2404
                                suffix = "第二面（別紙3）_R6_04+50.xml"
                            Case Else
                                suffix = "第二面（別紙3）+50.xml"
                        End Select
                    Case TemplateKeys.BELS申請書_第二面_別紙4
                        Select Case _document.Properties.ApplicationDtStyle
                            Case DocumentObjects.ApplicationDtStyle.新制度2404
                                suffix = "第二面（別紙4）_R6_04+60.xml"
                            Case Else
                                suffix = "第二面（別紙4）+60.xml"
                        End Select
                    Case TemplateKeys.BELS申請書_第三面P1
                        Select Case _document.Properties.ApplicationDtStyle
                            Case DocumentObjects.ApplicationDtStyle.新制度2404
                                suffix = "第三面P1_R6_04+70.xml"
                            Case Else
                                suffix = "第三面P1+70.xml"
                        End Select
                    Case TemplateKeys.BELS申請書_第三面P2
                        Select Case _document.Properties.ApplicationDtStyle
                            Case DocumentObjects.ApplicationDtStyle.新制度2404
                                suffix = "第三面P2_R6_04+71.xml"
                            Case Else
                                suffix = "第三面P2+71.xml"
                        End Select
                    Case TemplateKeys.BELS申請書_第四面P1
                        Select Case _document.Properties.ApplicationDtStyle
                            Case DocumentObjects.ApplicationDtStyle.旧基準
                                'nop
                            Case DocumentObjects.ApplicationDtStyle.新基準1
                                suffix = "第四面P1_R4_10+80.xml"
                            Case DocumentObjects.ApplicationDtStyle.新基準2
                                suffix = "第四面P1_R5_09+80.xml"
                            Case DocumentObjects.ApplicationDtStyle.新制度2404
                                If New System.Version(Application.ProductVersion) > New System.Version("1.0.0.30") Then
                                    suffix = "第四面P1_R8_05+80.xml"
                                Else
                                    suffix = "第四面P1_R6_04+80.xml"
                                End If
                            Case Else
                                suffix = "第四面P1_R5_09+80.xml"
                        End Select
                    Case TemplateKeys.BELS申請書_第四面P2
                        Select Case _document.Properties.ApplicationDtStyle
                            Case DocumentObjects.ApplicationDtStyle.旧基準
                                'nop
                            Case DocumentObjects.ApplicationDtStyle.新基準1
                                suffix = "第四面P2_R4_10+81.xml"
                            Case DocumentObjects.ApplicationDtStyle.新基準2
                                suffix = "第四面P2_R5_09+81.xml"
                            Case DocumentObjects.ApplicationDtStyle.新制度2404
                                suffix = "第四面P2_R6_04+81.xml"
                            Case Else
                                suffix = "第四面P2_R5_09+81.xml"
                        End Select
                    ' 新制度2404 falls to Case Else here, but GetDesignTemplateKeys never lists 第四面P3
                    ' for that style.
                    Case TemplateKeys.BELS申請書_第四面P3
                        Select Case _document.Properties.ApplicationDtStyle
                            Case DocumentObjects.ApplicationDtStyle.旧基準
                                'nop
                            Case DocumentObjects.ApplicationDtStyle.新基準1
                                suffix = "第四面P3+82.xml"
                            Case DocumentObjects.ApplicationDtStyle.新基準2
                                suffix = "第四面P3_R5_09+82.xml"
                            Case Else
                                suffix = "第四面P3_R5_09+82.xml"
                        End Select
                    Case TemplateKeys.BELS申請書_掲載承諾書_第一面
                        Select Case _document.Properties.ApplicationDtStyle
                            Case DocumentObjects.ApplicationDtStyle.旧基準
                                'nop
                            Case DocumentObjects.ApplicationDtStyle.新基準1
                                suffix = "掲載承諾書（第一面）+140.xml"
                            Case DocumentObjects.ApplicationDtStyle.新基準2
                                suffix = "掲載承諾書（第一面）_R5_09+140.xml"
                            Case DocumentObjects.ApplicationDtStyle.新制度2404
                                suffix = "掲載承諾書（第一面）_R6_04+140.xml"
                            Case Else
                                suffix = "掲載承諾書（第一面）_R5_09+140.xml"
                        End Select
                    Case TemplateKeys.BELS申請書_掲載承諾書_第二面
                        Select Case _document.Properties.ApplicationDtStyle
                            Case DocumentObjects.ApplicationDtStyle.旧基準
                                'nop
                            Case DocumentObjects.ApplicationDtStyle.新基準1
                                suffix = "掲載承諾書（第二面）+150.xml"
                            Case DocumentObjects.ApplicationDtStyle.新基準2
                                suffix = "掲載承諾書（第二面）_R5_09+150.xml"
                            Case DocumentObjects.ApplicationDtStyle.新制度2404
                                suffix = "掲載承諾書（第二面）_R6_04+150.xml"
                            Case Else
                                suffix = "掲載承諾書（第二面）_R6_04+150.xml"
                        End Select
                    Case TemplateKeys.設計内容_住戸_第一面
                        Select Case _document.Properties.ApplicationDtStyle
                            Case DocumentObjects.ApplicationDtStyle.旧基準
                                'nop
                            Case DocumentObjects.ApplicationDtStyle.新基準1
                                'nop
                            Case DocumentObjects.ApplicationDtStyle.新基準2
                                suffix = "基本事項_R4_11+300.xml"
                            Case DocumentObjects.ApplicationDtStyle.新制度2404
                                suffix = "基本事項_R6_04+300.xml"
                            Case Else
                                suffix = "基本事項_R6_04+300.xml"
                        End Select
                    Case TemplateKeys.設計内容_住戸_第二面
                        Select Case _document.Properties.ApplicationDtStyle
                            Case DocumentObjects.ApplicationDtStyle.旧基準
                                'nop
                            Case DocumentObjects.ApplicationDtStyle.新基準1
                                suffix = "住宅または複合建築物の住宅部分_R4_10+310.xml"
                            Case DocumentObjects.ApplicationDtStyle.新基準2
                                suffix = "住宅または複合建築物の住宅部分_R5_09+310.xml"
                            Case DocumentObjects.ApplicationDtStyle.新制度2404
                                suffix = "住宅または複合建築物の住宅部分_R6_04+310.xml"
                            Case Else
                                suffix = "住宅または複合建築物の住宅部分_R5_09+310.xml"
                        End Select
                    Case TemplateKeys.BELS申請書_申込書プレート
                        Select Case _document.Properties.ApplicationDtStyle
                            Case DocumentObjects.ApplicationDtStyle.新制度2404
                                suffix = "申込書（プレート等）_R8_05+112.xml"
                            Case Else
                                suffix = "申込書（プレート等）+112.xml"
                        End Select
                    Case TemplateKeys.BELS申請書_申込書
                        Select Case _document.Properties.ApplicationDtStyle
                            Case DocumentObjects.ApplicationDtStyle.新制度2404
                                suffix = "申込書_R7_04+110.xml"
                            Case Else
                                suffix = "申込書+110.xml"
                        End Select
                    Case TemplateKeys.BELS申請書_変更第一面_一名用
                        Select Case _document.Properties.ApplicationDtStyle
                            Case DocumentObjects.ApplicationDtStyle.新制度2404
                                suffix = "変更第一面（一名用）_R6_04+200.xml"
                            Case Else
                                suffix = "変更第一面（一名用）+200.xml"
                        End Select
                    Case TemplateKeys.BELS申請書_変更第二面
                        ' One file for every application style.
                        suffix = "変更第二面_R6_04+230.xml"
                End Select

                ' Example: with the registered template in folder F and suffix "第二面P1+30.xml", TP
                ' becomes F\第二面P1+30.xml.
                If suffix.Length = 0 Then
                    TP = _TemplateManager.Templates(tmpl).Path
                Else
                    TP = folder & "\" & suffix
                End If

                '手入力Xmlが存在する場合は存在するxml定義を元に描写要素を生成する
                If IO.File.Exists(TP) Then
                    ' Each key gets a new manager instance, so the placeholder edits below affect
                    ' only this page's layout.
                    xmlManager = New ExcelElements.ExcelLayoutManager
                    xmlManager.LoadXml(TP)

                    ' <%1> is replaced with the evaluation organization name and <%2> with the
                    ' person name, both taken from AppConfig.
                    For Each item In xmlManager.Cells

                        If TypeOf item Is ExcelElements.ComboBoxCell Then

                            Dim bkCombo As ExcelElements.ComboBoxCell = DirectCast(item, ExcelElements.ComboBoxCell)

                            Dim i As Integer = 0
                            Dim isPreUsed As Boolean = False
                            Dim tmpStr As String = ""

                            ' Only the first item that contains a placeholder is rewritten, and i
                            ' tracks its index. Example: with items "A", "<%1>", "B" the loop
                            ' stops at i = 1, so Items(1) becomes the organization name and is
                            ' also set as the displayed text. Later items keep their placeholders.
                            For Each item2 In bkCombo.Items
                                Dim tmpstr2 As String = item2
                                If InStr(tmpstr2, "<%1>") > 0 Then
                                    tmpstr2 = Replace(tmpstr2, "<%1>", _document.Root.AppConfig.EvaluationOrganizationName)
                                    isPreUsed = True
                                End If
                                ' Both placeholders in the same item are replaced in tmpstr2
                                ' before it is stored.
                                If InStr(item2, "<%2>") > 0 Then
                                    tmpstr2 = Replace(tmpstr2, "<%2>", _document.Root.AppConfig.PersonName)
                                    isPreUsed = True
                                End If
                                If isPreUsed Then
                                    tmpStr = tmpstr2
                                    Exit For
                                End If
                                i += 1
                            Next

                            ' When no item has a placeholder, the combo box is left as loaded.
                            If isPreUsed Then
                                bkCombo.Items(i) = tmpStr
                                bkCombo.Text = tmpStr
                            End If
                        ElseIf TypeOf item Is ExcelElements.TextBoxCell Then
                            ' Text and Value are both set, so the replaced text is also what the
                            ' cell holds as its value.
                            Dim tb As ExcelElements.TextBoxCell = item
                            If InStr(tb.Text, "<%1>") > 0 Then
                                tb.Text = Replace(tb.Text, "<%1>", _document.Root.AppConfig.EvaluationOrganizationName)
                                tb.Value = tb.Text
                            End If
                            If InStr(tb.Text, "<%2>") > 0 Then
                                tb.Text = Replace(tb.Text, "<%2>", _document.Root.AppConfig.PersonName)
                                tb.Value = tb.Text
                            End If
                        End If
                    Next
                Else
                    ' On a missing file a warning is shown and xmlManager stays Nothing, so this
                    ' key adds no page and the loop moves on to the next key.
                    MessageBox.Show(TP & System.Environment.NewLine & "テンプレートファイルが見つかりません。", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If

                '目次タブ用
                If Not xmlManager Is Nothing Then
                    Dim Tpi As New TemplatePageInfo

                    '第四面P1の行数が９個目以降が印刷イメージで見れないので強制調整
                    If xmlManager.MaxRows < 45 Then
                        xmlManager.MaxRows = 45
                    End If

                    Tpi.PageTitle = GetTabPageName(tmpl)
                    ' RefreshMaskConditions only looks at items of this type.
                    Dim TpiItem As New TemplateItem(TemplateItem.ItemType.テンプレート)
                    TpiItem.Layout = xmlManager

                    Tpi.TemplateItems.Add(TpiItem)
                    _pages.Add(Tpi)
                End If
            Next
        End Sub

        ''' <summary>
        ''' The order of additions defines page order. For 申請書 the 第二面P2, 第三面P2 and 第四面P2 pages are
        ''' appended last, after the 申込書 entries.
        ''' </summary>
        Protected Function GetDesignTemplateKeys() As List(Of TemplateKeys)
            Dim listTemplateKeys As New List(Of TemplateKeys)

            Select Case Me.Key
                ' IsModifiedBELS switches both the first and second pages to their
                ' change-certification variants.
                Case WorkPageKeys.BELS_申請書
                    'BELS申請書

                    If _document.Properties.IsModifiedBELS = False Then
                        'New
                        listTemplateKeys.Add(TemplateKeys.BELS申請書_第一面_一名用)
                    Else
                        '変更認定をする場合
                        listTemplateKeys.Add(TemplateKeys.BELS申請書_変更第一面_一名用)
                    End If
                    If _document.Properties.IsModifiedBELS = False Then
                        'New
                        listTemplateKeys.Add(TemplateKeys.BELS申請書_第二面P1)
                    Else
                        '変更認定をする場合
                        listTemplateKeys.Add(TemplateKeys.BELS申請書_変更第二面)
                    End If

                    ' Each 別紙 page is added only when its person category has at least one entry
                    ' beyond the representative; a count of 0 skips it.
                    If _document.ApplicationSummary.EntryCount(DocumentObjects.PersonPages.代表以外の申請者) > 0 Then
                        listTemplateKeys.Add(TemplateKeys.BELS申請書_第二面_別紙1)
                    End If
                    If _document.ApplicationSummary.EntryCount(DocumentObjects.PersonPages.代表以外の建築主) > 0 Then
                        listTemplateKeys.Add(TemplateKeys.BELS申請書_第二面_別紙3)
                    End If
                    If _document.ApplicationSummary.EntryCount(DocumentObjects.PersonPages.代表以外の設計者) > 0 Then
                        listTemplateKeys.Add(TemplateKeys.BELS申請書_第二面_別紙4)
                    End If
                    '2404制度では「工事施工者の欄」はシートから無くなるため新制度の場合は用紙を常に作成しないように修正v1.0.0.21
                    If _document.Properties.ApplicationDtStyle <> DocumentObjects.ApplicationDtStyle.新制度2404 Then
                        ' 別紙5 is only considered for styles other than 新制度2404.
                        If _document.ApplicationSummary.EntryCount(DocumentObjects.PersonPages.代表以外の工事施工者) > 0 Then
                            listTemplateKeys.Add(TemplateKeys.BELS申請書_第二面_別紙5)
                        End If
                    End If
                    listTemplateKeys.Add(TemplateKeys.BELS申請書_第三面P1)
                    listTemplateKeys.Add(TemplateKeys.BELS申請書_第四面P1)
                    '２４０４制度では第四面P3は存在しないため処理はカットv1.0.0.17
                    If _document.Properties.ApplicationDtStyle <> DocumentObjects.ApplicationDtStyle.新制度2404 Then
                        listTemplateKeys.Add(TemplateKeys.BELS申請書_第四面P3)
                    End If
                    ' This key has no file-name branch in generation, so it always uses its
                    ' registered template.
                    listTemplateKeys.Add(TemplateKeys.BELS申請書_第四面参考情報)

                    listTemplateKeys.Add(TemplateKeys.BELS申請書_申込書)

                    ' Overview flags count only when equal to the string "1"; any other value,
                    ' including empty, means the plate form is not requested.
                    If _document.Overview.GetValue(DocumentObjects.DocumentOverviewKeys.プレート_希望する) = "1" Then
                        listTemplateKeys.Add(TemplateKeys.BELS申請書_申込書プレート)
                    End If
                    '//2025.07.03 燃費通信簿は廃止になった v1.0.0.20
                    '//2025.06.17 燃費通信簿_希望する が追加された　v1.0.0.15
                    If _document.Properties.ApplicationDtStyle <> DocumentObjects.ApplicationDtStyle.新制度2404 Then
                        ' The 通信簿 form is added only outside 新制度2404 and only when its flag is
                        ' "1".
                        If _document.Overview.GetValue(DocumentObjects.DocumentOverviewKeys.燃費通信簿_希望する) = "1" Then
                            listTemplateKeys.Add(TemplateKeys.BELS申請書_申込書通信簿)
                        End If
                    End If
                    listTemplateKeys.Add(TemplateKeys.BELS申請書_第二面P2)
                    listTemplateKeys.Add(TemplateKeys.BELS申請書_第三面P2)
                    listTemplateKeys.Add(TemplateKeys.BELS申請書_第四面P2)

                Case WorkPageKeys.BELS_設計内容説明書
                    '設計内容説明書
                    listTemplateKeys.Add(TemplateKeys.設計内容_住戸_第一面)
                    listTemplateKeys.Add(TemplateKeys.設計内容_住戸_第二面)
                    ' The third to fifth pages are added only when the construction method is
                    ' 併用住宅.
                    If _document.Properties.ConstructionMethod = DocumentObjects.ConstructionMethodKeys.併用住宅 Then
                        '実績値再計算の結果併用住宅の場合もテンプレート追加
                        listTemplateKeys.Add(TemplateKeys.設計内容_住戸_第三面)
                        listTemplateKeys.Add(TemplateKeys.設計内容_住戸_第四面)
                        listTemplateKeys.Add(TemplateKeys.設計内容_住戸_第五面)
                    End If
                Case WorkPageKeys.BELS_掲載承諾書
                    listTemplateKeys.Add(TemplateKeys.BELS申請書_掲載承諾書_第一面)
                    listTemplateKeys.Add(TemplateKeys.BELS申請書_掲載承諾書_第二面)

                Case WorkPageKeys.BELS_ゼロエネ相当計算書

                    'ZEH計算書は基準選択キーごとにチェックを入れる
                    Select Case True
                        ' Select Case True takes the first flag equal to "1" in this order, so at
                        ' most one calculation page results even if several flags are set. With no
                        ' flag set the list is empty and no pages are built.
                        Case _document.Overview.GetValue(DocumentObjects.DocumentOverviewKeys.ゼロエネ_H25基準コジェネ無) = "1"
                            listTemplateKeys.Add(TemplateKeys.ゼロエネ計算書_H25コジェネ無)
                        Case _document.Overview.GetValue(DocumentObjects.DocumentOverviewKeys.ゼロエネ_H25基準コジェネ有) = "1"
                            listTemplateKeys.Add(TemplateKeys.ゼロエネ計算書_H25コジェネ有)
                        Case _document.Overview.GetValue(DocumentObjects.DocumentOverviewKeys.ゼロエネ_H28基準) = "1"
                            listTemplateKeys.Add(TemplateKeys.ゼロエネ計算書_H28年基準)
                        Case _document.Overview.GetValue(DocumentObjects.DocumentOverviewKeys.ゼロエネ_H28V26基準) = "1"
                            listTemplateKeys.Add(TemplateKeys.ゼロエネ計算書_H28年V26基準)
                    End Select

                ' Uses the same 申込書 and plate logic as the application form work page, but without
                ' the 通信簿 form.
                Case WorkPageKeys.BELS_申込書
                    listTemplateKeys.Add(TemplateKeys.BELS申請書_申込書)

                    If _document.Overview.GetValue(DocumentObjects.DocumentOverviewKeys.プレート_希望する) = "1" Then
                        listTemplateKeys.Add(TemplateKeys.BELS申請書_申込書プレート)
                    End If
                    '//2025.07.03 燃費通信簿は廃止になった  v1.0.0.20
            End Select

            Return listTemplateKeys

        End Function

        ''' <summary>
        ''' Returns an empty string when the key is not registered in the manager.
        ''' </summary>
        Protected Function GetTemplateFilePath(ByVal key As Integer) As String
            Dim TP As String = ""

            If _TemplateManager.Templates.ContainsKey(key) Then

                TP = _TemplateManager.Templates(key).Path

            End If

            Return TP
        End Function

        ''' <summary>
        ''' Titles are mapped explicitly per key. For 第四面P1 the title depends on the style, because
        ''' 新制度2404 has no second part.
        ''' </summary>
        Protected Function GetTabPageName(ByVal key As TemplateKeys) As String
            Dim p As String = key.ToString
            Dim re As String = ""

            Select Case key
                Case TemplateKeys.BELS申請書_第一面_一名用, TemplateKeys.BELS申請書_変更第一面_一名用
                    re = "第一面"
                Case TemplateKeys.BELS申請書_第二面P1, TemplateKeys.BELS申請書_変更第二面
                    re = "第二面"
                Case TemplateKeys.BELS申請書_第二面P2
                    re = "第二面（注記）"
                Case TemplateKeys.BELS申請書_第二面_別紙1
                    re = "第二面(別紙1)"
                Case TemplateKeys.BELS申請書_第二面_別紙3
                    re = "第二面(別紙2)"
                Case TemplateKeys.BELS申請書_第二面_別紙4
                    re = "第二面(別紙3)"
                Case TemplateKeys.BELS申請書_第二面_別紙5
                    re = "第二面(別紙5)"
                Case TemplateKeys.BELS申請書_第三面P1
                    re = "第三面"
                Case TemplateKeys.BELS申請書_第三面P2
                    re = "第三面（注記）"
                Case TemplateKeys.BELS申請書_第四面P1
                    '// 2025.08.20-2404制度にて第四面P3は撤廃となったため　【第四面-2】は存在しない　v1.0.0.17
                    If _document.Properties.ApplicationDtStyle = DocumentObjects.ApplicationDtStyle.新制度2404 Then
                        re = "第四面"
                    Else
                        re = "第四面-1"
                    End If
                Case TemplateKeys.BELS申請書_第四面P3
                    re = "第四面-2"
                Case TemplateKeys.BELS申請書_第四面P2
                    re = "第四面（注記）"
                Case TemplateKeys.BELS申請書_申込書
                    re = "申込書"
                Case TemplateKeys.BELS申請書_申込書プレート
                    re = "申込書（プレート）"
                Case TemplateKeys.BELS申請書_申込書通信簿
                    re = "申込書（通信簿）"
                Case TemplateKeys.BELS申請書_第四面参考情報
                    re = "第四面参考情報"
                Case TemplateKeys.BELS申請書_掲載承諾書_第一面, TemplateKeys.設計内容_住戸_第一面
                    re = "第一面"
                Case TemplateKeys.BELS申請書_掲載承諾書_第二面, TemplateKeys.設計内容_住戸_第二面
                    re = "第二面"
                Case TemplateKeys.設計内容_住戸_第三面
                    re = "第三面"
                Case TemplateKeys.設計内容_住戸_第四面
                    re = "第四面"
                Case TemplateKeys.設計内容_住戸_第五面
                    re = "第五面"
                Case TemplateKeys.ゼロエネ計算書_H25コジェネ無
                    re = "H25基準（コジェネ無）"
                Case TemplateKeys.ゼロエネ計算書_H25コジェネ有
                    re = "H25基準（コジェネ有）"
                Case TemplateKeys.ゼロエネ計算書_H28年基準
                    re = "H28基準"
                Case TemplateKeys.ゼロエネ計算書_H28年V26基準
                    re = "H28基準V2.6"
                ' Falls back to the enum name with each underscore replaced by two spaces; for
                ' example the name "A_B_C" becomes "A  B  C".
                Case Else
                    re = p.Replace("_", "  ")
            End Select

            Return re
        End Function

#Region "IDisposable Support"
        ''' <summary>
        ''' Set by the first Dispose call so that later calls skip the cleanup.
        ''' </summary>
        Private disposedValue As Boolean ' 重複する呼び出しを検出するには

        ' IDisposable
        Protected Overridable Sub Dispose(disposing As Boolean)
            If Not Me.disposedValue Then
                If disposing Then
                    Dim p As TemplatePageInfo = Nothing
                    ' Each page is removed from the list before it is disposed, so the list ends
                    ' empty and a disposed page is not left reachable through Pages.
                    Do While Me._pages.Count > 0
                        p = Me._pages(0)
                        Me._pages.Remove(p)
                        p.Dispose()
                    Loop
                End If

            End If
            ' Set even when disposing is False, so a later call with True will not dispose the
            ' pages.
            Me.disposedValue = True
        End Sub

        ' このコードは、解放可能なリソースが正しく解放できるよう Visual Basic によって追加されました。
        Public Sub Dispose() Implements IDisposable.Dispose
            ' このコードを変更しないでください。クリーンアップ コードを上の Dispose(disposing As Boolean) に記述します。
            Dispose(True)
            ' Cleanup has already run, so the runtime is told not to finalize this object.
            GC.SuppressFinalize(Me)
        End Sub
#End Region


    End Class
End Namespace
