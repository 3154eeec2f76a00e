' Moves person and company details between groups of controls on this work page, a PersonDialog
' and the document's application summary. The reference helpers open the dialog in 参照 mode and
' copy its ResultSet into the controls the caller passes, but only when the user confirms with OK.
' The registry helpers do the reverse: they load ResultSet from the passed controls, hand it to
' SetInputArea and show the dialog in 登録 mode. The clear helpers blank a group, and the click
' handlers copy one fixed group of controls into another or pull four applicants and three remark
' lines from _document. Every dialog is built with the shared _root and is disposed by the helper
' that created it.
Option Explicit On

Imports DocumentObjects

Namespace WELDATIA
    Partial Public Class AboutPersonsWorkPage
        Inherits WorkPageFormBase

        ''' <summary>
        ''' Fills a company-kana, company, name-kana, name, postal-address and phone group from the
        ''' person dialog. The caller decides which section of the page is filled by the controls it
        ''' passes, and mode goes unchanged to the dialog constructor. Passing the controls ByRef is
        ''' not what makes the writes visible: a control is a reference type, so setting Text
        ''' changes the caller's control either way.
        ''' </summary>
        Private Sub ApplicantReference _
        (ByVal mode As CommonDataObjects.RegisteredCompany.ReferenceTypes, _
         ByRef CompanyKana As TextBox, _
         ByRef Company As TextBox, _
         ByRef NameKana As TextBox, _
         ByRef Name As TextBox, _
         ByRef PostCode As MaskedTextBoxEx, _
         ByRef Pref As ComboBox, _
         ByRef City As TextBox, _
         ByRef Towns As TextBox, _
         ByRef HouseNumber As TextBox, _
         ByRef Telephone As TextBox _
         )

            '参照モードでダイアログを作成する。
            Dim dialog As New DialogObjects.PersonDialog(_root, DialogObjects.PersonDialog.ReferenceModes.参照, mode)

            'ダイアログの表示
            If dialog.ShowDialog() = DialogResult.OK Then
                'ダイアログの戻り値がOKだった場合は編集結果を記憶しておく
                CompanyKana.Text = dialog.ResultSet.会社名カナ
                ' Writes happen only inside the OK branch, so a cancelled or closed dialog leaves
                ' every passed control with its previous text.
                Company.Text = dialog.ResultSet.会社名
                NameKana.Text = dialog.ResultSet.氏名カナ
                Name.Text = dialog.ResultSet.氏名
                PostCode.Text = dialog.ResultSet.郵便番号
                ' The prefecture is written through Text on a ComboBox, so the stored string goes
                ' in as typed text rather than through a selected index.
                Pref.Text = dialog.ResultSet.都道府県
                City.Text = dialog.ResultSet.市区郡
                Towns.Text = dialog.ResultSet.区町村
                HouseNumber.Text = dialog.ResultSet.番地
                Telephone.Text = dialog.ResultSet.電話番号
            End If
            ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here
            ' on both the OK and the non-OK path.
            dialog.Dispose()
            dialog = Nothing
        End Sub


        ''' <summary>
        ''' Designer variant of the reference helper. It fills the architect qualification,
        ''' registration and number fields plus the office qualification, registration and number
        ''' fields, and has no kana fields. The flow is the same as ApplicantReference: open in 参照
        ''' mode and copy only on OK.
        ''' </summary>
        Private Sub ApplicantReference_Designer _
       (ByVal mode As CommonDataObjects.RegisteredCompany.ReferenceTypes, _
        ByRef Shikaku As ComboBox, _
        ByRef ShikakuTouroku As ComboBox, _
        ByRef ShikakuNo As TextBox, _
        ByRef Company As TextBox, _
        ByRef Name As TextBox, _
        ByRef Jimu As ComboBox, _
        ByRef JimuTouroku As ComboBox, _
        ByRef JimuNo As TextBox, _
        ByRef PostCode As MaskedTextBoxEx, _
        ByRef Pref As ComboBox, _
        ByRef City As TextBox, _
        ByRef Towns As TextBox, _
        ByRef HouseNumber As TextBox, _
        ByRef Telephone As TextBox _
        )

            '参照モードでダイアログを作成する。
            Dim dialog As New DialogObjects.PersonDialog(_root, DialogObjects.PersonDialog.ReferenceModes.参照, mode)

            'ダイアログの表示
            If dialog.ShowDialog() = DialogResult.OK Then
                'ダイアログの戻り値がOKだった場合は編集結果を記憶しておく
                Shikaku.Text = dialog.ResultSet.建築士資格
                ' The architect registration and number follow the qualification in the same order
                ' the dialog's ResultSet exposes them, one control per field.
                ShikakuTouroku.Text = dialog.ResultSet.建築士登録
                ShikakuNo.Text = dialog.ResultSet.建築士登録番号
                Company.Text = dialog.ResultSet.会社名
                Name.Text = dialog.ResultSet.氏名
                ' This second block of three covers the office qualification, registration and
                ' number, which only this designer variant writes.
                Jimu.Text = dialog.ResultSet.事務所資格
                JimuTouroku.Text = dialog.ResultSet.事務所登録
                JimuNo.Text = dialog.ResultSet.事務所登録番号
                PostCode.Text = dialog.ResultSet.郵便番号
                Pref.Text = dialog.ResultSet.都道府県
                City.Text = dialog.ResultSet.市区郡
                Towns.Text = dialog.ResultSet.区町村
                HouseNumber.Text = dialog.ResultSet.番地
                Telephone.Text = dialog.ResultSet.電話番号
            End If
            ' Disposed after the branch, so cleanup runs whether or not the user confirmed.
            dialog.Dispose()
            dialog = Nothing
        End Sub

        ''' <summary>
        ''' Architect variant of the reference helper. It fills the three architect qualification
        ''' fields together with the company and name kana, and it writes no office fields. This is
        ''' the reverse of the field set in ApplicantReference_Designer.
        ''' </summary>
        Private Sub ArchitectReference_Designer _
      (ByVal mode As CommonDataObjects.RegisteredCompany.ReferenceTypes, _
       ByRef Shikaku As ComboBox, _
       ByRef ShikakuTouroku As ComboBox, _
       ByRef ShikakuNo As TextBox, _
       ByRef CompanyKana As TextBox, _
       ByRef Company As TextBox, _
       ByRef NameKana As TextBox, _
       ByRef Name As TextBox, _
       ByRef PostCode As MaskedTextBoxEx, _
       ByRef Pref As ComboBox, _
       ByRef City As TextBox, _
       ByRef Towns As TextBox, _
       ByRef HouseNumber As TextBox, _
       ByRef Telephone As TextBox _
       )

            '参照モードでダイアログを作成する。
            Dim dialog As New DialogObjects.PersonDialog(_root, DialogObjects.PersonDialog.ReferenceModes.参照, mode)

            'ダイアログの表示
            If dialog.ShowDialog() = DialogResult.OK Then
                'ダイアログの戻り値がOKだった場合は編集結果を記憶しておく
                Shikaku.Text = dialog.ResultSet.建築士資格
                ShikakuTouroku.Text = dialog.ResultSet.建築士登録
                ShikakuNo.Text = dialog.ResultSet.建築士登録番号
                ' The kana fields sit between the architect number and the company name, so
                ' callers must pass the TextBoxes in that parameter order. A swapped argument
                ' would put the kana into the wrong box without any error.
                CompanyKana.Text = dialog.ResultSet.会社名カナ
                Company.Text = dialog.ResultSet.会社名
                NameKana.Text = dialog.ResultSet.氏名カナ
                Name.Text = dialog.ResultSet.氏名
                PostCode.Text = dialog.ResultSet.郵便番号
                Pref.Text = dialog.ResultSet.都道府県
                City.Text = dialog.ResultSet.市区郡
                Towns.Text = dialog.ResultSet.区町村
                HouseNumber.Text = dialog.ResultSet.番地
                Telephone.Text = dialog.ResultSet.電話番号
            End If
            ' The dialog is released on every path out of ShowDialog, as in the other reference
            ' helpers.
            dialog.Dispose()
            dialog = Nothing
        End Sub

        ''' <summary>
        ''' Builder variant of the reference helper. Besides the applicant name, kana and address
        ''' fields, it fills the permit registration ComboBox (許可登録) and the permit number TextBox
        ''' from the dialog.
        ''' </summary>
        Private Sub ApplicantReference_Builder _
        (ByVal mode As CommonDataObjects.RegisteredCompany.ReferenceTypes, _
         ByRef CompanyKana As TextBox, _
         ByRef Company As TextBox, _
         ByRef NameKana As TextBox, _
         ByRef Name As TextBox, _
         ByRef Kyoka As ComboBox, _
         ByRef KyokaNo As TextBox, _
         ByRef PostCode As MaskedTextBoxEx, _
         ByRef Pref As ComboBox, _
         ByRef City As TextBox, _
         ByRef Towns As TextBox, _
         ByRef HouseNumber As TextBox, _
         ByRef Telephone As TextBox _
         )

            '参照モードでダイアログを作成する。
            Dim dialog As New DialogObjects.PersonDialog(_root, DialogObjects.PersonDialog.ReferenceModes.参照, mode)

            'ダイアログの表示
            If dialog.ShowDialog() = DialogResult.OK Then
                'ダイアログの戻り値がOKだった場合は編集結果を記憶しておく
                CompanyKana.Text = dialog.ResultSet.会社名カナ
                Company.Text = dialog.ResultSet.会社名
                NameKana.Text = dialog.ResultSet.氏名カナ
                Name.Text = dialog.ResultSet.氏名
                ' Only this reference helper reads the permit fields. Callers of the other
                ' variants cannot get a permit number back from the dialog.
                Kyoka.Text = dialog.ResultSet.許可登録
                KyokaNo.Text = dialog.ResultSet.許可登録番号
                PostCode.Text = dialog.ResultSet.郵便番号
                Pref.Text = dialog.ResultSet.都道府県
                City.Text = dialog.ResultSet.市区郡
                Towns.Text = dialog.ResultSet.区町村
                HouseNumber.Text = dialog.ResultSet.番地
                Telephone.Text = dialog.ResultSet.電話番号
            End If
            ' The dialog is disposed after the OK branch, whether or not the user confirmed.
            dialog.Dispose()
            dialog = Nothing
        End Sub

        ''' <summary>
        ''' Opens the person dialog in 登録 mode, preloaded with what the page currently holds in the
        ''' passed controls. Data flows one way only, from the controls into the dialog.
        ''' </summary>
        Private Sub ApplicantRegistry _
       (ByVal mode As CommonDataObjects.RegisteredCompany.ReferenceTypes, _
        ByRef CompanyKana As TextBox, _
        ByRef Company As TextBox, _
        ByRef NameKana As TextBox, _
        ByRef Name As TextBox, _
        ByRef PostCode As MaskedTextBoxEx, _
        ByRef Pref As ComboBox, _
        ByRef City As TextBox, _
        ByRef Towns As TextBox, _
        ByRef HouseNumber As TextBox, _
        ByRef Telephone As TextBox _
        )

            ' The 登録 mode selects the dialog behaviour. mode is still forwarded unchanged as the
            ' second qualifier.
            Dim dialog As New DialogObjects.PersonDialog(_root, DialogObjects.PersonDialog.ReferenceModes.登録, mode)

            ' ResultSet is filled field by field from the controls before SetInputArea runs, so
            ' SetInputArea receives the completed set. If the controls hold "" the dialog receives
            ' "" for that field.
            dialog.ResultSet.会社名カナ = CompanyKana.Text
            dialog.ResultSet.会社名 = Company.Text
            dialog.ResultSet.氏名カナ = NameKana.Text
            dialog.ResultSet.氏名 = Name.Text
            dialog.ResultSet.郵便番号 = PostCode.Text
            dialog.ResultSet.都道府県 = Pref.Text
            dialog.ResultSet.市区郡 = City.Text
            dialog.ResultSet.区町村 = Towns.Text
            dialog.ResultSet.番地 = HouseNumber.Text
            dialog.ResultSet.電話番号 = Telephone.Text

            ' ResultSet is passed back into the same dialog's SetInputArea. The dialog both owns
            ' the object and is told to show it.
            dialog.SetInputArea(dialog.ResultSet)
            ' The return value of ShowDialog is not examined and nothing is copied back to the
            ' controls. The page's fields therefore stay exactly as they were, whatever the user
            ' does in the dialog.
            dialog.ShowDialog()
            dialog.Dispose()
            dialog = Nothing

        End Sub

        ''' <summary>
        ''' Designer variant of the registry helper. It loads the architect and office
        ''' qualification, registration and number fields along with the company, name, address and
        ''' phone fields into ResultSet, then shows the dialog in 登録 mode.
        ''' </summary>
        Private Sub ApplicantRegistry_Designer _
       (ByVal mode As CommonDataObjects.RegisteredCompany.ReferenceTypes, _
        ByRef Shikaku As ComboBox, _
        ByRef ShikakuTouroku As ComboBox, _
        ByRef ShikakuNo As TextBox, _
        ByRef Company As TextBox, _
        ByRef Name As TextBox, _
        ByRef Jimu As ComboBox, _
        ByRef JimuTouroku As ComboBox, _
        ByRef JimuNo As TextBox, _
        ByRef PostCode As MaskedTextBoxEx, _
        ByRef Pref As ComboBox, _
        ByRef City As TextBox, _
        ByRef Towns As TextBox, _
        ByRef HouseNumber As TextBox, _
        ByRef Telephone As TextBox _
        )

            ' The dialog is created before any fields are set, because the assignments below write
            ' into its ResultSet.
            Dim dialog As New DialogObjects.PersonDialog(_root, DialogObjects.PersonDialog.ReferenceModes.登録, mode)

            ' The field mapping mirrors ApplicantReference_Designer in reverse, so a value taken
            ' through that helper and pushed back here lands in the same ResultSet field.
            dialog.ResultSet.建築士資格 = Shikaku.Text
            dialog.ResultSet.建築士登録 = ShikakuTouroku.Text
            dialog.ResultSet.建築士登録番号 = ShikakuNo.Text
            dialog.ResultSet.会社名 = Company.Text
            dialog.ResultSet.氏名 = Name.Text
            dialog.ResultSet.事務所資格 = Jimu.Text
            dialog.ResultSet.事務所登録 = JimuTouroku.Text
            dialog.ResultSet.事務所登録番号 = JimuNo.Text
            dialog.ResultSet.郵便番号 = PostCode.Text
            dialog.ResultSet.都道府県 = Pref.Text
            dialog.ResultSet.市区郡 = City.Text
            dialog.ResultSet.区町村 = Towns.Text
            dialog.ResultSet.番地 = HouseNumber.Text
            dialog.ResultSet.電話番号 = Telephone.Text

            ' SetInputArea comes only after all fourteen fields have been assigned.
            dialog.SetInputArea(dialog.ResultSet)
            ' As in ApplicantRegistry, the dialog's result is ignored and the page controls are
            ' not updated afterwards.
            dialog.ShowDialog()
            dialog.Dispose()
            dialog = Nothing

        End Sub


        ''' <summary>
        ''' Architect variant of the registry helper. It preloads the three architect fields plus
        ''' the company and name kana, then shows the dialog in 登録 mode with no write-back to the
        ''' page.
        ''' </summary>
        Private Sub ArchitectRegistry_Designer _
       (ByVal mode As CommonDataObjects.RegisteredCompany.ReferenceTypes, _
        ByRef Shikaku As ComboBox, _
        ByRef ShikakuTouroku As ComboBox, _
        ByRef ShikakuNo As TextBox, _
        ByRef CompanyKana As TextBox, _
        ByRef Company As TextBox, _
        ByRef NameKana As TextBox, _
        ByRef Name As TextBox, _
        ByRef PostCode As MaskedTextBoxEx, _
        ByRef Pref As ComboBox, _
        ByRef City As TextBox, _
        ByRef Towns As TextBox, _
        ByRef HouseNumber As TextBox, _
        ByRef Telephone As TextBox _
        )

            ' The dialog is constructed with the same _root as the reference helpers, so both
            ' directions work against the same root object.
            Dim dialog As New DialogObjects.PersonDialog(_root, DialogObjects.PersonDialog.ReferenceModes.登録, mode)

            dialog.ResultSet.建築士資格 = Shikaku.Text
            dialog.ResultSet.建築士登録 = ShikakuTouroku.Text
            dialog.ResultSet.建築士登録番号 = ShikakuNo.Text
            ' The kana fields are read from the page here, matching the fields that
            ' ArchitectReference_Designer writes back.
            dialog.ResultSet.会社名カナ = CompanyKana.Text
            dialog.ResultSet.会社名 = Company.Text
            dialog.ResultSet.氏名カナ = NameKana.Text
            dialog.ResultSet.氏名 = Name.Text
            dialog.ResultSet.郵便番号 = PostCode.Text
            dialog.ResultSet.都道府県 = Pref.Text
            dialog.ResultSet.市区郡 = City.Text
            dialog.ResultSet.区町村 = Towns.Text
            dialog.ResultSet.番地 = HouseNumber.Text
            dialog.ResultSet.電話番号 = Telephone.Text

            ' The order is the same as in the other registry helpers: fill ResultSet, call
            ' SetInputArea, then show the dialog.
            dialog.SetInputArea(dialog.ResultSet)
            dialog.ShowDialog()
            dialog.Dispose()
            dialog = Nothing

        End Sub

        ''' <summary>
        ''' Builder variant of the registry helper. It sends the applicant kana, name, permit
        ''' registration, permit number, address and phone into the dialog in 登録 mode.
        ''' </summary>
        Private Sub ApplicantRegistry_Builder _
        (ByVal mode As CommonDataObjects.RegisteredCompany.ReferenceTypes, _
         ByRef CompanyKana As TextBox, _
         ByRef Company As TextBox, _
         ByRef NameKana As TextBox, _
         ByRef Name As TextBox, _
         ByRef Kyoka As ComboBox, _
         ByRef KyokaNo As TextBox, _
         ByRef PostCode As MaskedTextBoxEx, _
         ByRef Pref As ComboBox, _
         ByRef City As TextBox, _
         ByRef Towns As TextBox, _
         ByRef HouseNumber As TextBox, _
         ByRef Telephone As TextBox _
         )

            ' Created in 登録 mode, unlike ApplicantReference_Builder, which uses 参照 for the same
            ' field set.
            Dim dialog As New DialogObjects.PersonDialog(_root, DialogObjects.PersonDialog.ReferenceModes.登録, mode)

            dialog.ResultSet.会社名カナ = CompanyKana.Text
            dialog.ResultSet.会社名 = Company.Text
            dialog.ResultSet.氏名カナ = NameKana.Text
            dialog.ResultSet.氏名 = Name.Text
            ' The permit ComboBox contributes its Text, so whatever string is shown is sent,
            ' whether typed or selected.
            dialog.ResultSet.許可登録 = Kyoka.Text
            dialog.ResultSet.許可登録番号 = KyokaNo.Text
            dialog.ResultSet.郵便番号 = PostCode.Text
            dialog.ResultSet.都道府県 = Pref.Text
            dialog.ResultSet.市区郡 = City.Text
            dialog.ResultSet.区町村 = Towns.Text
            dialog.ResultSet.番地 = HouseNumber.Text
            dialog.ResultSet.電話番号 = Telephone.Text

            ' Only the order of these steps matters. The dialog result is discarded, and the
            ' dialog is disposed right after it closes.
            dialog.SetInputArea(dialog.ResultSet)
            dialog.ShowDialog()
            dialog.Dispose()
            dialog = Nothing

        End Sub

        ''' <summary>
        ''' Blanks the same ten-field group that ApplicantReference and ApplicantRegistry work on,
        ''' without opening any dialog.
        ''' </summary>
        Private Sub ApplicantClear _
       (ByVal mode As CommonDataObjects.RegisteredCompany.ReferenceTypes, _
        ByRef CompanyKana As TextBox, _
        ByRef Company As TextBox, _
        ByRef NameKana As TextBox, _
        ByRef Name As TextBox, _
        ByRef PostCode As MaskedTextBoxEx, _
        ByRef Pref As ComboBox, _
        ByRef City As TextBox, _
        ByRef Towns As TextBox, _
        ByRef HouseNumber As TextBox, _
        ByRef Telephone As TextBox _
        )

            ' Every passed control is set to "", so a later ApplicantRegistry call on this group
            ' would send empty strings for all ten fields.
            CompanyKana.Text = ""
            Company.Text = ""
            NameKana.Text = ""
            Name.Text = ""
            PostCode.Text = ""
            Pref.Text = ""
            City.Text = ""
            Towns.Text = ""
            HouseNumber.Text = ""
            Telephone.Text = ""


        End Sub

        ''' <summary>
        ''' Blanks the designer field group, meaning the architect fields, office fields, company,
        ''' name, address and phone, in the same parameter order as ApplicantReference_Designer.
        ''' </summary>
        Private Sub ApplicantClear_Designer _
      (ByVal mode As CommonDataObjects.RegisteredCompany.ReferenceTypes, _
       ByRef Shikaku As ComboBox, _
       ByRef ShikakuTouroku As ComboBox, _
       ByRef ShikakuNo As TextBox, _
       ByRef Company As TextBox, _
       ByRef Name As TextBox, _
       ByRef Jimu As ComboBox, _
       ByRef JimuTouroku As ComboBox, _
       ByRef JimuNo As TextBox, _
       ByRef PostCode As MaskedTextBoxEx, _
       ByRef Pref As ComboBox, _
       ByRef City As TextBox, _
       ByRef Towns As TextBox, _
       ByRef HouseNumber As TextBox, _
       ByRef Telephone As TextBox _
       )

            ' Clearing works through Text on the ComboBoxes as well, the same property the
            ' reference helpers use to fill them.
            Shikaku.Text = ""
            ShikakuTouroku.Text = ""
            ShikakuNo.Text = ""
            Company.Text = ""
            Name.Text = ""
            Jimu.Text = ""
            JimuTouroku.Text = ""
            JimuNo.Text = ""
            PostCode.Text = ""
            Pref.Text = ""
            City.Text = ""
            Towns.Text = ""
            HouseNumber.Text = ""
            Telephone.Text = ""


        End Sub


        ''' <summary>
        ''' Blanks the architect group with kana, mirroring the parameter list of
        ''' ArchitectReference_Designer and ArchitectRegistry_Designer.
        ''' </summary>
        Private Sub ArchitectClear_Designer _
      (ByVal mode As CommonDataObjects.RegisteredCompany.ReferenceTypes, _
       ByRef Shikaku As ComboBox, _
       ByRef ShikakuTouroku As ComboBox, _
       ByRef ShikakuNo As TextBox, _
       ByRef CompanyKana As TextBox, _
       ByRef Company As TextBox, _
       ByRef NameKana As TextBox, _
       ByRef Name As TextBox, _
       ByRef PostCode As MaskedTextBoxEx, _
       ByRef Pref As ComboBox, _
       ByRef City As TextBox, _
       ByRef Towns As TextBox, _
       ByRef HouseNumber As TextBox, _
       ByRef Telephone As TextBox _
       )

            ' All thirteen controls are cleared. There is no partial clear, so the whole group is
            ' either filled or empty.
            Shikaku.Text = ""
            ShikakuTouroku.Text = ""
            ShikakuNo.Text = ""
            CompanyKana.Text = ""
            Company.Text = ""
            NameKana.Text = ""
            Name.Text = ""
            PostCode.Text = ""
            Pref.Text = ""
            City.Text = ""
            Towns.Text = ""
            HouseNumber.Text = ""
            Telephone.Text = ""


        End Sub

        ''' <summary>
        ''' Blanks a builder group that has no kana fields. It differs from
        ''' BelsApplicantClear_Builder, which also clears the company and name kana boxes, so a
        ''' group with kana needs that other helper.
        ''' </summary>
        Private Sub ApplicantClear_Builder _
        (ByVal mode As CommonDataObjects.RegisteredCompany.ReferenceTypes, _
         ByRef Company As TextBox, _
         ByRef Name As TextBox, _
         ByRef Kyoka As ComboBox, _
         ByRef KyokaNo As TextBox, _
         ByRef PostCode As MaskedTextBoxEx, _
         ByRef Pref As ComboBox, _
         ByRef City As TextBox, _
         ByRef Towns As TextBox, _
         ByRef HouseNumber As TextBox, _
         ByRef Telephone As TextBox _
         )

            ' Only the ten passed controls are touched. Any kana boxes beside them on the page
            ' keep their text.
            Company.Text = ""
            Name.Text = ""
            Kyoka.Text = ""
            KyokaNo.Text = ""
            PostCode.Text = ""
            Pref.Text = ""
            City.Text = ""
            Towns.Text = ""
            HouseNumber.Text = ""
            Telephone.Text = ""


        End Sub

        ''' <summary>
        ''' Blanks the full builder field set, kana included, using the same parameter order as
        ''' ApplicantReference_Builder and ApplicantRegistry_Builder.
        ''' </summary>
        Private Sub BelsApplicantClear_Builder _
        (ByVal mode As CommonDataObjects.RegisteredCompany.ReferenceTypes, _
         ByRef CompanyKana As TextBox, _
         ByRef Company As TextBox, _
         ByRef NameKana As TextBox, _
         ByRef Name As TextBox, _
         ByRef Kyoka As ComboBox, _
         ByRef KyokaNo As TextBox, _
         ByRef PostCode As MaskedTextBoxEx, _
         ByRef Pref As ComboBox, _
         ByRef City As TextBox, _
         ByRef Towns As TextBox, _
         ByRef HouseNumber As TextBox, _
         ByRef Telephone As TextBox _
         )

            ' The two kana boxes are the only difference from ApplicantClear_Builder.
            CompanyKana.Text = ""
            Company.Text = ""
            NameKana.Text = ""
            Name.Text = ""
            Kyoka.Text = ""
            KyokaNo.Text = ""
            PostCode.Text = ""
            Pref.Text = ""
            City.Text = ""
            Towns.Text = ""
            HouseNumber.Text = ""
            Telephone.Text = ""


        End Sub

        ''' <summary>
        ''' Copies the A1 group of company, name, postal address and phone into the A3 group,
        ''' overwriting it. btnCopy4 performs the reverse copy.
        ''' </summary>
        Private Sub btnCopy1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy1.Click
            ' Fields are copied one to one by position. If txtZip_A1 holds a code, txtZip_A3
            ' receives the same text and its old value is lost.
            txtComp_Kana_A3.Text = txtComp_kana_A1.Text
            txtComp_A3.Text = txtComp_A1.Text
            txtName_Kana_A3.Text = txtName_kana_A1.Text
            txtName_A3.Text = txtName_A1.Text
            txtZip_A3.Text = txtZip_A1.Text
            cmbAdd_A3_1.Text = cmbAdd_A1_1.Text
            txtAdd_A3_2.Text = txtAdd_A1_2.Text
            txtAdd_A3_3.Text = txtAdd_A1_3.Text
            txtAdd_A3_4.Text = txtAdd_A1_4.Text
            txtTel_A3.Text = txtTel_A1.Text

        End Sub

        ''' <summary>
        ''' Copies the A2 group into the B1 group, replacing whatever B1 held.
        ''' </summary>
        Private Sub btnCopy2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy2.Click
            ' Because btnCopy3 reads from B1, pressing btnCopy2 and then btnCopy3 carries A2's
            ' values all the way to K1. For example, a company name in txtComp_A2 ends up in
            ' txtComp_B1 and then in txtComp_K1.
            txtComp_Kana_B1.Text = txtComp_Kana_A2.Text
            txtComp_B1.Text = txtComp_A2.Text
            txtName_Kana_B1.Text = txtName_Kana_A2.Text
            txtName_B1.Text = txtName_A2.Text
            txtZip_B1.Text = txtZip_A2.Text
            cmbAdd_B1_1.Text = cmbAdd_A2_1.Text
            txtAdd_B1_2.Text = txtAdd_A2_2.Text
            txtAdd_B1_3.Text = txtAdd_A2_3.Text
            txtAdd_B1_4.Text = txtAdd_A2_4.Text
            txtTel_B1.Text = txtTel_A2.Text
        End Sub

        ''' <summary>
        ''' Copies the B1 group into the K1 group. K1 only receives what B1 holds at the moment of
        ''' the click.
        ''' </summary>
        Private Sub btnCopy3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy3.Click

            txtComp_Kana_K1.Text = txtComp_Kana_B1.Text
            txtComp_K1.Text = txtComp_B1.Text
            txtName_Kana_K1.Text = txtName_Kana_B1.Text
            txtName_K1.Text = txtName_B1.Text
            txtZip_K1.Text = txtZip_B1.Text
            ' The prefecture is copied as ComboBox text, the same way the other copy buttons
            ' handle it.
            cmbAdd_K1_1.Text = cmbAdd_B1_1.Text
            txtAdd_K1_2.Text = txtAdd_B1_2.Text
            txtAdd_K1_3.Text = txtAdd_B1_3.Text
            txtAdd_K1_4.Text = txtAdd_B1_4.Text
            txtTel_K1.Text = txtTel_B1.Text

        End Sub

        ''' <summary>
        ''' Copies the A3 group back into A1, the reverse of btnCopy1. Pressing btnCopy1 and then
        ''' btnCopy4 leaves both groups equal to A1's original values.
        ''' </summary>
        Private Sub btnCopy4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy4.Click
            txtComp_kana_A1.Text = txtComp_Kana_A3.Text
            txtComp_A1.Text = txtComp_A3.Text
            txtName_kana_A1.Text = txtName_Kana_A3.Text
            txtName_A1.Text = txtName_A3.Text
            txtZip_A1.Text = txtZip_A3.Text
            cmbAdd_A1_1.Text = cmbAdd_A3_1.Text
            txtAdd_A1_2.Text = txtAdd_A3_2.Text
            txtAdd_A1_3.Text = txtAdd_A3_3.Text
            txtAdd_A1_4.Text = txtAdd_A3_4.Text
            txtTel_A1.Text = txtTel_A3.Text
        End Sub

        ''' <summary>
        ''' Loads the four new-applicant groups and the three remark lines from the document's
        ''' application summary, reading each value by its DocumentApplicationSummaryKeys entry. It
        ''' overwrites every targeted control, 43 in all, regardless of what the page held.
        ''' </summary>
        Private Sub btnAllCopyShin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAllCopyShin.Click
            '申請者(新)1の内容を移送
            txtShinComp_K_1.Text = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者1_会社名カナ)
            ' Each GetValue result goes straight into Text without any check, so the control shows
            ' exactly what the summary returns for that key.
            txtShinComp_1.Text = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者1_会社名)
            txtShinName_K_1.Text = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者1_氏名カナ)
            txtShinName_1.Text = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者1_氏名)
            txtShinZip_1.Text = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者1_郵便番号)
            cmbShinAdd_1_1.Text = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者1_都道府県)
            txtShinAdd_1_2.Text = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者1_市区郡)
            txtShinAdd_1_3.Text = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者1_区町村)
            txtShinAdd_1_4.Text = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者1_番地)
            txtShinTel_1.Text = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者1_電話番号)

            '申請者(新)2の内容を移送
            txtShinComp_K_2.Text = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者2_会社名カナ)
            ' Applicant 2 follows the same ten-key pattern, with the applicant number in the key
            ' name and in the control suffix moving together.
            txtShinComp_2.Text = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者2_会社名)
            txtShinName_K_2.Text = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者2_氏名カナ)
            txtShinName_2.Text = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者2_氏名)
            txtShinZip_2.Text = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者2_郵便番号)
            cmbShinAdd_2_1.Text = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者2_都道府県)
            txtShinAdd_2_2.Text = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者2_市区郡)
            txtShinAdd_2_3.Text = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者2_区町村)
            txtShinAdd_2_4.Text = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者2_番地)
            txtShinTel_2.Text = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者2_電話番号)

            '申請者(新)3の内容を移送
            txtShinComp_K_3.Text = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者3_会社名カナ)
            ' For applicant 3, the key index and the control suffix must stay aligned. Pairing _3
            ' controls with 申請者2 keys would silently duplicate applicant 2.
            txtShinComp_3.Text = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者3_会社名)
            txtShinName_K_3.Text = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者3_氏名カナ)
            txtShinName_3.Text = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者3_氏名)
            txtShinZip_3.Text = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者3_郵便番号)
            cmbShinAdd_3_1.Text = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者3_都道府県)
            txtShinAdd_3_2.Text = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者3_市区郡)
            txtShinAdd_3_3.Text = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者3_区町村)
            txtShinAdd_3_4.Text = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者3_番地)
            txtShinTel_3.Text = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者3_電話番号)

            '申請者(新)4の内容を移送
            txtShinComp_K_4.Text = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者4_会社名カナ)
            ' Applicant 4 is the last group of ten fields copied from the summary.
            txtShinComp_4.Text = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者4_会社名)
            txtShinName_K_4.Text = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者4_氏名カナ)
            txtShinName_4.Text = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者4_氏名)
            txtShinZip_4.Text = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者4_郵便番号)
            cmbShinAdd_4_1.Text = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者4_都道府県)
            txtShinAdd_4_2.Text = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者4_市区郡)
            txtShinAdd_4_3.Text = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者4_区町村)
            txtShinAdd_4_4.Text = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者4_番地)
            txtShinTel_4.Text = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者4_電話番号)

            '備考欄の内容を移送
            txtShinEtc1.Text = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者_その他必要な事項等1)
            ' The remark lines map 1 to 1, 2 to 2 and 3 to 3 from the その他必要な事項等 keys to
            ' txtShinEtc1 through txtShinEtc3.
            txtShinEtc2.Text = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者_その他必要な事項等2)
            txtShinEtc3.Text = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者_その他必要な事項等3)
        End Sub

    End Class
End Namespace
