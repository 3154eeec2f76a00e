Namespace WELDATIA
Partial Public Class AboutPersonsWorkPage
    Inherits WorkPageFormBase

#Region "コンストラクタ"
    ''' <summary>
    ''' Order matters here: InitializeComponent must create the controls before TabPageManager wraps
    ''' _personTabs and before the combo boxes are filled.
    ''' </summary>
    Public Sub New()
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
        ' RefreshPage shows or hides the person tabs through this.
        _tabPageManager = New TabPageManager(_personTabs)
        ' Starts the walk from the page itself, so combo boxes nested in tabs and panels are
        ' reached. Items are appended and never cleared, so a second run would list each choice
        ' twice.
        LoadFixedDataItems(Me)
    End Sub

    ''' <summary>
    ''' 都道府県 (cmb…Add_…_1) と建築士資格 (cmb…Shikaku_…) のコンボボックスに固定データの選択肢を入れる。
    ''' </summary>
    Private Sub LoadFixedDataItems(ByVal parent As Control)
        ' Every child is visited and then recursed into, whether or not its name matched, so combo
        ' boxes at any depth are found. A control without children just ends that branch.
        For Each child As Control In parent.Controls
            ' Matches names such as cmbAdd_A1_1, cmbShinAdd_3_1, cmbKenAdd_2_1 and
            ' cmbKanriAdd_5_1, which is the prefecture box of every row on this page. Any control
            ' whose name fits the pattern must be a ComboBox, or the cast fails.
            If child.Name Like "cmb*Add_*_1" Then
                For Each item In Belsara.FixedDataObjects.FixedDatas.PrefectureTypes
                    CType(child, ComboBox).Items.Add(item)
                Next
            ElseIf child.Name Like "cmb*Shikaku_*" Then
                For Each item In Belsara.FixedDataObjects.FixedDatas.ArchitectQualificationTypes
                    CType(child, ComboBox).Items.Add(item)
                Next
            End If
            ' Recursion happens after the name test, so a matched combo is filled first and its
            ' (empty) child list is then walked harmlessly.
            LoadFixedDataItems(child)
        Next
    End Sub
#End Region

#Region "参照・登録・クリア"
    ''' <summary>代表の参照ボタン: 登録済みの申請者等から選んだ内容を欄に写す</summary>
    Private Sub btnRefer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefer1.Click, btnRefer2.Click, btnRefer3.Click, btnRefer4.Click
        ' Dispatches on the sender's Name, so each button in the Handles list needs a distinct
        ' Name. A button wired in Handles but missing from the cases does nothing. Each case
        ' passes the reference type and the row's controls in the order PersonDialog.GetItemNames
        ' gives for that type: names, then zip, prefecture, three address parts and phone.
        Select Case CType(sender, Button).Name
            Case btnRefer1.Name
                ' The A1 controls go with 申請者. The 申請者 type falls under Case Else in GetItemNames,
                ' so this is the ten-control layout: company kana, company, name kana, name and
                ' six address and phone fields.
                ApplicantReference(CommonDataObjects.RegisteredCompany.ReferenceTypes.申請者, txtComp_kana_A1, txtComp_A1, txtName_kana_A1, txtName_A1, txtZip_A1, cmbAdd_A1_1, txtAdd_A1_2, txtAdd_A1_3, txtAdd_A1_4, txtTel_A1)
            Case btnRefer2.Name
                ' The A2 controls go with 代理者 and use the same ten-control layout as A1.
                ApplicantReference(CommonDataObjects.RegisteredCompany.ReferenceTypes.代理者, txtComp_Kana_A2, txtComp_A2, txtName_Kana_A2, txtName_A2, txtZip_A2, cmbAdd_A2_1, txtAdd_A2_2, txtAdd_A2_3, txtAdd_A2_4, txtTel_A2)
            Case btnRefer3.Name
                ' The A3 controls go with 建築主. The btnDaiKenAddCopy handler below also copies this
                ' row's address.
                ApplicantReference(CommonDataObjects.RegisteredCompany.ReferenceTypes.建築主, txtComp_Kana_A3, txtComp_A3, txtName_Kana_A3, txtName_A3, txtZip_A3, cmbAdd_A3_1, txtAdd_A3_2, txtAdd_A3_3, txtAdd_A3_4, txtTel_A3)
            Case btnRefer4.Name
                ' The fourth button differs from the other three. The B1 controls form a 設計者 row,
                ' so the architect helper also receives the qualification combo, its registration
                ' combo and the registration number ahead of the kana and name fields: thirteen
                ' controls in total.
                ArchitectReference_Designer(CommonDataObjects.RegisteredCompany.ReferenceTypes.設計者, cmbShikaku_B1, cmbShikakuTouroku_B1, txtShikakuNo_B1, txtComp_Kana_B1, txtComp_B1, txtName_Kana_B1, txtName_B1, txtZip_B1, cmbAdd_B1_1, txtAdd_B1_2, txtAdd_B1_3, txtAdd_B1_4, txtTel_B1)
        End Select
    End Sub

    ''' <summary>代表の登録ボタン: 欄の内容を申請者等として登録する</summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave1.Click, btnSave2.Click, btnSave3.Click, btnSave4.Click
        ' Uses the same Name dispatch and the same control lists as btnRefer_Click. The two
        ' handlers must be kept in step so that a row is saved from the same fields it is filled
        ' from.
        Select Case CType(sender, Button).Name
            Case btnSave1.Name
                ' The A1 row is saved as 申請者, the same type btnRefer1 reads with.
                ApplicantRegistry(CommonDataObjects.RegisteredCompany.ReferenceTypes.申請者, txtComp_kana_A1, txtComp_A1, txtName_kana_A1, txtName_A1, txtZip_A1, cmbAdd_A1_1, txtAdd_A1_2, txtAdd_A1_3, txtAdd_A1_4, txtTel_A1)
            Case btnSave2.Name
                ' The A2 row is saved as 代理者.
                ApplicantRegistry(CommonDataObjects.RegisteredCompany.ReferenceTypes.代理者, txtComp_Kana_A2, txtComp_A2, txtName_Kana_A2, txtName_A2, txtZip_A2, cmbAdd_A2_1, txtAdd_A2_2, txtAdd_A2_3, txtAdd_A2_4, txtTel_A2)
            Case btnSave3.Name
                ' The A3 row is saved as 建築主.
                ApplicantRegistry(CommonDataObjects.RegisteredCompany.ReferenceTypes.建築主, txtComp_Kana_A3, txtComp_A3, txtName_Kana_A3, txtName_A3, txtZip_A3, cmbAdd_A3_1, txtAdd_A3_2, txtAdd_A3_3, txtAdd_A3_4, txtTel_A3)
            Case btnSave4.Name
                ' The B1 row is saved through the architect registry helper as 設計者, with the same
                ' thirteen controls btnRefer4 passes.
                ArchitectRegistry_Designer(CommonDataObjects.RegisteredCompany.ReferenceTypes.設計者, cmbShikaku_B1, cmbShikakuTouroku_B1, txtShikakuNo_B1, txtComp_Kana_B1, txtComp_B1, txtName_Kana_B1, txtName_B1, txtZip_B1, cmbAdd_B1_1, txtAdd_B1_2, txtAdd_B1_3, txtAdd_B1_4, txtTel_B1)
        End Select
    End Sub

    ''' <summary>代表のクリアボタン: 欄の内容を消す</summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear1.Click, btnClear2.Click, btnClear3.Click, btnClear4.Click
        ' Clearing receives the reference type and the full control list as well, in the same
        ' order as reference and save, so all three handlers for a row can be changed together.
        Select Case CType(sender, Button).Name
            Case btnClear1.Name
                ' Clears the A1 row under 申請者.
                ApplicantClear(CommonDataObjects.RegisteredCompany.ReferenceTypes.申請者, txtComp_kana_A1, txtComp_A1, txtName_kana_A1, txtName_A1, txtZip_A1, cmbAdd_A1_1, txtAdd_A1_2, txtAdd_A1_3, txtAdd_A1_4, txtTel_A1)
            Case btnClear2.Name
                ApplicantClear(CommonDataObjects.RegisteredCompany.ReferenceTypes.代理者, txtComp_Kana_A2, txtComp_A2, txtName_Kana_A2, txtName_A2, txtZip_A2, cmbAdd_A2_1, txtAdd_A2_2, txtAdd_A2_3, txtAdd_A2_4, txtTel_A2)
            Case btnClear3.Name
                ApplicantClear(CommonDataObjects.RegisteredCompany.ReferenceTypes.建築主, txtComp_Kana_A3, txtComp_A3, txtName_Kana_A3, txtName_A3, txtZip_A3, cmbAdd_A3_1, txtAdd_A3_2, txtAdd_A3_3, txtAdd_A3_4, txtTel_A3)
            Case btnClear4.Name
                ' Clears the B1 row through the architect helper, which includes the qualification
                ' and registration fields.
                ArchitectClear_Designer(CommonDataObjects.RegisteredCompany.ReferenceTypes.設計者, cmbShikaku_B1, cmbShikakuTouroku_B1, txtShikakuNo_B1, txtComp_Kana_B1, txtComp_B1, txtName_Kana_B1, txtName_B1, txtZip_B1, cmbAdd_B1_1, txtAdd_B1_2, txtAdd_B1_3, txtAdd_B1_4, txtTel_B1)
        End Select
    End Sub

    ''' <summary>代表以外の申請者の参照ボタン: 登録済みの申請者から選んだ内容を欄に写す</summary>
    Private Sub btnShinRef_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShinRef1.Click, btnShinRef2.Click, btnShinRef3.Click, btnShinRef4.Click, btnShinRef5.Click
        ' Five additional applicant rows. Button n is paired with the controls ending in _n, whose
        ' prefecture box is cmbShinAdd_n_1. All five use 申請者, the same type as the representative
        ' A1 row.
        Select Case CType(sender, Button).Name
            Case btnShinRef1.Name
                ' Row 1 passes txtShinComp_K_1 and txtShinName_K_1 in the kana positions, where
                ' the A1 row passes txtComp_kana_A1 and txtName_kana_A1.
                ApplicantReference(CommonDataObjects.RegisteredCompany.ReferenceTypes.申請者, txtShinComp_K_1, txtShinComp_1, txtShinName_K_1, txtShinName_1, txtShinZip_1, cmbShinAdd_1_1, txtShinAdd_1_2, txtShinAdd_1_3, txtShinAdd_1_4, txtShinTel_1)
            Case btnShinRef2.Name
                ApplicantReference(CommonDataObjects.RegisteredCompany.ReferenceTypes.申請者, txtShinComp_K_2, txtShinComp_2, txtShinName_K_2, txtShinName_2, txtShinZip_2, cmbShinAdd_2_1, txtShinAdd_2_2, txtShinAdd_2_3, txtShinAdd_2_4, txtShinTel_2)
            Case btnShinRef3.Name
                ApplicantReference(CommonDataObjects.RegisteredCompany.ReferenceTypes.申請者, txtShinComp_K_3, txtShinComp_3, txtShinName_K_3, txtShinName_3, txtShinZip_3, cmbShinAdd_3_1, txtShinAdd_3_2, txtShinAdd_3_3, txtShinAdd_3_4, txtShinTel_3)
            Case btnShinRef4.Name
                ApplicantReference(CommonDataObjects.RegisteredCompany.ReferenceTypes.申請者, txtShinComp_K_4, txtShinComp_4, txtShinName_K_4, txtShinName_4, txtShinZip_4, cmbShinAdd_4_1, txtShinAdd_4_2, txtShinAdd_4_3, txtShinAdd_4_4, txtShinTel_4)
            Case btnShinRef5.Name
                ' Row 5 is the last. A sixth row would need its own case here and in the save and
                ' clear handlers, plus an entry in each Handles list.
                ApplicantReference(CommonDataObjects.RegisteredCompany.ReferenceTypes.申請者, txtShinComp_K_5, txtShinComp_5, txtShinName_K_5, txtShinName_5, txtShinZip_5, cmbShinAdd_5_1, txtShinAdd_5_2, txtShinAdd_5_3, txtShinAdd_5_4, txtShinTel_5)
        End Select
    End Sub

    ''' <summary>代表以外の申請者の登録ボタン: 欄の内容を申請者として登録する</summary>
    Private Sub btnShinSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShinSave1.Click, btnShinSave2.Click, btnShinSave3.Click, btnShinSave4.Click, btnShinSave5.Click
        ' Mirrors btnShinRef_Click case by case, so each row is saved from the fields it is filled
        ' from.
        Select Case CType(sender, Button).Name
            Case btnShinSave1.Name
                ' Row 1 is saved as 申請者.
                ApplicantRegistry(CommonDataObjects.RegisteredCompany.ReferenceTypes.申請者, txtShinComp_K_1, txtShinComp_1, txtShinName_K_1, txtShinName_1, txtShinZip_1, cmbShinAdd_1_1, txtShinAdd_1_2, txtShinAdd_1_3, txtShinAdd_1_4, txtShinTel_1)
            Case btnShinSave2.Name
                ApplicantRegistry(CommonDataObjects.RegisteredCompany.ReferenceTypes.申請者, txtShinComp_K_2, txtShinComp_2, txtShinName_K_2, txtShinName_2, txtShinZip_2, cmbShinAdd_2_1, txtShinAdd_2_2, txtShinAdd_2_3, txtShinAdd_2_4, txtShinTel_2)
            Case btnShinSave3.Name
                ApplicantRegistry(CommonDataObjects.RegisteredCompany.ReferenceTypes.申請者, txtShinComp_K_3, txtShinComp_3, txtShinName_K_3, txtShinName_3, txtShinZip_3, cmbShinAdd_3_1, txtShinAdd_3_2, txtShinAdd_3_3, txtShinAdd_3_4, txtShinTel_3)
            Case btnShinSave4.Name
                ApplicantRegistry(CommonDataObjects.RegisteredCompany.ReferenceTypes.申請者, txtShinComp_K_4, txtShinComp_4, txtShinName_K_4, txtShinName_4, txtShinZip_4, cmbShinAdd_4_1, txtShinAdd_4_2, txtShinAdd_4_3, txtShinAdd_4_4, txtShinTel_4)
            Case btnShinSave5.Name
                ' Row 5 is saved as 申請者.
                ApplicantRegistry(CommonDataObjects.RegisteredCompany.ReferenceTypes.申請者, txtShinComp_K_5, txtShinComp_5, txtShinName_K_5, txtShinName_5, txtShinZip_5, cmbShinAdd_5_1, txtShinAdd_5_2, txtShinAdd_5_3, txtShinAdd_5_4, txtShinTel_5)
        End Select
    End Sub

    ''' <summary>代表以外の申請者のクリアボタン: 欄の内容を消す</summary>
    Private Sub btnShinClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShinClear1.Click, btnShinClear2.Click, btnShinClear3.Click, btnShinClear4.Click, btnShinClear5.Click
        ' Clears the additional applicant rows with the same control lists as reference and save.
        Select Case CType(sender, Button).Name
            Case btnShinClear1.Name
                ApplicantClear(CommonDataObjects.RegisteredCompany.ReferenceTypes.申請者, txtShinComp_K_1, txtShinComp_1, txtShinName_K_1, txtShinName_1, txtShinZip_1, cmbShinAdd_1_1, txtShinAdd_1_2, txtShinAdd_1_3, txtShinAdd_1_4, txtShinTel_1)
            Case btnShinClear2.Name
                ApplicantClear(CommonDataObjects.RegisteredCompany.ReferenceTypes.申請者, txtShinComp_K_2, txtShinComp_2, txtShinName_K_2, txtShinName_2, txtShinZip_2, cmbShinAdd_2_1, txtShinAdd_2_2, txtShinAdd_2_3, txtShinAdd_2_4, txtShinTel_2)
            Case btnShinClear3.Name
                ApplicantClear(CommonDataObjects.RegisteredCompany.ReferenceTypes.申請者, txtShinComp_K_3, txtShinComp_3, txtShinName_K_3, txtShinName_3, txtShinZip_3, cmbShinAdd_3_1, txtShinAdd_3_2, txtShinAdd_3_3, txtShinAdd_3_4, txtShinTel_3)
            Case btnShinClear4.Name
                ApplicantClear(CommonDataObjects.RegisteredCompany.ReferenceTypes.申請者, txtShinComp_K_4, txtShinComp_4, txtShinName_K_4, txtShinName_4, txtShinZip_4, cmbShinAdd_4_1, txtShinAdd_4_2, txtShinAdd_4_3, txtShinAdd_4_4, txtShinTel_4)
            Case btnShinClear5.Name
                ' Clears row 5 under 申請者.
                ApplicantClear(CommonDataObjects.RegisteredCompany.ReferenceTypes.申請者, txtShinComp_K_5, txtShinComp_5, txtShinName_K_5, txtShinName_5, txtShinZip_5, cmbShinAdd_5_1, txtShinAdd_5_2, txtShinAdd_5_3, txtShinAdd_5_4, txtShinTel_5)
        End Select
    End Sub

    ''' <summary>代表以外の建築主の参照ボタン: 登録済みの建築主から選んだ内容を欄に写す</summary>
    Private Sub btnKenRef_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKenRef1.Click, btnKenRef2.Click, btnKenRef3.Click, btnKenRef4.Click, btnKenRef5.Click
        ' Additional 建築主 rows pair button n with the txtKen…_n controls. They use the 建築主 type,
        ' the same as the representative A3 row, and the ten-control applicant layout.
        Select Case CType(sender, Button).Name
            Case btnKenRef1.Name
                ' Row 1 is also filled in bulk by btnAllCopyKen_Click from the document's 設計_建築主1
                ' values.
                ApplicantReference(CommonDataObjects.RegisteredCompany.ReferenceTypes.建築主, txtKenComp_K_1, txtKenComp_1, txtKenName_K_1, txtKenName_1, txtKenZip_1, cmbKenAdd_1_1, txtKenAdd_1_2, txtKenAdd_1_3, txtKenAdd_1_4, txtKenTel_1)
            Case btnKenRef2.Name
                ApplicantReference(CommonDataObjects.RegisteredCompany.ReferenceTypes.建築主, txtKenComp_K_2, txtKenComp_2, txtKenName_K_2, txtKenName_2, txtKenZip_2, cmbKenAdd_2_1, txtKenAdd_2_2, txtKenAdd_2_3, txtKenAdd_2_4, txtKenTel_2)
            Case btnKenRef3.Name
                ApplicantReference(CommonDataObjects.RegisteredCompany.ReferenceTypes.建築主, txtKenComp_K_3, txtKenComp_3, txtKenName_K_3, txtKenName_3, txtKenZip_3, cmbKenAdd_3_1, txtKenAdd_3_2, txtKenAdd_3_3, txtKenAdd_3_4, txtKenTel_3)
            Case btnKenRef4.Name
                ApplicantReference(CommonDataObjects.RegisteredCompany.ReferenceTypes.建築主, txtKenComp_K_4, txtKenComp_4, txtKenName_K_4, txtKenName_4, txtKenZip_4, cmbKenAdd_4_1, txtKenAdd_4_2, txtKenAdd_4_3, txtKenAdd_4_4, txtKenTel_4)
            Case btnKenRef5.Name
                ' Row 5 is never touched by btnAllCopyKen_Click, which only sets rows 1 to 3.
                ApplicantReference(CommonDataObjects.RegisteredCompany.ReferenceTypes.建築主, txtKenComp_K_5, txtKenComp_5, txtKenName_K_5, txtKenName_5, txtKenZip_5, cmbKenAdd_5_1, txtKenAdd_5_2, txtKenAdd_5_3, txtKenAdd_5_4, txtKenTel_5)
        End Select
    End Sub

    ''' <summary>代表以外の建築主の登録ボタン: 欄の内容を建築主として登録する</summary>
    Private Sub btnKenSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKenSave1.Click, btnKenSave2.Click, btnKenSave3.Click, btnKenSave4.Click, btnKenSave5.Click
        ' Mirrors btnKenRef_Click case by case.
        Select Case CType(sender, Button).Name
            Case btnKenSave1.Name
                ' Row 1 is saved as 建築主.
                ApplicantRegistry(CommonDataObjects.RegisteredCompany.ReferenceTypes.建築主, txtKenComp_K_1, txtKenComp_1, txtKenName_K_1, txtKenName_1, txtKenZip_1, cmbKenAdd_1_1, txtKenAdd_1_2, txtKenAdd_1_3, txtKenAdd_1_4, txtKenTel_1)
            Case btnKenSave2.Name
                ApplicantRegistry(CommonDataObjects.RegisteredCompany.ReferenceTypes.建築主, txtKenComp_K_2, txtKenComp_2, txtKenName_K_2, txtKenName_2, txtKenZip_2, cmbKenAdd_2_1, txtKenAdd_2_2, txtKenAdd_2_3, txtKenAdd_2_4, txtKenTel_2)
            Case btnKenSave3.Name
                ApplicantRegistry(CommonDataObjects.RegisteredCompany.ReferenceTypes.建築主, txtKenComp_K_3, txtKenComp_3, txtKenName_K_3, txtKenName_3, txtKenZip_3, cmbKenAdd_3_1, txtKenAdd_3_2, txtKenAdd_3_3, txtKenAdd_3_4, txtKenTel_3)
            Case btnKenSave4.Name
                ApplicantRegistry(CommonDataObjects.RegisteredCompany.ReferenceTypes.建築主, txtKenComp_K_4, txtKenComp_4, txtKenName_K_4, txtKenName_4, txtKenZip_4, cmbKenAdd_4_1, txtKenAdd_4_2, txtKenAdd_4_3, txtKenAdd_4_4, txtKenTel_4)
            Case btnKenSave5.Name
                ApplicantRegistry(CommonDataObjects.RegisteredCompany.ReferenceTypes.建築主, txtKenComp_K_5, txtKenComp_5, txtKenName_K_5, txtKenName_5, txtKenZip_5, cmbKenAdd_5_1, txtKenAdd_5_2, txtKenAdd_5_3, txtKenAdd_5_4, txtKenTel_5)
        End Select
    End Sub

    ''' <summary>代表以外の建築主のクリアボタン: 欄の内容を消す</summary>
    Private Sub btnKenClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKenClear1.Click, btnKenClear2.Click, btnKenClear3.Click, btnKenClear4.Click, btnKenClear5.Click
        ' Clears the additional 建築主 rows.
        Select Case CType(sender, Button).Name
            Case btnKenClear1.Name
                ApplicantClear(CommonDataObjects.RegisteredCompany.ReferenceTypes.建築主, txtKenComp_K_1, txtKenComp_1, txtKenName_K_1, txtKenName_1, txtKenZip_1, cmbKenAdd_1_1, txtKenAdd_1_2, txtKenAdd_1_3, txtKenAdd_1_4, txtKenTel_1)
            Case btnKenClear2.Name
                ApplicantClear(CommonDataObjects.RegisteredCompany.ReferenceTypes.建築主, txtKenComp_K_2, txtKenComp_2, txtKenName_K_2, txtKenName_2, txtKenZip_2, cmbKenAdd_2_1, txtKenAdd_2_2, txtKenAdd_2_3, txtKenAdd_2_4, txtKenTel_2)
            Case btnKenClear3.Name
                ApplicantClear(CommonDataObjects.RegisteredCompany.ReferenceTypes.建築主, txtKenComp_K_3, txtKenComp_3, txtKenName_K_3, txtKenName_3, txtKenZip_3, cmbKenAdd_3_1, txtKenAdd_3_2, txtKenAdd_3_3, txtKenAdd_3_4, txtKenTel_3)
            Case btnKenClear4.Name
                ApplicantClear(CommonDataObjects.RegisteredCompany.ReferenceTypes.建築主, txtKenComp_K_4, txtKenComp_4, txtKenName_K_4, txtKenName_4, txtKenZip_4, cmbKenAdd_4_1, txtKenAdd_4_2, txtKenAdd_4_3, txtKenAdd_4_4, txtKenTel_4)
            Case btnKenClear5.Name
                ' Clears row 5 under 建築主.
                ApplicantClear(CommonDataObjects.RegisteredCompany.ReferenceTypes.建築主, txtKenComp_K_5, txtKenComp_5, txtKenName_K_5, txtKenName_5, txtKenZip_5, cmbKenAdd_5_1, txtKenAdd_5_2, txtKenAdd_5_3, txtKenAdd_5_4, txtKenTel_5)
        End Select
    End Sub

    ''' <summary>代表以外の設計者の参照ボタン: 登録済みの設計者から選んだ内容を欄に写す</summary>
    Private Sub btnSekRef_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSekRef1.Click, btnSekRef2.Click, btnSekRef3.Click, btnSekRef4.Click, btnSekRef5.Click
        ' Additional 設計者 rows use the architect helper with thirteen controls. Qualification,
        ' registration and registration number come before the kana and name fields, matching
        ' GetItemNames for 設計者.
        Select Case CType(sender, Button).Name
            Case btnSekRef1.Name
                ' cmbSekShikaku_1 also rebuilds the choices of cmbSekShikakuTouroku_1 through
                ' cmbShikaku_TextChanged whenever its text changes.
                ArchitectReference_Designer(CommonDataObjects.RegisteredCompany.ReferenceTypes.設計者, cmbSekShikaku_1, cmbSekShikakuTouroku_1, txtSekShikakuNo_1, txtSekComp_K_1, txtSekComp_1, txtSekName_K_1, txtSekName_1, txtSekZip_1, cmbSekAdd_1_1, txtSekAdd_1_2, txtSekAdd_1_3, txtSekAdd_1_4, txtSekTel_1)
            Case btnSekRef2.Name
                ArchitectReference_Designer(CommonDataObjects.RegisteredCompany.ReferenceTypes.設計者, cmbSekShikaku_2, cmbSekShikakuTouroku_2, txtSekShikakuNo_2, txtSekComp_K_2, txtSekComp_2, txtSekName_K_2, txtSekName_2, txtSekZip_2, cmbSekAdd_2_1, txtSekAdd_2_2, txtSekAdd_2_3, txtSekAdd_2_4, txtSekTel_2)
            Case btnSekRef3.Name
                ArchitectReference_Designer(CommonDataObjects.RegisteredCompany.ReferenceTypes.設計者, cmbSekShikaku_3, cmbSekShikakuTouroku_3, txtSekShikakuNo_3, txtSekComp_K_3, txtSekComp_3, txtSekName_K_3, txtSekName_3, txtSekZip_3, cmbSekAdd_3_1, txtSekAdd_3_2, txtSekAdd_3_3, txtSekAdd_3_4, txtSekTel_3)
            Case btnSekRef4.Name
                ArchitectReference_Designer(CommonDataObjects.RegisteredCompany.ReferenceTypes.設計者, cmbSekShikaku_4, cmbSekShikakuTouroku_4, txtSekShikakuNo_4, txtSekComp_K_4, txtSekComp_4, txtSekName_K_4, txtSekName_4, txtSekZip_4, cmbSekAdd_4_1, txtSekAdd_4_2, txtSekAdd_4_3, txtSekAdd_4_4, txtSekTel_4)
            Case btnSekRef5.Name
                ' Row 5 is not set by btnAllCopySek_Click, which fills rows 1 to 3 only.
                ArchitectReference_Designer(CommonDataObjects.RegisteredCompany.ReferenceTypes.設計者, cmbSekShikaku_5, cmbSekShikakuTouroku_5, txtSekShikakuNo_5, txtSekComp_K_5, txtSekComp_5, txtSekName_K_5, txtSekName_5, txtSekZip_5, cmbSekAdd_5_1, txtSekAdd_5_2, txtSekAdd_5_3, txtSekAdd_5_4, txtSekTel_5)
        End Select
    End Sub

    ''' <summary>代表以外の設計者の登録ボタン: 欄の内容を設計者として登録する</summary>
    Private Sub btnSekSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSekSave1.Click, btnSekSave2.Click, btnSekSave3.Click, btnSekSave4.Click, btnSekSave5.Click
        ' Mirrors btnSekRef_Click case by case with the same thirteen controls per row.
        Select Case CType(sender, Button).Name
            Case btnSekSave1.Name
                ' Row 1 is saved as 設計者 through the architect registry helper.
                ArchitectRegistry_Designer(CommonDataObjects.RegisteredCompany.ReferenceTypes.設計者, cmbSekShikaku_1, cmbSekShikakuTouroku_1, txtSekShikakuNo_1, txtSekComp_K_1, txtSekComp_1, txtSekName_K_1, txtSekName_1, txtSekZip_1, cmbSekAdd_1_1, txtSekAdd_1_2, txtSekAdd_1_3, txtSekAdd_1_4, txtSekTel_1)
            Case btnSekSave2.Name
                ArchitectRegistry_Designer(CommonDataObjects.RegisteredCompany.ReferenceTypes.設計者, cmbSekShikaku_2, cmbSekShikakuTouroku_2, txtSekShikakuNo_2, txtSekComp_K_2, txtSekComp_2, txtSekName_K_2, txtSekName_2, txtSekZip_2, cmbSekAdd_2_1, txtSekAdd_2_2, txtSekAdd_2_3, txtSekAdd_2_4, txtSekTel_2)
            Case btnSekSave3.Name
                ArchitectRegistry_Designer(CommonDataObjects.RegisteredCompany.ReferenceTypes.設計者, cmbSekShikaku_3, cmbSekShikakuTouroku_3, txtSekShikakuNo_3, txtSekComp_K_3, txtSekComp_3, txtSekName_K_3, txtSekName_3, txtSekZip_3, cmbSekAdd_3_1, txtSekAdd_3_2, txtSekAdd_3_3, txtSekAdd_3_4, txtSekTel_3)
            Case btnSekSave4.Name
                ArchitectRegistry_Designer(CommonDataObjects.RegisteredCompany.ReferenceTypes.設計者, cmbSekShikaku_4, cmbSekShikakuTouroku_4, txtSekShikakuNo_4, txtSekComp_K_4, txtSekComp_4, txtSekName_K_4, txtSekName_4, txtSekZip_4, cmbSekAdd_4_1, txtSekAdd_4_2, txtSekAdd_4_3, txtSekAdd_4_4, txtSekTel_4)
            Case btnSekSave5.Name
                ArchitectRegistry_Designer(CommonDataObjects.RegisteredCompany.ReferenceTypes.設計者, cmbSekShikaku_5, cmbSekShikakuTouroku_5, txtSekShikakuNo_5, txtSekComp_K_5, txtSekComp_5, txtSekName_K_5, txtSekName_5, txtSekZip_5, cmbSekAdd_5_1, txtSekAdd_5_2, txtSekAdd_5_3, txtSekAdd_5_4, txtSekTel_5)
        End Select
    End Sub

    ''' <summary>代表以外の設計者のクリアボタン: 欄の内容を消す</summary>
    Private Sub btnSekClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSekClear1.Click, btnSekClear2.Click, btnSekClear3.Click, btnSekClear4.Click, btnSekClear5.Click
        ' Clears the additional 設計者 rows through the architect clear helper.
        Select Case CType(sender, Button).Name
            Case btnSekClear1.Name
                ArchitectClear_Designer(CommonDataObjects.RegisteredCompany.ReferenceTypes.設計者, cmbSekShikaku_1, cmbSekShikakuTouroku_1, txtSekShikakuNo_1, txtSekComp_K_1, txtSekComp_1, txtSekName_K_1, txtSekName_1, txtSekZip_1, cmbSekAdd_1_1, txtSekAdd_1_2, txtSekAdd_1_3, txtSekAdd_1_4, txtSekTel_1)
            Case btnSekClear2.Name
                ArchitectClear_Designer(CommonDataObjects.RegisteredCompany.ReferenceTypes.設計者, cmbSekShikaku_2, cmbSekShikakuTouroku_2, txtSekShikakuNo_2, txtSekComp_K_2, txtSekComp_2, txtSekName_K_2, txtSekName_2, txtSekZip_2, cmbSekAdd_2_1, txtSekAdd_2_2, txtSekAdd_2_3, txtSekAdd_2_4, txtSekTel_2)
            Case btnSekClear3.Name
                ArchitectClear_Designer(CommonDataObjects.RegisteredCompany.ReferenceTypes.設計者, cmbSekShikaku_3, cmbSekShikakuTouroku_3, txtSekShikakuNo_3, txtSekComp_K_3, txtSekComp_3, txtSekName_K_3, txtSekName_3, txtSekZip_3, cmbSekAdd_3_1, txtSekAdd_3_2, txtSekAdd_3_3, txtSekAdd_3_4, txtSekTel_3)
            Case btnSekClear4.Name
                ArchitectClear_Designer(CommonDataObjects.RegisteredCompany.ReferenceTypes.設計者, cmbSekShikaku_4, cmbSekShikakuTouroku_4, txtSekShikakuNo_4, txtSekComp_K_4, txtSekComp_4, txtSekName_K_4, txtSekName_4, txtSekZip_4, cmbSekAdd_4_1, txtSekAdd_4_2, txtSekAdd_4_3, txtSekAdd_4_4, txtSekTel_4)
            Case btnSekClear5.Name
                ArchitectClear_Designer(CommonDataObjects.RegisteredCompany.ReferenceTypes.設計者, cmbSekShikaku_5, cmbSekShikakuTouroku_5, txtSekShikakuNo_5, txtSekComp_K_5, txtSekComp_5, txtSekName_K_5, txtSekName_5, txtSekZip_5, cmbSekAdd_5_1, txtSekAdd_5_2, txtSekAdd_5_3, txtSekAdd_5_4, txtSekTel_5)
        End Select
    End Sub

    ''' <summary>代表以外の工事監理者の参照ボタン: 登録済みの工事監理者から選んだ内容を欄に写す</summary>
    Private Sub btnKanriRef_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKanriRef1.Click, btnKanriRef2.Click, btnKanriRef3.Click, btnKanriRef4.Click, btnKanriRef5.Click
        ' 工事監理者 rows have no kana fields. They add three office fields after the name:
        ' cmbKanriJimu, cmbKanriJimuTouroku and txtKanriJimuNo. That makes fifteen arguments, in
        ' the order GetItemNames gives for 工事監理者.
        Select Case CType(sender, Button).Name
            Case btnKanriRef1.Name
                ' ApplicantReference_Designer takes this call, not ArchitectReference_Designer. It
                ' is called with the office fields that the 設計者 calls above do not pass.
                ApplicantReference_Designer(CommonDataObjects.RegisteredCompany.ReferenceTypes.工事監理者, cmbKanriShikaku_1, cmbKanriShikakuTouroku_1, txtKanriShikakuNo_1, txtKanriComp_1, txtKanriName_1, cmbKanriJimu_1, cmbKanriJimuTouroku_1, txtKanriJimuNo_1, txtKanriZip_1, cmbKanriAdd_1_1, txtKanriAdd_1_2, txtKanriAdd_1_3, txtKanriAdd_1_4, txtKanriTel_1)
            Case btnKanriRef2.Name
                ApplicantReference_Designer(CommonDataObjects.RegisteredCompany.ReferenceTypes.工事監理者, cmbKanriShikaku_2, cmbKanriShikakuTouroku_2, txtKanriShikakuNo_2, txtKanriComp_2, txtKanriName_2, cmbKanriJimu_2, cmbKanriJimuTouroku_2, txtKanriJimuNo_2, txtKanriZip_2, cmbKanriAdd_2_1, txtKanriAdd_2_2, txtKanriAdd_2_3, txtKanriAdd_2_4, txtKanriTel_2)
            Case btnKanriRef3.Name
                ApplicantReference_Designer(CommonDataObjects.RegisteredCompany.ReferenceTypes.工事監理者, cmbKanriShikaku_3, cmbKanriShikakuTouroku_3, txtKanriShikakuNo_3, txtKanriComp_3, txtKanriName_3, cmbKanriJimu_3, cmbKanriJimuTouroku_3, txtKanriJimuNo_3, txtKanriZip_3, cmbKanriAdd_3_1, txtKanriAdd_3_2, txtKanriAdd_3_3, txtKanriAdd_3_4, txtKanriTel_3)
            Case btnKanriRef4.Name
                ApplicantReference_Designer(CommonDataObjects.RegisteredCompany.ReferenceTypes.工事監理者, cmbKanriShikaku_4, cmbKanriShikakuTouroku_4, txtKanriShikakuNo_4, txtKanriComp_4, txtKanriName_4, cmbKanriJimu_4, cmbKanriJimuTouroku_4, txtKanriJimuNo_4, txtKanriZip_4, cmbKanriAdd_4_1, txtKanriAdd_4_2, txtKanriAdd_4_3, txtKanriAdd_4_4, txtKanriTel_4)
            Case btnKanriRef5.Name
                ' Row 5's qualification combo cmbKanriShikaku_5 is in the cmbShikaku_TextChanged
                ' list, so its registration choices follow its text like the other rows.
                ApplicantReference_Designer(CommonDataObjects.RegisteredCompany.ReferenceTypes.工事監理者, cmbKanriShikaku_5, cmbKanriShikakuTouroku_5, txtKanriShikakuNo_5, txtKanriComp_5, txtKanriName_5, cmbKanriJimu_5, cmbKanriJimuTouroku_5, txtKanriJimuNo_5, txtKanriZip_5, cmbKanriAdd_5_1, txtKanriAdd_5_2, txtKanriAdd_5_3, txtKanriAdd_5_4, txtKanriTel_5)
        End Select
    End Sub

    ''' <summary>代表以外の工事監理者の登録ボタン: 欄の内容を工事監理者として登録する</summary>
    Private Sub btnKanriSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKanriSave1.Click, btnKanriSave2.Click, btnKanriSave3.Click, btnKanriSave4.Click, btnKanriSave5.Click
        ' Mirrors btnKanriRef_Click case by case with the same fifteen controls per row.
        Select Case CType(sender, Button).Name
            Case btnKanriSave1.Name
                ' Row 1 is saved as 工事監理者 through ApplicantRegistry_Designer.
                ApplicantRegistry_Designer(CommonDataObjects.RegisteredCompany.ReferenceTypes.工事監理者, cmbKanriShikaku_1, cmbKanriShikakuTouroku_1, txtKanriShikakuNo_1, txtKanriComp_1, txtKanriName_1, cmbKanriJimu_1, cmbKanriJimuTouroku_1, txtKanriJimuNo_1, txtKanriZip_1, cmbKanriAdd_1_1, txtKanriAdd_1_2, txtKanriAdd_1_3, txtKanriAdd_1_4, txtKanriTel_1)
            Case btnKanriSave2.Name
                ApplicantRegistry_Designer(CommonDataObjects.RegisteredCompany.ReferenceTypes.工事監理者, cmbKanriShikaku_2, cmbKanriShikakuTouroku_2, txtKanriShikakuNo_2, txtKanriComp_2, txtKanriName_2, cmbKanriJimu_2, cmbKanriJimuTouroku_2, txtKanriJimuNo_2, txtKanriZip_2, cmbKanriAdd_2_1, txtKanriAdd_2_2, txtKanriAdd_2_3, txtKanriAdd_2_4, txtKanriTel_2)
            Case btnKanriSave3.Name
                ApplicantRegistry_Designer(CommonDataObjects.RegisteredCompany.ReferenceTypes.工事監理者, cmbKanriShikaku_3, cmbKanriShikakuTouroku_3, txtKanriShikakuNo_3, txtKanriComp_3, txtKanriName_3, cmbKanriJimu_3, cmbKanriJimuTouroku_3, txtKanriJimuNo_3, txtKanriZip_3, cmbKanriAdd_3_1, txtKanriAdd_3_2, txtKanriAdd_3_3, txtKanriAdd_3_4, txtKanriTel_3)
            Case btnKanriSave4.Name
                ApplicantRegistry_Designer(CommonDataObjects.RegisteredCompany.ReferenceTypes.工事監理者, cmbKanriShikaku_4, cmbKanriShikakuTouroku_4, txtKanriShikakuNo_4, txtKanriComp_4, txtKanriName_4, cmbKanriJimu_4, cmbKanriJimuTouroku_4, txtKanriJimuNo_4, txtKanriZip_4, cmbKanriAdd_4_1, txtKanriAdd_4_2, txtKanriAdd_4_3, txtKanriAdd_4_4, txtKanriTel_4)
            Case btnKanriSave5.Name
                ApplicantRegistry_Designer(CommonDataObjects.RegisteredCompany.ReferenceTypes.工事監理者, cmbKanriShikaku_5, cmbKanriShikakuTouroku_5, txtKanriShikakuNo_5, txtKanriComp_5, txtKanriName_5, cmbKanriJimu_5, cmbKanriJimuTouroku_5, txtKanriJimuNo_5, txtKanriZip_5, cmbKanriAdd_5_1, txtKanriAdd_5_2, txtKanriAdd_5_3, txtKanriAdd_5_4, txtKanriTel_5)
        End Select
    End Sub

    ''' <summary>代表以外の工事監理者のクリアボタン: 欄の内容を消す</summary>
    Private Sub btnKanriClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKanriClear1.Click, btnKanriClear2.Click, btnKanriClear3.Click, btnKanriClear4.Click, btnKanriClear5.Click
        ' Clears the 工事監理者 rows through ApplicantClear_Designer with the same fifteen controls.
        Select Case CType(sender, Button).Name
            Case btnKanriClear1.Name
                ApplicantClear_Designer(CommonDataObjects.RegisteredCompany.ReferenceTypes.工事監理者, cmbKanriShikaku_1, cmbKanriShikakuTouroku_1, txtKanriShikakuNo_1, txtKanriComp_1, txtKanriName_1, cmbKanriJimu_1, cmbKanriJimuTouroku_1, txtKanriJimuNo_1, txtKanriZip_1, cmbKanriAdd_1_1, txtKanriAdd_1_2, txtKanriAdd_1_3, txtKanriAdd_1_4, txtKanriTel_1)
            Case btnKanriClear2.Name
                ApplicantClear_Designer(CommonDataObjects.RegisteredCompany.ReferenceTypes.工事監理者, cmbKanriShikaku_2, cmbKanriShikakuTouroku_2, txtKanriShikakuNo_2, txtKanriComp_2, txtKanriName_2, cmbKanriJimu_2, cmbKanriJimuTouroku_2, txtKanriJimuNo_2, txtKanriZip_2, cmbKanriAdd_2_1, txtKanriAdd_2_2, txtKanriAdd_2_3, txtKanriAdd_2_4, txtKanriTel_2)
            Case btnKanriClear3.Name
                ApplicantClear_Designer(CommonDataObjects.RegisteredCompany.ReferenceTypes.工事監理者, cmbKanriShikaku_3, cmbKanriShikakuTouroku_3, txtKanriShikakuNo_3, txtKanriComp_3, txtKanriName_3, cmbKanriJimu_3, cmbKanriJimuTouroku_3, txtKanriJimuNo_3, txtKanriZip_3, cmbKanriAdd_3_1, txtKanriAdd_3_2, txtKanriAdd_3_3, txtKanriAdd_3_4, txtKanriTel_3)
            Case btnKanriClear4.Name
                ApplicantClear_Designer(CommonDataObjects.RegisteredCompany.ReferenceTypes.工事監理者, cmbKanriShikaku_4, cmbKanriShikakuTouroku_4, txtKanriShikakuNo_4, txtKanriComp_4, txtKanriName_4, cmbKanriJimu_4, cmbKanriJimuTouroku_4, txtKanriJimuNo_4, txtKanriZip_4, cmbKanriAdd_4_1, txtKanriAdd_4_2, txtKanriAdd_4_3, txtKanriAdd_4_4, txtKanriTel_4)
            Case btnKanriClear5.Name
                ApplicantClear_Designer(CommonDataObjects.RegisteredCompany.ReferenceTypes.工事監理者, cmbKanriShikaku_5, cmbKanriShikakuTouroku_5, txtKanriShikakuNo_5, txtKanriComp_5, txtKanriName_5, cmbKanriJimu_5, cmbKanriJimuTouroku_5, txtKanriJimuNo_5, txtKanriZip_5, cmbKanriAdd_5_1, txtKanriAdd_5_2, txtKanriAdd_5_3, txtKanriAdd_5_4, txtKanriTel_5)
        End Select
    End Sub

    ''' <summary>代表以外の工事施工者の参照ボタン: 登録済みの工事施工者から選んだ内容を欄に写す</summary>
    Private Sub btnSekouRef_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSekouRef1.Click, btnSekouRef2.Click, btnSekouRef3.Click, btnSekouRef4.Click, btnSekouRef5.Click
        ' 工事施工者 rows place the permit combo and permit number after the names. That makes twelve
        ' arguments, in GetItemNames order for 工事施工者.
        Select Case CType(sender, Button).Name
            Case btnSekouRef1.Name
                ' Row 1 uses the txtSekou…_1 controls, which btnDaiSekoAddCopy1 also targets for
                ' the address.
                ApplicantReference_Builder(CommonDataObjects.RegisteredCompany.ReferenceTypes.工事施工者, txtSekouComp_K_1, txtSekouComp_1, txtSekouName_K_1, txtSekouName_1, cmbSekouKyoka_1, txtSekouKyokaNo_1, txtSekouZip_1, cmbSekouAdd_1_1, txtSekouAdd_1_2, txtSekouAdd_1_3, txtSekouAdd_1_4, txtSekouTel_1)
            Case btnSekouRef2.Name
                ApplicantReference_Builder(CommonDataObjects.RegisteredCompany.ReferenceTypes.工事施工者, txtSekouComp_K_2, txtSekouComp_2, txtSekouName_K_2, txtSekouName_2, cmbSekouKyoka_2, txtSekouKyokaNo_2, txtSekouZip_2, cmbSekouAdd_2_1, txtSekouAdd_2_2, txtSekouAdd_2_3, txtSekouAdd_2_4, txtSekouTel_2)
            Case btnSekouRef3.Name
                ApplicantReference_Builder(CommonDataObjects.RegisteredCompany.ReferenceTypes.工事施工者, txtSekouComp_K_3, txtSekouComp_3, txtSekouName_K_3, txtSekouName_3, cmbSekouKyoka_3, txtSekouKyokaNo_3, txtSekouZip_3, cmbSekouAdd_3_1, txtSekouAdd_3_2, txtSekouAdd_3_3, txtSekouAdd_3_4, txtSekouTel_3)
            Case btnSekouRef4.Name
                ApplicantReference_Builder(CommonDataObjects.RegisteredCompany.ReferenceTypes.工事施工者, txtSekouComp_K_4, txtSekouComp_4, txtSekouName_K_4, txtSekouName_4, cmbSekouKyoka_4, txtSekouKyokaNo_4, txtSekouZip_4, cmbSekouAdd_4_1, txtSekouAdd_4_2, txtSekouAdd_4_3, txtSekouAdd_4_4, txtSekouTel_4)
            Case btnSekouRef5.Name
                ApplicantReference_Builder(CommonDataObjects.RegisteredCompany.ReferenceTypes.工事施工者, txtSekouComp_K_5, txtSekouComp_5, txtSekouName_K_5, txtSekouName_5, cmbSekouKyoka_5, txtSekouKyokaNo_5, txtSekouZip_5, cmbSekouAdd_5_1, txtSekouAdd_5_2, txtSekouAdd_5_3, txtSekouAdd_5_4, txtSekouTel_5)
        End Select
    End Sub

    ''' <summary>代表以外の工事施工者の登録ボタン: 欄の内容を工事施工者として登録する</summary>
    Private Sub btnSekouSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSekouSave1.Click, btnSekouSave2.Click, btnSekouSave3.Click, btnSekouSave4.Click, btnSekouSave5.Click
        ' Mirrors btnSekouRef_Click case by case with the same twelve controls per row.
        Select Case CType(sender, Button).Name
            Case btnSekouSave1.Name
                ' Row 1 is saved as 工事施工者 through ApplicantRegistry_Builder.
                ApplicantRegistry_Builder(CommonDataObjects.RegisteredCompany.ReferenceTypes.工事施工者, txtSekouComp_K_1, txtSekouComp_1, txtSekouName_K_1, txtSekouName_1, cmbSekouKyoka_1, txtSekouKyokaNo_1, txtSekouZip_1, cmbSekouAdd_1_1, txtSekouAdd_1_2, txtSekouAdd_1_3, txtSekouAdd_1_4, txtSekouTel_1)
            Case btnSekouSave2.Name
                ApplicantRegistry_Builder(CommonDataObjects.RegisteredCompany.ReferenceTypes.工事施工者, txtSekouComp_K_2, txtSekouComp_2, txtSekouName_K_2, txtSekouName_2, cmbSekouKyoka_2, txtSekouKyokaNo_2, txtSekouZip_2, cmbSekouAdd_2_1, txtSekouAdd_2_2, txtSekouAdd_2_3, txtSekouAdd_2_4, txtSekouTel_2)
            Case btnSekouSave3.Name
                ApplicantRegistry_Builder(CommonDataObjects.RegisteredCompany.ReferenceTypes.工事施工者, txtSekouComp_K_3, txtSekouComp_3, txtSekouName_K_3, txtSekouName_3, cmbSekouKyoka_3, txtSekouKyokaNo_3, txtSekouZip_3, cmbSekouAdd_3_1, txtSekouAdd_3_2, txtSekouAdd_3_3, txtSekouAdd_3_4, txtSekouTel_3)
            Case btnSekouSave4.Name
                ApplicantRegistry_Builder(CommonDataObjects.RegisteredCompany.ReferenceTypes.工事施工者, txtSekouComp_K_4, txtSekouComp_4, txtSekouName_K_4, txtSekouName_4, cmbSekouKyoka_4, txtSekouKyokaNo_4, txtSekouZip_4, cmbSekouAdd_4_1, txtSekouAdd_4_2, txtSekouAdd_4_3, txtSekouAdd_4_4, txtSekouTel_4)
            Case btnSekouSave5.Name
                ApplicantRegistry_Builder(CommonDataObjects.RegisteredCompany.ReferenceTypes.工事施工者, txtSekouComp_K_5, txtSekouComp_5, txtSekouName_K_5, txtSekouName_5, cmbSekouKyoka_5, txtSekouKyokaNo_5, txtSekouZip_5, cmbSekouAdd_5_1, txtSekouAdd_5_2, txtSekouAdd_5_3, txtSekouAdd_5_4, txtSekouTel_5)
        End Select
    End Sub

    ''' <summary>代表以外の工事施工者のクリアボタン: 欄の内容を消す</summary>
    Private Sub btnSekouClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSekouClear1.Click, btnSekouClear2.Click, btnSekouClear3.Click, btnSekouClear4.Click, btnSekouClear5.Click
        ' Clearing here goes through BelsApplicantClear_Builder, while reference and save use the
        ' ApplicantReference_Builder and ApplicantRegistry_Builder pair, with the same twelve
        ' controls.
        Select Case CType(sender, Button).Name
            Case btnSekouClear1.Name
                ' Clears row 1 under 工事施工者.
                BelsApplicantClear_Builder(CommonDataObjects.RegisteredCompany.ReferenceTypes.工事施工者, txtSekouComp_K_1, txtSekouComp_1, txtSekouName_K_1, txtSekouName_1, cmbSekouKyoka_1, txtSekouKyokaNo_1, txtSekouZip_1, cmbSekouAdd_1_1, txtSekouAdd_1_2, txtSekouAdd_1_3, txtSekouAdd_1_4, txtSekouTel_1)
            Case btnSekouClear2.Name
                BelsApplicantClear_Builder(CommonDataObjects.RegisteredCompany.ReferenceTypes.工事施工者, txtSekouComp_K_2, txtSekouComp_2, txtSekouName_K_2, txtSekouName_2, cmbSekouKyoka_2, txtSekouKyokaNo_2, txtSekouZip_2, cmbSekouAdd_2_1, txtSekouAdd_2_2, txtSekouAdd_2_3, txtSekouAdd_2_4, txtSekouTel_2)
            Case btnSekouClear3.Name
                BelsApplicantClear_Builder(CommonDataObjects.RegisteredCompany.ReferenceTypes.工事施工者, txtSekouComp_K_3, txtSekouComp_3, txtSekouName_K_3, txtSekouName_3, cmbSekouKyoka_3, txtSekouKyokaNo_3, txtSekouZip_3, cmbSekouAdd_3_1, txtSekouAdd_3_2, txtSekouAdd_3_3, txtSekouAdd_3_4, txtSekouTel_3)
            Case btnSekouClear4.Name
                BelsApplicantClear_Builder(CommonDataObjects.RegisteredCompany.ReferenceTypes.工事施工者, txtSekouComp_K_4, txtSekouComp_4, txtSekouName_K_4, txtSekouName_4, cmbSekouKyoka_4, txtSekouKyokaNo_4, txtSekouZip_4, cmbSekouAdd_4_1, txtSekouAdd_4_2, txtSekouAdd_4_3, txtSekouAdd_4_4, txtSekouTel_4)
            Case btnSekouClear5.Name
                BelsApplicantClear_Builder(CommonDataObjects.RegisteredCompany.ReferenceTypes.工事施工者, txtSekouComp_K_5, txtSekouComp_5, txtSekouName_K_5, txtSekouName_5, cmbSekouKyoka_5, txtSekouKyokaNo_5, txtSekouZip_5, cmbSekouAdd_5_1, txtSekouAdd_5_2, txtSekouAdd_5_3, txtSekouAdd_5_4, txtSekouTel_5)
        End Select
    End Sub

    ''' <summary>代表以外の依頼者の参照ボタン: 登録済みの依頼者から選んだ内容を欄に写す</summary>
    Private Sub btnIraRef_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIraRef1.Click, btnIraRef2.Click, btnIraRef3.Click, btnIraRef4.Click, btnIraRef5.Click
        ' 依頼者 rows use the ten-control applicant layout with the 依頼者 type. Rows 1 to 3 can also be
        ' filled in bulk by btnAllCopyIra_Click.
        Select Case CType(sender, Button).Name
            Case btnIraRef1.Name
                ApplicantReference(CommonDataObjects.RegisteredCompany.ReferenceTypes.依頼者, txtIraComp_K_1, txtIraComp_1, txtIraName_K_1, txtIraName_1, txtIraZip_1, cmbIraAdd_1_1, txtIraAdd_1_2, txtIraAdd_1_3, txtIraAdd_1_4, txtIraTel_1)
            Case btnIraRef2.Name
                ApplicantReference(CommonDataObjects.RegisteredCompany.ReferenceTypes.依頼者, txtIraComp_K_2, txtIraComp_2, txtIraName_K_2, txtIraName_2, txtIraZip_2, cmbIraAdd_2_1, txtIraAdd_2_2, txtIraAdd_2_3, txtIraAdd_2_4, txtIraTel_2)
            Case btnIraRef3.Name
                ApplicantReference(CommonDataObjects.RegisteredCompany.ReferenceTypes.依頼者, txtIraComp_K_3, txtIraComp_3, txtIraName_K_3, txtIraName_3, txtIraZip_3, cmbIraAdd_3_1, txtIraAdd_3_2, txtIraAdd_3_3, txtIraAdd_3_4, txtIraTel_3)
            Case btnIraRef4.Name
                ApplicantReference(CommonDataObjects.RegisteredCompany.ReferenceTypes.依頼者, txtIraComp_K_4, txtIraComp_4, txtIraName_K_4, txtIraName_4, txtIraZip_4, cmbIraAdd_4_1, txtIraAdd_4_2, txtIraAdd_4_3, txtIraAdd_4_4, txtIraTel_4)
            Case btnIraRef5.Name
                ' Row 5 is not set by btnAllCopyIra_Click.
                ApplicantReference(CommonDataObjects.RegisteredCompany.ReferenceTypes.依頼者, txtIraComp_K_5, txtIraComp_5, txtIraName_K_5, txtIraName_5, txtIraZip_5, cmbIraAdd_5_1, txtIraAdd_5_2, txtIraAdd_5_3, txtIraAdd_5_4, txtIraTel_5)
        End Select
    End Sub

    ''' <summary>代表以外の依頼者の登録ボタン: 欄の内容を依頼者として登録する</summary>
    Private Sub btnIraSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIraSave1.Click, btnIraSave2.Click, btnIraSave3.Click, btnIraSave4.Click, btnIraSave5.Click
        ' Mirrors btnIraRef_Click case by case.
        Select Case CType(sender, Button).Name
            Case btnIraSave1.Name
                ' Row 1 is saved as 依頼者.
                ApplicantRegistry(CommonDataObjects.RegisteredCompany.ReferenceTypes.依頼者, txtIraComp_K_1, txtIraComp_1, txtIraName_K_1, txtIraName_1, txtIraZip_1, cmbIraAdd_1_1, txtIraAdd_1_2, txtIraAdd_1_3, txtIraAdd_1_4, txtIraTel_1)
            Case btnIraSave2.Name
                ApplicantRegistry(CommonDataObjects.RegisteredCompany.ReferenceTypes.依頼者, txtIraComp_K_2, txtIraComp_2, txtIraName_K_2, txtIraName_2, txtIraZip_2, cmbIraAdd_2_1, txtIraAdd_2_2, txtIraAdd_2_3, txtIraAdd_2_4, txtIraTel_2)
            Case btnIraSave3.Name
                ApplicantRegistry(CommonDataObjects.RegisteredCompany.ReferenceTypes.依頼者, txtIraComp_K_3, txtIraComp_3, txtIraName_K_3, txtIraName_3, txtIraZip_3, cmbIraAdd_3_1, txtIraAdd_3_2, txtIraAdd_3_3, txtIraAdd_3_4, txtIraTel_3)
            Case btnIraSave4.Name
                ApplicantRegistry(CommonDataObjects.RegisteredCompany.ReferenceTypes.依頼者, txtIraComp_K_4, txtIraComp_4, txtIraName_K_4, txtIraName_4, txtIraZip_4, cmbIraAdd_4_1, txtIraAdd_4_2, txtIraAdd_4_3, txtIraAdd_4_4, txtIraTel_4)
            Case btnIraSave5.Name
                ApplicantRegistry(CommonDataObjects.RegisteredCompany.ReferenceTypes.依頼者, txtIraComp_K_5, txtIraComp_5, txtIraName_K_5, txtIraName_5, txtIraZip_5, cmbIraAdd_5_1, txtIraAdd_5_2, txtIraAdd_5_3, txtIraAdd_5_4, txtIraTel_5)
        End Select
    End Sub

    ''' <summary>代表以外の依頼者のクリアボタン: 欄の内容を消す</summary>
    Private Sub btnIraClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIraClear1.Click, btnIraClear2.Click, btnIraClear3.Click, btnIraClear4.Click, btnIraClear5.Click
        ' Clears the 依頼者 rows with the same control lists as reference and save.
        Select Case CType(sender, Button).Name
            Case btnIraClear1.Name
                ApplicantClear(CommonDataObjects.RegisteredCompany.ReferenceTypes.依頼者, txtIraComp_K_1, txtIraComp_1, txtIraName_K_1, txtIraName_1, txtIraZip_1, cmbIraAdd_1_1, txtIraAdd_1_2, txtIraAdd_1_3, txtIraAdd_1_4, txtIraTel_1)
            Case btnIraClear2.Name
                ApplicantClear(CommonDataObjects.RegisteredCompany.ReferenceTypes.依頼者, txtIraComp_K_2, txtIraComp_2, txtIraName_K_2, txtIraName_2, txtIraZip_2, cmbIraAdd_2_1, txtIraAdd_2_2, txtIraAdd_2_3, txtIraAdd_2_4, txtIraTel_2)
            Case btnIraClear3.Name
                ApplicantClear(CommonDataObjects.RegisteredCompany.ReferenceTypes.依頼者, txtIraComp_K_3, txtIraComp_3, txtIraName_K_3, txtIraName_3, txtIraZip_3, cmbIraAdd_3_1, txtIraAdd_3_2, txtIraAdd_3_3, txtIraAdd_3_4, txtIraTel_3)
            Case btnIraClear4.Name
                ApplicantClear(CommonDataObjects.RegisteredCompany.ReferenceTypes.依頼者, txtIraComp_K_4, txtIraComp_4, txtIraName_K_4, txtIraName_4, txtIraZip_4, cmbIraAdd_4_1, txtIraAdd_4_2, txtIraAdd_4_3, txtIraAdd_4_4, txtIraTel_4)
            Case btnIraClear5.Name
                ' Clears row 5 under 依頼者.
                ApplicantClear(CommonDataObjects.RegisteredCompany.ReferenceTypes.依頼者, txtIraComp_K_5, txtIraComp_5, txtIraName_K_5, txtIraName_5, txtIraZip_5, cmbIraAdd_5_1, txtIraAdd_5_2, txtIraAdd_5_3, txtIraAdd_5_4, txtIraTel_5)
        End Select
    End Sub

