' Builds an XML export of the active document and writes it to a file. SaveDocumentIndependent
' creates a "bels" root holding a "shinsei" element, which basicInformation, shinseiGaiyou,
' sheet3, sheet4 and mousikomisyo fill in that order, and then a sibling "setumeisyo" element,
' which sheet2 fills. Once the tree is complete, private-use characters are replaced with "$#",
' the file is saved and a dialog reports the result. Every section reads from the _document
' captured in the constructor. The addInfo helpers read runs of consecutive summary keys starting
' from a base number, and textCnn joins optional parts with commas.
Imports System.IO

Namespace DocumentObjects
Public Class OutputXmlDocument
    ''' <summary>
    ''' These are protected, so derived classes can share these display values. The not-applicable
    ''' text is joined with vbCrLf, so it spans two lines wherever it is shown.
    ''' </summary>
    Protected Const _notApplicable As String = "該当" & vbCrLf & "なし"
    Protected Const _checkedValue As String = "○"
    Protected Const _unCheckedValue As String = "－"
    ''' <summary>
    ''' ReplaceExternalStr substitutes this text for each private-use character. The completion
    ''' message in SaveDocumentIndependent spells out the same two characters, so if this value
    ''' changes, that message must change with it.
    ''' </summary>
    Protected Const ExternalStrReplaceStr As String = "$#"

    ''' <summary>
    ''' Supplies MainWindow, which owns the dialogs and whose cursor BeginWaitCursor and
    ''' EndWaitCursor switch.
    ''' </summary>
    Protected _root As WELDATIA.Root = Nothing
    ''' <summary>
    ''' Every section builder reads its values from this document. Because it is fixed when the
    ''' object is constructed, switching the active document afterwards does not change what this
    ''' instance exports.
    ''' </summary>
    Protected _document As Document = Nothing
    ''' <summary>
    ''' root must not be Nothing, because its ActiveDocument is read immediately. Create a new
    ''' instance for each export if the active document can change between exports.
    ''' </summary>
    Public Sub New(ByVal root As WELDATIA.Root)
        _root = root
        _document = _root.ActiveDocument
    End Sub

    Private _isMultipurpose As Boolean = False

    ''' <summary>
    ''' Returns True when SaveDocumentIndependent returns without throwing. Exceptions raised while
    ''' the tree is built, including a date that DateTime.Parse rejects in mousikomisyo, arrive in
    ''' the Catch below, so rc stays False. Failures during the file write are handled inside
    ''' SaveDocumentIndependent itself and never reach this Catch.
    ''' </summary>
    Public Function OutputXmlFile(ByVal saveFileName$) As Boolean
        Dim rc As Boolean = False
        Try
            ' The wait cursor is switched on before any work starts. The Finally block restores it
            ' on both the success path and the error path, so an exception cannot leave the window
            ' showing a busy cursor.
            BeginWaitCursor()

            SaveDocumentIndependent(saveFileName)
            rc = True
        Catch ex As Exception
            ' Only the message text is shown, and the application's product name serves as the
            ' caption. Nothing has been written to disk by the time an exception arrives here from
            ' the tree-building stage.
            MessageBox.Show(ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            Call EndWaitCursor()
        End Try
        Return rc
    End Function

    ''' <summary>
    ''' 10-45システム仕様対応WEB用XMLファイル作成機能
    ''' </summary>
    ''' <remarks></remarks>
    Protected Sub SaveDocumentIndependent(ByVal filePath$)

        Dim sClassName As String = ""
        ' A fresh document is created for each export, so repeated calls never accumulate elements
        ' from earlier runs.
        Dim example As System.Xml.XmlDocument = Belsara.Utilitys.XmlTools.CreateXmlDocument()
        Dim root As System.Xml.XmlElement = Nothing

        ' ルートエレメントの生成
        root = example.CreateElement("bels")
        ' "bels" becomes the single document element. Both "shinsei" and "setumeisyo" hang
        ' directly below it.
        example.AppendChild(root)

        ' Collects the application sections. Their order inside "shinsei" is fixed by the order of
        ' the calls below.
        Dim sinsei As System.Xml.XmlElement = Belsara.Utilitys.XmlTools.AppendElement(root, "shinsei")
        Dim target_other As Xml.XmlElement

        ' A Do ... Loop While False body runs exactly once and works here only as a grouping
        ' block. The calls inside it must stay in this order, because each one appends its section
        ' after the previous one.
        Do
            'basic info
            basicInformation(sinsei)
            shinseiGaiyou(sinsei)
            sheet3(sinsei)
            sheet4(sinsei)
            mousikomisyo(sinsei)

            ' This element is appended to the "bels" root, not to "shinsei", so the explanatory
            ' sheets sit beside the application rather than inside it.
            target_other = Belsara.Utilitys.XmlTools.AppendElement(root, "setumeisyo")
            Do
                ' sheet2 may append several "sheet2" children to this element, one for each
                ' evaluated dwelling unit.
                sheet2(target_other)
            Loop While False
        Loop While False

        '要素内にある外字を置換する。置換した文字数。
        Dim cnv_cnt As Integer = ReplaceExternalStr(example)

        ' The Catch below assigns this local. The Catch also returns, so the check further down is
        ' reached only after a successful save, and ex is still Nothing at that point.
        Dim ex As Exception = Nothing
        Try
            ' XmlDocument.Save overwrites an existing file at filePath without asking.
            example.Save(filePath)
            ' The attributes are read first and then reset to Normal. This clears flags such as
            ' ReadOnly or Hidden on the file that was just written.
            Dim atts As IO.FileAttributes = IO.File.GetAttributes(filePath)
            IO.File.SetAttributes(filePath, IO.FileAttributes.Normal)
        Catch ex
            ' ex.ToString includes the stack trace, and the main window owns the dialog. Returning
            ' here skips the completion message, and OutputXmlFile still returns True.
            MessageBox.Show(_root.MainWindow, ex.ToString, 0, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End Try

        If ex Is Nothing Then
            Dim message As String = "XML出力が完了しました。"
            ' Adds the count to the message only when something was replaced. For example, three
            ' private-use characters append "3文字の外字を'$#'に置き換えました。" after the completion text.
            If cnv_cnt > 0 Then
                message &= cnv_cnt.ToString & "文字の外字を'$#'に置き換えました。"
            End If
            MessageBox.Show(_root.MainWindow, message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    ''' <summary>
    ''' Writes the "basic_info" identifiers: the application ids, the running program's version, the
    ''' receipt number, the construction-method code, the design alteration count, the design
    ''' application date and the subject name. The whole body is wrapped in a Try, so a failing
    ''' getter stops the remaining fields but not the export.
    ''' </summary>
    Private Sub basicInformation(ByVal sinseiNode As System.Xml.XmlElement)
        Try

            Dim sClassName As String = ""
            'Xml出力開始

            'basic info（基本情報）
            Dim baseTarget As Xml.XmlElement
            baseTarget = Belsara.Utilitys.XmlTools.AppendElement(sinseiNode, "basic_info")

            Dim baseNode As Xml.XmlElement = baseTarget
            Belsara.Utilitys.XmlTools.AppendElement(baseNode, "application_id", _document.BasicInfo.application_id, True)
            Belsara.Utilitys.XmlTools.AppendElement(baseNode, "branch_id", _document.BasicInfo.branch_id, True)
            Belsara.Utilitys.XmlTools.AppendElement(baseNode, "application_file_id", _document.BasicInfo.application_file_id, True)
            Belsara.Utilitys.XmlTools.AppendElement(baseNode, "user_id", _document.BasicInfo.user_id, True)
            ' Records the version of the program producing the file, taken at run time from
            ' Application.ProductVersion. This call omits the fourth argument that the
            ' neighbouring calls pass.
            Belsara.Utilitys.XmlTools.AppendElement(baseNode, "Ver", System.Windows.Forms.Application.ProductVersion)
            Belsara.Utilitys.XmlTools.AppendElement(baseNode, "uketsuke_no", _document.Properties.DesignReceiptNumber, True)
            ' CInt turns the ConstructionMethod enum into its underlying integer, so the XML holds
            ' a number rather than the member name.
            Belsara.Utilitys.XmlTools.AppendElement(baseNode, "ken", CInt(_document.Properties.ConstructionMethod), True)
            ' GetIntValue returns an Integer, so this element always carries a numeric string.
            Belsara.Utilitys.XmlTools.AppendElement(baseNode, "uke_cnt", _document.Alteration.GetIntValue(DocumentAlterationKeys.設計_回数).ToString)
            Belsara.Utilitys.XmlTools.AppendElement(baseNode, "shinsei_dt", _document.Properties.ApplyDateDesign, True)
            Belsara.Utilitys.XmlTools.AppendElement(baseNode, "t_name", _document.Properties.SubjectName, True)
        Catch ex As Exception
            ' The caption names the method, so a message from this Catch can be told apart from
            ' other export errors.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "エラー:basicInformation")
        End Try

    End Sub

    '申請書シートを出力します。
    Private Sub shinseiGaiyou(ByVal sinseiNode As System.Xml.XmlElement)


        Dim sClassName As String = ""
        'Xml出力開始 二面

        '二面（第二面）ノード作成
        Dim metsuke_gaiyouTarget As Xml.XmlElement
        ' Groups all parties of the application form under "shinsei_gaiyou". Each party below gets
        ' its own child element. The number passed to the helper is the first key of that party's
        ' block in DocumentApplicationSummaryKeys.
        metsuke_gaiyouTarget = Belsara.Utilitys.XmlTools.AppendElement(sinseiNode, "shinsei_gaiyou")

        Dim target As Xml.XmlElement = Nothing

        '申請者
        target = Belsara.Utilitys.XmlTools.AppendElement(metsuke_gaiyouTarget, "shinseisya")
        ' The main applicant's block starts at key 100, so addInfoStandard reads keys 100 to 109.
        ' Unlike the co-applicants below, this element gets no "title" attribute.
        addInfoStandard(target, 100)

        '申請者①
        target = Belsara.Utilitys.XmlTools.AppendElement(metsuke_gaiyouTarget, "fuku_shinseisya_1")
        Belsara.Utilitys.XmlTools.AppendAttribute(target, "title", "申請者①")
        ' Co-applicant blocks are spaced 20 keys apart: 120, 140, 160 and 180. Each block must
        ' keep the same field order as the one at 100, or the helper reads the wrong fields.
        addInfoStandard(target, 120)

        '申請者②
        target = Belsara.Utilitys.XmlTools.AppendElement(metsuke_gaiyouTarget, "fuku_shinseisya_2")
        Belsara.Utilitys.XmlTools.AppendAttribute(target, "title", "申請者②")
        addInfoStandard(target, 140)

        '申請者③
        target = Belsara.Utilitys.XmlTools.AppendElement(metsuke_gaiyouTarget, "fuku_shinseisya_3")
        Belsara.Utilitys.XmlTools.AppendAttribute(target, "title", "申請者③")
        addInfoStandard(target, 160)
        '申請者④
        target = Belsara.Utilitys.XmlTools.AppendElement(metsuke_gaiyouTarget, "fuku_shinseisya_4")
        Belsara.Utilitys.XmlTools.AppendAttribute(target, "title", "申請者④")
        addInfoStandard(target, 180)

        '代理者
        target = Belsara.Utilitys.XmlTools.AppendElement(metsuke_gaiyouTarget, "dairisya")
        Belsara.Utilitys.XmlTools.AppendAttribute(target, "title", "代理者")
        ' The agent block starts at 240 and uses the same layout as the applicant blocks.
        addInfoStandard(target, 240)

        '建築主等
        target = Belsara.Utilitys.XmlTools.AppendElement(metsuke_gaiyouTarget, "kenchikunushi")
        Belsara.Utilitys.XmlTools.AppendAttribute(target, "title", "建築主等")
        ' The building-owner blocks, 260 to 320, use addInfoStandard2. That helper also emits
        ' "riyou" from offset 10, so these blocks need one more key than the applicant blocks.
        addInfoStandard2(target, 260)

        '建築主等①
        target = Belsara.Utilitys.XmlTools.AppendElement(metsuke_gaiyouTarget, "fuku_kenchikunushi_1")
        Belsara.Utilitys.XmlTools.AppendAttribute(target, "title", "建築主等①")
        addInfoStandard2(target, 280)

        '建築主等②
        target = Belsara.Utilitys.XmlTools.AppendElement(metsuke_gaiyouTarget, "fuku_kenchikunushi_2")
        Belsara.Utilitys.XmlTools.AppendAttribute(target, "title", "建築主等②")
        addInfoStandard2(target, 300)

        '建築主等③
        target = Belsara.Utilitys.XmlTools.AppendElement(metsuke_gaiyouTarget, "fuku_kenchikunushi_3")
        Belsara.Utilitys.XmlTools.AppendAttribute(target, "title", "建築主等③")
        addInfoStandard2(target, 320)

        '設計者等
        target = Belsara.Utilitys.XmlTools.AppendElement(metsuke_gaiyouTarget, "sekkeisya")
        Belsara.Utilitys.XmlTools.AppendAttribute(target, "title", "設計者等")
        ' The designer blocks, 400 to 460, use addInfoDesigner. That helper reads a licence triple
        ' first, so its field offsets differ from the other two helpers.
        addInfoDesigner(target, 400)

        '設計者等①
        target = Belsara.Utilitys.XmlTools.AppendElement(metsuke_gaiyouTarget, "fuku_sekkeisya_1")
        Belsara.Utilitys.XmlTools.AppendAttribute(target, "title", "設計者等①")
        addInfoDesigner(target, 420)

        '設計者等②
        target = Belsara.Utilitys.XmlTools.AppendElement(metsuke_gaiyouTarget, "fuku_sekkeisya_2")
        Belsara.Utilitys.XmlTools.AppendAttribute(target, "title", "設計者等②")
        addInfoDesigner(target, 440)

        '設計者等③
        target = Belsara.Utilitys.XmlTools.AppendElement(metsuke_gaiyouTarget, "fuku_sekkeisya_3")
        Belsara.Utilitys.XmlTools.AppendAttribute(target, "title", "設計者等③")
        addInfoDesigner(target, 460)

        Dim output As String = ""

        '備考
        output = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_備考1)
        ' The three remark lines are joined with commas, and empty lines are skipped. For example,
        ' "A", "" and "C" become "A,C". If all three are empty, the result is an empty string.
        output = textCnn(output, _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_備考2))
        output = textCnn(output, _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_備考3))
        Belsara.Utilitys.XmlTools.AppendElement(metsuke_gaiyouTarget, "etc", output, True)

        '旧交付番号
        output = ""
        ' The earlier issuance number is written with a "001-" prefix only when one was entered.
        ' Otherwise "oldkoufu_no" is an empty element.
        If _document.TemplateDesign.GetValue(DocumentDesignKeys.第二面_評価書交付番号) <> "" Then
            output = "001-" & _document.TemplateDesign.GetValue(DocumentDesignKeys.第二面_評価書交付番号)
        End If
        Belsara.Utilitys.XmlTools.AppendElement(metsuke_gaiyouTarget, "oldkoufu_no", output, True)

        '旧交付日
        output = ""
        ' The issuance date depends on whether the issuance number is present, not on the date
        ' fields. Year, month and day are joined with "/" without padding, so parts 5, 4 and 1
        ' give "5/4/1".
        If _document.TemplateDesign.GetValue(DocumentDesignKeys.第二面_評価書交付番号) <> "" Then
            output = _document.TemplateDesign.GetValue(DocumentDesignKeys.第二面_評価書交付日_YYYY)
            output &= "/" & _document.TemplateDesign.GetValue(DocumentDesignKeys.第二面_評価書交付日_MM)
            output &= "/" & _document.TemplateDesign.GetValue(DocumentDesignKeys.第二面_評価書交付日_DD)
        End If
        Belsara.Utilitys.XmlTools.AppendElement(metsuke_gaiyouTarget, "oldkoufu_date", output, True)
    End Sub

    ''' <summary>
    ''' Writes the "sheet3" section from the overview and the third-page design values: location,
    ''' region, floor counts, structure, area, scope flags, the per-floor, per-tenant and per-other
    ''' name lists with their counts, the completion periods, remarks and the property id.
    ''' </summary>
    Private Sub sheet3(ByVal sinseiNode As System.Xml.XmlElement)
        Dim sep As String = "、"
        Dim output As String = ""
        Dim output_tmp As String = ""
        Dim output_chk As String = ""
        Dim floorCnt As Integer = 0

        Dim metsuke_gaiyouTarget As Xml.XmlElement
        metsuke_gaiyouTarget = Belsara.Utilitys.XmlTools.AppendElement(sinseiNode, "sheet3")

        Dim target As Xml.XmlElement

        '所在地
        target = Belsara.Utilitys.XmlTools.AppendElement(metsuke_gaiyouTarget, "syozaichi")
        ' Runs once. The four address parts go to address1 to address4 unchanged and are not
        ' joined.
        Do
            output_tmp = _document.Overview.GetValue(DocumentOverviewKeys.地名都道府県)
            Belsara.Utilitys.XmlTools.AppendElement(target, "address1", output_tmp, True)
            output_tmp = _document.Overview.GetValue(DocumentOverviewKeys.地名市区郡)
            Belsara.Utilitys.XmlTools.AppendElement(target, "address2", output_tmp, True)
            output_tmp = _document.Overview.GetValue(DocumentOverviewKeys.地名区町村)
            Belsara.Utilitys.XmlTools.AppendElement(target, "address3", output_tmp, True)
            output_tmp = _document.Overview.GetValue(DocumentOverviewKeys.地名番地)
            Belsara.Utilitys.XmlTools.AppendElement(target, "address4", output_tmp, True)
        Loop While False

        '地域
        Dim tmp_region As String
        output_tmp = _document.Overview.GetValue(DocumentOverviewKeys.温熱環境地域区分)
        ' Keeps only the first character of the region classification, so a value such as "6地域" is
        ' written as "6". An empty value stays empty instead of failing inside Mid.
        tmp_region = If(output_tmp.Length > 0, Mid(output_tmp, 1, 1), "")
        Belsara.Utilitys.XmlTools.AppendElement(metsuke_gaiyouTarget, "chiiki", tmp_region, True)

        '地上
        output_tmp = _document.Overview.GetValue(DocumentOverviewKeys.地上)
        Belsara.Utilitys.XmlTools.AppendElement(metsuke_gaiyouTarget, "floor", output_tmp, True)

        '地下
        output_tmp = _document.Overview.GetValue(DocumentOverviewKeys.地下)
        Belsara.Utilitys.XmlTools.AppendElement(metsuke_gaiyouTarget, "basement", output_tmp, True)

        '構造
        output_tmp = _document.Overview.GetValue(DocumentOverviewKeys.構造)
        Belsara.Utilitys.XmlTools.AppendElement(metsuke_gaiyouTarget, "kouzou", output_tmp, True)
        '一部
        output_tmp = _document.Overview.GetValue(DocumentOverviewKeys.一部)
        Belsara.Utilitys.XmlTools.AppendElement(metsuke_gaiyouTarget, "kouzou_s", output_tmp, True)

        '延べ面積
        output_tmp = _document.Overview.GetValue(DocumentOverviewKeys.延べ面積)
        ' Thousands separators are stripped, so "1,234.56" is written as "1234.56". No other
        ' formatting or validation is applied.
        output_tmp = Replace(output_tmp, ",", "")
        Belsara.Utilitys.XmlTools.AppendElement(metsuke_gaiyouTarget, "nobe_m", output_tmp, True)
        '範囲
        output = ""
        ' Builds an 11-character flag string. A position is "1" only when its stored value is
        ' exactly "1"; any other value counts as "0". The position order is the meaning of the
        ' string, so keys must not be reordered. For example, with only 一戸建ての住宅 and 住戸 set, the
        ' result is "10010000000".
        output_tmp = _document.Overview.GetValue(DocumentOverviewKeys.範囲_一戸建ての住宅)
        output &= If(output_tmp = "1", "1", "0")
        output_tmp = _document.Overview.GetValue(DocumentOverviewKeys.範囲_共同住宅等の住棟)
        output &= If(output_tmp = "1", "1", "0")
        output_tmp = _document.Overview.GetValue(DocumentOverviewKeys.範囲_建築物全体)
        output &= If(output_tmp = "1", "1", "0")
        output_tmp = _document.Overview.GetValue(DocumentOverviewKeys.範囲_住戸)
        output &= If(output_tmp = "1", "1", "0")
        output_tmp = _document.Overview.GetValue(DocumentOverviewKeys.範囲_フロアによる)
        output &= If(output_tmp = "1", "1", "0")
        output_tmp = _document.Overview.GetValue(DocumentOverviewKeys.範囲_テナントによる)
        output &= If(output_tmp = "1", "1", "0")
        output_tmp = _document.Overview.GetValue(DocumentOverviewKeys.範囲_その他部分による)
        output &= If(output_tmp = "1", "1", "0")
        output_tmp = _document.Overview.GetValue(DocumentOverviewKeys.範囲_複合の非住宅)
        output &= If(output_tmp = "1", "1", "0")
        output_tmp = _document.Overview.GetValue(DocumentOverviewKeys.範囲_複合の住宅)
        output &= If(output_tmp = "1", "1", "0")
        output_tmp = _document.Overview.GetValue(DocumentOverviewKeys.範囲_建築物全体の複合)
        output &= If(output_tmp = "1", "1", "0")
        output_tmp = _document.Overview.GetValue(DocumentOverviewKeys.範囲_併用住宅)
        output &= If(output_tmp = "1", "1", "0")
        ' This element is written without the fourth argument that most other calls pass.
        Belsara.Utilitys.XmlTools.AppendElement(metsuke_gaiyouTarget, "hani", output)

        '申請書別紙
        output_tmp = _document.Overview.GetValue(DocumentOverviewKeys.申請書別紙_部数)
        Belsara.Utilitys.XmlTools.AppendElement(metsuke_gaiyouTarget, "shin_nm", output_tmp, True)

        '申請住戸（建物全体）
        output_tmp = _document.Overview.GetValue(DocumentOverviewKeys.範囲_建物全体)
        Belsara.Utilitys.XmlTools.AppendElement(metsuke_gaiyouTarget, "jyuko_all", output_tmp, True)

        '申請住戸（評価対象住戸）
        output_tmp = _document.Overview.GetValue(DocumentOverviewKeys.範囲_評価対象住戸)
        Belsara.Utilitys.XmlTools.AppendElement(metsuke_gaiyouTarget, "h_jyuko", output_tmp, True)

        '申請住戸（階）
        'フロア名称
        floorCnt = 0
        ' Joins up to five floor names with "、" and counts the non-empty ones. The fifth name gets
        ' no separator, so a trailing "、" remains only when the last non-empty name comes earlier.
        ' For example, "1階", "", "3階", "" and "" become "1階、3階、", which is trimmed to "1階、3階" with
        ' floor_cnt 2.
        output = ""
        output_tmp = _document.Overview.GetValue(DocumentOverviewKeys.範囲_フロア階1)
        output = output & If(output_tmp <> "", output_tmp & sep, "")
        If output_tmp <> "" Then floorCnt += 1
        output_tmp = _document.Overview.GetValue(DocumentOverviewKeys.範囲_フロア階2)
        output = output & If(output_tmp <> "", output_tmp & sep, "")
        If output_tmp <> "" Then floorCnt += 1
        output_tmp = _document.Overview.GetValue(DocumentOverviewKeys.範囲_フロア階3)
        output = output & If(output_tmp <> "", output_tmp & sep, "")
        If output_tmp <> "" Then floorCnt += 1
        output_tmp = _document.Overview.GetValue(DocumentOverviewKeys.範囲_フロア階4)
        output = output & If(output_tmp <> "", output_tmp & sep, "")
        If output_tmp <> "" Then floorCnt += 1
        output_tmp = _document.Overview.GetValue(DocumentOverviewKeys.範囲_フロア階5)
        output = output & If(output_tmp <> "", output_tmp, "")
        If output_tmp <> "" Then floorCnt += 1
        ' TrimEnd removes every trailing "、", including any at the end of a name itself. The
        ' empty-string test matters only here: the tenant and other lists skip it, which gives the
        ' same result because "" never ends with the separator.
        If output <> "" AndAlso output.EndsWith(sep) Then output = output.TrimEnd(sep)
        Belsara.Utilitys.XmlTools.AppendElement(metsuke_gaiyouTarget, "floor_name", output, True)
        'フロア数
        Belsara.Utilitys.XmlTools.AppendElement(metsuke_gaiyouTarget, "floor_cnt", floorCnt, True)

        '申請住戸（テナント）
        'テナント名称
        floorCnt = 0
        output = ""
        output_tmp = _document.Overview.GetValue(DocumentOverviewKeys.範囲_テナント階1)
        output = output & If(output_tmp <> "", output_tmp & sep, "")
        If output_tmp <> "" Then floorCnt += 1
        output_tmp = _document.Overview.GetValue(DocumentOverviewKeys.範囲_テナント階2)
        output = output & If(output_tmp <> "", output_tmp & sep, "")
        If output_tmp <> "" Then floorCnt += 1
        output_tmp = _document.Overview.GetValue(DocumentOverviewKeys.範囲_テナント階3)
        output = output & If(output_tmp <> "", output_tmp & sep, "")
        If output_tmp <> "" Then floorCnt += 1
        output_tmp = _document.Overview.GetValue(DocumentOverviewKeys.範囲_テナント階4)
        output = output & If(output_tmp <> "", output_tmp & sep, "")
        If output_tmp <> "" Then floorCnt += 1
        output_tmp = _document.Overview.GetValue(DocumentOverviewKeys.範囲_テナント階5)
        output = output & If(output_tmp <> "", output_tmp, "")
        If output_tmp <> "" Then floorCnt += 1
        If output.EndsWith(sep) Then output = output.TrimEnd(sep)
        Belsara.Utilitys.XmlTools.AppendElement(metsuke_gaiyouTarget, "tenant_name", output, True)
        'テナント数
        Belsara.Utilitys.XmlTools.AppendElement(metsuke_gaiyouTarget, "tenant_cnt", floorCnt, True)

        '申請住戸（その他）
        'その他名称
        floorCnt = 0
        output = ""
        output_tmp = _document.Overview.GetValue(DocumentOverviewKeys.範囲_その他階1)
        output = output & If(output_tmp <> "", output_tmp & sep, "")
        If output_tmp <> "" Then floorCnt += 1
        output_tmp = _document.Overview.GetValue(DocumentOverviewKeys.範囲_その他階2)
        output = output & If(output_tmp <> "", output_tmp & sep, "")
        If output_tmp <> "" Then floorCnt += 1
        output_tmp = _document.Overview.GetValue(DocumentOverviewKeys.範囲_その他階3)
        output = output & If(output_tmp <> "", output_tmp & sep, "")
        If output_tmp <> "" Then floorCnt += 1
        output_tmp = _document.Overview.GetValue(DocumentOverviewKeys.範囲_その他階4)
        output = output & If(output_tmp <> "", output_tmp & sep, "")
        If output_tmp <> "" Then floorCnt += 1
        output_tmp = _document.Overview.GetValue(DocumentOverviewKeys.範囲_その他階5)
        output = output & If(output_tmp <> "", output_tmp, "")
        If output_tmp <> "" Then floorCnt += 1
        If output.EndsWith(sep) Then output = output.TrimEnd(sep)
        Belsara.Utilitys.XmlTools.AppendElement(metsuke_gaiyouTarget, "other_name", output, True)
        'その他数
        Belsara.Utilitys.XmlTools.AppendElement(metsuke_gaiyouTarget, "other_cnt", floorCnt, True)

        output = ""
        ' Mirrors the 範囲_その他部分による flag, which is also the seventh character of "hani".
        If _document.Overview.GetValue(DocumentOverviewKeys.範囲_その他部分による) = "1" Then
            output = "1"
        Else
            output = "0"
        End If
        Belsara.Utilitys.XmlTools.AppendElement(metsuke_gaiyouTarget, "other_sheet4", output, True)

        '建築時期（新築）
        output = _document.TemplateDesign.GetValue(DocumentDesignKeys.第三面_新築竣工時期_年)
        output_tmp = _document.TemplateDesign.GetValue(DocumentDesignKeys.第三面_新築竣工時期_月)
        If output_tmp.Length = 1 Then
            output = output & "/0" & output_tmp
        Else
            output = output & "/" & output_tmp
        End If
        output_tmp = _document.TemplateDesign.GetValue(DocumentDesignKeys.第三面_新築竣工時期_期間)
        ' A period text exactly two characters long is appended straight after the month, with no
        ' slash, and replaces the day. For any other length the day is appended as "/DD", with one
        ' character zero-padded: year 5, month 3 and day 7 give "5/03/07". A period text P gives
        ' "5/03P".
        If output_tmp.Length = 2 Then
            output = output & output_tmp
        Else
            output_tmp = _document.TemplateDesign.GetValue(DocumentDesignKeys.第三面_新築竣工時期_日)
            If output_tmp.Length = 1 Then
                output = output & "/0" & output_tmp
            Else
                output = output & "/" & output_tmp
            End If
        End If
        Belsara.Utilitys.XmlTools.AppendElement(metsuke_gaiyouTarget, "new_dt", output, True)

        '建築時期（改修）
        output = _document.TemplateDesign.GetValue(DocumentDesignKeys.第三面_改修竣工時期_年)
        output_tmp = _document.TemplateDesign.GetValue(DocumentDesignKeys.第三面_改修竣工時期_月)
        If output_tmp.Length = 1 Then
            output = output & "/0" & output_tmp
        Else
            output = output & "/" & output_tmp
        End If
        output_tmp = _document.TemplateDesign.GetValue(DocumentDesignKeys.第三面_改修竣工時期_期間)
        If output_tmp.Length = 2 Then
            output = output & output_tmp
        Else
            output_tmp = _document.TemplateDesign.GetValue(DocumentDesignKeys.第三面_改修竣工時期_日)
            If output_tmp.Length = 1 Then
                output = output & "/0" & output_tmp
            Else
                output = output & "/" & output_tmp
            End If
        End If
        Belsara.Utilitys.XmlTools.AppendElement(metsuke_gaiyouTarget, "renew_dt", output, True)

        '備考
        output_tmp = _document.TemplateDesign.GetValue(DocumentDesignKeys.第三面_備考1行目)
        ' Joins the three remark lines with commas and skips empty ones, as for the earlier
        ' remarks.
        output_tmp = textCnn(output_tmp, _document.TemplateDesign.GetValue(DocumentDesignKeys.第三面_備考2行目))
        output_tmp = textCnn(output_tmp, _document.TemplateDesign.GetValue(DocumentDesignKeys.第三面_備考3行目))
        Belsara.Utilitys.XmlTools.AppendElement(metsuke_gaiyouTarget, "bikou", output_tmp, True)

        ' The hyphen is always inserted, so two empty parts still produce "-" rather than an empty
        ' element.
        output_tmp = _document.TemplateDesign.GetValue(DocumentDesignKeys.第三面_不動産ID不動産番号13桁) & "-" &
                     _document.TemplateDesign.GetValue(DocumentDesignKeys.第三面_不動産ID特定コード4桁)
        Belsara.Utilitys.XmlTools.AppendElement(metsuke_gaiyouTarget, "fudosanid", output_tmp, True)

    End Sub

    ''' <summary>
    ''' Writes the "sheet4" section: the use flags, a fixed main use, the target area, the
    ''' evaluation-method codes for the primary-energy and envelope standards, the ZEH and
    ''' renewable-energy choices, the display options and the gas selection. Several elements are
    ''' always written empty.
    ''' </summary>
    Private Sub sheet4(ByVal sinseiNode As System.Xml.XmlElement)
        Dim output As String = ""
        Dim output_bcd As String = ""

        Dim sheet3Target As Xml.XmlElement
        sheet3Target = Belsara.Utilitys.XmlTools.AppendElement(sinseiNode, "sheet4")

        Dim target As Xml.XmlElement = Nothing


        '用途
        output_bcd = ""
        ' Builds a nine-character flag string from boolean design values, in a fixed order, with
        ' "1" for set and "0" for clear. With only 住宅 set the result is "100000000".
        output_bcd &= If(_document.TemplateDesign.GetBoolValue(DocumentDesignKeys.第四面_用途_住宅), "1", "0")
        output_bcd &= If(_document.TemplateDesign.GetBoolValue(DocumentDesignKeys.第四面_用途_事務所等), "1", "0")
        output_bcd &= If(_document.TemplateDesign.GetBoolValue(DocumentDesignKeys.第四面_用途_ホテル等), "1", "0")
        output_bcd &= If(_document.TemplateDesign.GetBoolValue(DocumentDesignKeys.第四面_用途_病院等), "1", "0")
        output_bcd &= If(_document.TemplateDesign.GetBoolValue(DocumentDesignKeys.第四面_用途_百貨店等), "1", "0")
        output_bcd &= If(_document.TemplateDesign.GetBoolValue(DocumentDesignKeys.第四面_用途_学校等), "1", "0")
        output_bcd &= If(_document.TemplateDesign.GetBoolValue(DocumentDesignKeys.第四面_用途_飲食店等), "1", "0")
        output_bcd &= If(_document.TemplateDesign.GetBoolValue(DocumentDesignKeys.第四面_用途_集会所等), "1", "0")
        output_bcd &= If(_document.TemplateDesign.GetBoolValue(DocumentDesignKeys.第四面_用途_工場等), "1", "0")
        Belsara.Utilitys.XmlTools.AppendElement(sheet3Target, "youto", output_bcd, True)

        '主たる用途は固定
        Belsara.Utilitys.XmlTools.AppendElement(sheet3Target, "main_youto", "一戸建ての住宅", True)

        '対象面積
        output = _document.TemplateDesign.GetValue(DocumentDesignKeys.第四面_対象面積)
        Belsara.Utilitys.XmlTools.AppendElement(sheet3Target, "menseki", output, True)

        '一次
        target = Belsara.Utilitys.XmlTools.AppendElement(sheet3Target, "hyouka")
        ' "other_b" is always written empty. Select Case "1" tests each key in turn and takes the
        ' first one whose value equals "1", so if both the performance and the specification
        ' standards are "1", code "1" wins.
        Do
            output = ""
            Belsara.Utilitys.XmlTools.AppendElement(target, "other_b", output, True)
            output = ""
            Select Case "1"
                Case _document.Overview.GetValue(DocumentOverviewKeys.一次エネ性能基準)
                    output = "1"
                Case _document.Overview.GetValue(DocumentOverviewKeys.一次エネ仕様基準)
                    output = "2"
                Case _document.Overview.GetValue(DocumentOverviewKeys.一次エネ誘導仕様基準)
                    output = "3"
                Case _document.Overview.GetValue(DocumentOverviewKeys.一次エネ国土交通大臣)
                    output = "4"
            End Select

            Belsara.Utilitys.XmlTools.AppendElement(target, "hyouka_h", output, True)                   '評価の方法
            ' other_h is only filled when code "4" was chosen. Any other method leaves it empty.
            If output = "4" Then
                output = _document.Overview.GetValue(DocumentOverviewKeys.一次エネ国土交通大臣_方法)              '評価の方法
            Else
                output = ""
            End If
            Belsara.Utilitys.XmlTools.AppendElement(target, "other_h", output, True)                   '評価の方法（その他）（直接入力）
        Loop While False

        '外皮
        target = Belsara.Utilitys.XmlTools.AppendElement(sheet3Target, "gaihi")
        ' "tekigou_b", "bpi_v", "tekigou_h", "ua_v" and "hac_v" are always written empty. Only the
        ' method code and its free-text companion carry document data.
        Do
            output = ""
            Belsara.Utilitys.XmlTools.AppendElement(target, "tekigou_b", output, True)
            output = ""
            Belsara.Utilitys.XmlTools.AppendElement(target, "bpi_v", output, True)
            output = ""
            Belsara.Utilitys.XmlTools.AppendElement(target, "tekigou_h", output, True)
            output = ""
            Belsara.Utilitys.XmlTools.AppendElement(target, "ua_v", output, True)                       'UA値
            output = ""
            Belsara.Utilitys.XmlTools.AppendElement(target, "hac_v", output, True)                      'HAC値

            output = ""
            ' Same first-match rule as the primary-energy block. If none of the four keys equals
            ' "1", ghyouka_h is empty.
            Select Case "1"
                Case _document.Overview.GetValue(DocumentOverviewKeys.性能基準)
                    output = "1"
                Case _document.Overview.GetValue(DocumentOverviewKeys.仕様基準)
                    output = "2"
                Case _document.Overview.GetValue(DocumentOverviewKeys.誘導仕様基準)
                    output = "3"
                Case _document.Overview.GetValue(DocumentOverviewKeys.国土交通大臣)
                    output = "4"
            End Select

            Belsara.Utilitys.XmlTools.AppendElement(target, "ghyouka_h", output, True)                  '評価の方法
            ' Unlike other_h above, this tests the 国土交通大臣 key itself rather than the chosen code.
            ' gother_h can therefore be filled even when an earlier method won the Select Case.
            If _document.Overview.GetValue(DocumentOverviewKeys.国土交通大臣) = "1" Then
                output = _document.Overview.GetValue(DocumentOverviewKeys.国土交通大臣_方法)
            Else
                output = ""
            End If
            Belsara.Utilitys.XmlTools.AppendElement(target, "gother_h", output, True)                  '評価の方法（その他）（直接入力）

            output = ""
            ' These two empty elements are appended to the "sheet4" element, not to "gaihi", even
            ' though they sit inside this block.
            Belsara.Utilitys.XmlTools.AppendElement(sheet3Target, "bei_v", output, True)               '外皮
            Belsara.Utilitys.XmlTools.AppendElement(sheet3Target, "bei_f", output, True)               '複雑さの程度
        Loop While False

        'ZEB
        output = ""
        Belsara.Utilitys.XmlTools.AppendElement(sheet3Target, "zeb_v", output, True)

        'ZEH
        output = ""
        ' The first true key wins, and 記載しない is tested first. For example, if both 記載しない and ZEH
        ' are checked, the code is "5". If nothing is checked, the element is empty.
        Select Case True
            Case _document.TemplateDesign.GetBoolValue(DocumentDesignKeys.第四面_ZEHマークに関する事項_記載しない)
                output = "5"
            Case _document.TemplateDesign.GetBoolValue(DocumentDesignKeys.第四面_ZEHマークに関する事項_ZEH)
                output = "1"
            Case _document.TemplateDesign.GetBoolValue(DocumentDesignKeys.第四面_ZEHマークに関する事項_Nearly_ZEH)
                output = "2"
            Case _document.TemplateDesign.GetBoolValue(DocumentDesignKeys.第四面_ZEHマークに関する事項_ZEH_Oriented)
                output = "3"
            Case _document.TemplateDesign.GetBoolValue(DocumentDesignKeys.第四面_ゼロエネ_ZEH_M)
                output = "6"
            Case _document.TemplateDesign.GetBoolValue(DocumentDesignKeys.第四面_ゼロエネ_ZEH_M_Nearly)
                output = "7"
            Case _document.TemplateDesign.GetBoolValue(DocumentDesignKeys.第四面_ゼロエネ_ZEH_M_Ready)
                output = "8"
            Case _document.TemplateDesign.GetBoolValue(DocumentDesignKeys.第四面_ゼロエネ_ZEH_M_Oriented)
                output = "9"
        End Select
        Belsara.Utilitys.XmlTools.AppendElement(sheet3Target, "zeh_v", output, True)

        '付加情報
        output = ""
        ' 記載しない takes precedence over 別紙による. When neither is set, info_v is written empty.
        If _document.TemplateDesign.GetBoolValue(DocumentDesignKeys.第四面_二次エネルギー消費量等に関する項目以外の情報_記載しない) Then
            output = "1"
        ElseIf _document.TemplateDesign.GetBoolValue(DocumentDesignKeys.第四面_二次エネルギー消費量等に関する項目以外の情報_別紙による) Then
            output = "2"
        End If
        Belsara.Utilitys.XmlTools.AppendElement(sheet3Target, "info_v", output, True)

        '戸建 ZEH Oriented
        If _document.TemplateDesign.GetBoolValue(DocumentDesignKeys.第四面_戸建_ZEH_Oriented) Then
            output = "2"
        Else
            output = "1"
        End If
        Belsara.Utilitys.XmlTools.AppendElement(sheet3Target, "zeh_k", output)

        'ゼロエネ ZEH Oriented
        If _document.TemplateDesign.GetBoolValue(DocumentDesignKeys.第四面_ゼロエネ_ZEH_Oriented) Then

            Select Case "1"
                Case _document.Overview.GetValue(DocumentOverviewKeys.ZEHOriented_都市部狭小地)
                    output = "0"
                Case _document.Overview.GetValue(DocumentOverviewKeys.ZEHOriented_多雪地域)
                    output = "1"
                Case Else
                    output = ""
            End Select

            Belsara.Utilitys.XmlTools.AppendElement(sheet3Target, "zeh_ori_f", output)
        End If

        '再エネルギー 有無
        output = ""
        ' Any state other than 有 is written as "2".
        If _document.TemplateDesign.GetBoolValue(DocumentDesignKeys.第四面_再エネ設備の有無_有) Then
            output = "1"
        Else
            output = "2"
        End If
        Belsara.Utilitys.XmlTools.AppendElement(sheet3Target, "ene_exist", output)

        '再エネルギー 種類
        output = ""
        ' Collects the codes of the checked renewable-equipment types in a fixed order, separated
        ' by commas. Solar power plus wood-fuel stove gives "1,4". The length test gives the same
        ' result as textCnn alone, since textCnn returns cnn unchanged when base is empty.
        If _document.TemplateDesign.GetBoolValue(DocumentDesignKeys.第四面_再エネ設備の種類_太陽光発電設備) Then
            output = "1"
        End If
        If _document.TemplateDesign.GetBoolValue(DocumentDesignKeys.第四面_再エネ設備の種類_太陽熱利用設備) Then
            output = If(output.Length = 0, "2", textCnn(output, "2"))
        End If
        If _document.TemplateDesign.GetBoolValue(DocumentDesignKeys.第四面_再エネ設備の種類_その他) Then
            output = If(output.Length = 0, "3", textCnn(output, "3"))
        End If
        If _document.TemplateDesign.GetBoolValue(DocumentDesignKeys.第四面_再エネ設備の種類_木質燃料ストーブ) Then
            output = If(output.Length = 0, "4", textCnn(output, "4"))
        End If
        Belsara.Utilitys.XmlTools.AppendElement(sheet3Target, "ene_setsubi", output)

        'その他
        output = ""
        ' The free-text description is exported only while その他 is checked, so text left over from
        ' an unchecked option is not written.
        If _document.TemplateDesign.GetBoolValue(DocumentDesignKeys.第四面_再エネ設備の種類_その他) Then
            output = _document.TemplateDesign.GetValue(DocumentDesignKeys.第四面_再エネ設備の種類_その他_入力)
        End If
        Belsara.Utilitys.XmlTools.AppendElement(sheet3Target, "ene_other", output)

        '容量 表示有無
        output = ""
        ' output is reused: the display flag decides below whether the capacity is written, so
        ' these two steps must stay in this order.
        If _document.TemplateDesign.GetBoolValue(DocumentDesignKeys.第四面_再エネ設備の容量の表示_Yes) Then
            output = "1"
        Else
            output = "2"
        End If
        Belsara.Utilitys.XmlTools.AppendElement(sheet3Target, "ene_youryou_h", output)

        '容量
        If output = "1" Then
            output = _document.TemplateDesign.GetValue(DocumentDesignKeys.第四面_再エネ設備の容量)
        Else
            output = ""
        End If
        Belsara.Utilitys.XmlTools.AppendElement(sheet3Target, "ene_youryou", output)

        'エネルギー消費性能の多段階表示
        output = ""
        ' Any state other than the four-level display is written as "2".
        If _document.TemplateDesign.GetBoolValue(DocumentDesignKeys.第四面_エネルギー消費性能の多段階表示_4段階) Then
            output = "1"
        Else
            output = "2"
        End If
        Belsara.Utilitys.XmlTools.AppendElement(sheet3Target, "ene_mlt", output)

        '目安光熱費の表示
        output = ""
        ' "1" when the estimate is wanted, otherwise "2".
        If _document.TemplateDesign.GetBoolValue(DocumentDesignKeys.第四面_目安光熱費の表示_希望する) Then
            output = "1"
        Else
            output = "2"
        End If
        Belsara.Utilitys.XmlTools.AppendElement(sheet3Target, "meyasu_h", output)

        'エネルギー会社への連絡
        output = ""
        '申し込みシート.第四面目安.会社への連絡_行1_L
        If _document.TemplateDesign.GetBoolValue(DocumentDesignKeys.第四面_ガス設備の選択_都市ガス) Then output = "1"
        '申し込みシート.第四面目安.会社への連絡_行2_L
        If _document.TemplateDesign.GetBoolValue(DocumentDesignKeys.第四面_ガス設備の選択_LPガス) Then output = "2"
        Belsara.Utilitys.XmlTools.AppendElement(sheet3Target, "gas", output)

    End Sub

    ''' <summary>
    ''' Writes the "mousikomi" section: plate orders, invoice recipient and addressee, contact
    ''' details, web-publication consents, concurrent-application data, reference info and the
    ''' fuel-report flag. Change-issuance fields are added only for modified documents.
    ''' </summary>
    Private Sub mousikomisyo(ByVal sinseiNode As System.Xml.XmlElement)
        Dim output As String = ""

        Dim metsuke_gaiyouTarget As Xml.XmlElement
        metsuke_gaiyouTarget = Belsara.Utilitys.XmlTools.AppendElement(sinseiNode, "mousikomi")

        Dim target As Xml.XmlElement

        '=================================================================
        'プレートタブ
        '=================================================================
        target = Belsara.Utilitys.XmlTools.AppendElement(metsuke_gaiyouTarget, "plate")
        Do
            output = ""
            ' "希望しない" is tested first and wins if both are set. If neither is set, plate_v is
            ' empty.
            Select Case True
                Case _document.TemplateDesign.GetBoolValue(DocumentDesignKeys.申込書_プレート希望しない)
                    output = "0"
                Case _document.TemplateDesign.GetBoolValue(DocumentDesignKeys.申込書_プレート希望する)
                    output = "1"
            End Select
            Belsara.Utilitys.XmlTools.AppendElement(target, "plate_v", output, True)	                           'プレート
        Loop While False

        ' The five size elements always carry the fixed text "00". The real quantities go into
        ' "plate_num" below.
        output = "00"
        Belsara.Utilitys.XmlTools.AppendElement(target, "plate_A6", output, True)	                       'プレートA6
        Belsara.Utilitys.XmlTools.AppendElement(target, "plate_B6", output, True)	                       'プレートB6
        Belsara.Utilitys.XmlTools.AppendElement(target, "plate_B5", output, True)	                       'プレートB5
        Belsara.Utilitys.XmlTools.AppendElement(target, "plate_A4", output, True)	                       'プレートA4
        Belsara.Utilitys.XmlTools.AppendElement(target, "plate_A3", output, True)	                       'プレートA3

        ' Joins the 23 plate quantities in a fixed order, separated by commas.
        ' GetIntValue(...).ToString never yields an empty string, so textCnn never skips a slot
        ' and zeros stay in place. For example, two stainless A6 plates and nothing else gives "2"
        ' followed by 22 ",0" entries, which keeps every position meaningful.
        output = _document.TemplateDesign.GetIntValue(DocumentDesignKeys.申込書プレート_室内用ステンレスＡ６_数量).ToString
        output = textCnn(output, _document.TemplateDesign.GetIntValue(DocumentDesignKeys.申込書プレート_室内用ステンレスＢ６_数量).ToString)
        output = textCnn(output, _document.TemplateDesign.GetIntValue(DocumentDesignKeys.申込書プレート_室内用ステンレスＢ５_数量).ToString)
        output = textCnn(output, _document.TemplateDesign.GetIntValue(DocumentDesignKeys.申込書プレート_室内用アクリルＡ６表_数量).ToString)
        output = textCnn(output, _document.TemplateDesign.GetIntValue(DocumentDesignKeys.申込書プレート_室内用アクリルＡ６立_数量).ToString)
        output = textCnn(output, _document.TemplateDesign.GetIntValue(DocumentDesignKeys.申込書プレート_室内用アクリルＢ６表_数量).ToString)
        output = textCnn(output, _document.TemplateDesign.GetIntValue(DocumentDesignKeys.申込書プレート_室内用アクリルＢ６立_数量).ToString)
        output = textCnn(output, _document.TemplateDesign.GetIntValue(DocumentDesignKeys.申込書プレート_室内用アクリルＢ５表_数量).ToString)
        output = textCnn(output, _document.TemplateDesign.GetIntValue(DocumentDesignKeys.申込書プレート_室内用アクリルＢ５立_数量).ToString)
        output = textCnn(output, _document.TemplateDesign.GetIntValue(DocumentDesignKeys.申込書プレート_屋内用アクリルＡ４表_数量).ToString)
        output = textCnn(output, _document.TemplateDesign.GetIntValue(DocumentDesignKeys.申込書プレート_屋内用アクリルＡ４立_数量).ToString)
        output = textCnn(output, _document.TemplateDesign.GetIntValue(DocumentDesignKeys.申込書プレート_屋内用アクリルＡ３表_数量).ToString)
        output = textCnn(output, _document.TemplateDesign.GetIntValue(DocumentDesignKeys.申込書プレート_屋内用アクリルＡ３立_数量).ToString)
        output = textCnn(output, _document.TemplateDesign.GetIntValue(DocumentDesignKeys.申込書プレート_屋外対応シルバーＡ４_数量).ToString)
        output = textCnn(output, _document.TemplateDesign.GetIntValue(DocumentDesignKeys.申込書プレート_屋外対応シルバーＡ３_数量).ToString)
        output = textCnn(output, _document.TemplateDesign.GetIntValue(DocumentDesignKeys.申込書プレート_屋外対応ホワイトＡ４_数量).ToString)
        output = textCnn(output, _document.TemplateDesign.GetIntValue(DocumentDesignKeys.申込書プレート_屋外対応ホワイトＡ３_数量).ToString)
        output = textCnn(output, _document.TemplateDesign.GetIntValue(DocumentDesignKeys.申込書プレート_ステッカーＡ６_数量).ToString)
        output = textCnn(output, _document.TemplateDesign.GetIntValue(DocumentDesignKeys.申込書プレート_ステッカーＢ６_数量).ToString)
        output = textCnn(output, _document.TemplateDesign.GetIntValue(DocumentDesignKeys.申込書プレート_ステッカーＢ５_数量).ToString)
        output = textCnn(output, _document.TemplateDesign.GetIntValue(DocumentDesignKeys.申込書プレート_ステッカー省略版縦長_数量).ToString)
        output = textCnn(output, _document.TemplateDesign.GetIntValue(DocumentDesignKeys.申込書プレート_ステッカー省略版四角_数量).ToString)
        output = textCnn(output, _document.TemplateDesign.GetIntValue(DocumentDesignKeys.申込書プレート_ステッカー省エネ性能_数量).ToString)
        Belsara.Utilitys.XmlTools.AppendElement(target, "plate_num", output, True)	                       'プレート数

        output = ""
        ' Shipping destination code: applicant "0", agent "1", other "2", with the first true key
        ' winning. "plate_other" below is always written from the free-text field, whichever
        ' destination is chosen.
        Select Case True
            Case _document.TemplateDesign.GetBoolValue(DocumentDesignKeys.申込書プレート_送付先_申請者)
                output = "0"
            Case _document.TemplateDesign.GetBoolValue(DocumentDesignKeys.申込書プレート_送付先_代理者)
                output = "1"
            Case _document.TemplateDesign.GetBoolValue(DocumentDesignKeys.申込書プレート_送付先_その他)
                output = "2"
        End Select
        Belsara.Utilitys.XmlTools.AppendElement(target, "plate_soufu", output, True)	                       '送付先
        Belsara.Utilitys.XmlTools.AppendElement(target, "plate_other", _document.TemplateDesign.GetValue(DocumentDesignKeys.申込書プレート_送付先_その他直接入力), True)	        '送付先（その他入力）

        ' Six slots describe the invoice recipient: 0 company, 1 department, 2 name, 3 postal code
        ' or first address line, 4 address, 5 phone. They are cleared first so that slots a case
        ' does not fill are exported as empty elements. Only slots 0, 1, 2 and 4 are written to
        ' the XML below.
        Dim send(5) As String
        For i As Integer = 0 To 5
            send(i) = String.Empty
        Next

        output = ""
        ' The first true flag picks the recipient. For the parties taken from the summary, the
        ' four address parts are concatenated with no separator into slot 4. The その他 case instead
        ' fills slot 1 and puts the middle address line into slot 4. If no flag is set, soufu and
        ' every s_ element are empty.
        Select Case True
            Case _document.TemplateDesign.GetBoolValue(DocumentDesignKeys.申込書_請求書送付先_申請者)
                output = "0"
                send(0) = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者_会社名)
                send(2) = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者_氏名)
                send(3) = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者_郵便番号)
                send(4) = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者_都道府県)
                send(4) &= _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者_市区郡)
                send(4) &= _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者_区町村)
                send(4) &= _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者_番地)
                send(5) = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者_電話番号)
            Case _document.TemplateDesign.GetBoolValue(DocumentDesignKeys.申込書_請求書送付先_代理者)
                output = "1"
                send(0) = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_代理者_会社名)
                send(2) = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_代理者_氏名)
                send(3) = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_代理者_郵便番号)
                send(4) = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_代理者_都道府県)
                send(4) &= _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_代理者_市区郡)
                send(4) &= _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_代理者_区町村)
                send(4) &= _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_代理者_番地)
                send(5) = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_代理者_電話番号)
            Case _document.TemplateDesign.GetBoolValue(DocumentDesignKeys.申込書_請求書送付先_その他)
                output = "2"
                send(0) = _document.TemplateDesign.GetValue(DocumentDesignKeys.申込書_請求書送付先_会社名)
                send(1) = _document.TemplateDesign.GetValue(DocumentDesignKeys.申込書_請求書送付先_所属)
                send(2) = _document.TemplateDesign.GetValue(DocumentDesignKeys.申込書_請求書送付先_氏名)
                send(3) = _document.TemplateDesign.GetValue(DocumentDesignKeys.申込書_請求書送付先_住所上段)
                send(4) = _document.TemplateDesign.GetValue(DocumentDesignKeys.申込書_請求書送付先_住所中段)
                send(5) = _document.TemplateDesign.GetValue(DocumentDesignKeys.申込書_請求書送付先_電話番号)
            Case _document.TemplateDesign.GetBoolValue(DocumentDesignKeys.申込書_請求書送付先_建築主)
                output = "3"
                send(0) = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_建築主_会社名)
                send(2) = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_建築主_氏名)
                send(3) = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_建築主_郵便番号)
                send(4) = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_建築主_都道府県)
                send(4) &= _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_建築主_市区郡)
                send(4) &= _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_建築主_区町村)
                send(4) &= _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_建築主_番地)
                send(5) = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_建築主_電話番号)
            Case _document.TemplateDesign.GetBoolValue(DocumentDesignKeys.申込書_請求書送付先_設計者)
                output = "4"
                send(0) = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_設計者_会社名)
                send(2) = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_設計者_氏名)
                send(3) = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_設計者_郵便番号)
                send(4) = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_設計者_都道府県)
                send(4) &= _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_設計者_市区郡)
                send(4) &= _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_設計者_区町村)
                send(4) &= _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_設計者_番地)
                send(5) = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_設計者_電話番号)
        End Select

        Belsara.Utilitys.XmlTools.AppendElement(target, "soufu", output, True)	                   '送付先
        Belsara.Utilitys.XmlTools.AppendElement(target, "s_kaisya", send(0), True)	               '会社
        Belsara.Utilitys.XmlTools.AppendElement(target, "s_syozoku", send(1), True)	               '部署
        Belsara.Utilitys.XmlTools.AppendElement(target, "s_name", send(2), True)	                   '名前
        Belsara.Utilitys.XmlTools.AppendElement(target, "s_address1", send(4), True)	               '住所１

        output = ""
        Select Case True
            ' "4と同じ" writes "0" and leaves send untouched, so the a_ elements repeat the s_ values
            ' written above. send(1) is overwritten only in the その他 case, so for the applicant and
            ' agent cases a_syozoku carries whatever the recipient step left in that slot.
            Case _document.TemplateDesign.GetBoolValue(DocumentDesignKeys.申込書_請求書宛先_4と同じ)
                output = "0"
            Case _document.TemplateDesign.GetBoolValue(DocumentDesignKeys.申込書_請求書宛先_申請者)
                output = "1"
                send(0) = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者_会社名)
                send(2) = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者_氏名)
            Case _document.TemplateDesign.GetBoolValue(DocumentDesignKeys.申込書_請求書宛先_代理者)
                output = "2"
                send(0) = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_代理者_会社名)
                send(2) = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_代理者_氏名)
            Case _document.TemplateDesign.GetBoolValue(DocumentDesignKeys.申込書_請求書宛先_その他)
                output = "3"
                send(0) = _document.TemplateDesign.GetValue(DocumentDesignKeys.申込書_請求書宛先_会社名)
                send(1) = _document.TemplateDesign.GetValue(DocumentDesignKeys.申込書_請求書宛先_所属)
                send(2) = _document.TemplateDesign.GetValue(DocumentDesignKeys.申込書_請求書宛先_氏名)
            ' With no addressee option set, the first three slots are cleared so that nothing
            ' carries over from the recipient.
            Case Else
                For i As Integer = 0 To 2
                    send(i) = String.Empty
                Next
        End Select

        Belsara.Utilitys.XmlTools.AppendElement(target, "atesaki", output, True)	                   '宛先
        Belsara.Utilitys.XmlTools.AppendElement(target, "a_kaisya", send(0), True)	               '会社
        Belsara.Utilitys.XmlTools.AppendElement(target, "a_syozoku", send(1), True)	               '所属
        Belsara.Utilitys.XmlTools.AppendElement(target, "a_name", send(2), True)	                   '名前

        ' Four contact slots: company, department, name and mail. They are always exported from
        ' their own fields, whichever application method is chosen.
        Dim contact(3) As String
        output = ""
        ' "renrakusaki" carries the application-method code: "0" for electronic, "1" for paper,
        ' empty if neither is set.
        Select Case True
            Case _document.TemplateDesign.GetBoolValue(DocumentDesignKeys.申込書_申請の方法_電子申請)
                output = "0"
            Case _document.TemplateDesign.GetBoolValue(DocumentDesignKeys.申込書_申請の方法_紙による申請)
                output = "1"
        End Select
        contact(0) = _document.TemplateDesign.GetValue(DocumentDesignKeys.申込書_審査結果の連絡先_会社)
        contact(1) = _document.TemplateDesign.GetValue(DocumentDesignKeys.申込書_審査結果の連絡先_所属)
        contact(2) = _document.TemplateDesign.GetValue(DocumentDesignKeys.申込書_審査結果の連絡先_氏名)
        contact(3) = _document.TemplateDesign.GetValue(DocumentDesignKeys.申込書_審査結果の連絡先_MAIL)

        Belsara.Utilitys.XmlTools.AppendElement(target, "renrakusaki", output, True)	               '連絡先
        Belsara.Utilitys.XmlTools.AppendElement(target, "r_kaisya", contact(0), True)	           '会社
        Belsara.Utilitys.XmlTools.AppendElement(target, "r_syozoku", contact(1), True)	           '所属
        Belsara.Utilitys.XmlTools.AppendElement(target, "r_name", contact(2), True)	               '名前
        Belsara.Utilitys.XmlTools.AppendElement(target, "r_mail", contact(3), True)	               'メールアドレス

        '=================================================================
        'ホームページ関連
        '=================================================================
        target = Belsara.Utilitys.XmlTools.AppendElement(metsuke_gaiyouTarget, "home_page")
        ' Runs once. Each consent below is encoded as the first set option, and the free-text
        ' names are always written, whatever the consent.
        Do
            output = ""
            Select Case True
                Case _document.TemplateDesign.GetBoolValue(DocumentDesignKeys.掲載承諾書第二面_建築物名称_公開)
                    output = "0"
                Case _document.TemplateDesign.GetBoolValue(DocumentDesignKeys.掲載承諾書第二面_建築物名称_非公開)
                    output = "1"
            End Select
            Belsara.Utilitys.XmlTools.AppendElement(target, "hp_tname", output, True)	'工事名（ホームページ掲載）

            output = "" '申請者名
            ' Applicant-name publication: "0" name and title, "1" name only, "2" title only, "3"
            ' not public, empty if none is set.
            Select Case True
                Case _document.TemplateDesign.GetBoolValue(DocumentDesignKeys.掲載承諾書第二面_申請者名_公開_氏名と名称)
                    output = "0"
                Case _document.TemplateDesign.GetBoolValue(DocumentDesignKeys.掲載承諾書第二面_申請者名_公開_氏名のみ)
                    output = "1"
                Case _document.TemplateDesign.GetBoolValue(DocumentDesignKeys.掲載承諾書第二面_申請者名_公開_名称のみ)
                    output = "2"
                Case _document.TemplateDesign.GetBoolValue(DocumentDesignKeys.掲載承諾書第二面_申請者名_非公開)
                    output = "3"
            End Select
            Belsara.Utilitys.XmlTools.AppendElement(target, "hp_kou", output, True)
            output = _document.TemplateDesign.GetValue(DocumentDesignKeys.掲載承諾書第二面_申請者名_公開する名称)
            Belsara.Utilitys.XmlTools.AppendElement(target, "koukai", output, True)
            output = "" '設計者等
            Select Case True
                Case _document.TemplateDesign.GetBoolValue(DocumentDesignKeys.掲載承諾書第二面_設計者名_公開_氏名と名称)
                    output = "0"
                Case _document.TemplateDesign.GetBoolValue(DocumentDesignKeys.掲載承諾書第二面_設計者名_公開_氏名のみ)
                    output = "1"
                Case _document.TemplateDesign.GetBoolValue(DocumentDesignKeys.掲載承諾書第二面_設計者名_公開_名称のみ)
                    output = "2"
                Case _document.TemplateDesign.GetBoolValue(DocumentDesignKeys.掲載承諾書第二面_設計者名_非公開)
                    output = "3"
            End Select
            Belsara.Utilitys.XmlTools.AppendElement(target, "hp_sekkei", output, True)
            output = _document.TemplateDesign.GetValue(DocumentDesignKeys.掲載承諾書第二面_設計者名_公開する名称)
            Belsara.Utilitys.XmlTools.AppendElement(target, "koukai_sekkei", output, True)
            output = ""
            output = ""
            ' Only an explicit 公開 gives "0". Every other state, including no selection, gives "1".
            Select Case True
                Case _document.TemplateDesign.GetBoolValue(DocumentDesignKeys.掲載承諾書第二面_アピールポイント_公開)
                    output = "0"
                Case Else
                    output = "1"
            End Select
            Belsara.Utilitys.XmlTools.AppendElement(target, "hp_appeal", output, True)	               'アピールポイント
            Belsara.Utilitys.XmlTools.AppendElement(target, "appeal", _document.TemplateDesign.GetValue(DocumentDesignKeys.掲載承諾書第二面_アピールポイント記入欄), True)	               'アピールポイント
        Loop While False

        '=================================================================
        '併願申請関連
        '=================================================================
        target = Belsara.Utilitys.XmlTools.AppendElement(metsuke_gaiyouTarget, "heigan")
        ' Runs once and holds the concurrent-application data. Each "h_heigan_*" group writes a
        ' flag, a narrowed number and a normalised date for one kind of application.
        Do
            output = ""
            Select Case True
                Case _document.TemplateDesign.GetBoolValue(DocumentDesignKeys.申込書_併願申請_無)
                    output = "0"
                Case _document.TemplateDesign.GetBoolValue(DocumentDesignKeys.申込書_併願申請_有)
                    output = "1"
            End Select
            Belsara.Utilitys.XmlTools.AppendElement(target, "h_heigan", output, True) '住宅併願申請
            Dim sekkeiHyokaUketsukeBangou As String = _document.TemplateDesign.GetValue(DocumentDesignKeys.申込書_併願申請_有_設計性能評価受付番号)
            Dim heigan As String = _document.TemplateDesign.GetValue(DocumentDesignKeys.申込書_併願申請_有_併願業務)

            'h_heigan_p 併願申請の選択
            output = ""
            ' Starts from "1" when a design-evaluation receipt number exists. Then the business
            ' text can override it: an exact "長期優良住宅" gives "2", an exact "低炭素認定" gives "3", text
            ' containing 性能向上計画認定 gives "4", and text containing 基準適合認定 gives "5". For example, a
            ' receipt number plus "低炭素認定" yields "3".
            If sekkeiHyokaUketsukeBangou.Length > 0 Then
                output = "1"
            End If
            Select Case True
                Case heigan = "長期優良住宅"
                    output = "2"
                Case heigan = "低炭素認定"
                    output = "3"
                Case heigan.IndexOf("性能向上計画認定") > -1
                    output = "4"
                Case heigan.IndexOf("基準適合認定") > -1
                    output = "5"
                Case Else
            End Select
            '併願申請-認定
            Belsara.Utilitys.XmlTools.AppendElement(target, "h_heigan_p", output, True)

            'k_heigan 非住宅併願申請（確認）
            output = ""
            Select Case True
                Case _document.TemplateDesign.GetBoolValue(DocumentDesignKeys.申込書_併願申請_非住宅確認_無)
                    output = "0"
                Case _document.TemplateDesign.GetBoolValue(DocumentDesignKeys.申込書_併願申請_非住宅確認_有)
                    output = "1"
            End Select
            Belsara.Utilitys.XmlTools.AppendElement(target, "k_heigan", output, True)
            ' The confirmation number is written even when k_heigan is "0" or empty.
            Belsara.Utilitys.XmlTools.AppendElement(target, "k_heigan_no", _document.TemplateDesign.GetValue(DocumentDesignKeys.申込書_併願申請_非住宅確認番号), True)

            ' output still holds the k_heigan code here. Only "1" leads to the type lookup, which
            ' matches the business text exactly and uses different codes from h_heigan_p: 低炭素認定
            ' "1", 性能向上計画認定 "2", 基準適合認定 "3".
            If output = "1" Then
                output = ""
                Select Case _document.TemplateDesign.GetValue(DocumentDesignKeys.申込書_併願申請_有_併願業務)
                    Case "低炭素認定"
                        output = "1"
                    Case "性能向上計画認定"
                        output = "2"
                    Case "基準適合認定"
                        output = "3"
                    Case Else
                        output = ""
                End Select
            Else
                output = ""
            End If
            '非住宅併願申請（審査の種類）
            Belsara.Utilitys.XmlTools.AppendElement(target, "b_heigan_p", output, True)

            '併願申請内容 省エネ
            output = ""
            output = If(_document.TemplateDesign.GetBoolValue(DocumentDesignKeys.申込書_併願_省エネ適判), "1", "0")
            Belsara.Utilitys.XmlTools.AppendElement(target, "h_heigan_ec", output, True)
            If _document.TemplateDesign.GetBoolValue(DocumentDesignKeys.申込書_併願_省エネ適判) Then
                output = _document.TemplateDesign.GetValue(DocumentDesignKeys.申込書_併願_省エネ適判番号)
            Else
                output = ""
            End If
            ' StrConv with vbNarrow converts full-width characters to half-width, so "１２３" becomes
            ' "123". This number has no length limit, unlike the other numbers below.
            output = StrConv(output, vbNarrow)
            Belsara.Utilitys.XmlTools.AppendElement(target, "h_heigan_e", output, True)
            If _document.TemplateDesign.GetBoolValue(DocumentDesignKeys.申込書_併願_省エネ適判) Then
                ' 2015/04/22 非住宅省エネ適判の申請日（年月日）を追加
                output = _document.TemplateDesign.GetValue(DocumentDesignKeys.申込書_併願_省エネ適判申請日)
                ' DateTime.Parse uses the current culture and throws on text it cannot read. That
                ' exception leaves mousikomisyo and ends in OutputXmlFile's Catch, so no file is
                ' written. The value is then rewritten in the "yyyy/MM/dd" pattern.
                Dim dt As DateTime = DateTime.Parse(output)
                output = dt.ToString("yyyy/MM/dd")
            Else
                output = ""
            End If
            Belsara.Utilitys.XmlTools.AppendElement(target, "h_heigan_edt", output, True)

            '併願申請内容 住宅性能
            output = ""
            output = If(_document.TemplateDesign.GetBoolValue(DocumentDesignKeys.申込書_併願_住宅性能評価), "1", "0")
            Belsara.Utilitys.XmlTools.AppendElement(target, "h_heigan_hc", output, True)
            If _document.TemplateDesign.GetBoolValue(DocumentDesignKeys.申込書_併願_住宅性能評価) Then
                output = _document.TemplateDesign.GetValue(DocumentDesignKeys.申込書_併願_住宅性能評価番号)
            Else
                output = ""
            End If
            output = StrConv(output, vbNarrow)
            ' After narrowing, a number longer than eight characters is dropped to empty rather
            ' than truncated. For example, "ABC-12345" (9 characters) is exported as "".
            If output.Length > 8 Then output = ""
            Belsara.Utilitys.XmlTools.AppendElement(target, "h_heigan_h", output, True)
            If _document.TemplateDesign.GetBoolValue(DocumentDesignKeys.申込書_併願_住宅性能評価) Then
                ' 2015/04/22 住宅性能評価の申請日（年月日）を追加
                output = _document.TemplateDesign.GetValue(DocumentDesignKeys.申込書_併願_住宅性能評価申請日)
                ' Same parsing rule as the energy-judgement date: an unreadable date aborts the
                ' whole export.
                Dim dt As DateTime = DateTime.Parse(output)
                output = dt.ToString("yyyy/MM/dd")
            Else
                output = ""
            End If
            Belsara.Utilitys.XmlTools.AppendElement(target, "h_heigan_hdt", output, True)

            '併願申請内容 低炭素
            output = ""
            output = If(_document.TemplateDesign.GetBoolValue(DocumentDesignKeys.申込書_併願_低炭素), "1", "0")
            Belsara.Utilitys.XmlTools.AppendElement(target, "h_heigan_cc", output, True)
            If _document.TemplateDesign.GetBoolValue(DocumentDesignKeys.申込書_併願_低炭素) Then
                output = _document.TemplateDesign.GetValue(DocumentDesignKeys.申込書_併願_低炭素番号)
            Else
                output = ""
            End If
            output = StrConv(output, vbNarrow)
            ' Low-carbon numbers follow the same narrowing and eight-character limit.
            If output.Length > 8 Then output = ""
            Belsara.Utilitys.XmlTools.AppendElement(target, "h_heigan_c", output, True)
            If _document.TemplateDesign.GetBoolValue(DocumentDesignKeys.申込書_併願_低炭素) Then
                ' 2015/04/22 低炭素の申請日（年月日）を追加
                output = _document.TemplateDesign.GetValue(DocumentDesignKeys.申込書_併願_低炭素申請日)
                Dim dt As DateTime = DateTime.Parse(output)
                output = dt.ToString("yyyy/MM/dd")
            Else
                output = ""
            End If
            Belsara.Utilitys.XmlTools.AppendElement(target, "h_heigan_cdt", output, True)

            '併願申請内容 性能向上
            output = ""
            output = If(_document.TemplateDesign.GetBoolValue(DocumentDesignKeys.申込書_併願_性能向上), "1", "0")
            Belsara.Utilitys.XmlTools.AppendElement(target, "h_heigan_ic", output, True)
            If _document.TemplateDesign.GetBoolValue(DocumentDesignKeys.申込書_併願_性能向上) Then
                output = _document.TemplateDesign.GetValue(DocumentDesignKeys.申込書_併願_性能向上番号)
            Else
                output = ""
            End If
            output = StrConv(output, vbNarrow)
            ' Performance-improvement numbers follow the same narrowing and eight-character limit.
            If output.Length > 8 Then output = ""
            Belsara.Utilitys.XmlTools.AppendElement(target, "h_heigan_i", output, True)
            If _document.TemplateDesign.GetBoolValue(DocumentDesignKeys.申込書_併願_性能向上) Then
                ' 2015/04/22 性能向上計画認定の申請日（年月日）を追加
                output = _document.TemplateDesign.GetValue(DocumentDesignKeys.申込書_併願_性能向上申請日)
                Dim dt As DateTime = DateTime.Parse(output)
                output = dt.ToString("yyyy/MM/dd")
            Else
                output = ""
            End If
            Belsara.Utilitys.XmlTools.AppendElement(target, "h_heigan_idt", output, True)

            '併願申請内容 長期優良
            output = ""
            output = If(_document.TemplateDesign.GetBoolValue(DocumentDesignKeys.申込書_併願_長期), "1", "0")
            Belsara.Utilitys.XmlTools.AppendElement(target, "h_heigan_lc", output, True)
            If _document.TemplateDesign.GetBoolValue(DocumentDesignKeys.申込書_併願_長期) Then
                output = _document.TemplateDesign.GetValue(DocumentDesignKeys.申込書_併願_長期番号)
            Else
                output = ""
            End If
            output = StrConv(output, vbNarrow)
            ' Long-life housing numbers follow the same narrowing and eight-character limit.
            If output.Length > 8 Then output = ""
            Belsara.Utilitys.XmlTools.AppendElement(target, "h_heigan_l", output, True)
            If _document.TemplateDesign.GetBoolValue(DocumentDesignKeys.申込書_併願_長期) Then
                ' 2015/04/22 長期優良住宅の申請日（年月日）を追加
                output = _document.TemplateDesign.GetValue(DocumentDesignKeys.申込書_併願_長期申請日)
                Dim dt As DateTime = DateTime.Parse(output)
                output = dt.ToString("yyyy/MM/dd")
            Else
                output = ""
            End If
            Belsara.Utilitys.XmlTools.AppendElement(target, "h_heigan_ldt", output, True)

            ' b_heigan 非住宅併願申請
            output = ""
            ' A plain flag: "1" when the non-residential concurrent application is set, otherwise
            ' "0".
            output = If(_document.TemplateDesign.GetBoolValue(DocumentDesignKeys.申込書_併願_非住宅), "1", "0")
            Belsara.Utilitys.XmlTools.AppendElement(target, "b_heigan", output, True)

            ' パンフレット冊数
            output = ""
            ' The first true key gives "0", the second "1", and neither leaves PaperPublishing
            ' empty.
            Select Case True
                Case _document.TemplateDesign.GetBoolValue(DocumentDesignKeys.申込書_室内用ステンレスＡ６_数量)
                    output = "0"
                Case _document.TemplateDesign.GetBoolValue(DocumentDesignKeys.申込書_室内用ステンレスＢ６_数量)
                    output = "1"
                Case Else
            End Select
            Belsara.Utilitys.XmlTools.AppendElement(target, "PaperPublishing", output, True)  'パンフレット冊数

        Loop While False

        '=================================================================
        '参考情報
        '=================================================================
        output = _document.TemplateDesign.GetValue(DocumentDesignKeys.第四面参考情報_参考情報)
        Belsara.Utilitys.XmlTools.AppendElement(metsuke_gaiyouTarget, "info", output, True)	                       '評価依頼内容



        '=================================================================
        '燃費通信簿情報
        '=================================================================
        output = "0"
        ' Only a stored value of exactly "1" gives "1". Anything else, including empty, gives "0".
        If _document.Overview.GetValue(DocumentOverviewKeys.燃費通信簿_希望する) = "1" Then
            output = "1"
        End If
        Belsara.Utilitys.XmlTools.AppendElement(metsuke_gaiyouTarget, "nenpi_v", output, True)

        ' 変更
        If _document.Properties.IsModifiedBELS Then
            ' 交付番号
            Belsara.Utilitys.XmlTools.AppendElement(metsuke_gaiyouTarget, "koufu_no", _document.TemplateDesign.GetValue(DocumentDesignKeys.変更第一面一名_交付番号), True)
            ' 交付日
            Belsara.Utilitys.XmlTools.AppendElement(metsuke_gaiyouTarget, "koufu_date", _document.Properties.DeliveryDate, True)
            ' 交付者
            Belsara.Utilitys.XmlTools.AppendElement(metsuke_gaiyouTarget, "koufu_name", _document.Alteration.GetValue(DocumentAlterationKeys.BELS_評価書交付者), True)
            ' 変更の概要は直接入力が入るらしい
            '型枠付き入力
            output = _document.TemplateDesign.GetValue(DocumentDesignKeys.変更第一面一名_変更の概要)
            Belsara.Utilitys.XmlTools.AppendElement(metsuke_gaiyouTarget, "henkou", output, True)	                       '変更

        End If
    End Sub

    ''' <summary>
    ''' Appends one "sheet2" element per evaluated dwelling unit under "setumeisyo", each with
    ''' envelope values and energy-reduction rates. The keys read do not depend on the loop index,
    ''' so every copy carries the same values and differs only in its id.
    ''' </summary>
    Private Sub sheet2(ByVal sinseiNode As System.Xml.XmlElement)
        Dim output As String = ""
        Dim loopCount As Integer = 1

        ' Any count of 1 or less falls back to a single sheet. For example, a count of 3 produces
        ' sheet2 elements with id 1, 2 and 3.
        Select Case True
            Case _document.Overview.GetIntValue(DocumentOverviewKeys.範囲_評価対象住戸) > 1
                loopCount = _document.Overview.GetIntValue(DocumentOverviewKeys.範囲_評価対象住戸)
            Case Else
                loopCount = 1
        End Select

        Dim metsuke_gaiyouTarget As Xml.XmlElement
        Dim target As Xml.XmlElement

        For i As Integer = 1 To loopCount
            metsuke_gaiyouTarget = Belsara.Utilitys.XmlTools.AppendElement(sinseiNode, "sheet2")
            ' The id attribute is the 1-based loop index.
            Belsara.Utilitys.XmlTools.AppendAttribute(metsuke_gaiyouTarget, "id", i)

            target = Belsara.Utilitys.XmlTools.AppendElement(metsuke_gaiyouTarget, "gaihi")
            Do
                ' Writes the design values of the average heat transmission coefficient and the
                ' solar heat gain rate.
                Belsara.Utilitys.XmlTools.AppendElement(target, "ua_s", _document.TemplateDesign.GetValue(DocumentDesignKeys.設計内容第二面_性能基準_外皮平均熱貫流率_設計値), True)
                Belsara.Utilitys.XmlTools.AppendElement(target, "hac_s", _document.TemplateDesign.GetValue(DocumentDesignKeys.設計内容第二面_性能基準_平均日射熱取得率_設計値), True)
            Loop While False

            target = Belsara.Utilitys.XmlTools.AppendElement(metsuke_gaiyouTarget, "energy")
            Do
                Dim out_rate As String = ""
                Dim in_rate As String = ""
                ' Any non-empty 記載しない value, not only "1", wins and leaves both rates empty.
                ' Otherwise the first basis flag equal to "1" supplies the pair, and if none
                ' matches both elements are written empty.
                Select Case True
                    Case _document.Overview.GetValue(DocumentOverviewKeys.ゼロエネ_記載しない) <> ""

                    Case _document.Overview.GetValue(DocumentOverviewKeys.ゼロエネ_H25基準コジェネ無) = "1"
                        out_rate = _document.TemplateDesign.GetValue(DocumentDesignKeys.ゼロエネコジェネ無_一次エネ太陽光除く削減率)
                        in_rate = _document.TemplateDesign.GetValue(DocumentDesignKeys.ゼロエネコジェネ無_一次エネ全体削減率)
                    Case _document.Overview.GetValue(DocumentOverviewKeys.ゼロエネ_H25基準コジェネ有) = "1"
                        out_rate = _document.TemplateDesign.GetValue(DocumentDesignKeys.ゼロエネコジェネ有_一次エネ太陽光除く削減率)
                        in_rate = _document.TemplateDesign.GetValue(DocumentDesignKeys.ゼロエネコジェネ有_一次エネ全体削減率)
                    Case _document.Overview.GetValue(DocumentOverviewKeys.ゼロエネ_H28基準) = "1"
                        out_rate = _document.TemplateDesign.GetValue(DocumentDesignKeys.ゼロエネH28_一次エネ太陽光除く削減率)
                        in_rate = _document.TemplateDesign.GetValue(DocumentDesignKeys.ゼロエネH28_一次エネ全体削減率)
                    Case _document.Overview.GetValue(DocumentOverviewKeys.ゼロエネ_H28V26基準) = "1"
                        out_rate = _document.TemplateDesign.GetValue(DocumentDesignKeys.ゼロエネH28V26_一次エネ太陽光除く削減率)
                        in_rate = _document.TemplateDesign.GetValue(DocumentDesignKeys.ゼロエネH28V26_一次エネ全体削減率)
                End Select
                ' rate_out carries the reduction rate that excludes solar power. rate_in carries
                ' the overall reduction rate.
                Belsara.Utilitys.XmlTools.AppendElement(target, "rate_out", out_rate, True)
                Belsara.Utilitys.XmlTools.AppendElement(target, "rate_in", in_rate, True)
            Loop While False

        Next

    End Sub

    ''' <summary>
    ''' Reads one party's identity and address from consecutive summary keys, starting at begin, and
    ''' relies on the enum values being contiguous. Offsets 0 to 3 map to company kana, company,
    ''' name kana and name; offsets 5 to 8 map to address1 to address4. Offsets 4 and 9 do not reach
    ''' the XML. With begin 100, "kaisya" comes from key 101 and "address1" from key 105.
    ''' Concatenating "" turns a Nothing value into an empty string.
    ''' </summary>
    Private Sub addInfoStandard(ByVal target As System.Xml.XmlElement, ByVal begin As Integer)
        Dim output As String = _document.ApplicationSummary.GetValue(CType(begin + 0, DocumentApplicationSummaryKeys)) & ""
        Belsara.Utilitys.XmlTools.AppendElement(target, "kaisya_kana", output, True) '会社名（カナ）
        output = _document.ApplicationSummary.GetValue(CType(begin + 1, DocumentApplicationSummaryKeys)) & ""
        Belsara.Utilitys.XmlTools.AppendElement(target, "kaisya", output, True) '会社名
        output = _document.ApplicationSummary.GetValue(CType(begin + 2, DocumentApplicationSummaryKeys)) & ""
        Belsara.Utilitys.XmlTools.AppendElement(target, "name_kana", output, True) '氏名（カナ）
        output = _document.ApplicationSummary.GetValue(CType(begin + 3, DocumentApplicationSummaryKeys)) & ""
        Belsara.Utilitys.XmlTools.AppendElement(target, "name", output, True) '氏名
        output = _document.ApplicationSummary.GetValue(CType(begin + 4, DocumentApplicationSummaryKeys)) & ""
        output = _document.ApplicationSummary.GetValue(CType(begin + 5, DocumentApplicationSummaryKeys)) & ""
        Belsara.Utilitys.XmlTools.AppendElement(target, "address1", output, True) '住所1
        output = _document.ApplicationSummary.GetValue(CType(begin + 6, DocumentApplicationSummaryKeys)) & ""
        Belsara.Utilitys.XmlTools.AppendElement(target, "address2", output, True) '住所2
        output = _document.ApplicationSummary.GetValue(CType(begin + 7, DocumentApplicationSummaryKeys)) & ""
        Belsara.Utilitys.XmlTools.AppendElement(target, "address3", output, True) '住所3
        output = _document.ApplicationSummary.GetValue(CType(begin + 8, DocumentApplicationSummaryKeys)) & ""
        Belsara.Utilitys.XmlTools.AppendElement(target, "address4", output, True) '住所4
        output = _document.ApplicationSummary.GetValue(CType(begin + 9, DocumentApplicationSummaryKeys)) & ""

    End Sub

    ''' <summary>
    ''' Same layout as addInfoStandard, plus "riyou" read from offset 10. With begin 260, "address4"
    ''' comes from key 268 and "riyou" from key 270, so each owner block needs eleven keys.
    ''' </summary>
    Private Sub addInfoStandard2(ByVal target As System.Xml.XmlElement, ByVal begin As Integer)
        Dim output As String = _document.ApplicationSummary.GetValue(CType(begin + 0, DocumentApplicationSummaryKeys)) & ""
        Belsara.Utilitys.XmlTools.AppendElement(target, "kaisya_kana", output, True) '会社名（カナ）
        output = _document.ApplicationSummary.GetValue(CType(begin + 1, DocumentApplicationSummaryKeys)) & ""
        Belsara.Utilitys.XmlTools.AppendElement(target, "kaisya", output, True) '会社名
        output = _document.ApplicationSummary.GetValue(CType(begin + 2, DocumentApplicationSummaryKeys)) & ""
        Belsara.Utilitys.XmlTools.AppendElement(target, "name_kana", output, True) '氏名（カナ）
        output = _document.ApplicationSummary.GetValue(CType(begin + 3, DocumentApplicationSummaryKeys)) & ""
        Belsara.Utilitys.XmlTools.AppendElement(target, "name", output, True) '氏名
        output = _document.ApplicationSummary.GetValue(CType(begin + 4, DocumentApplicationSummaryKeys)) & ""
        output = _document.ApplicationSummary.GetValue(CType(begin + 5, DocumentApplicationSummaryKeys)) & ""
        Belsara.Utilitys.XmlTools.AppendElement(target, "address1", output, True) '住所1
        output = _document.ApplicationSummary.GetValue(CType(begin + 6, DocumentApplicationSummaryKeys)) & ""
        Belsara.Utilitys.XmlTools.AppendElement(target, "address2", output, True) '住所2
        output = _document.ApplicationSummary.GetValue(CType(begin + 7, DocumentApplicationSummaryKeys)) & ""
        Belsara.Utilitys.XmlTools.AppendElement(target, "address3", output, True) '住所3
        output = _document.ApplicationSummary.GetValue(CType(begin + 8, DocumentApplicationSummaryKeys)) & ""
        Belsara.Utilitys.XmlTools.AppendElement(target, "address4", output, True) '住所4
        output = _document.ApplicationSummary.GetValue(CType(begin + 9, DocumentApplicationSummaryKeys)) & ""
        output = _document.ApplicationSummary.GetValue(CType(begin + 10, DocumentApplicationSummaryKeys)) & ""
        Belsara.Utilitys.XmlTools.AppendElement(target, "riyou", output, True) '利用関係

    End Sub

    ''' <summary>
    ''' Offsets 0 to 2 give the licence class, registration and number. Offsets 3 to 6 give the
    ''' identity fields and offsets 8 to 11 the four address parts. With begin 400, "lc_no" is key
    ''' 402 and "address1" is key 408. Unlike the other helpers, values are written as returned,
    ''' without "" appended.
    ''' </summary>
    Private Sub addInfoDesigner(ByVal target As System.Xml.XmlElement, ByVal begin As Integer)
        Dim output As String = _document.ApplicationSummary.GetValue(CType(begin + 0, DocumentApplicationSummaryKeys))
        Belsara.Utilitys.XmlTools.AppendElement(target, "lc_class", output, True)
        output = _document.ApplicationSummary.GetValue(CType(begin + 1, DocumentApplicationSummaryKeys))
        Belsara.Utilitys.XmlTools.AppendElement(target, "lc_reg", output, True)
        output = _document.ApplicationSummary.GetValue(CType(begin + 2, DocumentApplicationSummaryKeys))
        Belsara.Utilitys.XmlTools.AppendElement(target, "lc_no", output, True)
        output = _document.ApplicationSummary.GetValue(CType(begin + 3, DocumentApplicationSummaryKeys))
        Belsara.Utilitys.XmlTools.AppendElement(target, "kaisya_kana", output, True) '2代理者使用する
        output = _document.ApplicationSummary.GetValue(CType(begin + 4, DocumentApplicationSummaryKeys))
        Belsara.Utilitys.XmlTools.AppendElement(target, "kaisya", output, True) '　代理者使用する
        output = _document.ApplicationSummary.GetValue(CType(begin + 5, DocumentApplicationSummaryKeys))
        Belsara.Utilitys.XmlTools.AppendElement(target, "name_kana", output, True) '　代理者使用する
        output = _document.ApplicationSummary.GetValue(CType(begin + 6, DocumentApplicationSummaryKeys))
        Belsara.Utilitys.XmlTools.AppendElement(target, "name", output, True) '　代理者使用する
        output = _document.ApplicationSummary.GetValue(CType(begin + 7, DocumentApplicationSummaryKeys))
        output = _document.ApplicationSummary.GetValue(CType(begin + 8, DocumentApplicationSummaryKeys))
        Belsara.Utilitys.XmlTools.AppendElement(target, "address1", output, True) '　代理者使用する
        output = _document.ApplicationSummary.GetValue(CType(begin + 9, DocumentApplicationSummaryKeys))
        Belsara.Utilitys.XmlTools.AppendElement(target, "address2", output, True) '　代理者使用する
        output = _document.ApplicationSummary.GetValue(CType(begin + 10, DocumentApplicationSummaryKeys))
        Belsara.Utilitys.XmlTools.AppendElement(target, "address3", output, True) '　代理者使用する
        output = _document.ApplicationSummary.GetValue(CType(begin + 11, DocumentApplicationSummaryKeys))
        Belsara.Utilitys.XmlTools.AppendElement(target, "address4", output, True) '　代理者使用する
        output = _document.ApplicationSummary.GetValue(CType(begin + 12, DocumentApplicationSummaryKeys))
    End Sub

    ''' <summary>
    ''' Contractor layout: identity at offsets 0 to 3, "perm" and "perm_no" at 4 and 5, and address1
    ''' to address4 at 7 to 10. The keys must be contiguous from begin.
    ''' </summary>
    Private Sub addInfoContractor(ByVal target As System.Xml.XmlElement, ByVal begin As Integer)
        Dim output As String = _document.ApplicationSummary.GetValue(CType(begin + 0, DocumentApplicationSummaryKeys)) & ""
        Belsara.Utilitys.XmlTools.AppendElement(target, "kaisya_kana", output, True) '施工者使用する
        output = _document.ApplicationSummary.GetValue(CType(begin + 1, DocumentApplicationSummaryKeys)) & ""
        Belsara.Utilitys.XmlTools.AppendElement(target, "kaisya", output, True) '　代理者使用する
        output = _document.ApplicationSummary.GetValue(CType(begin + 2, DocumentApplicationSummaryKeys)) & ""
        Belsara.Utilitys.XmlTools.AppendElement(target, "name_kana", output, True) '　代理者使用する
        output = _document.ApplicationSummary.GetValue(CType(begin + 3, DocumentApplicationSummaryKeys)) & ""
        Belsara.Utilitys.XmlTools.AppendElement(target, "name", output, True) '　代理者使用する
        output = _document.ApplicationSummary.GetValue(CType(begin + 4, DocumentApplicationSummaryKeys)) & ""
        Belsara.Utilitys.XmlTools.AppendElement(target, "perm", output, True) '　代理者使用する
        output = _document.ApplicationSummary.GetValue(CType(begin + 5, DocumentApplicationSummaryKeys)) & ""
        Belsara.Utilitys.XmlTools.AppendElement(target, "perm_no", output, True) '　代理者使用する
        output = _document.ApplicationSummary.GetValue(CType(begin + 6, DocumentApplicationSummaryKeys)) & ""
        output = _document.ApplicationSummary.GetValue(CType(begin + 7, DocumentApplicationSummaryKeys)) & ""
        Belsara.Utilitys.XmlTools.AppendElement(target, "address1", output, True) '　代理者使用する
        output = _document.ApplicationSummary.GetValue(CType(begin + 8, DocumentApplicationSummaryKeys)) & ""
        Belsara.Utilitys.XmlTools.AppendElement(target, "address2", output, True) '　代理者使用する
        output = _document.ApplicationSummary.GetValue(CType(begin + 9, DocumentApplicationSummaryKeys)) & ""
        Belsara.Utilitys.XmlTools.AppendElement(target, "address3", output, True) '　代理者使用する
        output = _document.ApplicationSummary.GetValue(CType(begin + 10, DocumentApplicationSummaryKeys)) & ""
        Belsara.Utilitys.XmlTools.AppendElement(target, "address4", output, True) '　代理者使用する
        output = _document.ApplicationSummary.GetValue(CType(begin + 11, DocumentApplicationSummaryKeys)) & ""
    End Sub

    ''' <summary>
    ''' Replaces every character in U+E000 to U+F8FF, the Unicode Private Use Area, with "$#" and
    ''' returns how many were replaced. The scan runs over InnerXml, so markup is included as well
    ''' as text. "$#" contains no XML-special characters, so the re-parsed text stays well-formed.
    ''' For example, "a", a private-use character and "b" become "a$#b" and the count is 1.
    ''' </summary>
    Private Function ReplaceExternalStr(ByVal xmlDocument As System.Xml.XmlDocument) As Integer
        Dim cnt As Integer = 0
        Dim stb As Text.StringBuilder
        Dim allText As String
        Dim ccode As Integer

        allText = xmlDocument.InnerXml
        ' A quick pre-check: when InstrExternalStr reports nothing (a negative result), the
        ' document is left untouched and 0 is returned without rebuilding it.
        If WELDATIA.WELDATIAConstants.InstrExternalStr(allText) < 0 Then Return 0
        stb = New Text.StringBuilder
        For i As Integer = 0 To allText.Length - 1
            ccode = AscW(allText(i))
            ' The test compares single UTF-16 code units. Characters stored as surrogate pairs
            ' have units in D800 to DFFF, so they fall outside this range and stay unchanged.
            If ccode >= &HE000 AndAlso ccode <= &HF8FF Then
                stb.Append(ExternalStrReplaceStr)
                cnt += 1
            Else
                stb.Append(allText(i))
            End If
        Next
        ' Assigning InnerXml re-parses the whole text and replaces the document's contents with
        ' the result.
        xmlDocument.InnerXml = stb.ToString

        Return cnt
    End Function

    ''' <summary>
    ''' Paired with EndWaitCursor. OutputXmlFile calls that in a Finally block, so both exits
    ''' restore the cursor.
    ''' </summary>
    Protected Sub BeginWaitCursor()
        _root.MainWindow.Cursor = Cursors.WaitCursor
    End Sub

    Protected Sub EndWaitCursor()
        _root.MainWindow.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Appends cnn to base with a comma only when both are non-empty: ("A","B") gives "A,B",
    ''' ("","B") gives "B" and ("A","") gives "A". cnn must not be Nothing, since its Length is
    ''' read.
    ''' </summary>
    Private Function textCnn(ByVal base As String, ByVal cnn As String) As String
        Return base & If(cnn.Length > 0, If(base.Length > 0, "," & "", "") & cnn, "")
    End Function
    ''' <summary>
    ''' Like textCnn, except that an empty cnn appends ",0" even when base is empty: ("A","") gives
    ''' "A,0" and ("","") gives ",0". This keeps a slot for each missing value.
    ''' </summary>
    Private Function textCnnZero(ByVal base As String, ByVal cnn As String) As String
        Return base & If(cnn.Length > 0, If(base.Length > 0, "," & "", "") & cnn, ",0")
    End Function
End Class
End Namespace
