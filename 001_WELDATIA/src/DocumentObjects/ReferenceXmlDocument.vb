' Copies the contents of an XML input file into the sections of a Document object: Properties,
' ApplicationSummary, Overview, TemplateDesign and Alteration. ReferDocument stores the target
' document in _document and walks the children of the root element. It hands "shinsei" to shinsei
' and "setumeisyo" to setumeisyo, and each of those hands every sheet element to a handler of its
' own. Each handler matches child element names with Select Case and then does one of three
' things: copies the text through SetValue, splits delimited text over numbered keys, or turns
' choice codes into flags. Those flags are True, "1" or "True" depending on the key family.
' Elements are handled in document order, and element names or codes that no case lists are
' skipped.
Namespace DocumentObjects
    ''' <summary>
    ''' XMLファイルからの転記
    ''' </summary>
    Public Class ReferenceXmlDocument

        ''' <summary>
        ''' Assigned only by the constructor in this class; being Protected, it is reachable from
        ''' derived classes.
        ''' </summary>
        Protected _root As WELDATIA.Root = Nothing
        ''' <summary>
        ''' The target of every write in this class. ReferDocument assigns it before dispatching,
        ''' and the handlers dereference it directly. If document is Nothing, the first matched
        ''' element fails with NullReferenceException.
        ''' </summary>
        Protected _document As Document = Nothing


        ''' <summary>
        ''' 評価時用の変数
        ''' </summary>
        Private isDesign As Boolean = False

        Private isConstruction As Boolean = False
        Private isLongTerm As Boolean = False

        Private isModify As Boolean = False

        ''' <summary>
        ''' コンストラクタ
        ''' </summary>
        ''' <param name="root"></param>
        Public Sub New(ByVal root As WELDATIA.Root)
            ' The root is stored as given, with no check for Nothing.
            _root = root
        End Sub

        ''' <summary>
        ''' 入力情報をXMLファイルから読み込み、情報をオブジェクトに格納する
        ''' </summary>
        Public Function ReferDocument(ByVal document As Document, ByVal version As String, ByVal xmlDocument As Xml.XmlDocument) As Boolean
            ' The target is replaced on each call, so one instance can import into several
            ' documents in turn. It must be set before the loop because every handler reached from
            ' it writes through _document.
            _document = document
            Dim selectedGyomu As Integer = 0
            Dim errors As New List(Of String)
            ' For Each converts every child node to XmlElement, so all children here must be
            ' elements; a comment or text node among them throws InvalidCastException. The same
            ' holds for every nested loop in this class. Sections run in document order, so a key
            ' written by both shinsei and setumeisyo receives the section that comes later in the
            ' file as its last write.
            For Each topNode As System.Xml.XmlElement In xmlDocument.DocumentElement.ChildNodes
                ' Top-level elements other than shinsei and setumeisyo match no case and are
                ' passed over without error.
                Select Case topNode.Name
                    Case "shinsei"
                        selectedGyomu = shinsei(topNode)
                    Case "setumeisyo"
                        setumeisyo(topNode)
                End Select
            Next
            ' Exceptions raised while handling elements are not caught here, apart from those
            ' inside shinsei_sheet3. They reach the caller instead of turning into a False result.
            Return errors.Count = 0
        End Function

        ''' <summary>
        ''' Sends each sheet element of the shinsei section to its handler in document order and
        ''' threads gyomu through the calls. Only the basic_info handler returns a value that
        ''' replaces gyomu, so sheets that appear before basic_info receive the earlier value. A
        ''' repeated sheet element is handled again and writes its keys a second time.
        ''' </summary>
        Private Function shinsei(ByVal categoryNode As System.Xml.XmlElement) As Integer
            Dim gyomu As Integer = 0
            For Each sheetNode As System.Xml.XmlElement In categoryNode.ChildNodes
                Select Case sheetNode.Name
                    Case "basic_info"
                        gyomu = shinsei_basic_info(gyomu, sheetNode)
                    Case "shinsei_gaiyou"
                        shinsei_gaiyou(gyomu, sheetNode)
                    Case "sheet3"
                        shinsei_sheet3(gyomu, sheetNode)
                    Case "sheet4"
                        shinsei_sheet4(gyomu, sheetNode)
                    Case "mousikomi"
                        shinsei_mousikomi(gyomu, sheetNode)
                End Select
            Next
            Return gyomu
        End Function

        ''' <summary>
        ''' Reads the ken and t_name children into Document.Properties and returns the gyomu it was
        ''' given unchanged.
        ''' </summary>
        Private Function shinsei_basic_info(ByVal gyomu As Integer, ByVal dataNode As System.Xml.XmlElement) As Integer
            For Each sheetNode As System.Xml.XmlElement In dataNode.ChildNodes
                Select Case sheetNode.Name
                    Case "ken"
                        ' Only the exact texts 1, 2, 3 and 4 select a ConstructionMethod. Any
                        ' other text, including an empty element or a code padded with spaces,
                        ' leaves ConstructionMethod unassigned by this call.
                        Select Case sheetNode.InnerText
                            Case "1"
                                _document.Properties.ConstructionMethod = ConstructionMethodKeys.戸建て住宅
                            Case "2"
                                _document.Properties.ConstructionMethod = ConstructionMethodKeys.共同
                            Case "3"
                                _document.Properties.ConstructionMethod = ConstructionMethodKeys.非住宅
                            Case "4"
                                _document.Properties.ConstructionMethod = ConstructionMethodKeys.複合
                        End Select
                    Case "t_name"
                        ' The text is assigned as it stands, so an empty t_name assigns an empty
                        ' string to SubjectName.
                        _document.Properties.SubjectName = sheetNode.InnerText
                End Select
            Next
            Return gyomu
        End Function

        ''' <summary>
        ''' Handles the party elements (applicants, agent, owners, designers) by choosing a base key
        ''' in ApplicationSummary and letting importApplicant fill the keys that follow it. It also
        ''' splits the remark, issue-date and issue-number elements into separate keys.
        ''' </summary>
        Private Sub shinsei_gaiyou(ByVal gyomu As Integer, ByVal dataNode As System.Xml.XmlElement)
            For Each subNode As System.Xml.XmlElement In dataNode.ChildNodes
                ' dataKind goes back to None for every child, so a child that matches no case
                ' cannot reuse the key picked for the previous sibling.
                Dim dataKind As DocumentApplicationSummaryKeys = DocumentApplicationSummaryKeys.None
                Select Case subNode.Name
                    Case "shinseisya"
                        dataKind = DocumentApplicationSummaryKeys.設計_申請者_会社名カナ
                        ' dataKind holds the fixed key assigned just above, so this test depends
                        ' only on that key's numeric value. importApplicant then adds field
                        ' offsets to it; for example, tel is written at the base value plus 9.
                        If dataKind > 0 Then
                            ' 申請者 mode selects the ten-field layout, with kaisya_kana at offset 0
                            ' through tel at offset 9.
                            importApplicant(subNode, CommonDataObjects.RegisteredCompany.ReferenceTypes.申請者, dataKind)
                        End If
                    Case "fuku_shinseisya_1"
                        dataKind = DocumentApplicationSummaryKeys.設計_申請者1_会社名カナ
                        If dataKind > 0 Then
                            ' The numbered extra applicants use the same ten-field layout as
                            ' shinseisya, each passing its own base key.
                            importApplicant(subNode, CommonDataObjects.RegisteredCompany.ReferenceTypes.申請者, dataKind)
                        End If
                    Case "fuku_shinseisya_2"
                        dataKind = DocumentApplicationSummaryKeys.設計_申請者2_会社名カナ
                        If dataKind > 0 Then
                            importApplicant(subNode, CommonDataObjects.RegisteredCompany.ReferenceTypes.申請者, dataKind)
                        End If
                    Case "fuku_shinseisya_3"
                        dataKind = DocumentApplicationSummaryKeys.設計_申請者3_会社名カナ
                        If dataKind > 0 Then
                            importApplicant(subNode, CommonDataObjects.RegisteredCompany.ReferenceTypes.申請者, dataKind)
                        End If
                    Case "fuku_shinseisya_4"
                        dataKind = DocumentApplicationSummaryKeys.設計_申請者4_会社名カナ
                        If dataKind > 0 Then
                            importApplicant(subNode, CommonDataObjects.RegisteredCompany.ReferenceTypes.申請者, dataKind)
                        End If
                    Case "dairisya"
                        dataKind = DocumentApplicationSummaryKeys.設計_代理者_会社名カナ
                        If dataKind > 0 Then
                            ' 代理者 shares the applicant branch in importApplicant, so dairisya is
                            ' read with the same ten offsets.
                            importApplicant(subNode, CommonDataObjects.RegisteredCompany.ReferenceTypes.代理者, dataKind)
                        End If
                    Case "kenchikunushi"
                        dataKind = DocumentApplicationSummaryKeys.設計_建築主_会社名カナ
                        If dataKind > 0 Then
                            ' 建築主 mode reads the ten applicant fields plus riyou at offset 10, so
                            ' this base key is followed by eleven consecutive values.
                            importApplicant(subNode, CommonDataObjects.RegisteredCompany.ReferenceTypes.建築主, dataKind)
                        End If
                    Case "fuku_kenchikunushi_1"
                        dataKind = DocumentApplicationSummaryKeys.設計_建築主1_会社名カナ
                        If dataKind > 0 Then
                            importApplicant(subNode, CommonDataObjects.RegisteredCompany.ReferenceTypes.建築主, dataKind)
                        End If
                    Case "fuku_kenchikunushi_2"
                        dataKind = DocumentApplicationSummaryKeys.設計_建築主2_会社名カナ
                        If dataKind > 0 Then
                            importApplicant(subNode, CommonDataObjects.RegisteredCompany.ReferenceTypes.建築主, dataKind)
                        End If
                    Case "fuku_kenchikunushi_3"
                        dataKind = DocumentApplicationSummaryKeys.設計_建築主3_会社名カナ
                        If dataKind > 0 Then
                            importApplicant(subNode, CommonDataObjects.RegisteredCompany.ReferenceTypes.建築主, dataKind)
                        End If
                    Case "sekkeisya"
                        dataKind = DocumentApplicationSummaryKeys.設計_設計者_建築士資格
                        If dataKind > 0 Then
                            ' In 設計者 mode the layout starts with the three licence fields
                            ' lc_class, lc_reg and lc_no. That is why the base key is the first
                            ' licence key rather than a company-name key; tel ends up at offset
                            ' 12.
                            importApplicant(subNode, CommonDataObjects.RegisteredCompany.ReferenceTypes.設計者, dataKind)
                        End If
                    Case "fuku_sekkeisya_1"
                        dataKind = DocumentApplicationSummaryKeys.設計_設計者1_建築士資格
                        If dataKind > 0 Then
                            importApplicant(subNode, CommonDataObjects.RegisteredCompany.ReferenceTypes.設計者, dataKind)
                        End If
                    Case "fuku_sekkeisya_2"
                        dataKind = DocumentApplicationSummaryKeys.設計_設計者2_建築士資格
                        If dataKind > 0 Then
                            importApplicant(subNode, CommonDataObjects.RegisteredCompany.ReferenceTypes.設計者, dataKind)
                        End If
                    Case "fuku_sekkeisya_3"
                        dataKind = DocumentApplicationSummaryKeys.設計_設計者3_建築士資格
                        If dataKind > 0 Then
                            importApplicant(subNode, CommonDataObjects.RegisteredCompany.ReferenceTypes.設計者, dataKind)
                        End If
                    Case "etc"
                        ' Splits on the ASCII comma into at most three remark keys. For example,
                        ' "A,B,C,D" writes A, B and C to 設計_備考1 to 3 and drops D. An empty element
                        ' still yields one empty piece, so 設計_備考1 receives "".
                        Dim etcAry As String() = subNode.InnerText.Split(",")
                        For etcPos As Integer = 0 To etcAry.Length - 1
                            Select Case etcPos
                                Case 0
                                    _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_備考1, etcAry(etcPos))
                                Case 1
                                    _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_備考2, etcAry(etcPos))
                                Case 2
                                    _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_備考3, etcAry(etcPos))
                            End Select
                        Next
                    Case "hojo"
                        ' Copied verbatim, so an empty hojo writes an empty string.
                        _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_補助活用, subNode.InnerText)
                    Case "oldkoufu_no"
                        ' Drops the first four characters and stores the rest, so "ABCD123" stores
                        ' "123". Text of four characters or fewer writes nothing, and any earlier
                        ' value is left alone.
                        If subNode.InnerText.Length > 4 Then
                            _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_評価書交付番号, subNode.InnerText.Substring(4))
                        End If
                    Case "oldkoufu_date"
                        ' Splits on "/" and stores the parts in order as year, month and day, so
                        ' "X/Y/Z" writes X, Y and Z. The parts are not checked or padded, text
                        ' without a slash fills only the year key, and any fourth part is ignored.
                        Dim dateAry As String() = subNode.InnerText.Split("/")
                        For datePos As Integer = 0 To dateAry.Length - 1
                            Select Case datePos
                                Case 0
                                    _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_交付年月日YYYY, dateAry(datePos))
                                Case 1
                                    _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_交付年月日MM, dateAry(datePos))
                                Case 2
                                    _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_交付年月日DD, dateAry(datePos))
                            End Select
                        Next
                End Select
            Next
        End Sub

        ''' <summary>
        ''' Copies the location, region, floors, structure, floor area, evaluation ranges,
        ''' completion times, remarks and property ID into the Overview and TemplateDesign. The
        ''' whole loop sits in a Try block: an exception stops the remaining children of this sheet,
        ''' shows a message box, and returns normally, so values already written stay and
        ''' ReferDocument goes on to the next sheet.
        ''' </summary>
        Private Sub shinsei_sheet3(ByVal gyomu As Integer, ByVal dataNode As System.Xml.XmlElement)
            Dim toname As String = ""
            Dim ondanNm As String = ""
            Dim heikin As String = ""
            Dim nobe_m As Integer = 0
            Try
                For Each subNode As System.Xml.XmlElement In dataNode.ChildNodes
                    Select Case subNode.Name
                        Case "syozaichi"
                            ' Only address1 to address4 are read, each copied verbatim into its
                            ' own Overview key; other children of syozaichi are ignored.
                            For Each addressNode As System.Xml.XmlElement In subNode.ChildNodes
                                Select Case addressNode.Name
                                    Case "address1"
                                        _document.Overview.SetValue(DocumentOverviewKeys.地名都道府県, addressNode.InnerText)
                                    Case "address2"
                                        _document.Overview.SetValue(DocumentOverviewKeys.地名市区郡, addressNode.InnerText)
                                    Case "address3"
                                        _document.Overview.SetValue(DocumentOverviewKeys.地名区町村, addressNode.InnerText)
                                    Case "address4"
                                        _document.Overview.SetValue(DocumentOverviewKeys.地名番地, addressNode.InnerText)
                                End Select
                            Next
                        Case "chiiki"
                            ' A non-empty region gets the 地域 suffix, so "5" becomes "5地域". An
                            ' empty element writes an empty string rather than the suffix alone.
                            toname = subNode.InnerText '温熱環境地域で使用
                            Dim chiiki As String = CStr(If(toname.Length > 0, toname & "地域", ""))
                            _document.Overview.SetValue(DocumentOverviewKeys.温熱環境地域区分, chiiki)
                        Case "floor"
                            Dim floor As String
                            floor = subNode.InnerText
                            ' The floor count is stored as text without a numeric check, so any
                            ' content, such as "3F", is accepted.
                            _document.Overview.SetValue(DocumentOverviewKeys.地上, floor)
                        Case "basement"
                            Dim basement As String
                            basement = subNode.InnerText
                            _document.Overview.SetValue(DocumentOverviewKeys.地下, basement)
                        Case "kouzou"
                            ' An empty kouzou element writes nothing, so a structure already held
                            ' in the Overview is kept. Any non-empty text is stored as written.
                            If subNode.InnerText.Length > 0 Then
                                Dim ConstructionMaterialExist As Boolean = False
                                For Each item As Belsara.BaseCollections.DataFixedKeyObjectItem(Of Belsara.FixedDataObjects.ConstructionDetailTypes, Belsara.FixedDataObjects.ConstructionDetailTypeKeys) In Belsara.FixedDataObjects.FixedDatas.ConstructionDetailTypes
                                    If item.Text = subNode.InnerText Then
                                        ConstructionMaterialExist = True
                                        Exit For
                                    End If
                                Next
                                _document.Overview.SetValue(DocumentOverviewKeys.構造, subNode.InnerText)
                            End If
                        Case "kouzou_s"
                            ' Same rule as kouzou: empty text writes nothing, and any other text
                            ' goes to the 一部 key unchanged.
                            If subNode.InnerText.Length > 0 Then
                                Dim ConstructionMaterialSmall As Boolean = False
                                For Each item As Belsara.BaseCollections.DataFixedKeyObjectItem(Of Belsara.FixedDataObjects.ConstructionDetailTypes, Belsara.FixedDataObjects.ConstructionDetailTypeKeys) In Belsara.FixedDataObjects.FixedDatas.ConstructionDetailTypes
                                    If item.Text = subNode.InnerText Then
                                        ConstructionMaterialSmall = True
                                        Exit For
                                    End If
                                Next
                                _document.Overview.SetValue(DocumentOverviewKeys.一部, subNode.InnerText)
                            End If
                        Case "nobe_m"
                            '延べ面積
                            _document.Overview.SetValue(DocumentOverviewKeys.延べ面積, subNode.InnerText)
                        ' hani is a positional flag string. Character n set to "1" writes "True"
                        ' to the nth range key, and any other character writes "". Mid returns ""
                        ' past the end of the text, so a short string writes "" to the trailing
                        ' keys. For example, "1001000" marks 一戸建ての住宅 and 住戸 and writes "" to the
                        ' other five.
                        Case "hani"
                            '評価又は認定の範囲
                            _document.Overview.SetValue(DocumentOverviewKeys.範囲_一戸建ての住宅, CStr(If(Mid(subNode.InnerText, 1, 1) = "1", "True", "")))    '一戸建ての住宅
                            _document.Overview.SetValue(DocumentOverviewKeys.範囲_共同住宅等の住棟, CStr(If(Mid(subNode.InnerText, 2, 1) = "1", "True", "")))    '共同住宅等の住棟
                            _document.Overview.SetValue(DocumentOverviewKeys.範囲_建築物全体, CStr(If(Mid(subNode.InnerText, 3, 1) = "1", "True", "")))    '建築物全体
                            _document.Overview.SetValue(DocumentOverviewKeys.範囲_住戸, CStr(If(Mid(subNode.InnerText, 4, 1) = "1", "True", "")))    '住戸
                            _document.Overview.SetValue(DocumentOverviewKeys.範囲_フロアによる, CStr(If(Mid(subNode.InnerText, 5, 1) = "1", "True", "")))    'フロアによる
                            _document.Overview.SetValue(DocumentOverviewKeys.範囲_テナントによる, CStr(If(Mid(subNode.InnerText, 6, 1) = "1", "True", "")))    'テナントによる
                            _document.Overview.SetValue(DocumentOverviewKeys.範囲_その他部分による, CStr(If(Mid(subNode.InnerText, 7, 1) = "1", "True", "")))    'その他部分による
                            ' The four composite-range keys are written only when the text has
                            ' more than seven characters, so a seven-character hani leaves them
                            ' unwritten. An eight-character value writes position 8 and "" to
                            ' positions 9 to 11.
                            If subNode.InnerText.Length > 7 Then
                                _document.Overview.SetValue(DocumentOverviewKeys.範囲_複合の非住宅, CStr(If(Mid(subNode.InnerText, 8, 1) = "1", "True", "")))    '複合の非住宅
                                _document.Overview.SetValue(DocumentOverviewKeys.範囲_複合の住宅, CStr(If(Mid(subNode.InnerText, 9, 1) = "1", "True", "")))    '複合の住宅
                                _document.Overview.SetValue(DocumentOverviewKeys.範囲_建築物全体の複合, CStr(If(Mid(subNode.InnerText, 10, 1) = "1", "True", "")))    '建築物全体の複合
                                _document.Overview.SetValue(DocumentOverviewKeys.範囲_併用住宅, CStr(If(Mid(subNode.InnerText, 11, 1) = "1", "True", "")))
                            End If
                        Case "shin_nm"
                            '申請書別紙部数
                            _document.Overview.SetValue(DocumentOverviewKeys.申請書別紙_部数, subNode.InnerText)
                        Case "jyuko_all" '建物全体
                            ' Stored verbatim, unlike the positional hani flags above.
                            _document.Overview.SetValue(DocumentOverviewKeys.範囲_建物全体, subNode.InnerText)
                        Case "h_jyuko" '住戸-住戸(複数)
                            _document.Overview.SetValue(DocumentOverviewKeys.範囲_評価対象住戸, subNode.InnerText)
                        Case "floor_name"
                            'フロア(階)
                            Dim floor_name_arr As String()
                            ' Floor names are split on the ideographic comma 、, not the ASCII
                            ' comma, into at most five keys. "1階、2階" fills 階1 and 階2 and leaves 階3
                            ' to 5 unwritten, and pieces after the fifth are dropped.
                            floor_name_arr = subNode.InnerText.Split("、")
                            For floor_pos As Integer = 0 To floor_name_arr.Length - 1
                                Select Case floor_pos
                                    Case 0
                                        _document.Overview.SetValue(DocumentOverviewKeys.範囲_フロア階1, floor_name_arr(floor_pos))
                                    Case 1
                                        _document.Overview.SetValue(DocumentOverviewKeys.範囲_フロア階2, floor_name_arr(floor_pos))
                                    Case 2
                                        _document.Overview.SetValue(DocumentOverviewKeys.範囲_フロア階3, floor_name_arr(floor_pos))
                                    Case 3
                                        _document.Overview.SetValue(DocumentOverviewKeys.範囲_フロア階4, floor_name_arr(floor_pos))
                                    Case 4
                                        _document.Overview.SetValue(DocumentOverviewKeys.範囲_フロア階5, floor_name_arr(floor_pos))
                                End Select
                            Next
                        Case "tenant_name"
                            'テナント(複数)
                            Dim tenant_name_arr As String()
                            ' Tenant names follow the same rule as floor_name: split on 、, with at
                            ' most five pieces stored in order.
                            tenant_name_arr = subNode.InnerText.Split("、")
                            For tenant_pos As Integer = 0 To tenant_name_arr.Length - 1
                                Select Case tenant_pos
                                    Case 0
                                        _document.Overview.SetValue(DocumentOverviewKeys.範囲_テナント階1, tenant_name_arr(tenant_pos))
                                    Case 1
                                        _document.Overview.SetValue(DocumentOverviewKeys.範囲_テナント階2, tenant_name_arr(tenant_pos))
                                    Case 2
                                        _document.Overview.SetValue(DocumentOverviewKeys.範囲_テナント階3, tenant_name_arr(tenant_pos))
                                    Case 3
                                        _document.Overview.SetValue(DocumentOverviewKeys.範囲_テナント階4, tenant_name_arr(tenant_pos))
                                    Case 4
                                        _document.Overview.SetValue(DocumentOverviewKeys.範囲_テナント階5, tenant_name_arr(tenant_pos))
                                End Select
                            Next
                        Case "other_name"
                            'その他
                            Dim others_name_arr As String()
                            ' Other-part names follow the same rule as floor_name: split on 、,
                            ' with at most five pieces stored in order.
                            others_name_arr = subNode.InnerText.Split("、")
                            For other_pos As Integer = 0 To others_name_arr.Length - 1
                                Select Case other_pos
                                    Case 0
                                        _document.Overview.SetValue(DocumentOverviewKeys.範囲_その他階1, others_name_arr(other_pos))
                                    Case 1
                                        _document.Overview.SetValue(DocumentOverviewKeys.範囲_その他階2, others_name_arr(other_pos))
                                    Case 2
                                        _document.Overview.SetValue(DocumentOverviewKeys.範囲_その他階3, others_name_arr(other_pos))
                                    Case 3
                                        _document.Overview.SetValue(DocumentOverviewKeys.範囲_その他階4, others_name_arr(other_pos))
                                    Case 4
                                        _document.Overview.SetValue(DocumentOverviewKeys.範囲_その他階5, others_name_arr(other_pos))
                                End Select
                            Next
                        Case "new_dt"
                            '新築竣工時期
                            _document.TemplateDesign.SetValue(DocumentDesignKeys.第三面_新築竣工時期, subNode.InnerText)
                        Case "renew_dt"
                            '改修竣工時期
                            _document.TemplateDesign.SetValue(DocumentDesignKeys.第三面_改修竣工時期, subNode.InnerText)
                        Case "bikou"
                            ' Unlike the floor lists, remarks split on the ASCII comma. Only the
                            ' first three pieces reach the 備考 line keys.
                            Dim bikouAry As String() = subNode.InnerText.Split(",")
                            For bikouPos As Integer = 0 To bikouAry.Length - 1
                                Select Case bikouPos
                                    Case 0
                                        _document.TemplateDesign.SetValue(DocumentDesignKeys.第三面_備考1行目, bikouAry(bikouPos))
                                    Case 1
                                        _document.TemplateDesign.SetValue(DocumentDesignKeys.第三面_備考2行目, bikouAry(bikouPos))
                                    Case 2
                                        _document.TemplateDesign.SetValue(DocumentDesignKeys.第三面_備考3行目, bikouAry(bikouPos))
                                End Select
                            Next
                        Case "fudosanid"
                            ' Needs at least 18 characters. The first 13 go to the 13-digit key,
                            ' and characters 14 to 17, counted from zero, go to the 4-digit key;
                            ' the character at index 13 and anything after index 17 are not
                            ' stored. For example, "AAAAAAAAAAAAA-BBBB" stores "AAAAAAAAAAAAA" and
                            ' "BBBB". Shorter text writes neither key.
                            If subNode.InnerText.Length >= 18 Then
                                '不動産ID（不動産番号13桁）
                                _document.TemplateDesign.SetValue(DocumentDesignKeys.第三面_不動産ID不動産番号13桁, subNode.InnerText.Substring(0, 13))
                                '不動産ID（特定コード4桁）
                                _document.TemplateDesign.SetValue(DocumentDesignKeys.第三面_不動産ID特定コード4桁, subNode.InnerText.Substring(14, 4))
                            End If
                    End Select
                Next
            Catch ex As Exception
                ' MessageBox.Show is modal, so the import waits until the user closes the dialog.
                ' The method then returns without rethrowing.
                System.Windows.Forms.MessageBox.Show(ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
        End Sub

        ''' <summary>
        ''' Converts the sheet4 choice codes into TemplateDesign flags. Many of them also set a
        ''' matching Overview key to "1". Codes not listed write nothing, and setting one option
        ''' does not write False to its alternatives except in the zeh_v branch.
        ''' </summary>
        Private Sub shinsei_sheet4(ByVal gyomu As Integer, ByVal dataNode As System.Xml.XmlElement)
            Dim heikin As String = ""
            Dim selectValue As String = ""
            For Each subNode As System.Xml.XmlElement In dataNode.ChildNodes
                Select Case subNode.Name
                    Case "youto"
                        ' youto is a positional string in which character n set to "1" writes "1"
                        ' to the nth use key and any other character writes "". These use flags
                        ' hold "1" rather than the "True" used by hani. For example, "100000001"
                        ' marks 住宅 and 工場等.
                        _document.TemplateDesign.SetValue(DocumentDesignKeys.第四面_用途_住宅, CStr(If(Mid(subNode.InnerText, 1, 1) = "1", "1", "")))
                        _document.TemplateDesign.SetValue(DocumentDesignKeys.第四面_用途_事務所等, CStr(If(Mid(subNode.InnerText, 2, 1) = "1", "1", "")))
                        _document.TemplateDesign.SetValue(DocumentDesignKeys.第四面_用途_ホテル等, CStr(If(Mid(subNode.InnerText, 3, 1) = "1", "1", "")))
                        _document.TemplateDesign.SetValue(DocumentDesignKeys.第四面_用途_病院等, CStr(If(Mid(subNode.InnerText, 4, 1) = "1", "1", "")))
                        _document.TemplateDesign.SetValue(DocumentDesignKeys.第四面_用途_百貨店等, CStr(If(Mid(subNode.InnerText, 5, 1) = "1", "1", "")))
                        _document.TemplateDesign.SetValue(DocumentDesignKeys.第四面_用途_学校等, CStr(If(Mid(subNode.InnerText, 6, 1) = "1", "1", "")))

                        _document.TemplateDesign.SetValue(DocumentDesignKeys.第四面_用途_飲食店等, CStr(If(Mid(subNode.InnerText, 7, 1) = "1", "1", "")))
                        _document.TemplateDesign.SetValue(DocumentDesignKeys.第四面_用途_集会所等, CStr(If(Mid(subNode.InnerText, 8, 1) = "1", "1", "")))
                        _document.TemplateDesign.SetValue(DocumentDesignKeys.第四面_用途_工場等, CStr(If(Mid(subNode.InnerText, 9, 1) = "1", "1", "")))
                    ' The element text is not read; the main-use key receives the fixed text shown
                    ' whatever the element contains.
                    Case "main_youto"
                        '第四面_主要用途
                        _document.TemplateDesign.SetValue(DocumentDesignKeys.第四面_主要用途, "一戸建ての住宅")
                    Case "hyouka"
                        For Each hyouka_subNode As System.Xml.XmlElement In subNode.ChildNodes
                            Select Case hyouka_subNode.Name
                                Case "hyouka_h"
                                    ' Codes 1 to 4 each write one TemplateDesign flag as True and
                                    ' the matching Overview key as "1"; the case order 4 before 3
                                    ' does not matter because each case matches one exact text. A
                                    ' second hyouka_h with a different code marks a second option
                                    ' without writing False to the first.
                                    Select Case hyouka_subNode.InnerText
                                        Case "1"
                                            _document.TemplateDesign.SetValue(DocumentDesignKeys.第四面_一次エネルギー消費量_性能基準, True)
                                            _document.Overview.SetValue(DocumentOverviewKeys.一次エネ性能基準, "1")
                                            selectValue = "1"
                                        Case "2"
                                            _document.TemplateDesign.SetValue(DocumentDesignKeys.第四面_一次エネルギー消費量_仕様基準, True)
                                            _document.Overview.SetValue(DocumentOverviewKeys.一次エネ仕様基準, "1")
                                            selectValue = "2"
                                        Case "4"
                                            _document.TemplateDesign.SetValue(DocumentDesignKeys.第四面_一次エネルギー消費量_上記以外, True)
                                            _document.Overview.SetValue(DocumentOverviewKeys.一次エネ国土交通大臣, "1")
                                            selectValue = "4"
                                        Case "3"
                                            _document.TemplateDesign.SetValue(DocumentDesignKeys.第四面_一次エネルギー消費量_誘導仕様基準, True)
                                            _document.Overview.SetValue(DocumentOverviewKeys.一次エネ誘導仕様基準, "1")
                                            selectValue = "3"
                                    End Select
                                ' The free-text method is written to both the TemplateDesign input
                                ' key and the Overview method key.
                                Case "other_h"
                                    _document.TemplateDesign.SetValue(DocumentDesignKeys.第四面_一次エネルギー消費量_上記以外_入力, hyouka_subNode.InnerText)
                                    _document.Overview.SetValue(DocumentOverviewKeys.一次エネ国土交通大臣_方法, hyouka_subNode.InnerText)
                            End Select
                        Next
                    Case "gaihi"
                        For Each gaihi_subNode As System.Xml.XmlElement In subNode.ChildNodes
                            Select Case gaihi_subNode.Name
                                Case "ghyouka_h"
                                    ' Uses the same 1, 2, 4, 3 code order as hyouka_h.
                                    ' setumeisyo_sheet2 writes the same TemplateDesign flags with
                                    ' codes 0 to 3, so the same number can mean a different option
                                    ' there: 1 here sets 性能基準, while 1 in sheet2 sets 仕様基準.
                                    Select Case gaihi_subNode.InnerText
                                        Case "1"
                                            _document.TemplateDesign.SetValue(DocumentDesignKeys.第四面_外皮性能住宅_性能基準, True)
                                            _document.Overview.SetValue(DocumentOverviewKeys.性能基準, "1")
                                            selectValue = "1"
                                        Case "2"
                                            _document.TemplateDesign.SetValue(DocumentDesignKeys.第四面_外皮性能住宅_仕様基準, True)
                                            _document.Overview.SetValue(DocumentOverviewKeys.仕様基準, "1")
                                            selectValue = "2"
                                        Case "4"
                                            _document.TemplateDesign.SetValue(DocumentDesignKeys.第四面_外皮性能住宅_上記以外, True)
                                            _document.Overview.SetValue(DocumentOverviewKeys.国土交通大臣, "1")
                                            selectValue = "4"
                                        Case "3"
                                            _document.TemplateDesign.SetValue(DocumentDesignKeys.第四面_外皮性能住宅_誘導仕様基準, True)
                                            _document.Overview.SetValue(DocumentOverviewKeys.誘導仕様基準, "1")
                                            selectValue = "3"
                                    End Select
                                Case "gother_h"
                                    ' The free text goes to both documents' keys; the setumeisyo
                                    ' path writes only the TemplateDesign one.
                                    _document.TemplateDesign.SetValue(DocumentDesignKeys.第四面_外皮性能住宅_上記以外_入力, gaihi_subNode.InnerText)
                                    _document.Overview.SetValue(DocumentOverviewKeys.国土交通大臣_方法, gaihi_subNode.InnerText)
                            End Select
                        Next
                    Case "zeh_v"
                        ' Code 5 marks both "not stated" keys and writes False to every ZEH mark
                        ' key. Every other text, including an empty element or an unknown code,
                        ' goes to Case Else and marks 記載する in the Overview before the inner code
                        ' test.
                        Select Case subNode.InnerText
                            Case "5"
                                _document.Overview.SetValue(DocumentOverviewKeys.ゼロエネ_記載しない, "1")
                                '7)ゼロエネ対象住宅の評価に関する事項
                                _document.TemplateDesign.SetValue(DocumentDesignKeys.第四面_ゼロエネ_記載しない, True)
                                'ZEHマークの表示に関する事項
                                _document.TemplateDesign.SetValue(DocumentDesignKeys.第四面_ZEHマークに関する事項_記載しない, True)
                                ' These explicit False writes undo mark flags that an earlier
                                ' zeh_v element may have set True.
                                _document.TemplateDesign.SetValue(DocumentDesignKeys.第四面_ZEHマークに関する事項_ZEH, False)
                                _document.TemplateDesign.SetValue(DocumentDesignKeys.第四面_ZEHマークに関する事項_Nearly_ZEH, False)
                                _document.TemplateDesign.SetValue(DocumentDesignKeys.第四面_ZEHマークに関する事項_ZEH_Oriented, False)
                                _document.TemplateDesign.SetValue(DocumentDesignKeys.第四面_ZEH_Orientedの要件に適合する, False)
                            Case Else
                                ' This Overview flag is written for any text other than 5, even a
                                ' code that the inner Select does not list.
                                _document.Overview.SetValue(DocumentOverviewKeys.ゼロエネ_記載する, "1")

                                Select Case subNode.InnerText
                                    ' Code 0 marks only the TemplateDesign 記載する flag and writes no
                                    ' ZEH mark keys.
                                    Case "0"
                                        '7)ゼロエネ対象住宅の評価に関する事項
                                        _document.TemplateDesign.SetValue(DocumentDesignKeys.第四面_ゼロエネ_記載する, True)
                                    ' Codes 1 and 2 each make exactly one ZEH mark key True and
                                    ' write False to the others. Both also write "1" to the
                                    ' Overview 全量売電 key, which code 3 does not write.
                                    Case "1"
                                        _document.TemplateDesign.SetValue(DocumentDesignKeys.第四面_ゼロエネ_ZEH, True)
                                        _document.Overview.SetValue(DocumentOverviewKeys.ZEH_ZEH, "1")
                                        'ZEHマークの表示に関する事項
                                        _document.TemplateDesign.SetValue(DocumentDesignKeys.第四面_ZEHマークに関する事項_記載しない, False)
                                        _document.TemplateDesign.SetValue(DocumentDesignKeys.第四面_ZEHマークに関する事項_ZEH, True)
                                        _document.TemplateDesign.SetValue(DocumentDesignKeys.第四面_ZEHマークに関する事項_Nearly_ZEH, False)
                                        _document.TemplateDesign.SetValue(DocumentDesignKeys.第四面_ZEHマークに関する事項_ZEH_Oriented, False)
                                        _document.TemplateDesign.SetValue(DocumentDesignKeys.第四面_ZEH_Orientedの要件に適合する, False)


                                        '参考情報 全量売電 20160429
                                        _document.Overview.SetValue(DocumentOverviewKeys.ゼロエネ_全量売電, "1")

                                    Case "2"
                                        _document.TemplateDesign.SetValue(DocumentDesignKeys.第四面_ゼロエネ_ZEH_Nearly, True)
                                        _document.Overview.SetValue(DocumentOverviewKeys.ZEH_Neary, "1")
                                        'ZEHマークの表示に関する事項
                                        _document.TemplateDesign.SetValue(DocumentDesignKeys.第四面_ZEHマークに関する事項_記載しない, False)
                                        _document.TemplateDesign.SetValue(DocumentDesignKeys.第四面_ZEHマークに関する事項_ZEH, False)
                                        _document.TemplateDesign.SetValue(DocumentDesignKeys.第四面_ZEHマークに関する事項_Nearly_ZEH, True)
                                        _document.TemplateDesign.SetValue(DocumentDesignKeys.第四面_ZEHマークに関する事項_ZEH_Oriented, False)
                                        _document.TemplateDesign.SetValue(DocumentDesignKeys.第四面_ZEH_Orientedの要件に適合する, False)


                                        '参考情報 全量売電 20160429
                                        _document.Overview.SetValue(DocumentOverviewKeys.ゼロエネ_全量売電, "1")
                                    Case "3"
                                        ' Code 3 is the only code that writes True to the Oriented
                                        ' requirement key alongside its mark.
                                        _document.TemplateDesign.SetValue(DocumentDesignKeys.第四面_ゼロエネ_ZEH_Oriented, True)
                                        _document.Overview.SetValue(DocumentOverviewKeys.ZEH_Oriented, "1")
                                        'ZEHマークの表示に関する事項
                                        _document.TemplateDesign.SetValue(DocumentDesignKeys.第四面_ZEHマークに関する事項_記載しない, False)
                                        _document.TemplateDesign.SetValue(DocumentDesignKeys.第四面_ZEHマークに関する事項_ZEH, False)
                                        _document.TemplateDesign.SetValue(DocumentDesignKeys.第四面_ZEHマークに関する事項_Nearly_ZEH, False)
                                        _document.TemplateDesign.SetValue(DocumentDesignKeys.第四面_ZEHマークに関する事項_ZEH_Oriented, True)
                                        _document.TemplateDesign.SetValue(DocumentDesignKeys.第四面_ZEH_Orientedの要件に適合する, True)
                                    ' Codes 6 to 9 set only their own ゼロエネ flag and write no ZEH
                                    ' mark or Overview keys.
                                    Case "6"
                                        _document.TemplateDesign.SetValue(DocumentDesignKeys.第四面_ゼロエネ_ZEH_M, True)
                                    Case "7"
                                        _document.TemplateDesign.SetValue(DocumentDesignKeys.第四面_ゼロエネ_ZEH_M_Nearly, True)
                                    Case "8"
                                        _document.TemplateDesign.SetValue(DocumentDesignKeys.第四面_ゼロエネ_ZEH_M_Ready, True)
                                    Case "9"
                                        _document.TemplateDesign.SetValue(DocumentDesignKeys.第四面_ゼロエネ_ZEH_M_Oriented, True)
                                End Select
                        End Select
                    Case "info_v" '一次申込書生成Phase3
                        ' Each code sets two related flags together. Any other text sets neither.
                        Select Case subNode.InnerText
                            Case "1"
                                _document.TemplateDesign.SetValue(DocumentDesignKeys.第四面_参考_記載なし, True)
                                _document.TemplateDesign.SetValue(DocumentDesignKeys.第四面_二次エネルギー消費量等に関する項目以外の情報_記載しない, True)
                            Case "2"
                                _document.TemplateDesign.SetValue(DocumentDesignKeys.第四面_参考_別紙による, True)
                                _document.TemplateDesign.SetValue(DocumentDesignKeys.第四面_二次エネルギー消費量等に関する項目以外の情報_別紙による, True)
                        End Select
                    Case "zeh_k"
                        ' Stored as the raw text rather than converted to a Boolean.
                        _document.TemplateDesign.SetValue(DocumentDesignKeys.第四面_戸建_ZEH_Oriented, subNode.InnerText)
                    Case "zeh_ori_f"
                        ' Codes 1 and 2 each write one Overview key as "1" and one TemplateDesign
                        ' flag as True; other texts write nothing.
                        Select Case subNode.InnerText
                            Case "1"
                                _document.Overview.SetValue(DocumentOverviewKeys.ZEHOriented_都市部狭小地, "1")
                                _document.TemplateDesign.SetValue(DocumentDesignKeys.第四面_戸建_都市部狭小地, True)
                            Case "2"
                                _document.Overview.SetValue(DocumentOverviewKeys.ZEHOriented_多雪地域, "1")
                                _document.TemplateDesign.SetValue(DocumentDesignKeys.第四面_戸建_多雪地域, True)
                        End Select
                    Case "ene_exist"
                        ' Only 1 and 2 are recognised, each setting one flag True. Neither writes
                        ' False to the other, and the same holds for the other two-code choices
                        ' below.
                        Select Case subNode.InnerText
                            Case "1"
                                _document.TemplateDesign.SetValue(DocumentDesignKeys.第四面_再エネ設備の有無_有, True)
                            Case "2"
                                _document.TemplateDesign.SetValue(DocumentDesignKeys.第四面_再エネ設備の有無_無, True)
                        End Select
                    Case "ene_setsubi"
                        ' A comma-separated list of equipment codes, order-independent. "1,4"
                        ' marks 太陽光発電設備 and 木質燃料ストーブ, and duplicates just set the same flag again.
                        ' A code with surrounding spaces, such as " 1", matches no case and is
                        ' skipped.
                        Dim ekArr As String() = subNode.InnerText.Split(",")
                        For ap As Integer = 0 To ekArr.Length - 1
                            Select Case ekArr(ap)
                                Case "1"
                                    _document.TemplateDesign.SetValue(DocumentDesignKeys.第四面_再エネ設備の種類_太陽光発電設備, True)
                                Case "2"
                                    _document.TemplateDesign.SetValue(DocumentDesignKeys.第四面_再エネ設備の種類_太陽熱利用設備, True)
                                Case "3"
                                    _document.TemplateDesign.SetValue(DocumentDesignKeys.第四面_再エネ設備の種類_その他, True)
                                Case "4"
                                    _document.TemplateDesign.SetValue(DocumentDesignKeys.第四面_再エネ設備の種類_木質燃料ストーブ, True)
                            End Select
                        Next
                    Case "ene_other"
                        ' Copied verbatim into the free-text input for the その他 equipment type.
                        _document.TemplateDesign.SetValue(DocumentDesignKeys.第四面_再エネ設備の種類_その他_入力, subNode.InnerText)
                    Case "ene_youryou_h"
                        Select Case subNode.InnerText
                            Case "1"
                                _document.TemplateDesign.SetValue(DocumentDesignKeys.第四面_再エネ設備の容量の表示_Yes, True)
                            Case "2"
                                _document.TemplateDesign.SetValue(DocumentDesignKeys.第四面_再エネ設備の容量の表示_No, True)
                        End Select
                    Case "ene_youryou"
                        ' Capacity is stored as text without a numeric check.
                        _document.TemplateDesign.SetValue(DocumentDesignKeys.第四面_再エネ設備の容量, subNode.InnerText)
                    Case "ene_mlt"
                        Select Case subNode.InnerText
                            Case "1"
                                _document.TemplateDesign.SetValue(DocumentDesignKeys.第四面_エネルギー消費性能の多段階表示_4段階, True)
                            Case "2"
                                _document.TemplateDesign.SetValue(DocumentDesignKeys.第四面_エネルギー消費性能の多段階表示_6段階, True)
                        End Select
                    Case "meyasu_h"
                        Select Case subNode.InnerText
                            Case "1"
                                _document.TemplateDesign.SetValue(DocumentDesignKeys.第四面_目安光熱費の表示_希望する, True)
                            Case "2"
                                _document.TemplateDesign.SetValue(DocumentDesignKeys.第四面_目安光熱費の表示_希望しない, True)
                        End Select
                    Case "gas"
                        Select Case subNode.InnerText
                            Case "1"
                                _document.TemplateDesign.SetValue(DocumentDesignKeys.第四面_ガス設備の選択_都市ガス, True)
                            Case "2"
                                _document.TemplateDesign.SetValue(DocumentDesignKeys.第四面_ガス設備の選択_LPガス, True)
                        End Select
                End Select
            Next
        End Sub

        ''' <summary>
        ''' Reads the application options: nameplates, billing and contact details, publication
        ''' consent, joint applications, issue data and the fuel-economy request. Inside plate, the
        ''' local flags paper and sougoumon remember whether soufu or atesaki was seen last, and
        ''' that choice decides where later kaisya and syozoku values go, so child order changes the
        ''' result.
        ''' </summary>
        Private Sub shinsei_mousikomi(ByVal gyomu As Integer, ByVal dataNode As System.Xml.XmlElement)
            ' Initialised False and not reassigned in this method, so the koufu_name branch below
            ' runs whenever its text is non-blank.
            Dim modifyMode As Boolean = False
            Dim minseiB As Boolean = False      '一次B
            Dim minseiRisapi As Boolean = False '併願申請有
            ' paper and sougoumon start False, so kaisya or syozoku appearing before any soufu or
            ' atesaki element writes nothing.
            Dim paper As Boolean = False
            Dim sougoumon As Boolean = False     '総合検討が要る
            For Each subNode As System.Xml.XmlElement In dataNode.ChildNodes
                Select Case subNode.Name
                    Case "plate"
                        For Each plateNode As System.Xml.XmlElement In subNode.ChildNodes
                            Select Case plateNode.Name
                                Case "plate_v"
                                    Select Case plateNode.InnerText
                                        Case "0"
                                            _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書_プレート希望しない, True)
                                        Case "1"
                                            _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書_プレート希望する, True)
                                    End Select
                                ' These size elements are matched and ignored; the quantities come
                                ' from plate_num instead.
                                Case "plate_A6"
                                Case "plate_B6"
                                Case "plate_B5"
                                Case "plate_A4"
                                Case "plate_A3"
                                Case "plate_num"
                                    ' idx1 counts the position in the comma-separated list, and
                                    ' each position writes the same text to a pair of twin keys,
                                    ' 申込書_ and 申込書プレート_.
                                    Dim idx1 As Integer = 0
                                    ' For example, "2,0,1" writes 2 to the stainless A6 pair, 0 to
                                    ' B6 and 1 to B5. Empty pieces write "", and pieces past the
                                    ' 23rd (index 22) are ignored.
                                    For Each ap As String In plateNode.InnerText.Split(",")
                                        Select Case idx1
                                            Case 0
                                                _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書_室内用ステンレスＡ６_数量, ap)
                                                _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書プレート_室内用ステンレスＡ６_数量, ap)
                                            Case 1
                                                _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書_室内用ステンレスＢ６_数量, ap)
                                                _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書プレート_室内用ステンレスＢ６_数量, ap)
                                            Case 2
                                                _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書_室内用ステンレスＢ５_数量, ap)
                                                _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書プレート_室内用ステンレスＢ５_数量, ap)
                                            Case 3
                                                _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書_室内用アクリルＡ６表_数量, ap)
                                                _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書プレート_室内用アクリルＡ６表_数量, ap)
                                            Case 4
                                                _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書_室内用アクリルＡ６立_数量, ap)
                                                _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書プレート_室内用アクリルＡ６立_数量, ap)
                                            Case 5
                                                _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書_室内用アクリルＢ６表_数量, ap)
                                                _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書プレート_室内用アクリルＢ６表_数量, ap)
                                            Case 6
                                                _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書_室内用アクリルＢ６立_数量, ap)
                                                _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書プレート_室内用アクリルＢ６立_数量, ap)
                                            Case 7
                                                _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書_室内用アクリルＢ５表_数量, ap)
                                                _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書プレート_室内用アクリルＢ５表_数量, ap)
                                            Case 8
                                                _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書_室内用アクリルＢ５立_数量, ap)
                                                _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書プレート_室内用アクリルＢ５立_数量, ap)
                                            Case 9
                                                _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書_屋内用アクリルＡ４表_数量, ap)
                                                _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書プレート_屋内用アクリルＡ４表_数量, ap)
                                            Case 10
                                                _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書_屋内用アクリルＡ４立_数量, ap)
                                                _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書プレート_屋内用アクリルＡ４立_数量, ap)
                                            Case 11
                                                _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書_屋内用アクリルＡ３表_数量, ap)
                                                _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書プレート_屋内用アクリルＡ３表_数量, ap)
                                            Case 12
                                                _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書_屋内用アクリルＡ３立_数量, ap)
                                                _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書プレート_屋内用アクリルＡ３立_数量, ap)
                                            Case 13
                                                _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書_屋外対応シルバーＡ４_数量, ap)
                                                _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書プレート_屋外対応シルバーＡ４_数量, ap)
                                            Case 14
                                                _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書_屋外対応シルバーＡ３_数量, ap)
                                                _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書プレート_屋外対応シルバーＡ３_数量, ap)
                                            Case 15
                                                _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書_屋外対応ホワイトＡ４_数量, ap)
                                                _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書プレート_屋外対応ホワイトＡ４_数量, ap)
                                            Case 16
                                                _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書_屋外対応ホワイトＡ３_数量, ap)
                                                _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書プレート_屋外対応ホワイトＡ３_数量, ap)
                                            Case 17
                                                _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書_ステッカーＡ６_数量, ap)
                                                _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書プレート_ステッカーＡ６_数量, ap)
                                            Case 18
                                                _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書_ステッカーＢ６_数量, ap)
                                                _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書プレート_ステッカーＢ６_数量, ap)
                                            Case 19
                                                _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書_ステッカーＢ５_数量, ap)
                                                _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書プレート_ステッカーＢ５_数量, ap)
                                            Case 20
                                                _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書_ステッカー省略版縦長_数量, ap)
                                                _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書プレート_ステッカー省略版縦長_数量, ap)
                                            Case 21
                                                _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書_ステッカー省略版四角_数量, ap)
                                                _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書プレート_ステッカー省略版四角_数量, ap)
                                            Case 22
                                                _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書_ステッカー省エネ性能_数量, ap)
                                                _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書プレート_ステッカー省エネ性能_数量, ap)
                                        End Select
                                        ' The increment comes after the Select, so the first piece
                                        ' is handled as index 0.
                                        idx1 += 1
                                    Next
                                Case "plate_soufu"
                                    ' Each code sets the matching flag in both twin key families
                                    ' so the two forms agree.
                                    Select Case plateNode.InnerText
                                        Case "0"
                                            _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書プレート_送付先_申請者, True)
                                            _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書_プレート送付先_申請者, True)
                                        Case "1"
                                            _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書プレート_送付先_代理者, True)
                                            _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書_プレート送付先_代理者, True)
                                        Case "2"
                                            _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書プレート_送付先_その他, True)
                                            _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書_プレート送付先_その他, True)
                                    End Select
                                Case "plate_other"
                                    _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書プレート_送付先_その他直接入力, plateNode.InnerText)
                                Case "soufu" '請求書送付先
                                    ' Codes 0 to 5 choose the billing destination. Whatever the
                                    ' code, the branch ends by switching the mode to the
                                    ' destination side.
                                    Select Case plateNode.InnerText
                                        Case "0"
                                            _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書_請求書送付先_申請者, True)
                                        Case "1"
                                            _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書_請求書送付先_代理者, True)
                                        Case "2"
                                            _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書_請求書送付先_その他, True)
                                        Case "3"
                                            _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書_請求書送付先_建築主, True)
                                        Case "4"
                                            _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書_請求書送付先_設計者, True)
                                        Case "5"
                                            _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書_請求書送付先_工事施工者, True)
                                    End Select
                                    ' From here on, kaisya and syozoku go to the 請求書送付先 keys until
                                    ' an atesaki element switches the mode.
                                    paper = True
                                    sougoumon = False
                                Case "kaisya"
                                    ' The mode set by the last soufu or atesaki routes this value.
                                    ' For the order soufu, kaisya, atesaki, kaisya, the first
                                    ' kaisya goes to 請求書送付先_会社名 and the second to 請求書宛先_会社名.
                                    If paper Then
                                        _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書_請求書送付先_会社名, plateNode.InnerText)
                                    ElseIf sougoumon Then
                                        _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書_請求書宛先_会社名, plateNode.InnerText)
                                    End If
                                Case "syozoku"
                                    If paper Then
                                        _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書_請求書送付先_所属, plateNode.InnerText)
                                    ElseIf sougoumon Then
                                        _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書_請求書宛先_所属, plateNode.InnerText)
                                    End If
                                Case "atesaki" ' 請求書宛先
                                    Select Case plateNode.InnerText
                                        Case "0"
                                            _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書_請求書宛先_4と同じ, True)
                                        Case "1"
                                            _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書_請求書宛先_申請者, True)
                                        Case "2"
                                            _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書_請求書宛先_代理者, True)
                                        Case "3"
                                            _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書_請求書宛先_その他, True)
                                    End Select
                                    ' After atesaki, kaisya and syozoku go to the 請求書宛先 keys, and
                                    ' the s_ fields below stop writing.
                                    paper = False
                                    sougoumon = True
                                Case "s_kaisya"
                                    If paper Then
                                        ' The s_ fields are written only in destination mode and
                                        ' only when the trimmed text is non-empty, so blanks never
                                        ' write. The stored value keeps its original spacing.
                                        ' s_kaisya and s_syozoku target the same keys as kaisya
                                        ' and syozoku in that mode, so whichever comes later is
                                        ' written last.
                                        If plateNode.InnerText.Trim.Length > 0 Then
                                            _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書_請求書送付先_会社名, plateNode.InnerText)
                                        End If
                                    End If
                                Case "s_syozoku"
                                    If paper Then
                                        If plateNode.InnerText.Trim.Length > 0 Then
                                            _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書_請求書送付先_所属, plateNode.InnerText)
                                        End If
                                    End If
                                Case "s_name"
                                    If paper Then
                                        If plateNode.InnerText.Trim.Length > 0 Then
                                            _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書_請求書送付先_氏名, plateNode.InnerText)
                                        End If
                                    End If
                                Case "s_zip"
                                    If paper Then
                                        If plateNode.InnerText.Trim.Length > 0 Then
                                            _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書_請求書送付先_住所上段, plateNode.InnerText)
                                        End If
                                    End If
                                Case "s_address1"
                                    If paper Then
                                        If plateNode.InnerText.Trim.Length > 0 Then
                                            _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書_請求書送付先_住所中段, plateNode.InnerText)
                                        End If
                                    End If
                                Case "s_tel"
                                    If paper Then
                                        If plateNode.InnerText.Trim.Length > 0 Then
                                            _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書_請求書送付先_電話番号, plateNode.InnerText)
                                        End If
                                    End If
                                Case "a_kaisya"
                                    ' The a_ fields ignore the mode flags: any non-blank value is
                                    ' written to the 請求書宛先 keys wherever it appears among the
                                    ' plate children.
                                    If plateNode.InnerText.Trim.Length > 0 Then
                                        _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書_請求書宛先_会社名, plateNode.InnerText)
                                    End If
                                Case "a_syozoku"
                                    If plateNode.InnerText.Trim.Length > 0 Then
                                        _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書_請求書宛先_所属, plateNode.InnerText)
                                    End If
                                Case "a_name"
                                    If plateNode.InnerText.Trim.Length > 0 Then
                                        _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書_請求書宛先_氏名, plateNode.InnerText)
                                    End If
                                Case "renrakusaki"
                                    ' Codes 0 and 1 each set one application-method flag; other
                                    ' texts write nothing.
                                    Select Case plateNode.InnerText
                                        Case "0"
                                            _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書_申請の方法_電子申請, True)
                                        Case "1"
                                            _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書_申請の方法_紙による申請, True)
                                    End Select
                                Case "r_kaisya"
                                    ' The r_ contact fields are written only when the trimmed text
                                    ' is non-empty, and the untrimmed text is what gets stored.
                                    If plateNode.InnerText.Trim.Length > 0 Then
                                        _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書_審査結果の連絡先_会社, plateNode.InnerText)
                                    End If
                                Case "r_syozoku"
                                    If plateNode.InnerText.Trim.Length > 0 Then
                                        _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書_審査結果の連絡先_所属, plateNode.InnerText)
                                    End If
                                Case "r_name"
                                    If plateNode.InnerText.Trim.Length > 0 Then
                                        _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書_審査結果の連絡先_氏名, plateNode.InnerText)
                                    End If
                                Case "r_mail"
                                    If plateNode.InnerText.Trim.Length > 0 Then
                                        _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書_審査結果の連絡先_MAIL, plateNode.InnerText)
                                    End If
                            End Select
                        Next
                    Case "home_page"
                        For Each hpNode As System.Xml.XmlElement In subNode.ChildNodes
                            Select Case hpNode.Name
                                Case "hp_tname" '掲載承諾書第二面
                                    ' Codes 0 and 1 set the public or non-public flag for the
                                    ' building name.
                                    Select Case hpNode.InnerText
                                        Case "0"
                                            _document.TemplateDesign.SetValue(DocumentDesignKeys.掲載承諾書第二面_建築物名称_公開, True)
                                        Case "1"
                                            _document.TemplateDesign.SetValue(DocumentDesignKeys.掲載承諾書第二面_建築物名称_非公開, True)
                                    End Select
                                Case "hp_kou"
                                    ' Codes 0 to 3 map to four exclusive publication choices for
                                    ' the applicant name; the designer and constructor elements
                                    ' below use the same code scheme.
                                    Select Case hpNode.InnerText
                                        Case "0"
                                            _document.TemplateDesign.SetValue(DocumentDesignKeys.掲載承諾書第二面_申請者名_公開_氏名と名称, True)
                                        Case "1"
                                            _document.TemplateDesign.SetValue(DocumentDesignKeys.掲載承諾書第二面_申請者名_公開_氏名のみ, True)
                                        Case "2"
                                            _document.TemplateDesign.SetValue(DocumentDesignKeys.掲載承諾書第二面_申請者名_公開_名称のみ, True)
                                        Case "3"
                                            _document.TemplateDesign.SetValue(DocumentDesignKeys.掲載承諾書第二面_申請者名_非公開, True)
                                    End Select
                                Case "koukai"
                                    ' The name to publish is copied verbatim, even when empty.
                                    _document.TemplateDesign.SetValue(DocumentDesignKeys.掲載承諾書第二面_申請者名_公開する名称, hpNode.InnerText)
                                Case "hp_sekkei"
                                    Select Case hpNode.InnerText
                                        Case "0"
                                            _document.TemplateDesign.SetValue(DocumentDesignKeys.掲載承諾書第二面_設計者名_公開_氏名と名称, True)
                                        Case "1"
                                            _document.TemplateDesign.SetValue(DocumentDesignKeys.掲載承諾書第二面_設計者名_公開_氏名のみ, True)
                                        Case "2"
                                            _document.TemplateDesign.SetValue(DocumentDesignKeys.掲載承諾書第二面_設計者名_公開_名称のみ, True)
                                        Case "3"
                                            _document.TemplateDesign.SetValue(DocumentDesignKeys.掲載承諾書第二面_設計者名_非公開, True)
                                    End Select
                                Case "koukai_sekkei"
                                    _document.TemplateDesign.SetValue(DocumentDesignKeys.掲載承諾書第二面_設計者名_公開する名称, hpNode.InnerText)
                                Case "hp_sekou"
                                    Select Case hpNode.InnerText
                                        Case "0"
                                            _document.TemplateDesign.SetValue(DocumentDesignKeys.掲載承諾書第二面_工事施工者_公開_氏名と名称, True)
                                        Case "1"
                                            _document.TemplateDesign.SetValue(DocumentDesignKeys.掲載承諾書第二面_工事施工者_公開_氏名のみ, True)
                                        Case "2"
                                            _document.TemplateDesign.SetValue(DocumentDesignKeys.掲載承諾書第二面_工事施工者_公開_名称のみ, True)
                                        Case "3"
                                            _document.TemplateDesign.SetValue(DocumentDesignKeys.掲載承諾書第二面_工事施工者_非公開, True)
                                    End Select
                                Case "koukai_sekou"
                                    _document.TemplateDesign.SetValue(DocumentDesignKeys.掲載承諾書第二面_工事施工者_公開する名称, hpNode.InnerText)
                                Case "hp_appeal"
                                    ' Only code 0 is recognised; any other text writes nothing.
                                    Select Case hpNode.InnerText
                                        Case "0"
                                            _document.TemplateDesign.SetValue(DocumentDesignKeys.掲載承諾書第二面_アピールポイント_公開, True)
                                    End Select
                                Case "appeal"
                                    _document.TemplateDesign.SetValue(DocumentDesignKeys.掲載承諾書第二面_アピールポイント記入欄, hpNode.InnerText)
                            End Select
                        Next
                    Case "heigan"
                        For Each heiganNode As System.Xml.XmlElement In subNode.ChildNodes
                            Select Case heiganNode.Name
                                Case "h_heigan"
                                    ' Codes 0 and 1 set the 無 and 有 flags respectively.
                                    Select Case heiganNode.InnerText
                                        Case "0"
                                            _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書_併願申請_無, True)
                                        Case "1"
                                            _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書_併願申請_有, True)
                                    End Select
                                Case "h_heigan_p"
                                    ' Code 1 writes an empty string to 併願業務, while codes 2 to 5
                                    ' each write a fixed label for the joint application; other
                                    ' codes leave the key unwritten.
                                    Select Case heiganNode.InnerText
                                        Case "1"
                                            '併願申請有　項目
                                            minseiB = True
                                            _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書_併願申請_有_併願業務, "")
                                        Case "2"
                                            '併願申請有　項目
                                            minseiRisapi = True
                                            _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書_併願申請_有_併願業務, "長期優良住宅")
                                        Case "3"
                                            '併願申請有　項目
                                            minseiRisapi = True
                                            _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書_併願申請_有_併願業務, "低炭素認定")
                                        Case "4"
                                            '併願申請有　項目
                                            minseiRisapi = True
                                            _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書_併願申請_有_併願業務, "性能向上計画認定")
                                        Case "5"
                                            '併願申請有　項目
                                            minseiRisapi = True
                                            _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書_併願申請_有_併願業務, "基準適合認定")
                                    End Select
                                Case "k_heigan"
                                    ' Codes 0 and 1 set the 無 and 有 flags for the 非住宅確認 joint
                                    ' application.
                                    Select Case heiganNode.InnerText
                                        Case "0"
                                            _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書_併願申請_非住宅確認_無, True)
                                        Case "1"
                                            _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書_併願申請_非住宅確認_有, True)
                                    End Select
                                Case "k_heigan_no"
                                    ' The number is copied verbatim, even when empty, unlike the
                                    ' h_heigan number fields, which skip blanks.
                                    _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書_併願申請_非住宅確認番号, heiganNode.InnerText)
                                Case "b_heigan"
                                    Select Case heiganNode.InnerText
                                        Case "0"
                                            _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書_併願申請_非住宅併願確認以外_無, True)
                                        Case "1"
                                            _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書_併願申請_非住宅併願確認以外_有, True)
                                    End Select

                                Case "h_heigan_hc"
                                    ' Each joint type comes as a trio of elements: a checkbox,
                                    ' where only "1" sets its flag True, then a number and an
                                    ' application date. The number and date are written only when
                                    ' their trimmed text is non-empty.
                                    Select Case heiganNode.InnerText
                                        Case "1"
                                            _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書_併願_住宅性能評価, True)
                                    End Select
                                Case "h_heigan_h"
                                    If heiganNode.InnerText.Trim.Length > 0 Then
                                        _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書_併願_住宅性能評価番号, heiganNode.InnerText)
                                    End If
                                Case "h_heigan_hdt"
                                    If heiganNode.InnerText.Trim.Length > 0 Then
                                        _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書_併願_住宅性能評価申請日, heiganNode.InnerText)
                                    End If
                                Case "h_heigan_lc"
                                    Select Case heiganNode.InnerText
                                        Case "1"
                                            _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書_併願_長期, True)
                                    End Select
                                Case "h_heigan_l"
                                    If heiganNode.InnerText.Trim.Length > 0 Then
                                        _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書_併願_長期番号, heiganNode.InnerText)
                                    End If
                                Case "h_heigan_ldt"
                                    If heiganNode.InnerText.Trim.Length > 0 Then
                                        _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書_併願_長期申請日, heiganNode.InnerText)
                                    End If
                                Case "h_heigan_cc"
                                    Select Case heiganNode.InnerText
                                        Case "1"
                                            _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書_併願_低炭素, True)
                                    End Select
                                Case "h_heigan_c"
                                    If heiganNode.InnerText.Trim.Length > 0 Then
                                        _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書_併願_低炭素番号, heiganNode.InnerText)
                                    End If
                                Case "h_heigan_cdt"
                                    If heiganNode.InnerText.Trim.Length > 0 Then
                                        _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書_併願_低炭素申請日, heiganNode.InnerText)
                                    End If
                                Case "h_heigan_ic"
                                    Select Case heiganNode.InnerText
                                        Case "1"
                                            _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書_併願_性能向上, True)
                                    End Select
                                Case "h_heigan_i"
                                    If heiganNode.InnerText.Trim.Length > 0 Then
                                        _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書_併願_性能向上番号, heiganNode.InnerText)
                                    End If
                                Case "h_heigan_idt"
                                    If heiganNode.InnerText.Trim.Length > 0 Then
                                        _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書_併願_性能向上申請日, heiganNode.InnerText)
                                    End If
                                Case "h_heigan_ec"
                                    Select Case heiganNode.InnerText
                                        Case "1"
                                            _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書_併願_省エネ適判, True)
                                    End Select
                                Case "h_heigan_e"
                                    If heiganNode.InnerText.Trim.Length > 0 Then
                                        _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書_併願_省エネ適判番号, heiganNode.InnerText)
                                    End If
                                Case "h_heigan_edt"
                                    If heiganNode.InnerText.Trim.Length > 0 Then
                                        _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書_併願_省エネ適判申請日, heiganNode.InnerText)
                                    End If
                                Case "PaperPublishing"

                                    Select Case heiganNode.InnerText
                                        Case "0"
                                            _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書_室内用ステンレスＡ６_数量, True)
                                        Case "1"
                                            _document.TemplateDesign.SetValue(DocumentDesignKeys.申込書_室内用ステンレスＢ６_数量, True)
                                    End Select
                            End Select
                        Next
                    Case "info"
                        ' Copied verbatim into the reference-information key.
                        _document.TemplateDesign.SetValue(DocumentDesignKeys.第四面参考情報_参考情報, subNode.InnerText)
                    Case "koufu_no"
                        ' The blank test uses trimmed text, but the stored value keeps its
                        ' surrounding spaces.
                        If subNode.InnerText.Trim.Length > 0 Then
                            _document.TemplateDesign.SetValue(DocumentDesignKeys.変更第一面一名_交付番号, subNode.InnerText)
                        End If
                    Case "koufu_date"
                        If subNode.InnerText.Trim.Length > 0 Then
                            ' The issue date goes into the Alteration section as text, with no
                            ' date parsing.
                            _document.Alteration.SetValue(DocumentAlterationKeys.BELS_評価書交付年月日, subNode.InnerText)
                        End If
                    Case "koufu_name"
                        ' A non-blank name is written both as the evaluation issuer and as the ZEH
                        ' mark evaluating body.
                        If Not modifyMode Then
                            If subNode.InnerText.Trim.Length > 0 Then
                                _document.Alteration.SetValue(DocumentAlterationKeys.BELS_評価書交付者, subNode.InnerText)
                                _document.Alteration.SetValue(DocumentAlterationKeys.ZEHマーク_指定評価機関名称, subNode.InnerText)
                            End If
                        End If

                    Case "henkou"
                        If subNode.InnerText.Trim.Length > 0 Then
                            ' Splits on 、 and keeps only the first piece, so "A、B" stores "A". A
                            ' blank element writes nothing at all.
                            Dim henkouAry As String() = subNode.InnerText.Split("、")
                            For p As Integer = 0 To henkouAry.Length - 1
                                Select Case p
                                    Case 0
                                        _document.TemplateDesign.SetValue(DocumentDesignKeys.変更第一面一名_変更の概要, henkouAry(p))
                                End Select
                            Next
                        End If
                    Case "nenpi_v"
                        ' Both keys are written on every path, so they always hold opposite
                        ' values. Only "1" requests the report; "0", an empty element or any other
                        ' text writes 希望しない = "1".
                        If subNode.InnerText = "1" Then
                            _document.Overview.SetValue(DocumentOverviewKeys.燃費通信簿_希望する, "1")
                            _document.Overview.SetValue(DocumentOverviewKeys.燃費通信簿_希望しない, "0")
                        Else
                            _document.Overview.SetValue(DocumentOverviewKeys.燃費通信簿_希望する, "0")
                            _document.Overview.SetValue(DocumentOverviewKeys.燃費通信簿_希望しない, "1")
                        End If

                End Select
            Next
        End Sub

        ''' <summary>
        ''' Only sheet2 is handled; other sheets in the setumeisyo section are skipped. gyomu is
        ''' passed to the sheet handler and returned as it was set here.
        ''' </summary>
        Private Function setumeisyo(ByVal categoryNode As System.Xml.XmlElement) As Integer
            Dim gyomu As Integer = 0
            For Each sheetNode As System.Xml.XmlElement In categoryNode.ChildNodes
                Select Case sheetNode.Name
                    Case "sheet2"
                        setumeisyo_sheet2(gyomu, sheetNode)
                    Case Else

                End Select
            Next
            Return gyomu
        End Function

        ''' <summary>
        ''' Copies the envelope and energy design values of sheet2 into TemplateDesign. Its envelope
        ''' choice codes reuse the flag keys of shinsei_sheet4 but with different numbers.
        ''' </summary>
        Private Sub setumeisyo_sheet2(ByVal gyomu As Integer, ByVal dataNode As System.Xml.XmlElement)
            For Each subNode As System.Xml.XmlElement In dataNode.ChildNodes
                Select Case subNode.Name
                    Case "gaihi"
                        For Each gaihi_subNode As System.Xml.XmlElement In subNode.ChildNodes
                            Select Case gaihi_subNode.Name
                                Case "hyouka"
                                    ' Here 0 to 3 map to 性能基準, 仕様基準, 上記以外 and 誘導仕様基準, unlike
                                    ' ghyouka_h, which uses 1, 2, 4, 3. If both sections are
                                    ' present, both handlers set True flags on the same keys and
                                    ' neither writes False.
                                    Select Case gaihi_subNode.InnerText
                                        Case "0"
                                            _document.TemplateDesign.SetValue(DocumentDesignKeys.第四面_外皮性能住宅_性能基準, True)
                                        Case "1"
                                            _document.TemplateDesign.SetValue(DocumentDesignKeys.第四面_外皮性能住宅_仕様基準, True)
                                        Case "2"
                                            _document.TemplateDesign.SetValue(DocumentDesignKeys.第四面_外皮性能住宅_上記以外, True)
                                        Case "3"
                                            _document.TemplateDesign.SetValue(DocumentDesignKeys.第四面_外皮性能住宅_誘導仕様基準, True)
                                    End Select
                                Case "other_h"
                                    ' Writes only the TemplateDesign input, whereas gother_h in
                                    ' sheet4 also writes the Overview method key.
                                    _document.TemplateDesign.SetValue(DocumentDesignKeys.第四面_外皮性能住宅_上記以外_入力, gaihi_subNode.InnerText)
                                Case "ua_s"
                                    ' The UA and ηAC design and reference values are copied as
                                    ' text; nothing is computed or compared here.
                                    _document.TemplateDesign.SetValue(DocumentDesignKeys.設計内容第二面_性能基準_外皮平均熱貫流率_設計値, gaihi_subNode.InnerText)
                                Case "ua_k"
                                    _document.TemplateDesign.SetValue(DocumentDesignKeys.設計内容第二面_性能基準_外皮平均熱貫流率_基準値, gaihi_subNode.InnerText)
                                Case "hac_s"
                                    _document.TemplateDesign.SetValue(DocumentDesignKeys.設計内容第二面_性能基準_平均日射熱取得率_設計値, gaihi_subNode.InnerText)
                                Case "hac_k"
                                    _document.TemplateDesign.SetValue(DocumentDesignKeys.設計内容第二面_性能基準_平均日射熱取得率_基準値, gaihi_subNode.InnerText)
                                Case "dannetu"
                                    ' Codes 0 and 1 select which 仕様基準 compliance flag is set True.
                                    Select Case gaihi_subNode.InnerText
                                        Case "0"
                                            _document.TemplateDesign.SetValue(DocumentDesignKeys.設計内容第二面_仕様基準_熱貫流率の基準に適合, True)
                                        Case "1"
                                            _document.TemplateDesign.SetValue(DocumentDesignKeys.設計内容第二面_仕様基準_断熱材の熱抵抗値の基準に適合, True)
                                    End Select
                                Case "open_kbn"
                                    ' Codes 0 to 3 become the bracketed labels "（い）" to "（に）"
                                    ' stored as text in a single key.
                                    Select Case gaihi_subNode.InnerText
                                        Case "0"
                                            _document.TemplateDesign.SetValue(DocumentDesignKeys.設計内容第二面_仕様基準_開口部比率選択, "（い）")
                                        Case "1"
                                            _document.TemplateDesign.SetValue(DocumentDesignKeys.設計内容第二面_仕様基準_開口部比率選択, "（ろ）")
                                        Case "2"
                                            _document.TemplateDesign.SetValue(DocumentDesignKeys.設計内容第二面_仕様基準_開口部比率選択, "（は）")
                                        Case "3"
                                            _document.TemplateDesign.SetValue(DocumentDesignKeys.設計内容第二面_仕様基準_開口部比率選択, "（に）")
                                    End Select
                            End Select
                        Next
                    Case "energy"
                        For Each ene_subNode As System.Xml.XmlElement In subNode.ChildNodes
                            Select Case ene_subNode.Name
                                Case "menseki"
                                    ' The floor area is stored as text without unit conversion.
                                    _document.TemplateDesign.SetValue(DocumentDesignKeys.設計内容第二面_計算対象床面積, ene_subNode.InnerText)
                                Case "ene_s"
                                    _document.TemplateDesign.SetValue(DocumentDesignKeys.設計内容第二面_計算結果等_設計一次エネルギー消費量, ene_subNode.InnerText)
                                    ' A non-empty design or reference energy value writes "True"
                                    ' as a string to the 計算結果の記入 key. If both are empty, that key
                                    ' is not written.
                                    If ene_subNode.InnerText.Length > 0 Then
                                        _document.TemplateDesign.SetValue(DocumentDesignKeys.設計内容第二面_計算結果等_計算結果の記入, "True")
                                    End If
                                Case "ene_k"
                                    _document.TemplateDesign.SetValue(DocumentDesignKeys.設計内容第二面_計算結果等_基準一次エネルギー消費量, ene_subNode.InnerText)
                                    If ene_subNode.InnerText.Length > 0 Then
                                        _document.TemplateDesign.SetValue(DocumentDesignKeys.設計内容第二面_計算結果等_計算結果の記入, "True")
                                    End If
                                Case "bei"
                                    ' BEI is stored as given; it is not derived from ene_s and
                                    ' ene_k here.
                                    _document.TemplateDesign.SetValue(DocumentDesignKeys.設計内容第二面_計算結果等_ＢＥＩ, ene_subNode.InnerText)
                            End Select
                        Next
                End Select
            Next
        End Sub


        ''' <summary>
        ''' Writes one party's fields into ApplicationSummary by adding a fixed offset to the base
        ''' key. The fields of one party therefore have to sit at consecutive numeric values
        ''' starting at key. The offsets depend on mode, and child elements not listed for that mode
        ''' are ignored.
        ''' </summary>
        Private Sub importApplicant(ByVal dataNode As System.Xml.XmlElement, ByVal mode As CommonDataObjects.RegisteredCompany.ReferenceTypes, ByVal key As DocumentApplicationSummaryKeys)
            ' 申請者, 代理者 and 依頼者 share one layout, while 建築主, 設計者 and 工事施工者 each have their own. Any
            ' other mode writes nothing.
            Select Case mode
                Case CommonDataObjects.RegisteredCompany.ReferenceTypes.申請者,
                    CommonDataObjects.RegisteredCompany.ReferenceTypes.代理者,
                    CommonDataObjects.RegisteredCompany.ReferenceTypes.依頼者
                    For Each subNode As System.Xml.XmlElement In dataNode.ChildNodes
                        Select Case subNode.Name
                            Case "kaisya_kana"
                                ' The offset is added to the enum's numeric value, so with base
                                ' value B, kaisya is written at B + 1 and tel at B + 9.
                                _document.ApplicationSummary.SetValue(key + 0, subNode.InnerText)
                            Case "kaisya"
                                _document.ApplicationSummary.SetValue(key + 1, subNode.InnerText)
                            Case "name_kana"
                                _document.ApplicationSummary.SetValue(key + 2, subNode.InnerText)
                            Case "name"
                                _document.ApplicationSummary.SetValue(key + 3, subNode.InnerText)
                            Case "zip"
                                _document.ApplicationSummary.SetValue(key + 4, subNode.InnerText)
                            Case "address1"
                                _document.ApplicationSummary.SetValue(key + 5, subNode.InnerText)
                            Case "address2"
                                _document.ApplicationSummary.SetValue(key + 6, subNode.InnerText)
                            Case "address3"
                                _document.ApplicationSummary.SetValue(key + 7, subNode.InnerText)
                            Case "address4"
                                _document.ApplicationSummary.SetValue(key + 8, subNode.InnerText)
                            Case "tel"
                                _document.ApplicationSummary.SetValue(key + 9, subNode.InnerText)
                        End Select
                    Next
                ' Same order as the applicant layout with riyou appended at offset 10, for eleven
                ' fields in all.
                Case CommonDataObjects.RegisteredCompany.ReferenceTypes.建築主
                    For Each subNode As System.Xml.XmlElement In dataNode.ChildNodes
                        Select Case subNode.Name
                            Case "kaisya_kana"
                                _document.ApplicationSummary.SetValue(key + 0, subNode.InnerText)
                            Case "kaisya"
                                _document.ApplicationSummary.SetValue(key + 1, subNode.InnerText)
                            Case "name_kana"
                                _document.ApplicationSummary.SetValue(key + 2, subNode.InnerText)
                            Case "name"
                                _document.ApplicationSummary.SetValue(key + 3, subNode.InnerText)
                            Case "zip"
                                _document.ApplicationSummary.SetValue(key + 4, subNode.InnerText)
                            Case "address1"
                                _document.ApplicationSummary.SetValue(key + 5, subNode.InnerText)
                            Case "address2"
                                _document.ApplicationSummary.SetValue(key + 6, subNode.InnerText)
                            Case "address3"
                                _document.ApplicationSummary.SetValue(key + 7, subNode.InnerText)
                            Case "address4"
                                _document.ApplicationSummary.SetValue(key + 8, subNode.InnerText)
                            Case "tel"
                                _document.ApplicationSummary.SetValue(key + 9, subNode.InnerText)
                            Case "riyou"
                                _document.ApplicationSummary.SetValue(key + 10, subNode.InnerText)
                        End Select
                    Next
                ' The licence fields come first at offsets 0 to 2, which moves every name and
                ' address field three places later than in the applicant layout; tel lands at
                ' offset 12.
                Case CommonDataObjects.RegisteredCompany.ReferenceTypes.設計者
                    For Each subNode As System.Xml.XmlElement In dataNode.ChildNodes
                        Select Case subNode.Name
                            Case "lc_class"
                                _document.ApplicationSummary.SetValue(key + 0, subNode.InnerText)
                            Case "lc_reg"
                                _document.ApplicationSummary.SetValue(key + 1, subNode.InnerText)
                            Case "lc_no"
                                _document.ApplicationSummary.SetValue(key + 2, subNode.InnerText)
                            Case "kaisya_kana"
                                _document.ApplicationSummary.SetValue(key + 3, subNode.InnerText)
                            Case "kaisya"
                                _document.ApplicationSummary.SetValue(key + 4, subNode.InnerText)
                            Case "name_kana"
                                _document.ApplicationSummary.SetValue(key + 5, subNode.InnerText)
                            Case "name"
                                _document.ApplicationSummary.SetValue(key + 6, subNode.InnerText)
                            Case "zip"
                                _document.ApplicationSummary.SetValue(key + 7, subNode.InnerText)
                            Case "address1"
                                _document.ApplicationSummary.SetValue(key + 8, subNode.InnerText)
                            Case "address2"
                                _document.ApplicationSummary.SetValue(key + 9, subNode.InnerText)
                            Case "address3"
                                _document.ApplicationSummary.SetValue(key + 10, subNode.InnerText)
                            Case "address4"
                                _document.ApplicationSummary.SetValue(key + 11, subNode.InnerText)
                            Case "tel"
                                _document.ApplicationSummary.SetValue(key + 12, subNode.InnerText)
                        End Select
                    Next
                ' perm and perm_no sit at offsets 4 and 5 between name and zip, so zip to tel
                ' occupy offsets 6 to 11.
                Case CommonDataObjects.RegisteredCompany.ReferenceTypes.工事施工者
                    For Each subNode As System.Xml.XmlElement In dataNode.ChildNodes
                        Select Case subNode.Name
                            Case "kaisya_kana"
                                _document.ApplicationSummary.SetValue(key + 0, subNode.InnerText)
                            Case "kaisya"
                                _document.ApplicationSummary.SetValue(key + 1, subNode.InnerText)
                            Case "name_kana"
                                _document.ApplicationSummary.SetValue(key + 2, subNode.InnerText)
                            Case "name"
                                _document.ApplicationSummary.SetValue(key + 3, subNode.InnerText)
                            Case "perm"
                                _document.ApplicationSummary.SetValue(key + 4, subNode.InnerText)
                            Case "perm_no"
                                _document.ApplicationSummary.SetValue(key + 5, subNode.InnerText)
                            Case "zip"
                                _document.ApplicationSummary.SetValue(key + 6, subNode.InnerText)
                            Case "address1"
                                _document.ApplicationSummary.SetValue(key + 7, subNode.InnerText)
                            Case "address2"
                                _document.ApplicationSummary.SetValue(key + 8, subNode.InnerText)
                            Case "address3"
                                _document.ApplicationSummary.SetValue(key + 9, subNode.InnerText)
                            Case "address4"
                                _document.ApplicationSummary.SetValue(key + 10, subNode.InnerText)
                            Case "tel"
                                _document.ApplicationSummary.SetValue(key + 11, subNode.InnerText)
                        End Select
                    Next
            End Select
        End Sub


        ''' <summary>
        ''' 文字列を結合する
        ''' </summary>
        ''' <param name="base">ベース文字列</param>
        ''' <param name="cnn">追加文字列</param>
        Private Function textCnn(ByVal base As String, ByVal cnn As String) As String
            ' Adds cnn to base with a comma only when both are non-empty: ("A","B") gives "A,B",
            ' ("","B") gives "B", and ("A","") gives "A". Both arguments must be non-Nothing
            ' because their Length is read.
            Return base & If(cnn.Length > 0, If(base.Length > 0, ",", "") & cnn, "")
        End Function
    End Class
End Namespace
