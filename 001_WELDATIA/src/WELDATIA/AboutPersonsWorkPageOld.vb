' Loads a page of people-related entry fields from the current document's application summary, but
' only while the main window's season is one of two new-build values. The single override,
' RefreshPage, first lets the base page refresh itself. It then, in those seasons, sets the
' visibility of one tab and hides three copy buttons, and finally copies stored strings into the
' page's text boxes, combo boxes, check boxes and radio buttons. Data moves one way, from
' ApplicationSummary.GetValue into control properties; nothing here writes back to the document.
' The _root, _document and _tabPageManager fields are dereferenced without checks, so they must
' already be set when RefreshPage runs.
Namespace WELDATIA
Partial Public Class AboutPersonsWorkPageOld
    Inherits WorkPageFormBase



#Region "抽象メンバーの実装"

    ''' <summary>
    ''' Rebuilds what the page shows by testing _root.MainWindow.Season twice: once to adjust tab
    ''' and button visibility, once to load field values. Every assignment sets an absolute value
    ''' rather than adjusting the current one, so calling the method again with an unchanged
    ''' document gives the same screen. Example: with Season = 令和7年度以降新築 both Select blocks match,
    ''' the tab at position 1 follows ApplicationDtStyle, the copy buttons hide and every field
    ''' reloads. With any other Season only the base refresh runs, and the controls keep whatever
    ''' they held before.
    ''' </summary>
    Public Overrides Sub RefreshPage()
        ' The base refresh runs before anything page-specific. For the two handled seasons, the
        ' visibility settings and values assigned below therefore come after, and take precedence
        ' over, anything the base refresh sets on the same controls.
        MyBase.RefreshPage()

        '■■■■　１－（１）申請（申請、代理、人）の場合　■■■■

        '令和７年以降新規
        '申請（申請、代理、人）の表示設定
        Select Case _root.MainWindow.Season
            ' The tab is addressed by the fixed number 1 rather than by a reference to the page,
            ' so inserting or reordering pages in _tabPageManager changes which page this call
            ' affects. The visibility flag is read from _root.ActiveDocument, while every field
            ' value below is read from _document. It is re-read on each call, so a change to
            ' ApplicationDtStyle shows only after the next RefreshPage. The three copy buttons are
            ' hidden in both handled seasons.
            Case WELDATIAConstants.Season.令和3年度以降新築, WELDATIAConstants.Season.令和7年度以降新築

                ' 設計者タブの表示制御
                _tabPageManager.ChangeTabPageVisible(1, _root.ActiveDocument.Properties.ApplicationDtStyle)

                '書類コピーボタンの非表示
                Me.btnAllCopyShin.Visible = False
                ' Visible is only ever set to False in this method, never back to True. Once a
                ' refresh in a handled season hides these buttons, a later refresh in another
                ' season leaves them hidden unless other code shows them again.
                Me.btnAllCopyKen.Visible = False
                Me.btnAllCopySek.Visible = False

            ' Other seasons skip the tab and button changes entirely, so the tab's visibility and
            ' the buttons' state stay as they were before this call.
            Case Else
        End Select

        '■■■■　１－（１）申請（申請、代理、人）の場合　■■■■
        '令和７年以降新規
        '申請（申請、代理、人）の申請欄コピー(新規時に必要由仁)
        Select Case _root.MainWindow.Season
            ' This case list must stay identical to the one above. If a season is added to only
            ' one of the two, that season would get the new-build layout without loaded data, or
            ' loaded data without the layout. Each assignment in this block replaces whatever the
            ' control currently shows with the stored string, so text typed into these controls is
            ' overwritten on every refresh in these seasons.
            Case WELDATIAConstants.Season.令和3年度以降新築, WELDATIAConstants.Season.令和7年度以降新築

                '1 基本情報タブ
                '(1)申請者情報
                Me.txtComp_kana_A1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者_会社名カナ)                            '会社名（カナ）
                ' Basic-information tab, applicant block with suffix A1. Each row reads one key
                ' and assigns the string unchanged to the control's Text. The ten keys follow a
                ' fixed order: company kana, company, name kana, name, postal code, prefecture,
                ' three address parts and phone. The agent and owner blocks repeat that order. The
                ' address is spread over four controls: the prefecture goes into the combo box
                ' ending _1 as text, not as a list index, and the parts go into the text boxes
                ' ending _2 to _4.
                Me.txtComp_A1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者_会社名)                                        '会社名
                Me.txtName_kana_A1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者_氏名カナ)                                       '氏名（カナ）
                Me.txtName_A1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者_氏名)                                                   '氏名
                Me.txtZip_A1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者_郵便番号)                                               '郵便番号
                Me.cmbAdd_A1_1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者_都道府県)                                             '都道府県
                Me.txtAdd_A1_2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者_市区郡)                                              '市区郡
                Me.txtAdd_A1_3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者_区町村)                                              '区町村
                Me.txtAdd_A1_4.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者_番地)                                                '番地
                Me.txtTel_A1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者_電話番号)                                              '電話番号

                '(2)代理者情報
                Me.txtComp_Kana_A2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_代理者_会社名カナ)                                          '会社名（カナ）
                ' Agent block A2, the same ten fields read from the 設計_代理者 keys. The kana controls
                ' here are spelled with a capital K (txtComp_Kana_A2), while A1 uses a lowercase
                ' one. Visual Basic identifiers ignore case, so both spellings resolve to the same
                ' declared control name.
                Me.txtComp_A2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_代理者_会社名)                                           '会社名
                Me.txtName_Kana_A2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_代理者_氏名カナ)                                            '氏名（カナ）
                Me.txtName_A2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_代理者_氏名)                                                 '氏名
                Me.txtZip_A2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_代理者_郵便番号)                                             '郵便番号
                Me.cmbAdd_A2_1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_代理者_都道府県)                                           '都道府県
                Me.txtAdd_A2_2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_代理者_市区郡)                                       '市区郡
                Me.txtAdd_A2_3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_代理者_区町村)                                        '区町村
                Me.txtAdd_A2_4.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_代理者_番地)                                          '番地
                Me.txtTel_A2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_代理者_電話番号)                                    '電話番号

                '(3)建築主情報
                Me.txtComp_Kana_A3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主_会社名カナ)                                           '会社名（カナ）
                ' Owner block A3, the same ten fields from the 設計_建築主 keys, followed by a
                ' usage-relationship code that is not shown as text but turned into check-box
                ' states below.
                Me.txtComp_A3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主_会社名)                                            '会社名
                Me.txtName_Kana_A3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主_氏名カナ)                                             '氏名（カナ）
                Me.txtName_A3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主_氏名)                                                  '氏名
                Me.txtZip_A3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主_郵便番号)                                              '郵便番号
                Me.cmbAdd_A3_1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主_都道府県)                                            '都道府県
                Me.txtAdd_A3_2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主_市区郡)                                         '市区郡
                Me.txtAdd_A3_3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主_区町村)                                         '区町村
                Me.txtAdd_A3_4.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主_番地)                                           '番地
                Me.txtTel_A3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主_電話番号)                                                   '電話番号
                ' The code is kept as a string and compared literally against "1" to "5". It is
                ' not parsed as a number, so padded or zero-prefixed values such as "02" or " 2"
                ' match no box.
                Dim sShinkenRiyou As String = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主_利用関係)                                         '利用関係
                ' The five boxes are assigned by separate equality tests, so at most one ends up
                ' checked, and all five are written on every refresh, which clears ticks left from
                ' an earlier document. Example: "2" checks only chkRiyou2_A3; "", "6" or "02"
                ' leaves all five unchecked. If GetValue returns Nothing, Visual Basic string
                ' comparison treats it as an empty string, so again none is checked.
                chkRiyou1_A3.Checked = (sShinkenRiyou = "1")                                                                                                                   '所有
                chkRiyou2_A3.Checked = (sShinkenRiyou = "2")                                                                                                                   '占有（賃借包含）
                chkRiyou3_A3.Checked = (sShinkenRiyou = "3")                                                                                                                   '占有（管理業務による）
                chkRiyou4_A3.Checked = (sShinkenRiyou = "4")                                                                                                                   '占有（成年被後見人）
                chkRiyou5_A3.Checked = (sShinkenRiyou = "5")                                                                                                                   '占有（未成年者）

                'B-2　設計者
                Me.cmbShikaku_B1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者_建築士資格)                                 '資格
                ' Designer block B1 on the basic tab. Three qualification fields (qualification,
                ' registration and registration number) come before the usual ten, giving
                ' thirteen. The qualification and registration values go into combo boxes as text.
                ' These read the 設計_設計者 keys, which are separate from the 設計_設計者1 to 3 keys used
                ' on the designer tab, so the two places are loaded independently and can show
                ' different people.
                Me.cmbShikakuTouroku_B1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者_建築士登録)                           '資格登録
                Me.txtShikakuNo_B1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者_建築士登録番号)                             '資格登録番号
                Me.txtComp_Kana_B1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者_会社名カナ)                                       '会社名（カナ）
                Me.txtComp_B1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者_会社名)                                    '会社名
                Me.txtName_Kana_B1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者_氏名カナ)                                    '氏名（カナ）
                Me.txtName_B1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者_氏名)                                              '氏名
                Me.txtZip_B1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者_郵便番号)                                             '郵便番号
                Me.cmbAdd_B1_1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者_都道府県)                                           '都道府県
                Me.txtAdd_B1_2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者_市区郡)                                          '市区郡
                Me.txtAdd_B1_3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者_区町村)                                        '区町村
                Me.txtAdd_B1_4.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者_番地)                                          '番地
                Me.txtTel_B1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者_電話番号)                                      '電話番号

                'C−１　工事施工者
                Me.txtComp_Kana_K1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者_会社名カナ)                                           '会社名（カナ）
                ' Constructor block K1 on the basic tab. It holds twelve fields: the usual ten
                ' plus a permit registration and its number, placed between the name and the
                ' postal code.
                Me.txtComp_K1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者_会社名)                                            '会社名
                Me.txtName_Kana_K1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者_氏名カナ)                                             '氏名（カナ）
                Me.txtName_K1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者_氏名)                                                  '氏名
                ' The permit registration goes into a combo box as text, and its number into a
                ' separate text box. Each is read from its own key, so one can be filled while the
                ' other is empty.
                Me.cmbKyoka_K1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者_許可登録)                               '許可登録
                Me.txtKyokaNo_K1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者_許可登録番号)                             '許可登録番号
                Me.txtZip_K1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者_郵便番号)                                     '郵便番号
                Me.cmbAdd_K1_1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者_都道府県)                                   '都道府県
                Me.txtAdd_K1_2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者_市区郡)                                        '市区郡
                Me.txtAdd_K1_3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者_区町村)                                    '区町村
                Me.txtAdd_K1_4.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者_番地)                                       '番地
                Me.txtTel_K1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者_電話番号)                                                    '電話番号


                '扉
                Me.txtBikouSek1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_備考1)                                        '備考
                ' Remarks are split over three keys and three boxes. Each box shows exactly its
                ' own stored string; nothing here joins the lines or moves overflow from one box
                ' into the next.
                Me.txtBikouSek2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_備考2)                                        '備考
                Me.txtBikouSek3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_備考3)                                        '備考


                '申請先への事前相談
                Dim hojo As String = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_補助活用)
                ' Subsidy-use choice stored as "1" or "0". Both radio buttons are assigned
                ' explicitly, so the result does not depend on a radio group's automatic
                ' unchecking. Example: "1" gives rdoHojo1 checked and rdoHojo0 cleared. "0" gives
                ' the reverse. An empty, missing or other value clears both, leaving no choice
                ' shown.
                rdoHojo1.Checked = (hojo = "1")                                                                                                                        '国土交通大臣が定める補助制度を・・・活用する
                rdoHojo0.Checked = (hojo = "0")                                                                                                                        '国土交通大臣が定める補助制度を・・・活用しない

                '2 申請者タブ
                '1人目
                Me.txtShinComp_K_1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者1_会社名カナ)                                    '会社名（カナ）
                ' Applicant tab, first person. These use the 設計_申請者1 keys, not the 設計_申請者 keys
                ' read for A1 above. The basic-tab applicant and this first slot are therefore
                ' loaded from separate stored values, and nothing in this method copies one into
                ' the other. Controls follow txtShin<field>_<n>, with the prefecture in
                ' cmbShinAdd_<n>_1 and the address parts in txtShinAdd_<n>_2 to _4.
                Me.txtShinComp_1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者1_会社名)                                     '会社名
                Me.txtShinName_K_1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者1_氏名カナ)                                      '氏名（カナ）
                Me.txtShinName_1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者1_氏名)                                        '氏名
                Me.txtShinZip_1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者1_郵便番号)                                    '郵便番号
                Me.cmbShinAdd_1_1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者1_都道府県)                                  '都道府県
                Me.txtShinAdd_1_2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者1_市区郡)                               '市区郡
                Me.txtShinAdd_1_3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者1_区町村)                               '区町村
                Me.txtShinAdd_1_4.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者1_番地)                                 '番地
                Me.txtShinTel_1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者1_電話番号)                             '電話番号

                '2人目
                Me.txtShinComp_K_2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者2_会社名カナ)                                     '会社名（カナ）
                ' Second applicant slot, the same ten fields from the 設計_申請者2 keys. Adding a slot
                ' would need a new set of keys and controls following this naming pattern, plus a
                ' matching block here, since the slots are written out one by one rather than
                ' looped.
                Me.txtShinComp_2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者2_会社名)                                     '会社名
                Me.txtShinName_K_2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者2_氏名カナ)                                      '氏名（カナ）
                Me.txtShinName_2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者2_氏名)                                         '氏名
                Me.txtShinZip_2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者2_郵便番号)                                     '郵便番号
                Me.cmbShinAdd_2_1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者2_都道府県)                                   '都道府県
                Me.txtShinAdd_2_2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者2_市区郡)                               '市区郡
                Me.txtShinAdd_2_3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者2_区町村)                                '区町村
                Me.txtShinAdd_2_4.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者2_番地)                                    '番地
                Me.txtShinTel_2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者2_電話番号)                                       '電話番号

                '3人目
                Me.txtShinComp_K_3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者3_会社名カナ)                                             '会社名（カナ）
                ' Third applicant slot, read from the 設計_申請者3 keys in the same field order as the
                ' first two.
                Me.txtShinComp_3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者3_会社名)                                      '会社名
                Me.txtShinName_K_3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者3_氏名カナ)                                             '氏名（カナ）
                Me.txtShinName_3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者3_氏名)                                        '氏名
                Me.txtShinZip_3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者3_郵便番号)                                        '郵便番号
                Me.cmbShinAdd_3_1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者3_都道府県)                                     '都道府県
                Me.txtShinAdd_3_2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者3_市区郡)                          '市区郡
                Me.txtShinAdd_3_3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者3_区町村)                           '区町村
                Me.txtShinAdd_3_4.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者3_番地)                                      '番地
                Me.txtShinTel_3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者3_電話番号)                          '電話番号

                '4人目
                Me.txtShinComp_K_4.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者4_会社名カナ)                                        '会社名（カナ）
                ' Fourth applicant slot. The applicant tab is the only tab loaded with four person
                ' slots; the owner, designer and constructor tabs below each load three.
                Me.txtShinComp_4.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者4_会社名)                                         '会社名
                Me.txtShinName_K_4.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者4_氏名カナ)                                        '氏名（カナ）
                Me.txtShinName_4.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者4_氏名)                                        '氏名
                Me.txtShinZip_4.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者4_郵便番号)                                            '郵便番号
                Me.cmbShinAdd_4_1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者4_都道府県)                                    '都道府県
                Me.txtShinAdd_4_2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者4_市区郡)                                                '市区郡
                Me.txtShinAdd_4_3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者4_区町村)                                  '区町村
                Me.txtShinAdd_4_4.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者4_番地)                                      '番地
                Me.txtShinTel_4.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者4_電話番号)                                               '電話番号

                ' Three free-text lines for the applicant tab as a whole, read from
                ' 設計_申請者_その他必要な事項等1 to 3. They are not tied to any one person slot.
                Me.txtShinEtc1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者_その他必要な事項等1)                                         'その他必要な事項
                Me.txtShinEtc2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者_その他必要な事項等2)                                         'その他必要な事項
                Me.txtShinEtc3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者_その他必要な事項等3)                                         'その他必要な事項


                '3 建築主タブ
                '1人目
                Me.txtKenComp_K_1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主1_会社名カナ)                                            '会社名（カナ）
                ' Owner tab, first person, from the 設計_建築主1 keys, with the same ten-field order as
                ' the applicant tab. Unlike block A3 on the basic tab, no usage-relationship code
                ' is read for these slots.
                Me.txtKenComp_1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主1_会社名)                                             '会社名
                Me.txtKenName_K_1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主1_氏名カナ)                                              '氏名（カナ）
                Me.txtKenName_1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主1_氏名)                                                 '氏名
                Me.txtKenZip_1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主1_郵便番号)                                             '郵便番号
                Me.cmbKenAdd_1_1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主1_都道府県)                                           '都道府県
                Me.txtKenAdd_1_2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主1_市区郡)                                          '市区郡
                Me.txtKenAdd_1_3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主1_区町村)                                          '区町村
                Me.txtKenAdd_1_4.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主1_番地)                                            '番地
                Me.txtKenTel_1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主1_電話番号)                                                      '電話番号

                '2人目
                Me.txtKenComp_K_2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主2_会社名カナ)                                           '会社名（カナ）
                ' Second owner slot, from the 設計_建築主2 keys; controls follow txtKen<field>_<n> and
                ' cmbKenAdd_<n>_1.
                Me.txtKenComp_2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主2_会社名)                                            '会社名
                Me.txtKenName_K_2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主2_氏名カナ)                                             '氏名（カナ）
                Me.txtKenName_2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主2_氏名)                                                '氏名
                Me.txtKenZip_2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主2_郵便番号)                                            '郵便番号
                Me.cmbKenAdd_2_1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主2_都道府県)                                           '都道府県
                Me.txtKenAdd_2_2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主2_市区郡)                                        '市区郡
                Me.txtKenAdd_2_3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主2_区町村)                                        '区町村
                Me.txtKenAdd_2_4.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主2_番地)                                          '番地
                Me.txtKenTel_2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主2_電話番号)                                              '電話番号

                '3人目
                Me.txtKenComp_K_3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主3_会社名カナ)                                          '会社名（カナ）
                ' Third and last owner slot loaded here, from the 設計_建築主3 keys.
                Me.txtKenComp_3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主3_会社名)                                              '会社名
                Me.txtKenName_K_3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主3_氏名カナ)                                              '氏名（カナ）
                Me.txtKenName_3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主3_氏名)                                                 '氏名
                Me.txtKenZip_3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主3_郵便番号)                                             '郵便番号
                Me.cmbKenAdd_3_1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主3_都道府県)                                           '都道府県
                Me.txtKenAdd_3_2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主3_市区郡)                                        '市区郡
                Me.txtKenAdd_3_3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主3_区町村)                                        '区町村
                Me.txtKenAdd_3_4.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主3_番地)                                          '番地
                Me.txtKenTel_3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主3_電話番号)                                              '電話番号
                ' Three free-text lines shared by the whole owner tab, read from 設計_建築主_その他必要な事項等1
                ' to 3.
                Me.txtKenEtc1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主_その他必要な事項等1)                                        'その他必要な事項
                Me.txtKenEtc2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主_その他必要な事項等2)                                        'その他必要な事項
                Me.txtKenEtc3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主_その他必要な事項等3)                                        'その他必要な事項

                '4 設計者タブ
                '1人目
                Me.cmbSekShikaku_1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者1_建築士資格)                                    '資格
                ' Designer tab, first person: thirteen fields, with qualification, registration
                ' and registration number first, as in block B1. They come from the 設計_設計者1 keys.
                ' The qualification and registration go into combo boxes cmbSekShikaku_<n> and
                ' cmbSekShikakuTouroku_<n> as text.
                Me.cmbSekShikakuTouroku_1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者1_建築士登録)                              '資格登録
                Me.txtSekShikakuNo_1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者1_建築士登録番号)                                '資格登録番号
                Me.txtSekComp_K_1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者1_会社名カナ)                                          '会社名（カナ）
                Me.txtSekComp_1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者1_会社名)                                       '会社名
                Me.txtSekName_K_1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者1_氏名カナ)                                       '氏名（カナ）
                Me.txtSekName_1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者1_氏名)                                                '氏名
                Me.txtSekZip_1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者1_郵便番号)                                                '郵便番号
                Me.cmbSekAdd_1_1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者1_都道府県)                                                  '都道府県
                Me.txtSekAdd_1_2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者1_市区郡)                                              '市区郡
                Me.txtSekAdd_1_3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者1_区町村)                                               '区町村
                Me.txtSekAdd_1_4.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者1_番地)                                              '番地
                Me.txtSekTel_1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者1_電話番号)                                                '電話番号

                '2人目
                Me.cmbSekShikaku_2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者2_建築士資格)                                    '資格
                ' Second designer slot, the same thirteen fields from the 設計_設計者2 keys.
                Me.cmbSekShikakuTouroku_2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者2_建築士登録)                              '資格登録
                Me.txtSekShikakuNo_2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者2_建築士登録番号)                                  '資格登録番号
                Me.txtSekComp_K_2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者2_会社名カナ)                                            '会社名（カナ）
                Me.txtSekComp_2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者2_会社名)                                            '会社名
                Me.txtSekName_K_2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者2_氏名カナ)                                        '氏名（カナ）
                Me.txtSekName_2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者2_氏名)                                                '氏名
                Me.txtSekZip_2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者2_郵便番号)                                                '郵便番号
                Me.cmbSekAdd_2_1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者2_都道府県)                                                '都道府県
                Me.txtSekAdd_2_2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者2_市区郡)                                      '市区郡
                Me.txtSekAdd_2_3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者2_区町村)                                            '区町村
                Me.txtSekAdd_2_4.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者2_番地)                                          '番地
                Me.txtSekTel_2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者2_電話番号)                                            '電話番号

                '3人目
                Me.cmbSekShikaku_3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者3_建築士資格)                                         '資格
                ' Third and last designer slot, from the 設計_設計者3 keys.
                Me.cmbSekShikakuTouroku_3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者3_建築士登録)                                   '資格登録
                Me.txtSekShikakuNo_3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者3_建築士登録番号)                                     '資格登録番号
                Me.txtSekComp_K_3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者3_会社名カナ)                                       '会社名（カナ）
                Me.txtSekComp_3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者3_会社名)                                    '会社名
                Me.txtSekName_K_3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者3_氏名カナ)                                        '氏名（カナ）
                Me.txtSekName_3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者3_氏名)                                                '氏名
                Me.txtSekZip_3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者3_郵便番号)                                                '郵便番号
                Me.cmbSekAdd_3_1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者3_都道府県)                                              '都道府県
                Me.txtSekAdd_3_2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者3_市区郡)                                               '市区郡
                Me.txtSekAdd_3_3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者3_区町村)                                          '区町村
                Me.txtSekAdd_3_4.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者3_番地)                                             '番地
                Me.txtSekTel_3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者3_電話番号)                                      '電話番号
                ' Three free-text lines for the designer tab as a whole, from 設計_設計者_その他必要な事項等1 to
                ' 3. The txtSek prefix here belongs to the designer tab; the constructor tab below
                ' uses txtSekou.
                Me.txtSekEtc1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者_その他必要な事項等1)                                        'その他必要な事項
                Me.txtSekEtc2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者_その他必要な事項等2)                                        'その他必要な事項
                Me.txtSekEtc3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者_その他必要な事項等3)                                        'その他必要な事項

                '5 工事施工者タブ
                '1人目
                Me.txtSekouComp_K_1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者1_会社名カナ)                                              '会社名（カナ）
                ' Constructor tab, first person: twelve fields from the 設計_工事施工者1 keys. The permit
                ' registration (combo box) and permit number come between name and postal code,
                ' matching block K1. The control prefix is Sekou, which differs from the designer
                ' tab's Sek by only two letters, so check the prefix when editing a row.
                Me.txtSekouComp_1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者1_会社名)                                               '会社名
                Me.txtSekouName_K_1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者1_氏名カナ)                                                '氏名（カナ）
                Me.txtSekouName_1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者1_氏名)                                                   '氏名
                Me.cmbSekouKyoka_1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者1_許可登録)                                     '許可登録
                Me.txtSekouKyokaNo_1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者1_許可登録番号)                                   '許可登録番号
                Me.txtSekouZip_1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者1_郵便番号)                                              '郵便番号
                Me.cmbSekouAdd_1_1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者1_都道府県)                                            '都道府県
                Me.txtSekouAdd_1_2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者1_市区郡)                                         '市区郡
                Me.txtSekouAdd_1_3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者1_区町村)                                         '区町村
                Me.txtSekouAdd_1_4.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者1_番地)                                           '番地
                Me.txtSekouTel_1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者1_電話番号)                                                '電話番号

                '2人目
                Me.txtSekouComp_K_2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者2_会社名カナ)                                              '会社名（カナ）
                ' Second constructor slot, the same twelve fields from the 設計_工事施工者2 keys.
                Me.txtSekouComp_2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者2_会社名)                                               '会社名
                Me.txtSekouName_K_2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者2_氏名カナ)                                                '氏名（カナ）
                Me.txtSekouName_2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者2_氏名)                                                   '氏名
                Me.cmbSekouKyoka_2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者2_許可登録)                                     '許可登録
                Me.txtSekouKyokaNo_2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者2_許可登録番号)                                   '許可登録番号
                Me.txtSekouZip_2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者2_郵便番号)                                              '郵便番号
                Me.cmbSekouAdd_2_1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者2_都道府県)                                            '都道府県
                Me.txtSekouAdd_2_2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者2_市区郡)                                         '市区郡
                Me.txtSekouAdd_2_3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者2_区町村)                                         '区町村
                Me.txtSekouAdd_2_4.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者2_番地)                                           '番地
                Me.txtSekouTel_2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者2_電話番号)                                                '電話番号

                '3人目
                Me.txtSekouComp_K_3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者3_会社名カナ)                                              '会社名（カナ）
                ' Third and last constructor slot, from the 設計_工事施工者3 keys.
                Me.txtSekouComp_3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者3_会社名)                                               '会社名
                Me.txtSekouName_K_3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者3_氏名カナ)                                                '氏名（カナ）
                Me.txtSekouName_3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者3_氏名)                                                   '氏名
                Me.cmbSekouKyoka_3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者3_許可登録)                                     '許可登録
                Me.txtSekouKyokaNo_3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者3_許可登録番号)                                   '許可登録番号
                Me.txtSekouZip_3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者3_郵便番号)                                              '郵便番号
                Me.cmbSekouAdd_3_1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者3_都道府県)                                            '都道府県
                Me.txtSekouAdd_3_2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者3_市区郡)                                         '市区郡
                Me.txtSekouAdd_3_3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者3_区町村)                                           '区町村
                Me.txtSekouAdd_3_4.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者3_番地)                                             '番地
                Me.txtSekouTel_3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者3_電話番号)                                                '電話番号
                ' Three free-text lines for the constructor tab, from 設計_工事施工者_その他必要な事項等1 to 3.
                ' These are the last controls the method fills.
                Me.txtSekouEtc1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者_その他必要な事項等1)                                        'その他必要な事項
                Me.txtSekouEtc2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者_その他必要な事項等2)                                        'その他必要な事項
                Me.txtSekouEtc3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者_その他必要な事項等3)                                        'その他必要な事項

            ' No control is cleared or disabled for other seasons. If the season changes and the
            ' page is refreshed, values from the last refresh in a handled season stay on screen.
            Case Else
        End Select

    End Sub

#End Region
End Class
End Namespace