#End Region

#Region "代表の住所のコピー"
    ''' <summary>郵便番号から番地までを写す</summary>
    Private Sub CopyAddress(ByVal fromZip As MaskedTextBoxEx, ByVal fromPref As ComboBox, ByVal fromCity As TextBox, ByVal fromTowns As TextBox, ByVal fromNumber As TextBox, _
                            ByVal toZip As MaskedTextBoxEx, ByVal toPref As ComboBox, ByVal toCity As TextBox, ByVal toTowns As TextBox, ByVal toNumber As TextBox)
        ' Copies the five address parts but not the names or the phone number. Target values are
        ' replaced even when the source is empty, e.g. a blank source zip blanks the target zip.
        toZip.Text = fromZip.Text
        ' The prefecture is copied as text, not as a selected item.
        toPref.Text = fromPref.Text
        toCity.Text = fromCity.Text
        toTowns.Text = fromTowns.Text
        toNumber.Text = fromNumber.Text
    End Sub

    ''' <summary>「代表の申請者の住所をコピー」: 代表の申請者の住所をその欄に写す</summary>
    Private Sub btnShinAddCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShinAddCopy1.Click, btnShinAddCopy2.Click, btnShinAddCopy3.Click, btnShinAddCopy4.Click, btnShinAddCopy5.Click
        ' Every copy button here reads from the representative A1 row, so all five targets get the
        ' same source address.
        Select Case CType(sender, Button).Name
            Case btnShinAddCopy1.Name
                ' Row 1 of the additional applicants receives the A1 address.
                CopyAddress(txtZip_A1, cmbAdd_A1_1, txtAdd_A1_2, txtAdd_A1_3, txtAdd_A1_4, txtShinZip_1, cmbShinAdd_1_1, txtShinAdd_1_2, txtShinAdd_1_3, txtShinAdd_1_4)
            Case btnShinAddCopy2.Name
                CopyAddress(txtZip_A1, cmbAdd_A1_1, txtAdd_A1_2, txtAdd_A1_3, txtAdd_A1_4, txtShinZip_2, cmbShinAdd_2_1, txtShinAdd_2_2, txtShinAdd_2_3, txtShinAdd_2_4)
            Case btnShinAddCopy3.Name
                CopyAddress(txtZip_A1, cmbAdd_A1_1, txtAdd_A1_2, txtAdd_A1_3, txtAdd_A1_4, txtShinZip_3, cmbShinAdd_3_1, txtShinAdd_3_2, txtShinAdd_3_3, txtShinAdd_3_4)
            Case btnShinAddCopy4.Name
                CopyAddress(txtZip_A1, cmbAdd_A1_1, txtAdd_A1_2, txtAdd_A1_3, txtAdd_A1_4, txtShinZip_4, cmbShinAdd_4_1, txtShinAdd_4_2, txtShinAdd_4_3, txtShinAdd_4_4)
            Case btnShinAddCopy5.Name
                ' Row 5 receives the A1 address the same way.
                CopyAddress(txtZip_A1, cmbAdd_A1_1, txtAdd_A1_2, txtAdd_A1_3, txtAdd_A1_4, txtShinZip_5, cmbShinAdd_5_1, txtShinAdd_5_2, txtShinAdd_5_3, txtShinAdd_5_4)
        End Select
    End Sub

    ''' <summary>「代表の建築主の住所をコピー」: 代表の建築主の住所をその欄に写す</summary>
    Private Sub btnDaiKenAddCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDaiKenAddCopy1.Click, btnDaiKenAddCopy2.Click, btnDaiKenAddCopy3.Click, btnDaiKenAddCopy4.Click, btnDaiKenAddCopy5.Click
        ' The source is the A3 row, the representative 建築主 row that btnRefer3 fills.
        Select Case CType(sender, Button).Name
            Case btnDaiKenAddCopy1.Name
                ' The address goes into the txtKen…_1 controls; row 1's names and phone stay as
                ' they are.
                CopyAddress(txtZip_A3, cmbAdd_A3_1, txtAdd_A3_2, txtAdd_A3_3, txtAdd_A3_4, txtKenZip_1, cmbKenAdd_1_1, txtKenAdd_1_2, txtKenAdd_1_3, txtKenAdd_1_4)
            Case btnDaiKenAddCopy2.Name
                CopyAddress(txtZip_A3, cmbAdd_A3_1, txtAdd_A3_2, txtAdd_A3_3, txtAdd_A3_4, txtKenZip_2, cmbKenAdd_2_1, txtKenAdd_2_2, txtKenAdd_2_3, txtKenAdd_2_4)
            Case btnDaiKenAddCopy3.Name
                CopyAddress(txtZip_A3, cmbAdd_A3_1, txtAdd_A3_2, txtAdd_A3_3, txtAdd_A3_4, txtKenZip_3, cmbKenAdd_3_1, txtKenAdd_3_2, txtKenAdd_3_3, txtKenAdd_3_4)
            Case btnDaiKenAddCopy4.Name
                CopyAddress(txtZip_A3, cmbAdd_A3_1, txtAdd_A3_2, txtAdd_A3_3, txtAdd_A3_4, txtKenZip_4, cmbKenAdd_4_1, txtKenAdd_4_2, txtKenAdd_4_3, txtKenAdd_4_4)
            Case btnDaiKenAddCopy5.Name
                CopyAddress(txtZip_A3, cmbAdd_A3_1, txtAdd_A3_2, txtAdd_A3_3, txtAdd_A3_4, txtKenZip_5, cmbKenAdd_5_1, txtKenAdd_5_2, txtKenAdd_5_3, txtKenAdd_5_4)
        End Select
    End Sub

    ''' <summary>「代表の設計者の住所をコピー」: 代表の設計者の住所をその欄に写す</summary>
    Private Sub btnDaiSekAddCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDaiSekAddCopy1.Click, btnDaiSekAddCopy2.Click, btnDaiSekAddCopy3.Click, btnDaiSekAddCopy4.Click, btnDaiSekAddCopy5.Click
        ' The source is the B1 row, the representative 設計者 row that btnRefer4 fills.
        Select Case CType(sender, Button).Name
            Case btnDaiSekAddCopy1.Name
                ' Only the address reaches row 1; its qualification and registration fields are
                ' left alone.
                CopyAddress(txtZip_B1, cmbAdd_B1_1, txtAdd_B1_2, txtAdd_B1_3, txtAdd_B1_4, txtSekZip_1, cmbSekAdd_1_1, txtSekAdd_1_2, txtSekAdd_1_3, txtSekAdd_1_4)
            Case btnDaiSekAddCopy2.Name
                CopyAddress(txtZip_B1, cmbAdd_B1_1, txtAdd_B1_2, txtAdd_B1_3, txtAdd_B1_4, txtSekZip_2, cmbSekAdd_2_1, txtSekAdd_2_2, txtSekAdd_2_3, txtSekAdd_2_4)
            Case btnDaiSekAddCopy3.Name
                CopyAddress(txtZip_B1, cmbAdd_B1_1, txtAdd_B1_2, txtAdd_B1_3, txtAdd_B1_4, txtSekZip_3, cmbSekAdd_3_1, txtSekAdd_3_2, txtSekAdd_3_3, txtSekAdd_3_4)
            Case btnDaiSekAddCopy4.Name
                CopyAddress(txtZip_B1, cmbAdd_B1_1, txtAdd_B1_2, txtAdd_B1_3, txtAdd_B1_4, txtSekZip_4, cmbSekAdd_4_1, txtSekAdd_4_2, txtSekAdd_4_3, txtSekAdd_4_4)
            Case btnDaiSekAddCopy5.Name
                CopyAddress(txtZip_B1, cmbAdd_B1_1, txtAdd_B1_2, txtAdd_B1_3, txtAdd_B1_4, txtSekZip_5, cmbSekAdd_5_1, txtSekAdd_5_2, txtSekAdd_5_3, txtSekAdd_5_4)
        End Select
    End Sub

    ''' <summary>「代表の工事施工者の住所をコピー」: 代表の工事施工者の住所をその欄に写す</summary>
    Private Sub btnDaiSekoAddCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDaiSekoAddCopy1.Click, btnDaiSekoAddCopy2.Click, btnDaiSekoAddCopy3.Click, btnDaiSekoAddCopy4.Click, btnDaiSekoAddCopy5.Click
        ' The source is the K1 controls. The targets are the txtSekou…_n rows of the additional
        ' 工事施工者.
        Select Case CType(sender, Button).Name
            Case btnDaiSekoAddCopy1.Name
                ' Row 1 of the additional 工事施工者 receives the K1 address.
                CopyAddress(txtZip_K1, cmbAdd_K1_1, txtAdd_K1_2, txtAdd_K1_3, txtAdd_K1_4, txtSekouZip_1, cmbSekouAdd_1_1, txtSekouAdd_1_2, txtSekouAdd_1_3, txtSekouAdd_1_4)
            Case btnDaiSekoAddCopy2.Name
                CopyAddress(txtZip_K1, cmbAdd_K1_1, txtAdd_K1_2, txtAdd_K1_3, txtAdd_K1_4, txtSekouZip_2, cmbSekouAdd_2_1, txtSekouAdd_2_2, txtSekouAdd_2_3, txtSekouAdd_2_4)
            Case btnDaiSekoAddCopy3.Name
                CopyAddress(txtZip_K1, cmbAdd_K1_1, txtAdd_K1_2, txtAdd_K1_3, txtAdd_K1_4, txtSekouZip_3, cmbSekouAdd_3_1, txtSekouAdd_3_2, txtSekouAdd_3_3, txtSekouAdd_3_4)
            Case btnDaiSekoAddCopy4.Name
                CopyAddress(txtZip_K1, cmbAdd_K1_1, txtAdd_K1_2, txtAdd_K1_3, txtAdd_K1_4, txtSekouZip_4, cmbSekouAdd_4_1, txtSekouAdd_4_2, txtSekouAdd_4_3, txtSekouAdd_4_4)
            Case btnDaiSekoAddCopy5.Name
                CopyAddress(txtZip_K1, cmbAdd_K1_1, txtAdd_K1_2, txtAdd_K1_3, txtAdd_K1_4, txtSekouZip_5, cmbSekouAdd_5_1, txtSekouAdd_5_2, txtSekouAdd_5_3, txtSekouAdd_5_4)
        End Select
    End Sub

#End Region

#Region "一括コピー"
    ''' <summary>「設計から一括コピー」: 代表以外の建築主とその他必要な事項等を設計の内容に戻す</summary>
    Private Sub btnAllCopyKen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAllCopyKen.Click
        ' Reads each value from the document's 設計_建築主 keys. Only rows 1 to 3 and the three
        ' その他必要な事項等 lines are set; rows 4 and 5 keep whatever they hold.
        txtKenComp_K_1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主1_会社名カナ)
        txtKenComp_1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主1_会社名)
        txtKenName_K_1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主1_氏名カナ)
        txtKenName_1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主1_氏名)
        txtKenZip_1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主1_郵便番号)
        ' The prefecture is set through Text, as CopyAddress does.
        cmbKenAdd_1_1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主1_都道府県)
        txtKenAdd_1_2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主1_市区郡)
        txtKenAdd_1_3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主1_区町村)
        txtKenAdd_1_4.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主1_番地)
        ' Unlike CopyAddress, this bulk copy also sets the phone number.
        txtKenTel_1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主1_電話番号)
        ' Row 2 repeats the same ten keys with the 建築主2 prefix.
        txtKenComp_K_2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主2_会社名カナ)
        txtKenComp_2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主2_会社名)
        txtKenName_K_2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主2_氏名カナ)
        txtKenName_2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主2_氏名)
        txtKenZip_2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主2_郵便番号)
        cmbKenAdd_2_1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主2_都道府県)
        txtKenAdd_2_2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主2_市区郡)
        txtKenAdd_2_3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主2_区町村)
        txtKenAdd_2_4.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主2_番地)
        txtKenTel_2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主2_電話番号)
        ' Row 3 repeats the same ten keys with the 建築主3 prefix.
        txtKenComp_K_3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主3_会社名カナ)
        txtKenComp_3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主3_会社名)
        txtKenName_K_3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主3_氏名カナ)
        txtKenName_3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主3_氏名)
        txtKenZip_3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主3_郵便番号)
        cmbKenAdd_3_1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主3_都道府県)
        txtKenAdd_3_2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主3_市区郡)
        txtKenAdd_3_3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主3_区町村)
        txtKenAdd_3_4.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主3_番地)
        txtKenTel_3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主3_電話番号)
        ' The three その他必要な事項等 lines go into txtKenEtc1 to 3. Only controls change in this method;
        ' nothing is written to the document here.
        txtKenEtc1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主_その他必要な事項等1)
        txtKenEtc2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主_その他必要な事項等2)
        txtKenEtc3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主_その他必要な事項等3)
    End Sub

    ''' <summary>「設計から一括コピー」: 代表以外の設計者とその他必要な事項等を設計の内容に戻す</summary>
    Private Sub btnAllCopySek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAllCopySek.Click
        ' The qualification is set before the registration on the next line. Its TextChanged
        ' rebuilds the choices of cmbSekShikakuTouroku_1 first, so the registration text is
        ' applied to the list that matches the new qualification.
        cmbSekShikaku_1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者1_建築士資格)
        cmbSekShikakuTouroku_1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者1_建築士登録)
        ' The registration number is plain text and depends on neither combo.
        txtSekShikakuNo_1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者1_建築士登録番号)
        txtSekComp_K_1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者1_会社名カナ)
        txtSekComp_1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者1_会社名)
        txtSekName_K_1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者1_氏名カナ)
        txtSekName_1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者1_氏名)
        txtSekZip_1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者1_郵便番号)
        cmbSekAdd_1_1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者1_都道府県)
        txtSekAdd_1_2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者1_市区郡)
        txtSekAdd_1_3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者1_区町村)
        txtSekAdd_1_4.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者1_番地)
        txtSekTel_1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者1_電話番号)
        ' Row 2 keeps the same order, qualification before registration, for the same reason as
        ' row 1.
        cmbSekShikaku_2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者2_建築士資格)
        cmbSekShikakuTouroku_2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者2_建築士登録)
        txtSekShikakuNo_2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者2_建築士登録番号)
        txtSekComp_K_2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者2_会社名カナ)
        txtSekComp_2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者2_会社名)
        txtSekName_K_2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者2_氏名カナ)
        txtSekName_2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者2_氏名)
        txtSekZip_2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者2_郵便番号)
        cmbSekAdd_2_1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者2_都道府県)
        txtSekAdd_2_2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者2_市区郡)
        txtSekAdd_2_3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者2_区町村)
        txtSekAdd_2_4.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者2_番地)
        txtSekTel_2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者2_電話番号)
        ' Row 3 keeps the same order, qualification before registration.
        cmbSekShikaku_3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者3_建築士資格)
        cmbSekShikakuTouroku_3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者3_建築士登録)
        txtSekShikakuNo_3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者3_建築士登録番号)
        txtSekComp_K_3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者3_会社名カナ)
        txtSekComp_3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者3_会社名)
        txtSekName_K_3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者3_氏名カナ)
        txtSekName_3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者3_氏名)
        txtSekZip_3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者3_郵便番号)
        cmbSekAdd_3_1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者3_都道府県)
        txtSekAdd_3_2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者3_市区郡)
        txtSekAdd_3_3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者3_区町村)
        txtSekAdd_3_4.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者3_番地)
        txtSekTel_3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者3_電話番号)
        ' The three その他必要な事項等 lines for 設計者 go into txtSekEtc1 to 3. As with 建築主, only controls
        ' change here.
        txtSekEtc1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者_その他必要な事項等1)
        txtSekEtc2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者_その他必要な事項等2)
        txtSekEtc3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者_その他必要な事項等3)
    End Sub

    ''' <summary>「設計評価の建築主から一括コピー」: 代表以外の建築主を代表以外の依頼者の欄に写す</summary>
    Private Sub btnAllCopyIra_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAllCopyIra.Click
        ' Reads the same 設計_建築主 keys as btnAllCopyKen_Click but writes them to 依頼者 rows 1 to 3. No
        ' その他必要な事項等 lines are copied here.
        txtIraComp_K_1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主1_会社名カナ)
        txtIraComp_1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主1_会社名)
        txtIraName_K_1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主1_氏名カナ)
        txtIraName_1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主1_氏名)
        txtIraZip_1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主1_郵便番号)
        cmbIraAdd_1_1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主1_都道府県)
        txtIraAdd_1_2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主1_市区郡)
        txtIraAdd_1_3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主1_区町村)
        txtIraAdd_1_4.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主1_番地)
        txtIraTel_1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主1_電話番号)
        ' Row 2 of the 依頼者 receives 建築主2's values.
        txtIraComp_K_2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主2_会社名カナ)
        txtIraComp_2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主2_会社名)
        txtIraName_K_2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主2_氏名カナ)
        txtIraName_2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主2_氏名)
        txtIraZip_2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主2_郵便番号)
        cmbIraAdd_2_1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主2_都道府県)
        txtIraAdd_2_2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主2_市区郡)
        txtIraAdd_2_3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主2_区町村)
        txtIraAdd_2_4.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主2_番地)
        txtIraTel_2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主2_電話番号)
        ' Row 3 of the 依頼者 receives 建築主3's values.
        txtIraComp_K_3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主3_会社名カナ)
        txtIraComp_3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主3_会社名)
        txtIraName_K_3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主3_氏名カナ)
        txtIraName_3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主3_氏名)
        txtIraZip_3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主3_郵便番号)
        cmbIraAdd_3_1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主3_都道府県)
        txtIraAdd_3_2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主3_市区郡)
        txtIraAdd_3_3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主3_区町村)
        txtIraAdd_3_4.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主3_番地)
        txtIraTel_3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主3_電話番号)
    End Sub
