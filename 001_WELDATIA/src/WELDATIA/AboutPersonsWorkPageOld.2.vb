' Copies the person-related entries of this work page into the document's application summary when
' the page is stored. StorePage first runs the base class's store step, then reads the name of the
' first tab page of _personTabs, and writes values only when that name is "TabDaihyou"; for any
' other name this override adds nothing. Each entry is read from a text box, or from the displayed
' text of a combo box, trimmed, and passed to _document.ApplicationSummary.SetValue under a
' DocumentApplicationSummaryKeys member. Two choice groups are turned into short code strings
' first, and everything else is a one-to-one copy grouped by role and by numbered slot.
Namespace WELDATIA
Partial Public Class AboutPersonsWorkPageOld
    Inherits WorkPageFormBase

#Region "IStoreDocumentObject 実装"
    ''' <summary>
    ''' Pushes the current UI values into the shared _document and returns nothing. It only reads
    ''' controls and writes keys; it does no validation, so empty or malformed entries are stored
    ''' exactly as typed, apart from the trimming.
    ''' </summary>
    Public Overrides Sub StorePage()
        ' The inherited store runs before anything on this page is written. If it throws, the
        ' method stops here and none of the values below reach the summary.
        MyBase.StorePage()
        ' TabPages(0) is the first page in the collection, not the selected one, so the tab the
        ' user is looking at has no effect on what is stored. If the collection is empty, this
        ' index throws before any value is written.
        Dim tab As String = _personTabs.TabPages(0).Name
        ' There is a single Case and no Case Else. Any first-tab name other than "TabDaihyou"
        ' skips every SetValue below without an error or a message.
        Select Case tab
            Case "TabDaihyou"
                'A1申請者）
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者_会社名カナ, txtComp_kana_A1.Text.Trim)
                ' The A1 block sets the basic person layout that the later blocks repeat: kana and
                ' plain company, kana and plain name, postal code, the cmbAdd combo as the first
                ' address part, txtAdd parts _2 to _4, then phone. Each value is trimmed, so "
                ' Tokyo " is stored as "Tokyo" and a field holding only spaces is stored as an
                ' empty string.
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者_会社名, txtComp_A1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者_氏名カナ, txtName_kana_A1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者_氏名, txtName_A1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者_郵便番号, txtZip_A1.Text.Trim)
                ' Uses the combo box's Text rather than a selected index or value. Whatever is
                ' shown in the box, whether picked from the list or typed, is what gets saved, and
                ' an empty box saves an empty string.
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者_都道府県, cmbAdd_A1_1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者_市区郡, txtAdd_A1_2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者_区町村, txtAdd_A1_3.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者_番地, txtAdd_A1_4.Text.Trim)
                ' The phone number is stored as trimmed text with no format check. For example, "
                ' 03-1234-5678 " becomes "03-1234-5678", and letters would be kept as well.
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者_電話番号, txtTel_A1.Text.Trim)

                'A2代理者）
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_代理者_会社名カナ, txtComp_Kana_A2.Text.Trim)
                ' The A2 block repeats the A1 layout field for field, with the 設計_代理者_ keys and
                ' the _A2 controls. Visual Basic identifiers are case-insensitive, so the
                ' Kana/kana spelling difference from A1 does not matter.
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_代理者_会社名, txtComp_A2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_代理者_氏名カナ, txtName_Kana_A2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_代理者_氏名, txtName_A2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_代理者_郵便番号, txtZip_A2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_代理者_都道府県, cmbAdd_A2_1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_代理者_市区郡, txtAdd_A2_2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_代理者_区町村, txtAdd_A2_3.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_代理者_番地, txtAdd_A2_4.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_代理者_電話番号, txtTel_A2.Text.Trim)

                'A3建築主）
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主_会社名カナ, txtComp_Kana_A3.Text.Trim)
                ' The A3 block is the same layout again, using the 設計_建築主_ keys and the _A3
                ' controls. It is the only block followed by the chkRiyou code below.
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主_会社名, txtComp_A3.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主_氏名カナ, txtName_Kana_A3.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主_氏名, txtName_A3.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主_郵便番号, txtZip_A3.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主_都道府県, cmbAdd_A3_1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主_市区郡, txtAdd_A3_2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主_区町村, txtAdd_A3_3.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主_番地, txtAdd_A3_4.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主_電話番号, txtTel_A3.Text.Trim)

                ' The variable starts empty so that, when no chkRiyou box is checked, SetValue
                ' receives an empty string rather than a code left over from somewhere else.
                Dim uriyou As String = String.Empty
                ' Select Case True tests the cases from top to bottom and takes the first one that
                ' is true. These are check boxes, so several can be checked at once, but only the
                ' lowest-numbered one is kept. For example, with boxes 2 and 4 checked, uriyou is
                ' "2".
                Select Case True
                    Case chkRiyou1_A3.Checked
                        uriyou = "1"
                    Case chkRiyou2_A3.Checked
                        uriyou = "2"
                    Case chkRiyou3_A3.Checked
                        uriyou = "3"
                    Case chkRiyou4_A3.Checked
                        uriyou = "4"
                    Case chkRiyou5_A3.Checked
                        uriyou = "5"
                End Select
                ' The stored value is always one of "1" to "5" or the empty string, never a list
                ' of several codes.
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主_利用関係, uriyou)

                'B1(設計者）
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者_建築士資格, cmbShikaku_B1.Text.Trim)
                ' B1 begins with three qualification fields ahead of the usual person layout.
                ' cmbShikaku_B1 on the line above and cmbShikakuTouroku_B1 here store combo text.
                ' The company, name, address and phone keys that follow mirror A1 under 設計_設計者_.
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者_建築士登録, cmbShikakuTouroku_B1.Text.Trim)
                ' The registration number is kept as trimmed text, not parsed. A value such as
                ' "00123" keeps its leading zeros, and non-digit input is stored unchanged.
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者_建築士登録番号, txtShikakuNo_B1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者_会社名カナ, txtComp_Kana_B1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者_会社名, txtComp_B1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者_氏名カナ, txtName_Kana_B1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者_氏名, txtName_B1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者_郵便番号, txtZip_B1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者_都道府県, cmbAdd_B1_1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者_市区郡, txtAdd_B1_2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者_区町村, txtAdd_B1_3.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者_番地, txtAdd_B1_4.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者_電話番号, txtTel_B1.Text.Trim)

                'K1(工事施工者）
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者_会社名カナ, txtComp_Kana_K1.Text.Trim)
                ' In the K1 block, the two licence fields (cmbKyoka_K1 and txtKyokaNo_K1) sit
                ' between the name fields and the postal code, unlike the designer blocks, which
                ' put their extra fields first.
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者_会社名, txtComp_K1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者_氏名カナ, txtName_Kana_K1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者_氏名, txtName_K1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者_許可登録, cmbKyoka_K1.Text.Trim)
                ' The licence number is handled like the B1 registration number: it is trimmed
                ' text with no numeric conversion or range check.
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者_許可登録番号, txtKyokaNo_K1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者_郵便番号, txtZip_K1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者_都道府県, cmbAdd_K1_1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者_市区郡, txtAdd_K1_2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者_区町村, txtAdd_K1_3.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者_番地, txtAdd_K1_4.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者_電話番号, txtTel_K1.Text.Trim)

                'その他必要な事項等1 
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_備考1, txtBikouSek1.Text.Trim)
                ' The three 備考 lines are separate keys, each trimmed on its own. A blank middle
                ' line is stored as an empty string and is not collapsed into its neighbours.
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_備考2, txtBikouSek2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_備考3, txtBikouSek3.Text.Trim)

                '補助金
                Dim hojo As String = String.Empty
                ' These are two independent If tests, not ElseIf. If both rdoHojo0 and rdoHojo1
                ' report checked, the second test overwrites the first and "1" is stored. If
                ' neither is checked, the empty string set above is kept.
                If rdoHojo0.Checked Then
                    hojo = "0"
                End If
                If rdoHojo1.Checked Then
                    hojo = "1"
                End If
                ' 設計_補助活用 receives "0", "1" or the empty string. It is the only choice in this
                ' method stored as a two-way code.
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_補助活用, hojo)

                '申請者
                '申請者1
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者1_会社名カナ, txtShinComp_K_1.Text.Trim)
                ' The numbered applicant slots 1 to 4 each use the ten-key person layout. Their
                ' control names put the slot number last, with _K_ marking the kana twin. Address
                ' controls carry two indexes: in cmbShinAdd_1_1 and txtShinAdd_1_2, the first
                ' index is the slot and the second is the address part.
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者1_会社名, txtShinComp_1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者1_氏名カナ, txtShinName_K_1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者1_氏名, txtShinName_1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者1_郵便番号, txtShinZip_1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者1_都道府県, cmbShinAdd_1_1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者1_市区郡, txtShinAdd_1_2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者1_区町村, txtShinAdd_1_3.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者1_番地, txtShinAdd_1_4.Text.Trim)
                ' Slot 1 ends with its phone number. Nothing links the numbered slots to the
                ' unnumbered A1 keys written earlier, so both sets are stored independently even
                ' if they hold the same person.
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者1_電話番号, txtShinTel_1.Text.Trim)
                '申請者2
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者2_会社名カナ, txtShinComp_K_2.Text.Trim)
                ' Applicant slot 2 uses the same layout with the _2 controls. An empty slot still
                ' writes all ten keys, as empty strings.
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者2_会社名, txtShinComp_2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者2_氏名カナ, txtShinName_K_2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者2_氏名, txtShinName_2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者2_郵便番号, txtShinZip_2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者2_都道府県, cmbShinAdd_2_1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者2_市区郡, txtShinAdd_2_2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者2_区町村, txtShinAdd_2_3.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者2_番地, txtShinAdd_2_4.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者2_電話番号, txtShinTel_2.Text.Trim)
                '申請者3
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者3_会社名カナ, txtShinComp_K_3.Text.Trim)
                ' Applicant slot 3 is identical in shape, with every control name ending in _3, or
                ' _3_n for the address parts.
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者3_会社名, txtShinComp_3.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者3_氏名カナ, txtShinName_K_3.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者3_氏名, txtShinName_3.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者3_郵便番号, txtShinZip_3.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者3_都道府県, cmbShinAdd_3_1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者3_市区郡, txtShinAdd_3_2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者3_区町村, txtShinAdd_3_3.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者3_番地, txtShinAdd_3_4.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者3_電話番号, txtShinTel_3.Text.Trim)
                '申請者4
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者4_会社名カナ, txtShinComp_K_4.Text.Trim)
                ' Slot 4 is the last applicant slot handled here. A fifth applicant would need
                ' both new controls and new keys, because nothing loops over the slots.
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者4_会社名, txtShinComp_4.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者4_氏名カナ, txtShinName_K_4.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者4_氏名, txtShinName_4.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者4_郵便番号, txtShinZip_4.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者4_都道府県, cmbShinAdd_4_1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者4_市区郡, txtShinAdd_4_2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者4_区町村, txtShinAdd_4_3.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者4_番地, txtShinAdd_4_4.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者4_電話番号, txtShinTel_4.Text.Trim)

                'その他必要な事項等
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者_その他必要な事項等1, txtShinEtc1.Text.Trim)
                ' The three 申請者 その他必要な事項等 lines come from txtShinEtc1 to txtShinEtc3. They are
                ' trimmed separately and stored under their own keys.
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者_その他必要な事項等2, txtShinEtc2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者_その他必要な事項等3, txtShinEtc3.Text.Trim)

                '建築主
                '建築主1
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主1_会社名カナ, txtKenComp_K_1.Text.Trim)
                ' The numbered owner slots 1 to 3 follow the same ten-key layout, using the txtKen
                ' and cmbKenAdd prefixes. The slot and address-part indexes work as they do for
                ' the applicant slots.
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主1_会社名, txtKenComp_1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主1_氏名カナ, txtKenName_K_1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主1_氏名, txtKenName_1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主1_郵便番号, txtKenZip_1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主1_都道府県, cmbKenAdd_1_1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主1_市区郡, txtKenAdd_1_2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主1_区町村, txtKenAdd_1_3.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主1_番地, txtKenAdd_1_4.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主1_電話番号, txtKenTel_1.Text.Trim)
                '建築主2
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主2_会社名カナ, txtKenComp_K_2.Text.Trim)
                ' Owner slot 2 uses the _2 controls. Its field order is the same as slot 1, so a
                ' key and its control can be matched by swapping the digit.
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主2_会社名, txtKenComp_2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主2_氏名カナ, txtKenName_K_2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主2_氏名, txtKenName_2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主2_郵便番号, txtKenZip_2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主2_都道府県, cmbKenAdd_2_1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主2_市区郡, txtKenAdd_2_2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主2_区町村, txtKenAdd_2_3.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主2_番地, txtKenAdd_2_4.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主2_電話番号, txtKenTel_2.Text.Trim)
                '建築主3
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主3_会社名カナ, txtKenComp_K_3.Text.Trim)
                ' Owner slot 3 is the last owner slot. There is no fourth owner key, unlike the
                ' four applicant slots.
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主3_会社名, txtKenComp_3.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主3_氏名カナ, txtKenName_K_3.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主3_氏名, txtKenName_3.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主3_郵便番号, txtKenZip_3.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主3_都道府県, cmbKenAdd_3_1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主3_市区郡, txtKenAdd_3_2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主3_区町村, txtKenAdd_3_3.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主3_番地, txtKenAdd_3_4.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主3_電話番号, txtKenTel_3.Text.Trim)

                'その他必要な事項等
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主_その他必要な事項等1, txtKenEtc1.Text.Trim)
                ' The owner その他必要な事項等 lines come from txtKenEtc1 to txtKenEtc3 and are stored in
                ' the same way as the applicant ones.
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主_その他必要な事項等2, txtKenEtc2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主_その他必要な事項等3, txtKenEtc3.Text.Trim)

                '設計者（法）
                '設計者1
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者1_建築士資格, cmbSekShikaku_1.Text.Trim)
                ' The numbered designer slots 1 to 3 each write thirteen keys. The three
                ' qualification fields from cmbSekShikaku, cmbSekShikakuTouroku and
                ' txtSekShikakuNo come first, then the person layout using the txtSek prefix.
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者1_建築士登録, cmbSekShikakuTouroku_1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者1_建築士登録番号, txtSekShikakuNo_1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者1_会社名カナ, txtSekComp_K_1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者1_会社名, txtSekComp_1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者1_氏名カナ, txtSekName_K_1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者1_氏名, txtSekName_1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者1_郵便番号, txtSekZip_1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者1_都道府県, cmbSekAdd_1_1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者1_市区郡, txtSekAdd_1_2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者1_区町村, txtSekAdd_1_3.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者1_番地, txtSekAdd_1_4.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者1_電話番号, txtSekTel_1.Text.Trim)
                '設計者2
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者2_建築士資格, cmbSekShikaku_2.Text.Trim)
                ' Designer slot 2 repeats slot 1 with the _2 controls. Its two qualification
                ' combos store their displayed text, like every other combo in this method.
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者2_建築士登録, cmbSekShikakuTouroku_2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者2_建築士登録番号, txtSekShikakuNo_2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者2_会社名カナ, txtSekComp_K_2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者2_会社名, txtSekComp_2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者2_氏名カナ, txtSekName_K_2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者2_氏名, txtSekName_2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者2_郵便番号, txtSekZip_2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者2_都道府県, cmbSekAdd_2_1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者2_市区郡, txtSekAdd_2_2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者2_区町村, txtSekAdd_2_3.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者2_番地, txtSekAdd_2_4.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者2_電話番号, txtSekTel_2.Text.Trim)
                '設計者3
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者3_建築士資格, cmbSekShikaku_3.Text.Trim)
                ' Designer slot 3 completes the designer slots, with the same thirteen keys and
                ' the _3 controls.
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者3_建築士登録, cmbSekShikakuTouroku_3.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者3_建築士登録番号, txtSekShikakuNo_3.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者3_会社名カナ, txtSekComp_K_3.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者3_会社名, txtSekComp_3.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者3_氏名カナ, txtSekName_K_3.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者3_氏名, txtSekName_3.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者3_郵便番号, txtSekZip_3.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者3_都道府県, cmbSekAdd_3_1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者3_市区郡, txtSekAdd_3_2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者3_区町村, txtSekAdd_3_3.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者3_番地, txtSekAdd_3_4.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者3_電話番号, txtSekTel_3.Text.Trim)

                'その他必要な事項等
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者_その他必要な事項等1, txtSekEtc1.Text.Trim)
                ' The designer その他必要な事項等 lines come from txtSekEtc1 to txtSekEtc3. The txtSek
                ' prefix differs from the txtSekou prefix used below only by its ending, so the
                ' two are easy to mix up when editing.
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者_その他必要な事項等2, txtSekEtc2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者_その他必要な事項等3, txtSekEtc3.Text.Trim)

                '工事施工者（法）
                '工事施工者1
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者1_会社名カナ, txtSekouComp_K_1.Text.Trim)
                ' The numbered constructor slots 1 to 3 each write twelve keys from the txtSekou
                ' and cmbSekou controls. The licence combo and number come after the names, as in
                ' K1.
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者1_会社名, txtSekouComp_1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者1_氏名カナ, txtSekouName_K_1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者1_氏名, txtSekouName_1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者1_許可登録, cmbSekouKyoka_1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者1_許可登録番号, txtSekouKyokaNo_1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者1_郵便番号, txtSekouZip_1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者1_都道府県, cmbSekouAdd_1_1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者1_市区郡, txtSekouAdd_1_2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者1_区町村, txtSekouAdd_1_3.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者1_番地, txtSekouAdd_1_4.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者1_電話番号, txtSekouTel_1.Text.Trim)
                '工事施工者2
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者2_会社名カナ, txtSekouComp_K_2.Text.Trim)
                ' Constructor slot 2 follows the same order with the _2 controls. Its licence
                ' fields are cmbSekouKyoka_2 and txtSekouKyokaNo_2.
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者2_会社名, txtSekouComp_2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者2_氏名カナ, txtSekouName_K_2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者2_氏名, txtSekouName_2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者2_許可登録, cmbSekouKyoka_2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者2_許可登録番号, txtSekouKyokaNo_2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者2_郵便番号, txtSekouZip_2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者2_都道府県, cmbSekouAdd_2_1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者2_市区郡, txtSekouAdd_2_2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者2_区町村, txtSekouAdd_2_3.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者2_番地, txtSekouAdd_2_4.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者2_電話番号, txtSekouTel_2.Text.Trim)
                '工事施工者3
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者3_会社名カナ, txtSekouComp_K_3.Text.Trim)
                ' Constructor slot 3 is the final slot written by this method.
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者3_会社名, txtSekouComp_3.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者3_氏名カナ, txtSekouName_K_3.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者3_氏名, txtSekouName_3.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者3_許可登録, cmbSekouKyoka_3.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者3_許可登録番号, txtSekouKyokaNo_3.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者3_郵便番号, txtSekouZip_3.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者3_都道府県, cmbSekouAdd_3_1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者3_市区郡, txtSekouAdd_3_2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者3_区町村, txtSekouAdd_3_3.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者3_番地, txtSekouAdd_3_4.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者3_電話番号, txtSekouTel_3.Text.Trim)

                'その他必要な事項等
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者_その他必要な事項等1, txtSekouEtc1.Text.Trim)
                ' The constructor その他必要な事項等 lines from txtSekouEtc1 to txtSekouEtc3 are the last
                ' values written inside the "TabDaihyou" case.
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者_その他必要な事項等2, txtSekouEtc2.Text.Trim)
                ' Once this line runs, the Select ends and the method returns. Any page field not
                ' written above is not saved by this override.
                _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者_その他必要な事項等3, txtSekouEtc3.Text.Trim)

        End Select

    End Sub

#End Region

End Class
End Namespace
