' Copies the person entries on this work page into the document's application summary when the
' page is stored. StorePage first lets the base form store its own part. It then checks the name
' of the first page in _personTabs and writes more only when that name is "TabDaihyou". In that
' case the trimmed text of each listed text box and combo box is passed to
' ApplicationSummary.SetValue under its own DocumentApplicationSummaryKeys member. These cover the
' 申請者, 代理者, 建築主, 設計者 and 工事施工者 sections, plus the remark and other-item lines, while one set of
' check boxes and one pair of radio buttons are reduced to short code strings. The method reads
' only control state and the shared _document field, and it returns nothing.
Imports DocumentObjects

Namespace WELDATIA
Partial Public Class AboutPersonsWorkPage
    Inherits WorkPageFormBase

    ''' <summary>
    ''' Overrides the base store step. The base call runs before any summary write here, so whatever
    ''' the base class saves is handled first and this page's values follow. Nothing is validated or
    ''' converted beyond trimming: whatever the controls hold at call time is what reaches the
    ''' summary.
    ''' </summary>
    Public Overrides Sub StorePage()
        ' ベースのメソッド呼び出し
        MyBase.StorePage()

        ' The branch tests the Name of the tab at index 0, not the selected tab, so which tab the
        ' user is viewing makes no difference. There is no Case Else, so if the first tab has any
        ' other name, only the base call takes effect. With no tab pages at all, indexing at 0
        ' throws ArgumentOutOfRangeException before any value is written.
        Select Case _personTabs.TabPages(0).Name
            ' The literal must equal the tab page's Name property. Select Case compares strings
            ' under the project's Option Compare setting, which is binary unless changed, so a
            ' name differing only in case would fall through and store nothing.
            Case "TabDaihyou"
                ' Each SetValue passes Text.Trim, so leading and trailing whitespace is dropped
                ' before storing. For example, "  ABC  " is stored as "ABC". An empty box still
                ' yields an empty string that is written, so each key in this Case is set on every
                ' store whether or not the user typed anything.
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者_会社名カナ, Me.txtComp_kana_A1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者_会社名, Me.txtComp_A1.Text.Trim)
                ' The kana reading and the name itself come from separate boxes and go under
                ' separate keys. Nothing here derives one from the other or checks that they
                ' agree, so each must be entered on its own.
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者_氏名カナ, Me.txtName_kana_A1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者_氏名, Me.txtName_A1.Text.Trim)
                ' The postal code is stored as trimmed text with no format check or hyphen
                ' handling. As a result, "123-4567" and "1234567" are kept as two different
                ' strings.
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者_郵便番号, Me.txtZip_A1.Text.Trim)
                ' The address is split across four keys. The first part comes from a combo box's
                ' Text, which is the displayed or typed string rather than an index. The next
                ' three come from text boxes with the suffixes _2 to _4. If the combo accepts
                ' typing, free text is stored as entered.
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者_都道府県, Me.cmbAdd_A1_1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者_市区郡, Me.txtAdd_A1_2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者_区町村, Me.txtAdd_A1_3.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者_番地, Me.txtAdd_A1_4.Text.Trim)
                ' The telephone number is likewise stored as trimmed text, so any spaces or
                ' hyphens inside the number are kept.
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者_電話番号, Me.txtTel_A1.Text.Trim)

                ' The 代理者 block mirrors the 申請者 block key for key, using the _A2 controls in place
                ' of _A1. The ten-field order is company kana, company, name kana, name, postal
                ' code, four address parts and telephone, and it repeats for each person block
                ' below.
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_代理者_会社名カナ, Me.txtComp_Kana_A2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_代理者_会社名, Me.txtComp_A2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_代理者_氏名カナ, Me.txtName_Kana_A2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_代理者_氏名, Me.txtName_A2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_代理者_郵便番号, Me.txtZip_A2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_代理者_都道府県, Me.cmbAdd_A2_1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_代理者_市区郡, Me.txtAdd_A2_2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_代理者_区町村, Me.txtAdd_A2_3.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_代理者_番地, Me.txtAdd_A2_4.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_代理者_電話番号, Me.txtTel_A2.Text.Trim)

                ' The 建築主 block reads the _A3 controls for the same ten keys. It is the only
                ' single block followed by a value built from check boxes, 利用関係, rather than from
                ' a text field.
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_建築主_会社名カナ, Me.txtComp_Kana_A3.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_建築主_会社名, Me.txtComp_A3.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_建築主_氏名カナ, Me.txtName_Kana_A3.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_建築主_氏名, Me.txtName_A3.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_建築主_郵便番号, Me.txtZip_A3.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_建築主_都道府県, Me.cmbAdd_A3_1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_建築主_市区郡, Me.txtAdd_A3_2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_建築主_区町村, Me.txtAdd_A3_3.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_建築主_番地, Me.txtAdd_A3_4.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_建築主_電話番号, Me.txtTel_A3.Text.Trim)

                ' val starts as String.Empty so that, when no box is ticked, an empty string is
                ' written under 利用関係 rather than Nothing.
                Dim val As String = String.Empty
                ' Select Case True runs the first Case whose expression is True and skips the
                ' rest, so the boxes form an ordered priority list. Boxes 1 to 5 map to "1" to
                ' "5", and if several are ticked the lowest-numbered one wins. For example, with
                ' chkRiyou2_A3 and chkRiyou4_A3 both checked, val becomes "2" and box 4 is
                ' ignored.
                Select Case True
                    Case Me.chkRiyou1_A3.Checked : val = "1"
                    Case Me.chkRiyou2_A3.Checked : val = "2"
                    Case Me.chkRiyou3_A3.Checked : val = "3"
                    Case Me.chkRiyou4_A3.Checked : val = "4"
                    Case Me.chkRiyou5_A3.Checked : val = "5"
                End Select
                ' Only the single code string is stored, so when more than one box was ticked, the
                ' later ones leave no trace in the summary.
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_建築主_利用関係, val)

                ' The single 設計者 block, read from the _B1 controls, adds three qualification
                ' fields ahead of the usual ten. The qualification and the registration come from
                ' combo box Text, so the stored value is the display string of whatever item is
                ' chosen or typed.
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者_建築士資格, Me.cmbShikaku_B1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者_建築士登録, Me.cmbShikakuTouroku_B1.Text.Trim)
                ' The registration number is kept as trimmed text, not parsed as a number, so
                ' leading zeros such as "001234" are stored unchanged.
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者_建築士登録番号, Me.txtShikakuNo_B1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者_会社名カナ, Me.txtComp_Kana_B1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者_会社名, Me.txtComp_B1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者_氏名カナ, Me.txtName_Kana_B1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者_氏名, Me.txtName_B1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者_郵便番号, Me.txtZip_B1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者_都道府県, Me.cmbAdd_B1_1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者_市区郡, Me.txtAdd_B1_2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者_区町村, Me.txtAdd_B1_3.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者_番地, Me.txtAdd_B1_4.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者_電話番号, Me.txtTel_B1.Text.Trim)

                ' The three remark lines go under separate keys rather than being joined. Each box
                ' maps to exactly one of 備考1 to 備考3, so an empty middle box leaves a gap instead
                ' of moving the third line up.
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_備考1, Me.txtBikouSek1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_備考2, Me.txtBikouSek2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_備考3, Me.txtBikouSek3.Text.Trim)

                ' val2 begins empty so that, when neither radio button is checked, 補助活用 is written
                ' as an empty string.
                Dim val2 As String = String.Empty
                ' These are two separate If statements, not If and ElseIf, so both are evaluated
                ' and the later one wins. If rdoHojo0 alone is checked the result is "0", if
                ' rdoHojo1 alone is checked it is "1", and if both report Checked it ends as "1".
                If Me.rdoHojo0.Checked Then val2 = "0"
                If Me.rdoHojo1.Checked Then val2 = "1"
                ' Like 利用関係, this choice is stored as a code string rather than as a Boolean for
                ' each button.
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_補助活用, val2)

                ' The numbered applicants 1 to 4 use the txtShin and cmbShin controls with
                ' suffixes _1 to _4. They keep the same ten-field layout as the single 申請者 block,
                ' under their own keys. Nothing here copies values between these slots and the
                ' single block, so each is stored only from its own boxes.
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者1_会社名カナ, Me.txtShinComp_K_1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者1_会社名, Me.txtShinComp_1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者1_氏名カナ, Me.txtShinName_K_1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者1_氏名, Me.txtShinName_1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者1_郵便番号, Me.txtShinZip_1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者1_都道府県, Me.cmbShinAdd_1_1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者1_市区郡, Me.txtShinAdd_1_2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者1_区町村, Me.txtShinAdd_1_3.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者1_番地, Me.txtShinAdd_1_4.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者1_電話番号, Me.txtShinTel_1.Text.Trim)

                ' Applicant slot 2 follows the same pattern with the _2 controls. In each slot,
                ' the combo box with the trailing _1 supplies the 都道府県 part of that slot's
                ' address.
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者2_会社名カナ, Me.txtShinComp_K_2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者2_会社名, Me.txtShinComp_2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者2_氏名カナ, Me.txtShinName_K_2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者2_氏名, Me.txtShinName_2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者2_郵便番号, Me.txtShinZip_2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者2_都道府県, Me.cmbShinAdd_2_1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者2_市区郡, Me.txtShinAdd_2_2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者2_区町村, Me.txtShinAdd_2_3.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者2_番地, Me.txtShinAdd_2_4.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者2_電話番号, Me.txtShinTel_2.Text.Trim)

                ' Applicant slot 3 reads the _3 controls. A slot left blank is still written, as
                ' ten empty strings.
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者3_会社名カナ, Me.txtShinComp_K_3.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者3_会社名, Me.txtShinComp_3.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者3_氏名カナ, Me.txtShinName_K_3.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者3_氏名, Me.txtShinName_3.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者3_郵便番号, Me.txtShinZip_3.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者3_都道府県, Me.cmbShinAdd_3_1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者3_市区郡, Me.txtShinAdd_3_2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者3_区町村, Me.txtShinAdd_3_3.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者3_番地, Me.txtShinAdd_3_4.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者3_電話番号, Me.txtShinTel_3.Text.Trim)

                ' Applicant slot 4 is the last numbered applicant read by this method. No further
                ' applicant keys are set here.
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者4_会社名カナ, Me.txtShinComp_K_4.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者4_会社名, Me.txtShinComp_4.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者4_氏名カナ, Me.txtShinName_K_4.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者4_氏名, Me.txtShinName_4.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者4_郵便番号, Me.txtShinZip_4.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者4_都道府県, Me.cmbShinAdd_4_1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者4_市区郡, Me.txtShinAdd_4_2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者4_区町村, Me.txtShinAdd_4_3.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者4_番地, Me.txtShinAdd_4_4.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者4_電話番号, Me.txtShinTel_4.Text.Trim)

                ' These three free-text lines hold other items for the applicants. Like the
                ' remarks, they are stored line by line under their own keys, and empty lines are
                ' still written.
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者_その他必要な事項等1, Me.txtShinEtc1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者_その他必要な事項等2, Me.txtShinEtc2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者_その他必要な事項等3, Me.txtShinEtc3.Text.Trim)

                ' Building owners 1 to 3 use the txtKen and cmbKen controls with suffixes _1 to _3
                ' and repeat the ten-field layout. This group has three slots, while the
                ' applicants have four.
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_建築主1_会社名カナ, Me.txtKenComp_K_1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_建築主1_会社名, Me.txtKenComp_1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_建築主1_氏名カナ, Me.txtKenName_K_1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_建築主1_氏名, Me.txtKenName_1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_建築主1_郵便番号, Me.txtKenZip_1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_建築主1_都道府県, Me.cmbKenAdd_1_1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_建築主1_市区郡, Me.txtKenAdd_1_2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_建築主1_区町村, Me.txtKenAdd_1_3.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_建築主1_番地, Me.txtKenAdd_1_4.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_建築主1_電話番号, Me.txtKenTel_1.Text.Trim)

                ' Owner slot 2 reads the _2 controls. The kana and name fields are again
                ' independent boxes, with no cross-check between them.
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_建築主2_会社名カナ, Me.txtKenComp_K_2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_建築主2_会社名, Me.txtKenComp_2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_建築主2_氏名カナ, Me.txtKenName_K_2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_建築主2_氏名, Me.txtKenName_2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_建築主2_郵便番号, Me.txtKenZip_2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_建築主2_都道府県, Me.cmbKenAdd_2_1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_建築主2_市区郡, Me.txtKenAdd_2_2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_建築主2_区町村, Me.txtKenAdd_2_3.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_建築主2_番地, Me.txtKenAdd_2_4.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_建築主2_電話番号, Me.txtKenTel_2.Text.Trim)

                ' Owner slot 3 is the last owner slot written by this method.
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_建築主3_会社名カナ, Me.txtKenComp_K_3.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_建築主3_会社名, Me.txtKenComp_3.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_建築主3_氏名カナ, Me.txtKenName_K_3.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_建築主3_氏名, Me.txtKenName_3.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_建築主3_郵便番号, Me.txtKenZip_3.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_建築主3_都道府県, Me.cmbKenAdd_3_1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_建築主3_市区郡, Me.txtKenAdd_3_2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_建築主3_区町村, Me.txtKenAdd_3_3.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_建築主3_番地, Me.txtKenAdd_3_4.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_建築主3_電話番号, Me.txtKenTel_3.Text.Trim)

                ' These are the other-item lines for the building owners, stored as three separate
                ' trimmed strings.
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_建築主_その他必要な事項等1, Me.txtKenEtc1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_建築主_その他必要な事項等2, Me.txtKenEtc2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_建築主_その他必要な事項等3, Me.txtKenEtc3.Text.Trim)

                ' Designers 1 to 3 follow the thirteen-field layout of the single 設計者 block. The
                ' qualification combo, the registration combo and the registration number come
                ' first, then the ten person fields.
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者1_建築士資格, Me.cmbSekShikaku_1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者1_建築士登録, Me.cmbSekShikakuTouroku_1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者1_建築士登録番号, Me.txtSekShikakuNo_1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者1_会社名カナ, Me.txtSekComp_K_1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者1_会社名, Me.txtSekComp_1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者1_氏名カナ, Me.txtSekName_K_1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者1_氏名, Me.txtSekName_1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者1_郵便番号, Me.txtSekZip_1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者1_都道府県, Me.cmbSekAdd_1_1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者1_市区郡, Me.txtSekAdd_1_2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者1_区町村, Me.txtSekAdd_1_3.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者1_番地, Me.txtSekAdd_1_4.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者1_電話番号, Me.txtSekTel_1.Text.Trim)

                ' Designer slot 2 reads the controls ending in _2. The qualification values are
                ' taken as display text, so they depend on the items loaded into cmbSekShikaku_2
                ' and cmbSekShikakuTouroku_2.
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者2_建築士資格, Me.cmbSekShikaku_2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者2_建築士登録, Me.cmbSekShikakuTouroku_2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者2_建築士登録番号, Me.txtSekShikakuNo_2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者2_会社名カナ, Me.txtSekComp_K_2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者2_会社名, Me.txtSekComp_2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者2_氏名カナ, Me.txtSekName_K_2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者2_氏名, Me.txtSekName_2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者2_郵便番号, Me.txtSekZip_2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者2_都道府県, Me.cmbSekAdd_2_1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者2_市区郡, Me.txtSekAdd_2_2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者2_区町村, Me.txtSekAdd_2_3.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者2_番地, Me.txtSekAdd_2_4.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者2_電話番号, Me.txtSekTel_2.Text.Trim)

                ' Designer slot 3 is the last designer slot written by this method.
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者3_建築士資格, Me.cmbSekShikaku_3.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者3_建築士登録, Me.cmbSekShikakuTouroku_3.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者3_建築士登録番号, Me.txtSekShikakuNo_3.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者3_会社名カナ, Me.txtSekComp_K_3.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者3_会社名, Me.txtSekComp_3.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者3_氏名カナ, Me.txtSekName_K_3.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者3_氏名, Me.txtSekName_3.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者3_郵便番号, Me.txtSekZip_3.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者3_都道府県, Me.cmbSekAdd_3_1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者3_市区郡, Me.txtSekAdd_3_2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者3_区町村, Me.txtSekAdd_3_3.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者3_番地, Me.txtSekAdd_3_4.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者3_電話番号, Me.txtSekTel_3.Text.Trim)

                ' These are the other-item lines for the designers, stored line by line.
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者_その他必要な事項等1, Me.txtSekEtc1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者_その他必要な事項等2, Me.txtSekEtc2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者_その他必要な事項等3, Me.txtSekEtc3.Text.Trim)

                ' Contractors 1 to 3 use a different field order from the other groups. The
                ' license-registration combo and its number sit between the name fields and the
                ' postal code, there is no qualification field, and each contractor has twelve
                ' keys.
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_工事施工者1_会社名カナ, Me.txtSekouComp_K_1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_工事施工者1_会社名, Me.txtSekouComp_1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_工事施工者1_氏名カナ, Me.txtSekouName_K_1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_工事施工者1_氏名, Me.txtSekouName_1.Text.Trim)
                ' As with the designer qualifications, the license type is the combo's Text. The
                ' stored value is therefore a display string that depends on the items loaded into
                ' the combo box.
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_工事施工者1_許可登録, Me.cmbSekouKyoka_1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_工事施工者1_許可登録番号, Me.txtSekouKyokaNo_1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_工事施工者1_郵便番号, Me.txtSekouZip_1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_工事施工者1_都道府県, Me.cmbSekouAdd_1_1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_工事施工者1_市区郡, Me.txtSekouAdd_1_2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_工事施工者1_区町村, Me.txtSekouAdd_1_3.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_工事施工者1_番地, Me.txtSekouAdd_1_4.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_工事施工者1_電話番号, Me.txtSekouTel_1.Text.Trim)

                ' Contractor slot 2 reads the controls ending in _2, in the same twelve-field
                ' order.
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_工事施工者2_会社名カナ, Me.txtSekouComp_K_2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_工事施工者2_会社名, Me.txtSekouComp_2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_工事施工者2_氏名カナ, Me.txtSekouName_K_2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_工事施工者2_氏名, Me.txtSekouName_2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_工事施工者2_許可登録, Me.cmbSekouKyoka_2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_工事施工者2_許可登録番号, Me.txtSekouKyokaNo_2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_工事施工者2_郵便番号, Me.txtSekouZip_2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_工事施工者2_都道府県, Me.cmbSekouAdd_2_1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_工事施工者2_市区郡, Me.txtSekouAdd_2_2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_工事施工者2_区町村, Me.txtSekouAdd_2_3.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_工事施工者2_番地, Me.txtSekouAdd_2_4.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_工事施工者2_電話番号, Me.txtSekouTel_2.Text.Trim)

                ' Contractor slot 3 is the last contractor slot written by this method.
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_工事施工者3_会社名カナ, Me.txtSekouComp_K_3.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_工事施工者3_会社名, Me.txtSekouComp_3.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_工事施工者3_氏名カナ, Me.txtSekouName_K_3.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_工事施工者3_氏名, Me.txtSekouName_3.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_工事施工者3_許可登録, Me.cmbSekouKyoka_3.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_工事施工者3_許可登録番号, Me.txtSekouKyokaNo_3.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_工事施工者3_郵便番号, Me.txtSekouZip_3.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_工事施工者3_都道府県, Me.cmbSekouAdd_3_1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_工事施工者3_市区郡, Me.txtSekouAdd_3_2.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_工事施工者3_区町村, Me.txtSekouAdd_3_3.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_工事施工者3_番地, Me.txtSekouAdd_3_4.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_工事施工者3_電話番号, Me.txtSekouTel_3.Text.Trim)

                ' These are the other-item lines for the contractors, the final group written in
                ' the TabDaihyou case.
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_工事施工者_その他必要な事項等1, Me.txtSekouEtc1.Text.Trim)
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_工事施工者_その他必要な事項等2, Me.txtSekouEtc2.Text.Trim)
                ' This is the last write in the method. Any field added to this page reaches the
                ' summary on store only if a matching SetValue call is added inside this Case.
                _document.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_工事施工者_その他必要な事項等3, Me.txtSekouEtc3.Text.Trim)

        End Select
    End Sub

End Class
End Namespace
