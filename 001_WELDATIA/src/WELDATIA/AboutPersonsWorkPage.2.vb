' Fills the person-entry page's controls from the active document's application summary each time
' the page is refreshed. RefreshPage first runs the base refresh, then does extra work only when
' the main window's Season is Kakunin180130 or H30_SEASON. In that case it sets tab page 1's
' visibility from the document's ApplicationDtStyle property, hides the three copy buttons, and
' loads every field through GetValue using the key constants. Most controls take the stored string
' as is; the 利用関係 and 補助活用 codes are instead turned into check box and radio button states. For
' any other season this override adds nothing to the base refresh.
Option Explicit On

Imports WELDATIA
Imports ExcelElements
Imports System.Windows.Forms
Imports DocumentObjects
Imports DocumentObjects.DocumentApplicationSummaryKeys
Imports WELDATIA.WELDATIAConstants

Namespace WELDATIA
Partial Public Class AboutPersonsWorkPage
    Inherits WorkPageFormBase

#Region "Implementation of WorkPageFormBase"

    ''' <summary>
    ''' 入力内容を画面に反映する
    ''' </summary>
    Public Overrides Sub RefreshPage()
        ' The base refresh runs first, so the season-specific settings below are applied after it
        ' and take precedence over anything it sets on the same controls.
        MyBase.RefreshPage()

        '独自処理開始 ----------------------------------------------------------------

        Select Case _root.MainWindow.Season
            ' Only these two season values reach the tab and button changes; any other season
            ' skips the whole block, and these controls keep whatever state they already had.
            Case Season.Kakunin180130, Season.H30_SEASON 'H30夏
                ' Tab index 1 is shown or hidden on every refresh according to the document's
                ' ApplicationDtStyle property, so a change to that property takes effect on the
                ' page at the next RefreshPage call.
                _tabPageManager.ChangeTabPageVisible(1, _root.ActiveDocument.Properties.ApplicationDtStyle)
                ' The three copy buttons are only ever hidden here; this method never makes them
                ' visible again, so for these seasons they stay hidden however often the page is
                ' refreshed.
                btnAllCopyShin.Visible = False
                btnAllCopyKen.Visible = False
                btnAllCopySek.Visible = False
        End Select

        ' This is the same season test as the block above, so the tab and button adjustments and
        ' the data loading always happen together; a season added to one Select must also be added
        ' to the other to keep them in step.
        Select Case _root.MainWindow.Season
            ' Each assignment overwrites the control's current Text with the stored value, so any
            ' unsaved typing on the page is replaced by what the summary holds. Addresses are
            ' split into four parts by suffix: _1 is the 都道府県 combo box, and _2, _3 and _4 are the
            ' 市区郡, 区町村 and 番地 text boxes.
            Case Season.Kakunin180130, Season.H30_SEASON 'H30夏
                '申請者等
                txtComp_kana_A1.Text = _document.ApplicationSummary.GetValue(設計_申請者_会社名カナ)
                ' The A1 group is one fixed record of ten keys: 会社名カナ, 会社名, 氏名カナ, 氏名, 郵便番号, the
                ' four address parts, and 電話番号. The A2 and A3 groups below use the same ten keys
                ' with 代理者 and 建築主 in place of 申請者.
                txtComp_A1.Text = _document.ApplicationSummary.GetValue(設計_申請者_会社名)
                txtName_kana_A1.Text = _document.ApplicationSummary.GetValue(設計_申請者_氏名カナ)
                txtName_A1.Text = _document.ApplicationSummary.GetValue(設計_申請者_氏名)
                txtZip_A1.Text = _document.ApplicationSummary.GetValue(設計_申請者_郵便番号)
                cmbAdd_A1_1.Text = _document.ApplicationSummary.GetValue(設計_申請者_都道府県)
                txtAdd_A1_2.Text = _document.ApplicationSummary.GetValue(設計_申請者_市区郡)
                txtAdd_A1_3.Text = _document.ApplicationSummary.GetValue(設計_申請者_区町村)
                txtAdd_A1_4.Text = _document.ApplicationSummary.GetValue(設計_申請者_番地)
                txtTel_A1.Text = _document.ApplicationSummary.GetValue(設計_申請者_電話番号)
                ' The A2 controls read the 代理者 keys. They follow the same ten-field order as A1,
                ' so a field added to one group has to be added in the same place for the others.
                txtComp_Kana_A2.Text = _document.ApplicationSummary.GetValue(設計_代理者_会社名カナ)
                txtComp_A2.Text = _document.ApplicationSummary.GetValue(設計_代理者_会社名)
                txtName_Kana_A2.Text = _document.ApplicationSummary.GetValue(設計_代理者_氏名カナ)
                txtName_A2.Text = _document.ApplicationSummary.GetValue(設計_代理者_氏名)
                txtZip_A2.Text = _document.ApplicationSummary.GetValue(設計_代理者_郵便番号)
                cmbAdd_A2_1.Text = _document.ApplicationSummary.GetValue(設計_代理者_都道府県)
                txtAdd_A2_2.Text = _document.ApplicationSummary.GetValue(設計_代理者_市区郡)
                txtAdd_A2_3.Text = _document.ApplicationSummary.GetValue(設計_代理者_区町村)
                txtAdd_A2_4.Text = _document.ApplicationSummary.GetValue(設計_代理者_番地)
                txtTel_A2.Text = _document.ApplicationSummary.GetValue(設計_代理者_電話番号)
                ' The A3 controls read the 建築主 keys. This is the only group of the three that also
                ' carries a 利用関係 code, which is handled just after its telephone field.
                txtComp_Kana_A3.Text = _document.ApplicationSummary.GetValue(設計_建築主_会社名カナ)
                txtComp_A3.Text = _document.ApplicationSummary.GetValue(設計_建築主_会社名)
                txtName_Kana_A3.Text = _document.ApplicationSummary.GetValue(設計_建築主_氏名カナ)
                txtName_A3.Text = _document.ApplicationSummary.GetValue(設計_建築主_氏名)
                txtZip_A3.Text = _document.ApplicationSummary.GetValue(設計_建築主_郵便番号)
                cmbAdd_A3_1.Text = _document.ApplicationSummary.GetValue(設計_建築主_都道府県)
                txtAdd_A3_2.Text = _document.ApplicationSummary.GetValue(設計_建築主_市区郡)
                txtAdd_A3_3.Text = _document.ApplicationSummary.GetValue(設計_建築主_区町村)
                txtAdd_A3_4.Text = _document.ApplicationSummary.GetValue(設計_建築主_番地)
                txtTel_A3.Text = _document.ApplicationSummary.GetValue(設計_建築主_電話番号)
                ' One stored code string drives five check boxes. Each box is checked only when
                ' the string equals its own digit. For example, "3" checks chkRiyou3_A3 and clears
                ' the other four, while an empty string or any value outside "1" to "5" clears all
                ' five. The match is an exact string comparison, so a value such as " 3" with a
                ' space matches none.
                Dim riyou As String = _document.ApplicationSummary.GetValue(設計_建築主_利用関係)
                chkRiyou1_A3.Checked = (riyou = "1")
                chkRiyou2_A3.Checked = (riyou = "2")
                chkRiyou3_A3.Checked = (riyou = "3")
                chkRiyou4_A3.Checked = (riyou = "4")
                chkRiyou5_A3.Checked = (riyou = "5")

                '設計者欄
                cmbShikaku_B1.Text = _document.ApplicationSummary.GetValue(設計_設計者_建築士資格)
                ' The B1 designer block has the same ten fields as A1. It reads them with 設計者 keys
                ' and adds three qualification fields before them: the 建築士資格 combo, the 建築士登録
                ' combo and the registration number text box.
                cmbShikakuTouroku_B1.Text = _document.ApplicationSummary.GetValue(設計_設計者_建築士登録)
                txtShikakuNo_B1.Text = _document.ApplicationSummary.GetValue(設計_設計者_建築士登録番号)
                txtComp_Kana_B1.Text = _document.ApplicationSummary.GetValue(設計_設計者_会社名カナ)
                txtComp_B1.Text = _document.ApplicationSummary.GetValue(設計_設計者_会社名)
                txtName_Kana_B1.Text = _document.ApplicationSummary.GetValue(設計_設計者_氏名カナ)
                txtName_B1.Text = _document.ApplicationSummary.GetValue(設計_設計者_氏名)
                txtZip_B1.Text = _document.ApplicationSummary.GetValue(設計_設計者_郵便番号)
                cmbAdd_B1_1.Text = _document.ApplicationSummary.GetValue(設計_設計者_都道府県)
                txtAdd_B1_2.Text = _document.ApplicationSummary.GetValue(設計_設計者_市区郡)
                txtAdd_B1_3.Text = _document.ApplicationSummary.GetValue(設計_設計者_区町村)
                txtAdd_B1_4.Text = _document.ApplicationSummary.GetValue(設計_設計者_番地)
                txtTel_B1.Text = _document.ApplicationSummary.GetValue(設計_設計者_電話番号)
                ' The three remark lines map one-to-one to the 設計_備考1 to 設計_備考3 keys, each into
                ' its own text box.
                txtBikouSek1.Text = _document.ApplicationSummary.GetValue(設計_備考1)
                txtBikouSek2.Text = _document.ApplicationSummary.GetValue(設計_備考2)
                txtBikouSek3.Text = _document.ApplicationSummary.GetValue(設計_備考3)
                ' The stored code selects one of two radio buttons. "1" checks rdoHojo1 and "0"
                ' checks rdoHojo0. Any other value, including an empty string, sets both to
                ' unchecked, so the pair then shows no selection at all.
                Dim hojo As String = _document.ApplicationSummary.GetValue(設計_補助活用)
                rdoHojo1.Checked = (hojo = "1")
                ' rdoHojo1 is set before rdoHojo0, so by the end both buttons reflect the code
                ' directly. For "0", for example, rdoHojo1 becomes False and then rdoHojo0 becomes
                ' True.
                rdoHojo0.Checked = (hojo = "0")

                '申請者様
                txtShinComp_K_1.Text = _document.ApplicationSummary.GetValue(設計_申請者1_会社名カナ)
                ' The numbered 申請者 slots 1 to 4 each repeat the ten-field pattern. The digit in
                ' each control name matches the digit in its key, so slot n reads the 設計_申請者n_
                ' keys into the controls that end in _n.
                txtShinComp_1.Text = _document.ApplicationSummary.GetValue(設計_申請者1_会社名)
                txtShinName_K_1.Text = _document.ApplicationSummary.GetValue(設計_申請者1_氏名カナ)
                txtShinName_1.Text = _document.ApplicationSummary.GetValue(設計_申請者1_氏名)
                txtShinZip_1.Text = _document.ApplicationSummary.GetValue(設計_申請者1_郵便番号)
                cmbShinAdd_1_1.Text = _document.ApplicationSummary.GetValue(設計_申請者1_都道府県)
                txtShinAdd_1_2.Text = _document.ApplicationSummary.GetValue(設計_申請者1_市区郡)
                txtShinAdd_1_3.Text = _document.ApplicationSummary.GetValue(設計_申請者1_区町村)
                txtShinAdd_1_4.Text = _document.ApplicationSummary.GetValue(設計_申請者1_番地)
                txtShinTel_1.Text = _document.ApplicationSummary.GetValue(設計_申請者1_電話番号)

                ' Slot 2 reads the 設計_申請者2_ keys into the controls with suffix _2, following the
                ' same field order as slot 1.
                txtShinComp_K_2.Text = _document.ApplicationSummary.GetValue(設計_申請者2_会社名カナ)
                txtShinComp_2.Text = _document.ApplicationSummary.GetValue(設計_申請者2_会社名)
                txtShinName_K_2.Text = _document.ApplicationSummary.GetValue(設計_申請者2_氏名カナ)
                txtShinName_2.Text = _document.ApplicationSummary.GetValue(設計_申請者2_氏名)
                txtShinZip_2.Text = _document.ApplicationSummary.GetValue(設計_申請者2_郵便番号)
                cmbShinAdd_2_1.Text = _document.ApplicationSummary.GetValue(設計_申請者2_都道府県)
                txtShinAdd_2_2.Text = _document.ApplicationSummary.GetValue(設計_申請者2_市区郡)
                txtShinAdd_2_3.Text = _document.ApplicationSummary.GetValue(設計_申請者2_区町村)
                txtShinAdd_2_4.Text = _document.ApplicationSummary.GetValue(設計_申請者2_番地)
                txtShinTel_2.Text = _document.ApplicationSummary.GetValue(設計_申請者2_電話番号)

                ' Slot 3 reads the 設計_申請者3_ keys into the controls with suffix _3.
                txtShinComp_K_3.Text = _document.ApplicationSummary.GetValue(設計_申請者3_会社名カナ)
                txtShinComp_3.Text = _document.ApplicationSummary.GetValue(設計_申請者3_会社名)
                txtShinName_K_3.Text = _document.ApplicationSummary.GetValue(設計_申請者3_氏名カナ)
                txtShinName_3.Text = _document.ApplicationSummary.GetValue(設計_申請者3_氏名)
                txtShinZip_3.Text = _document.ApplicationSummary.GetValue(設計_申請者3_郵便番号)
                cmbShinAdd_3_1.Text = _document.ApplicationSummary.GetValue(設計_申請者3_都道府県)
                txtShinAdd_3_2.Text = _document.ApplicationSummary.GetValue(設計_申請者3_市区郡)
                txtShinAdd_3_3.Text = _document.ApplicationSummary.GetValue(設計_申請者3_区町村)
                txtShinAdd_3_4.Text = _document.ApplicationSummary.GetValue(設計_申請者3_番地)
                txtShinTel_3.Text = _document.ApplicationSummary.GetValue(設計_申請者3_電話番号)

                ' Slot 4 is the last 申請者 slot and reads the 設計_申請者4_ keys. The 建築主, 設計者 and 工事施工者
                ' lists below stop at three slots.
                txtShinComp_K_4.Text = _document.ApplicationSummary.GetValue(設計_申請者4_会社名カナ)
                txtShinComp_4.Text = _document.ApplicationSummary.GetValue(設計_申請者4_会社名)
                txtShinName_K_4.Text = _document.ApplicationSummary.GetValue(設計_申請者4_氏名カナ)
                txtShinName_4.Text = _document.ApplicationSummary.GetValue(設計_申請者4_氏名)
                txtShinZip_4.Text = _document.ApplicationSummary.GetValue(設計_申請者4_郵便番号)
                cmbShinAdd_4_1.Text = _document.ApplicationSummary.GetValue(設計_申請者4_都道府県)
                txtShinAdd_4_2.Text = _document.ApplicationSummary.GetValue(設計_申請者4_市区郡)
                txtShinAdd_4_3.Text = _document.ApplicationSummary.GetValue(設計_申請者4_区町村)
                txtShinAdd_4_4.Text = _document.ApplicationSummary.GetValue(設計_申請者4_番地)
                txtShinTel_4.Text = _document.ApplicationSummary.GetValue(設計_申請者4_電話番号)

                ' The three free-text lines for the 申請者 list are shared by all four slots rather
                ' than belonging to any one of them.
                txtShinEtc1.Text = _document.ApplicationSummary.GetValue(設計_申請者_その他必要な事項等1)
                txtShinEtc2.Text = _document.ApplicationSummary.GetValue(設計_申請者_その他必要な事項等2)
                txtShinEtc3.Text = _document.ApplicationSummary.GetValue(設計_申請者_その他必要な事項等3)

                '建築主様
                txtKenComp_K_1.Text = _document.ApplicationSummary.GetValue(設計_建築主1_会社名カナ)
                ' The 建築主 slots 1 to 3 use the same ten-field pattern as the 申請者 slots. They are
                ' stored under their own numbered keys, separate from the single A3 record read
                ' earlier.
                txtKenComp_1.Text = _document.ApplicationSummary.GetValue(設計_建築主1_会社名)
                txtKenName_K_1.Text = _document.ApplicationSummary.GetValue(設計_建築主1_氏名カナ)
                txtKenName_1.Text = _document.ApplicationSummary.GetValue(設計_建築主1_氏名)
                txtKenZip_1.Text = _document.ApplicationSummary.GetValue(設計_建築主1_郵便番号)
                cmbKenAdd_1_1.Text = _document.ApplicationSummary.GetValue(設計_建築主1_都道府県)
                txtKenAdd_1_2.Text = _document.ApplicationSummary.GetValue(設計_建築主1_市区郡)
                txtKenAdd_1_3.Text = _document.ApplicationSummary.GetValue(設計_建築主1_区町村)
                txtKenAdd_1_4.Text = _document.ApplicationSummary.GetValue(設計_建築主1_番地)
                txtKenTel_1.Text = _document.ApplicationSummary.GetValue(設計_建築主1_電話番号)

                ' Slot 2 reads the 設計_建築主2_ keys into the controls with suffix _2.
                txtKenComp_K_2.Text = _document.ApplicationSummary.GetValue(設計_建築主2_会社名カナ)
                txtKenComp_2.Text = _document.ApplicationSummary.GetValue(設計_建築主2_会社名)
                txtKenName_K_2.Text = _document.ApplicationSummary.GetValue(設計_建築主2_氏名カナ)
                txtKenName_2.Text = _document.ApplicationSummary.GetValue(設計_建築主2_氏名)
                txtKenZip_2.Text = _document.ApplicationSummary.GetValue(設計_建築主2_郵便番号)
                cmbKenAdd_2_1.Text = _document.ApplicationSummary.GetValue(設計_建築主2_都道府県)
                txtKenAdd_2_2.Text = _document.ApplicationSummary.GetValue(設計_建築主2_市区郡)
                txtKenAdd_2_3.Text = _document.ApplicationSummary.GetValue(設計_建築主2_区町村)
                txtKenAdd_2_4.Text = _document.ApplicationSummary.GetValue(設計_建築主2_番地)
                txtKenTel_2.Text = _document.ApplicationSummary.GetValue(設計_建築主2_電話番号)

                ' Slot 3 reads the 設計_建築主3_ keys into the controls with suffix _3.
                txtKenComp_K_3.Text = _document.ApplicationSummary.GetValue(設計_建築主3_会社名カナ)
                txtKenComp_3.Text = _document.ApplicationSummary.GetValue(設計_建築主3_会社名)
                txtKenName_K_3.Text = _document.ApplicationSummary.GetValue(設計_建築主3_氏名カナ)
                txtKenName_3.Text = _document.ApplicationSummary.GetValue(設計_建築主3_氏名)
                txtKenZip_3.Text = _document.ApplicationSummary.GetValue(設計_建築主3_郵便番号)
                cmbKenAdd_3_1.Text = _document.ApplicationSummary.GetValue(設計_建築主3_都道府県)
                txtKenAdd_3_2.Text = _document.ApplicationSummary.GetValue(設計_建築主3_市区郡)
                txtKenAdd_3_3.Text = _document.ApplicationSummary.GetValue(設計_建築主3_区町村)
                txtKenAdd_3_4.Text = _document.ApplicationSummary.GetValue(設計_建築主3_番地)
                txtKenTel_3.Text = _document.ApplicationSummary.GetValue(設計_建築主3_電話番号)

                ' These three lines belong to the 建築主 list as a whole and are filled from the
                ' 設計_建築主_その他必要な事項等 keys numbered 1 to 3.
                txtKenEtc1.Text = _document.ApplicationSummary.GetValue(設計_建築主_その他必要な事項等1)
                txtKenEtc2.Text = _document.ApplicationSummary.GetValue(設計_建築主_その他必要な事項等2)
                txtKenEtc3.Text = _document.ApplicationSummary.GetValue(設計_建築主_その他必要な事項等3)

                '設計者様
                cmbSekShikaku_1.Text = _document.ApplicationSummary.GetValue(設計_設計者1_建築士資格)
                ' Each 設計者 slot, 1 to 3, has thirteen fields: the same three qualification fields
                ' as B1 followed by the ten name, address and telephone fields. The slot digit in
                ' each control name matches the digit in its key.
                cmbSekShikakuTouroku_1.Text = _document.ApplicationSummary.GetValue(設計_設計者1_建築士登録)
                txtSekShikakuNo_1.Text = _document.ApplicationSummary.GetValue(設計_設計者1_建築士登録番号)
                txtSekComp_K_1.Text = _document.ApplicationSummary.GetValue(設計_設計者1_会社名カナ)
                txtSekComp_1.Text = _document.ApplicationSummary.GetValue(設計_設計者1_会社名)
                txtSekName_K_1.Text = _document.ApplicationSummary.GetValue(設計_設計者1_氏名カナ)
                txtSekName_1.Text = _document.ApplicationSummary.GetValue(設計_設計者1_氏名)
                txtSekZip_1.Text = _document.ApplicationSummary.GetValue(設計_設計者1_郵便番号)
                cmbSekAdd_1_1.Text = _document.ApplicationSummary.GetValue(設計_設計者1_都道府県)
                txtSekAdd_1_2.Text = _document.ApplicationSummary.GetValue(設計_設計者1_市区郡)
                txtSekAdd_1_3.Text = _document.ApplicationSummary.GetValue(設計_設計者1_区町村)
                txtSekAdd_1_4.Text = _document.ApplicationSummary.GetValue(設計_設計者1_番地)
                txtSekTel_1.Text = _document.ApplicationSummary.GetValue(設計_設計者1_電話番号)

                ' Slot 2 reads the 設計_設計者2_ keys, qualification fields first, into the controls
                ' with suffix _2.
                cmbSekShikaku_2.Text = _document.ApplicationSummary.GetValue(設計_設計者2_建築士資格)
                cmbSekShikakuTouroku_2.Text = _document.ApplicationSummary.GetValue(設計_設計者2_建築士登録)
                txtSekShikakuNo_2.Text = _document.ApplicationSummary.GetValue(設計_設計者2_建築士登録番号)
                txtSekComp_K_2.Text = _document.ApplicationSummary.GetValue(設計_設計者2_会社名カナ)
                txtSekComp_2.Text = _document.ApplicationSummary.GetValue(設計_設計者2_会社名)
                txtSekName_K_2.Text = _document.ApplicationSummary.GetValue(設計_設計者2_氏名カナ)
                txtSekName_2.Text = _document.ApplicationSummary.GetValue(設計_設計者2_氏名)
                txtSekZip_2.Text = _document.ApplicationSummary.GetValue(設計_設計者2_郵便番号)
                cmbSekAdd_2_1.Text = _document.ApplicationSummary.GetValue(設計_設計者2_都道府県)
                txtSekAdd_2_2.Text = _document.ApplicationSummary.GetValue(設計_設計者2_市区郡)
                txtSekAdd_2_3.Text = _document.ApplicationSummary.GetValue(設計_設計者2_区町村)
                txtSekAdd_2_4.Text = _document.ApplicationSummary.GetValue(設計_設計者2_番地)
                txtSekTel_2.Text = _document.ApplicationSummary.GetValue(設計_設計者2_電話番号)

                ' Slot 3 reads the 設計_設計者3_ keys, qualification fields first, into the controls
                ' with suffix _3.
                cmbSekShikaku_3.Text = _document.ApplicationSummary.GetValue(設計_設計者3_建築士資格)
                cmbSekShikakuTouroku_3.Text = _document.ApplicationSummary.GetValue(設計_設計者3_建築士登録)
                txtSekShikakuNo_3.Text = _document.ApplicationSummary.GetValue(設計_設計者3_建築士登録番号)
                txtSekComp_K_3.Text = _document.ApplicationSummary.GetValue(設計_設計者3_会社名カナ)
                txtSekComp_3.Text = _document.ApplicationSummary.GetValue(設計_設計者3_会社名)
                txtSekName_K_3.Text = _document.ApplicationSummary.GetValue(設計_設計者3_氏名カナ)
                txtSekName_3.Text = _document.ApplicationSummary.GetValue(設計_設計者3_氏名)
                txtSekZip_3.Text = _document.ApplicationSummary.GetValue(設計_設計者3_郵便番号)
                cmbSekAdd_3_1.Text = _document.ApplicationSummary.GetValue(設計_設計者3_都道府県)
                txtSekAdd_3_2.Text = _document.ApplicationSummary.GetValue(設計_設計者3_市区郡)
                txtSekAdd_3_3.Text = _document.ApplicationSummary.GetValue(設計_設計者3_区町村)
                txtSekAdd_3_4.Text = _document.ApplicationSummary.GetValue(設計_設計者3_番地)
                txtSekTel_3.Text = _document.ApplicationSummary.GetValue(設計_設計者3_電話番号)

                ' These three shared lines for the 設計者 list read the 設計_設計者_その他必要な事項等 keys
                ' numbered 1 to 3.
                txtSekEtc1.Text = _document.ApplicationSummary.GetValue(設計_設計者_その他必要な事項等1)
                txtSekEtc2.Text = _document.ApplicationSummary.GetValue(設計_設計者_その他必要な事項等2)
                txtSekEtc3.Text = _document.ApplicationSummary.GetValue(設計_設計者_その他必要な事項等3)

                '施工者様
                txtSekouComp_K_1.Text = _document.ApplicationSummary.GetValue(設計_工事施工者1_会社名カナ)
                ' Each 工事施工者 slot, 1 to 3, has twelve fields. The 許可登録 combo and its number sit
                ' between the name fields and the postal code, and there are no 建築士 fields.
                ' Because the key order differs from the other lists, a change here cannot be
                ' copied line for line from the 設計者 blocks.
                txtSekouComp_1.Text = _document.ApplicationSummary.GetValue(設計_工事施工者1_会社名)
                txtSekouName_K_1.Text = _document.ApplicationSummary.GetValue(設計_工事施工者1_氏名カナ)
                txtSekouName_1.Text = _document.ApplicationSummary.GetValue(設計_工事施工者1_氏名)
                cmbSekouKyoka_1.Text = _document.ApplicationSummary.GetValue(設計_工事施工者1_許可登録)
                txtSekouKyokaNo_1.Text = _document.ApplicationSummary.GetValue(設計_工事施工者1_許可登録番号)
                txtSekouZip_1.Text = _document.ApplicationSummary.GetValue(設計_工事施工者1_郵便番号)
                cmbSekouAdd_1_1.Text = _document.ApplicationSummary.GetValue(設計_工事施工者1_都道府県)
                txtSekouAdd_1_2.Text = _document.ApplicationSummary.GetValue(設計_工事施工者1_市区郡)
                txtSekouAdd_1_3.Text = _document.ApplicationSummary.GetValue(設計_工事施工者1_区町村)
                txtSekouAdd_1_4.Text = _document.ApplicationSummary.GetValue(設計_工事施工者1_番地)
                txtSekouTel_1.Text = _document.ApplicationSummary.GetValue(設計_工事施工者1_電話番号)

                ' Slot 2 reads the 設計_工事施工者2_ keys into the controls with suffix _2, using the
                ' same twelve-field order as slot 1.
                txtSekouComp_K_2.Text = _document.ApplicationSummary.GetValue(設計_工事施工者2_会社名カナ)
                txtSekouComp_2.Text = _document.ApplicationSummary.GetValue(設計_工事施工者2_会社名)
                txtSekouName_K_2.Text = _document.ApplicationSummary.GetValue(設計_工事施工者2_氏名カナ)
                txtSekouName_2.Text = _document.ApplicationSummary.GetValue(設計_工事施工者2_氏名)
                cmbSekouKyoka_2.Text = _document.ApplicationSummary.GetValue(設計_工事施工者2_許可登録)
                txtSekouKyokaNo_2.Text = _document.ApplicationSummary.GetValue(設計_工事施工者2_許可登録番号)
                txtSekouZip_2.Text = _document.ApplicationSummary.GetValue(設計_工事施工者2_郵便番号)
                cmbSekouAdd_2_1.Text = _document.ApplicationSummary.GetValue(設計_工事施工者2_都道府県)
                txtSekouAdd_2_2.Text = _document.ApplicationSummary.GetValue(設計_工事施工者2_市区郡)
                txtSekouAdd_2_3.Text = _document.ApplicationSummary.GetValue(設計_工事施工者2_区町村)
                txtSekouAdd_2_4.Text = _document.ApplicationSummary.GetValue(設計_工事施工者2_番地)
                txtSekouTel_2.Text = _document.ApplicationSummary.GetValue(設計_工事施工者2_電話番号)

                ' Slot 3 reads the 設計_工事施工者3_ keys into the controls with suffix _3.
                txtSekouComp_K_3.Text = _document.ApplicationSummary.GetValue(設計_工事施工者3_会社名カナ)
                txtSekouComp_3.Text = _document.ApplicationSummary.GetValue(設計_工事施工者3_会社名)
                txtSekouName_K_3.Text = _document.ApplicationSummary.GetValue(設計_工事施工者3_氏名カナ)
                txtSekouName_3.Text = _document.ApplicationSummary.GetValue(設計_工事施工者3_氏名)
                cmbSekouKyoka_3.Text = _document.ApplicationSummary.GetValue(設計_工事施工者3_許可登録)
                txtSekouKyokaNo_3.Text = _document.ApplicationSummary.GetValue(設計_工事施工者3_許可登録番号)
                txtSekouZip_3.Text = _document.ApplicationSummary.GetValue(設計_工事施工者3_郵便番号)
                cmbSekouAdd_3_1.Text = _document.ApplicationSummary.GetValue(設計_工事施工者3_都道府県)
                txtSekouAdd_3_2.Text = _document.ApplicationSummary.GetValue(設計_工事施工者3_市区郡)
                txtSekouAdd_3_3.Text = _document.ApplicationSummary.GetValue(設計_工事施工者3_区町村)
                txtSekouAdd_3_4.Text = _document.ApplicationSummary.GetValue(設計_工事施工者3_番地)
                txtSekouTel_3.Text = _document.ApplicationSummary.GetValue(設計_工事施工者3_電話番号)

                ' The last three lines fill the shared 工事施工者 free-text boxes. After them the
                ' Select ends, so nothing on the page changes after the final list is loaded.
                txtSekouEtc1.Text = _document.ApplicationSummary.GetValue(設計_工事施工者_その他必要な事項等1)
                txtSekouEtc2.Text = _document.ApplicationSummary.GetValue(設計_工事施工者_その他必要な事項等2)
                txtSekouEtc3.Text = _document.ApplicationSummary.GetValue(設計_工事施工者_その他必要な事項等3)

        End Select

        '独自処理終了 ----------------------------------------------------------------

    End Sub

#End Region

End Class
End Namespace