#End Region

#Region "画面の動き"
    ''' <summary>申請書第一面に表記する申請者は一人だけ選べる</summary>
    Private Sub _select_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _select_1.CheckedChanged, _select_2.CheckedChanged, _select_3.CheckedChanged, _select_4.CheckedChanged, _select_5.CheckedChanged
        ' Only the five checkboxes in the Handles list arrive here, so the cast holds.
        Dim chk As CheckBox = DirectCast(sender, CheckBox)
        ' Only checking a box acts. Unchecking does nothing, so having no box checked is a valid
        ' state.
        If chk.Checked Then
            For Each other As CheckBox In New CheckBox() {_select_1, _select_2, _select_3, _select_4, _select_5}
                ' Clearing another box raises this handler for it with Checked False, which the
                ' test above stops. For example, checking _select_3 while _select_1 is checked
                ' unchecks _select_1, and that nested call returns at once.
                If other IsNot chk Then other.Checked = False
            Next
        End If
    End Sub

    ''' <summary>依頼書表紙、申請書第一面に表記する依頼者は一人だけ選べる</summary>
    Private Sub _iraSel_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _iraSel1.CheckedChanged, _iraSel2.CheckedChanged, _iraSel3.CheckedChanged, _iraSel4.CheckedChanged, _iraSel5.CheckedChanged
        Dim chk As CheckBox = DirectCast(sender, CheckBox)
        ' Same rule as _select_CheckedChanged: only a newly checked box clears the others.
        If chk.Checked Then
            For Each other As CheckBox In New CheckBox() {_iraSel1, _iraSel2, _iraSel3, _iraSel4, _iraSel5}
                ' Each cleared box re-enters this handler with Checked False and returns at once,
                ' so there is no loop.
                If other IsNot chk Then other.Checked = False
            Next
        End If
    End Sub

    ''' <summary>
    ''' As on the form pages, the chosen tab takes the focus, so the wheel scrolls its entries.
    ''' </summary>
    Private Sub _personTabs_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _personTabs.SelectedIndexChanged
        ' Guards against the case where no tab is selected.
        If _personTabs.SelectedTab IsNot Nothing Then _personTabs.SelectedTab.Focus()
    End Sub

    ''' <summary>
    ''' 建築士の資格に合わせて登録の選択肢を入れ替える: 一級建築士は国土交通大臣、二級・木造建築士は都道府県知事の登録
    ''' (Belsara.FixedDataObjects の資格と登録先の一覧)。
    ''' </summary>
    Private Sub cmbShikaku_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbShikaku_B1.TextChanged, cmbSekShikaku_1.TextChanged, cmbSekShikaku_2.TextChanged, cmbSekShikaku_3.TextChanged, cmbSekShikaku_4.TextChanged, cmbSekShikaku_5.TextChanged, cmbKanriShikaku_1.TextChanged, cmbKanriShikaku_2.TextChanged, cmbKanriShikaku_3.TextChanged, cmbKanriShikaku_4.TextChanged, cmbKanriShikaku_5.TextChanged
        ' Stays Nothing only for a sender missing from the cases below. Every control in the
        ' Handles list has a case.
        Dim touroku As ComboBox = Nothing
        ' Dispatch by Name pairs each qualification combo with the registration combo in the same
        ' row. The B1, Sek and Kanri rows are all covered.
        Select Case CType(sender, ComboBox).Name
            Case cmbShikaku_B1.Name
                touroku = cmbShikakuTouroku_B1
            Case cmbSekShikaku_1.Name
                touroku = cmbSekShikakuTouroku_1
            Case cmbSekShikaku_2.Name
                touroku = cmbSekShikakuTouroku_2
            Case cmbSekShikaku_3.Name
                touroku = cmbSekShikakuTouroku_3
            Case cmbSekShikaku_4.Name
                touroku = cmbSekShikakuTouroku_4
            Case cmbSekShikaku_5.Name
                touroku = cmbSekShikakuTouroku_5
            Case cmbKanriShikaku_1.Name
                touroku = cmbKanriShikakuTouroku_1
            Case cmbKanriShikaku_2.Name
                touroku = cmbKanriShikakuTouroku_2
            Case cmbKanriShikaku_3.Name
                touroku = cmbKanriShikakuTouroku_3
            Case cmbKanriShikaku_4.Name
                touroku = cmbKanriShikakuTouroku_4
            Case cmbKanriShikaku_5.Name
                touroku = cmbKanriShikakuTouroku_5
        End Select
        ' Trimmed so surrounding spaces do not stop a match. Otherwise the comparison is exact,
        ' e.g. "一級建築士" matches neither branch and leaves the list empty.
        Dim shikaku As String = CType(sender, ComboBox).Text.Trim
        ' Cleared first so choices from an earlier qualification do not remain. The event fires on
        ' every text change, so while typing the list can be empty until the whole word is
        ' entered.
        touroku.Items.Clear()
        For Each item As Belsara.BaseCollections.DataFixedKeyObjectItem(Of Belsara.FixedDataObjects.GovernmentOfficeTypes, Belsara.FixedDataObjects.GovernmentOfficeTypeKeys) In Belsara.FixedDataObjects.FixedDatas.GovernmentOfficeTypes
            Select Case item.Key
                ' The None entry is never offered.
                Case Belsara.FixedDataObjects.GovernmentOfficeTypeKeys.None
                Case Belsara.FixedDataObjects.GovernmentOfficeTypeKeys.大臣
                    ' The 大臣 entry is offered only for 一級.
                    If shikaku = "一級" Then touroku.Items.Add(item.Text)
                Case Else
                    ' Every other entry is offered only for 二級 or 木造, so an unknown qualification
                    ' leaves the list empty.
                    If shikaku = "二級" OrElse shikaku = "木造" Then touroku.Items.Add(item.Text)
            End Select
        Next
    End Sub

    ''' <summary>
    ''' 備考は入力を終えたところで申請者等の概要に入れる (StorePage と同じく前後の空白を除く)。
    ''' </summary>
    Private Sub txtBikouSek_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBikouSek1.Validated, txtBikouSek2.Validated, txtBikouSek3.Validated
        ' Any of the three boxes triggers writing all three, so the summary holds the current
        ' trimmed text of each. Validated fires after focus leaves a box and its validation has
        ' passed.
        _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_備考1, txtBikouSek1.Text.Trim)
        _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_備考2, txtBikouSek2.Text.Trim)
        _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_備考3, txtBikouSek3.Text.Trim)
    End Sub
#End Region

End Class
End Namespace
