' Moves person and company details between groups of controls on this page, a PersonDialog opened
' over _root, and the document's ApplicationSummary. The reference methods open the dialog in 参照
' mode and copy its ResultSet into the controls passed in, but only when the user confirms with
' OK. The registry methods go the other way: they fill ResultSet from the controls, hand it to
' SetInputArea and show the dialog in 登録 mode without reading anything back. The clear methods
' blank the same control groups, and the copy button handlers move one block of fields on the page
' to another. btnAllCopyShin_Click refills four applicant blocks and three free-text boxes from
' stored summary values.
Option Strict On

Namespace WELDATIA
Partial Public Class AboutPersonsWorkPageOld
    Inherits WELDATIA.WorkPageFormBase

#Region "申請者、設計者、工事監理者、事業者参照"

    ''' <summary>申請者参照</summary>
    ''' <param name="CompanyKana">参照した内容を返す会社名カナテキストボックス</param>
    ''' <param name="Company">参照した内容を返す会社名テキストボックス</param>
    ''' <param name="NameKana">参照した内容を返す氏名カナテキストボックス</param>
    ''' <param name="Name">参照した内容を返す氏名テキストボックス</param>
    ''' <param name="PostCode">参照した内容を返す郵便番号テキストボックス</param>
    ''' <param name="Pref">参照した内容を返す都道府県テキストボックス</param>
    ''' <param name="City">参照した内容を返す市区郡テキストボックス</param>
    ''' <param name="Towns">参照した内容を返す区町村テキストボックス</param>
    ''' <param name="HouseNumber">参照した内容を返す番地テキストボックス</param>
    ''' <param name="Telephone">参照した内容を返す電話番号テキストボックス</param>
    Private Sub ApplicantReference(ByVal mode As CommonDataObjects.RegisteredCompany.ReferenceTypes, ByRef CompanyKana As TextBox, ByRef Company As TextBox, ByRef NameKana As TextBox, ByRef Name As TextBox, ByRef PostCode As MaskedTextBoxEx, ByRef Pref As ComboBox, ByRef City As TextBox, ByRef Towns As TextBox, ByRef HouseNumber As TextBox, ByRef Telephone As TextBox)

        '設計者登録画面
        Dim Dialog As New DialogObjects.PersonDialog(_root, DialogObjects.PersonDialog.ReferenceModes.参照, mode)

        '設計者登録画面を表示する
        If Dialog.ShowDialog = Windows.Forms.DialogResult.OK Then

            ' This block runs only when ShowDialog returns OK, so on Cancel or close the controls
            ' keep their previous text. Each ResultSet field goes to exactly one control. The
            ' caller decides which page controls are the targets, so one method serves every block
            ' with this ten-field layout.
            CompanyKana.Text = Dialog.ResultSet.会社名カナ
            Company.Text = Dialog.ResultSet.会社名
            NameKana.Text = Dialog.ResultSet.氏名カナ
            Name.Text = Dialog.ResultSet.氏名
            PostCode.Text = Dialog.ResultSet.郵便番号
            ' Pref is a ComboBox, but the value is set through Text rather than by picking a list
            ' item, so the stored string is written as it stands.
            Pref.Text = Dialog.ResultSet.都道府県
            City.Text = Dialog.ResultSet.市区郡
            Towns.Text = Dialog.ResultSet.区町村
            HouseNumber.Text = Dialog.ResultSet.番地
            ' The telephone value is the last field copied. No field is checked or reformatted on
            ' the way from ResultSet to the page.
            Telephone.Text = Dialog.ResultSet.電話番号

        End If

        ' Dispose runs on both the OK and the non-OK path because a form shown with ShowDialog is
        ' not disposed when it closes. Any ResultSet value needed later must be read before this
        ' line, as the loop above does.
        Dialog.Dispose()
        ' Dialog is a local, so clearing it has no effect outside this method; the Dispose call
        ' above is what releases the form.
        Dialog = Nothing

    End Sub

    ''' <summary>申請者参照</summary>
    ''' <param name="Shikaku">参照した内容を返す建築士資格テキストボックス</param>
    ''' <param name="ShikakuTouroku">参照した内容を返す建築士資格テキストボックス</param>
    ''' <param name="ShikakuNo">参照した内容を返す建築士資格テキストボックス</param>
    ''' <param name="Company">参照した内容を返す会社名テキストボックス</param>
    ''' <param name="Name">参照した内容を返す氏名テキストボックス</param>
    ''' <param name="Jimu">参照した内容を返す事務所資格テキストボックス</param>
    ''' <param name="JimuTouroku">参照した内容を返す事務所資格テキストボックス</param>
    ''' <param name="JimuNo">参照した内容を返す事務所資格テキストボックス</param>
    ''' <param name="PostCode">参照した内容を返す郵便番号テキストボックス</param>
    ''' <param name="Pref">参照した内容を返す都道府県テキストボックス</param>
    ''' <param name="City">参照した内容を返す市区郡テキストボックス</param>
    ''' <param name="Towns">参照した内容を返す区町村テキストボックス</param>
    ''' <param name="HouseNumber">参照した内容を返す番地テキストボックス</param>
    ''' <param name="Telephone">参照した内容を返す電話番号テキストボックス</param>
    Private Sub ApplicantReference_Designer(ByVal mode As CommonDataObjects.RegisteredCompany.ReferenceTypes, ByRef Shikaku As ComboBox, ByRef ShikakuTouroku As ComboBox, ByRef ShikakuNo As TextBox, ByRef Company As TextBox, ByRef Name As TextBox, ByRef Jimu As ComboBox, ByRef JimuTouroku As ComboBox, ByRef JimuNo As TextBox, ByRef PostCode As MaskedTextBoxEx, ByRef Pref As ComboBox, ByRef City As TextBox, ByRef Towns As TextBox, ByRef HouseNumber As TextBox, ByRef Telephone As TextBox)

        '設計者登録画面
        Dim Dialog As New DialogObjects.PersonDialog(_root, DialogObjects.PersonDialog.ReferenceModes.参照, mode)

        '設計者登録画面を表示する
        If Dialog.ShowDialog = Windows.Forms.DialogResult.OK Then

            ' The same dialog flow as ApplicantReference, but for a block with architect
            ' qualification and office registration fields instead of kana fields. The kana values
            ' in ResultSet are not read here, so kana boxes elsewhere on the page stay as they
            ' were.
            Shikaku.Text = Dialog.ResultSet.建築士資格
            ShikakuTouroku.Text = Dialog.ResultSet.建築士登録
            ShikakuNo.Text = Dialog.ResultSet.建築士登録番号
            Company.Text = Dialog.ResultSet.会社名
            Name.Text = Dialog.ResultSet.氏名
            ' Jimu and JimuTouroku are ComboBoxes like Shikaku and ShikakuTouroku, and all four
            ' get plain text from ResultSet rather than a selected index.
            Jimu.Text = Dialog.ResultSet.事務所資格
            JimuTouroku.Text = Dialog.ResultSet.事務所登録
            JimuNo.Text = Dialog.ResultSet.事務所登録番号
            ' From here on the address and telephone fields match the other reference methods. All
            ' four methods read the same ResultSet members for them, so any change to those
            ' members affects every block.
            PostCode.Text = Dialog.ResultSet.郵便番号
            Pref.Text = Dialog.ResultSet.都道府県
            City.Text = Dialog.ResultSet.市区郡
            Towns.Text = Dialog.ResultSet.区町村
            HouseNumber.Text = Dialog.ResultSet.番地
            Telephone.Text = Dialog.ResultSet.電話番号

        End If

        ' Dispose on both outcomes, as in ApplicantReference; the dialog is created fresh on every
        ' call, so no state carries over between calls.
        Dialog.Dispose()
        Dialog = Nothing

    End Sub

    ''' <summary>設計者参照</summary>
    ''' <param name="Shikaku">参照した内容を返す建築士資格テキストボックス</param>
    ''' <param name="ShikakuTouroku">参照した内容を返す建築士資格テキストボックス</param>
    ''' <param name="ShikakuNo">参照した内容を返す建築士資格テキストボックス</param>
    ''' <param name="CompanyKana">参照した内容を返す会社名カナテキストボックス</param>
    ''' <param name="Company">参照した内容を返す会社名テキストボックス</param>
    ''' <param name="NameKana">参照した内容を返す氏名カナテキストボックス</param>
    ''' <param name="Name">参照した内容を返す氏名テキストボックス</param>
    ''' <param name="PostCode">参照した内容を返す郵便番号テキストボックス</param>
    ''' <param name="Pref">参照した内容を返す都道府県テキストボックス</param>
    ''' <param name="City">参照した内容を返す市区郡テキストボックス</param>
    ''' <param name="Towns">参照した内容を返す区町村テキストボックス</param>
    ''' <param name="HouseNumber">参照した内容を返す番地テキストボックス</param>
    ''' <param name="Telephone">参照した内容を返す電話番号テキストボックス</param>
    Private Sub ArchitectReference_Designer(ByVal mode As CommonDataObjects.RegisteredCompany.ReferenceTypes, ByRef Shikaku As ComboBox, ByRef ShikakuTouroku As ComboBox, ByRef ShikakuNo As TextBox, ByRef CompanyKana As TextBox, ByRef Company As TextBox, ByRef NameKana As TextBox, ByRef Name As TextBox, ByRef PostCode As MaskedTextBoxEx, ByRef Pref As ComboBox, ByRef City As TextBox, ByRef Towns As TextBox, ByRef HouseNumber As TextBox, ByRef Telephone As TextBox)

        '設計者登録画面
        Dim Dialog As New DialogObjects.PersonDialog(_root, DialogObjects.PersonDialog.ReferenceModes.参照, mode)

        '設計者登録画面を表示する
        If Dialog.ShowDialog = Windows.Forms.DialogResult.OK Then

            ' This variant takes the architect qualification fields together with both kana fields
            ' but no office fields. It is the reverse of ArchitectRegistry_Designer, which sends
            ' the same thirteen values to the dialog.
            Shikaku.Text = Dialog.ResultSet.建築士資格
            ShikakuTouroku.Text = Dialog.ResultSet.建築士登録
            ShikakuNo.Text = Dialog.ResultSet.建築士登録番号
            CompanyKana.Text = Dialog.ResultSet.会社名カナ
            Company.Text = Dialog.ResultSet.会社名
            NameKana.Text = Dialog.ResultSet.氏名カナ
            Name.Text = Dialog.ResultSet.氏名
            ' PostCode is a MaskedTextBoxEx in every method here, so the postcode string from
            ' ResultSet is written through that control's Text like the plain text boxes.
            PostCode.Text = Dialog.ResultSet.郵便番号
            Pref.Text = Dialog.ResultSet.都道府県
            City.Text = Dialog.ResultSet.市区郡
            Towns.Text = Dialog.ResultSet.区町村
            HouseNumber.Text = Dialog.ResultSet.番地
            Telephone.Text = Dialog.ResultSet.電話番号

        End If

        ' The form is disposed whether or not OK was pressed, matching the other reference
        ' methods.
        Dialog.Dispose()
        Dialog = Nothing

    End Sub

    ''' <summary>建築工事施工者参照</summary>
    ''' <param name="CompanyKana">参照した内容を返す会社名カナリストボックス</param>
    ''' <param name="Company">参照した内容を返す会社名テキストボックス</param>
    ''' <param name="NameKana">参照した内容を返す氏名カナリストボックス</param>
    ''' <param name="Name">参照した内容を返す氏名テキストボックス</param>
    ''' <param name="Kyoka">参照した内容を返す許可登録テキストボックス</param>
    ''' <param name="KyokaNo">参照した内容を返す許可登録番号テキストボックス</param>
    ''' <param name="PostCode">参照した内容を返す郵便番号テキストボックス</param>
    ''' <param name="Pref">参照した内容を返す都道府県テキストボックス</param>
    ''' <param name="City">参照した内容を返す市区郡テキストボックス</param>
    ''' <param name="Towns">参照した内容を返す区町村テキストボックス</param>
    ''' <param name="HouseNumber">参照した内容を返す番地テキストボックス</param>
    ''' <param name="Telephone">参照した内容を返す電話番号テキストボックス</param>
    Private Sub ApplicantReference_Builder(ByVal mode As CommonDataObjects.RegisteredCompany.ReferenceTypes, ByRef CompanyKana As TextBox, ByRef Company As TextBox, ByRef NameKana As TextBox, ByRef Name As TextBox, ByRef Kyoka As ComboBox, ByRef KyokaNo As TextBox, ByRef PostCode As MaskedTextBoxEx, ByRef Pref As ComboBox, ByRef City As TextBox, ByRef Towns As TextBox, ByRef HouseNumber As TextBox, ByRef Telephone As TextBox)

        '会社・個人登録画面
        Dim Dialog As New DialogObjects.PersonDialog(_root, DialogObjects.PersonDialog.ReferenceModes.参照, mode)

        '設計者登録画面を表示する
        If Dialog.ShowDialog = Windows.Forms.DialogResult.OK Then

            ' Used for blocks with permission details. 許可登録 goes to the Kyoka ComboBox and 許可登録番号
            ' goes to the KyokaNo text box, next to the kana and name fields.
            CompanyKana.Text = Dialog.ResultSet.会社名カナ
            Company.Text = Dialog.ResultSet.会社名
            NameKana.Text = Dialog.ResultSet.氏名カナ
            Name.Text = Dialog.ResultSet.氏名
            ' Kyoka is a ComboBox, set through Text like Pref, so a stored value is shown even if
            ' it is not one of the list items.
            Kyoka.Text = Dialog.ResultSet.許可登録
            KyokaNo.Text = Dialog.ResultSet.許可登録番号
            PostCode.Text = Dialog.ResultSet.郵便番号
            Pref.Text = Dialog.ResultSet.都道府県
            City.Text = Dialog.ResultSet.市区郡
            Towns.Text = Dialog.ResultSet.区町村
            HouseNumber.Text = Dialog.ResultSet.番地
            Telephone.Text = Dialog.ResultSet.電話番号

        End If

        ' Disposed on every path, as in the other reference methods.
        Dialog.Dispose()
        Dialog = Nothing

    End Sub

#Region "登録"

    ''' <summary>申請者登録</summary>
    ''' <param name="CompanyKana">参照した内容を返す会社名カナテキストボックス</param>
    ''' <param name="Company">参照した内容を返す会社名テキストボックス</param>
    ''' <param name="NameKana">参照した内容を返す氏名カナテキストボックス</param>
    ''' <param name="Name">参照した内容を返す氏名テキストボックス</param>
    ''' <param name="PostCode">参照した内容を返す郵便番号テキストボックス</param>
    ''' <param name="Pref">参照した内容を返す都道府県テキストボックス</param>
    ''' <param name="City">参照した内容を返す市区郡テキストボックス</param>
    ''' <param name="Towns">参照した内容を返す区町村テキストボックス</param>
    ''' <param name="HouseNumber">参照した内容を返す番地テキストボックス</param>
    ''' <param name="Telephone">参照した内容を返す電話番号テキストボックス</param>
    Private Sub ApplicantRegistry(ByVal mode As CommonDataObjects.RegisteredCompany.ReferenceTypes, ByRef CompanyKana As TextBox, ByRef Company As TextBox, ByRef NameKana As TextBox, ByRef Name As TextBox, ByRef PostCode As MaskedTextBoxEx, ByRef Pref As ComboBox, ByRef City As TextBox, ByRef Towns As TextBox, ByRef HouseNumber As TextBox, ByRef Telephone As TextBox)

        '会社・個人登録画面
        Dim Dialog As New DialogObjects.PersonDialog(_root, DialogObjects.PersonDialog.ReferenceModes.登録, mode)
        ' The dialog starts out filled with what the page currently shows: each control's text is
        ' written into ResultSet right after construction, before the dialog is displayed. This
        ' requires ResultSet to be available as soon as the constructor returns.
        Dialog.ResultSet.会社名カナ = CompanyKana.Text
        Dialog.ResultSet.会社名 = Company.Text
        Dialog.ResultSet.氏名カナ = NameKana.Text
        Dialog.ResultSet.氏名 = Name.Text
        ' The text of a MaskedTextBoxEx is read as it stands; no formatting is stripped here
        ' before it goes into ResultSet.
        Dialog.ResultSet.郵便番号 = PostCode.Text
        Dialog.ResultSet.都道府県 = Pref.Text
        Dialog.ResultSet.市区郡 = City.Text
        Dialog.ResultSet.区町村 = Towns.Text
        Dialog.ResultSet.番地 = HouseNumber.Text
        Dialog.ResultSet.電話番号 = Telephone.Text

        ' SetInputArea is called only after every field is assigned, so it receives the complete
        ' ResultSet. It is given the dialog's own ResultSet, so the values it gets are exactly the
        ' ones copied from the page above.
        Dialog.SetInputArea(Dialog.ResultSet)

        '設計者登録画面を表示する
        Dialog.ShowDialog()

        ' The return value of ShowDialog is ignored, and nothing is written back to the page
        ' controls afterwards. Whatever is done in the dialog does not change this page, whichever
        ' button closes it.
        Dialog.Dispose()
        ' Dialog is a local, so clearing it has no effect outside this method.
        Dialog = Nothing

    End Sub

    ''' <summary>申請者登録</summary>
    ''' <param name="Shikaku">参照した内容を返す建築士資格テキストボックス</param>
    ''' <param name="ShikakuTouroku">参照した内容を返す建築士資格テキストボックス</param>
    ''' <param name="ShikakuNo">参照した内容を返す建築士資格テキストボックス</param>
    ''' <param name="Company">参照した内容を返す会社名テキストボックス</param>
    ''' <param name="Name">参照した内容を返す氏名テキストボックス</param>
    ''' <param name="Jimu">参照した内容を返す事務所資格テキストボックス</param>
    ''' <param name="JimuTouroku">参照した内容を返す事務所資格テキストボックス</param>
    ''' <param name="JimuNo">参照した内容を返す事務所資格テキストボックス</param>
    ''' <param name="PostCode">参照した内容を返す郵便番号テキストボックス</param>
    ''' <param name="Pref">参照した内容を返す都道府県テキストボックス</param>
    ''' <param name="City">参照した内容を返す市区郡テキストボックス</param>
    ''' <param name="Towns">参照した内容を返す区町村テキストボックス</param>
    ''' <param name="HouseNumber">参照した内容を返す番地テキストボックス</param>
    ''' <param name="Telephone">参照した内容を返す電話番号テキストボックス</param>
    Private Sub ApplicantRegistry_Designer(ByVal mode As CommonDataObjects.RegisteredCompany.ReferenceTypes, ByRef Shikaku As ComboBox, ByRef ShikakuTouroku As ComboBox, ByRef ShikakuNo As TextBox, ByRef Company As TextBox, ByRef Name As TextBox, ByRef Jimu As ComboBox, ByRef JimuTouroku As ComboBox, ByRef JimuNo As TextBox, ByRef PostCode As MaskedTextBoxEx, ByRef Pref As ComboBox, ByRef City As TextBox, ByRef Towns As TextBox, ByRef HouseNumber As TextBox, ByRef Telephone As TextBox)

        '会社・個人登録画面
        Dim Dialog As New DialogObjects.PersonDialog(_root, DialogObjects.PersonDialog.ReferenceModes.登録, mode)

        ' The fields match ApplicantReference_Designer one for one. A block filled from the dialog
        ' by that method can be sent back to the dialog here with the same controls, and no kana
        ' values are set.
        Dialog.ResultSet.建築士資格 = Shikaku.Text
        Dialog.ResultSet.建築士登録 = ShikakuTouroku.Text
        Dialog.ResultSet.建築士登録番号 = ShikakuNo.Text
        Dialog.ResultSet.会社名 = Company.Text
        Dialog.ResultSet.氏名 = Name.Text
        ' Office qualification, registration and number come from the Jimu, JimuTouroku and JimuNo
        ' controls. The two ComboBoxes contribute their Text, not a selected item.
        Dialog.ResultSet.事務所資格 = Jimu.Text
        Dialog.ResultSet.事務所登録 = JimuTouroku.Text
        Dialog.ResultSet.事務所登録番号 = JimuNo.Text
        Dialog.ResultSet.郵便番号 = PostCode.Text
        Dialog.ResultSet.都道府県 = Pref.Text
        Dialog.ResultSet.市区郡 = City.Text
        Dialog.ResultSet.区町村 = Towns.Text
        Dialog.ResultSet.番地 = HouseNumber.Text
        Dialog.ResultSet.電話番号 = Telephone.Text

        ' SetInputArea runs after all fourteen assignments, so the dialog gets the full set before
        ' it is shown.
        Dialog.SetInputArea(Dialog.ResultSet)

        '申請者登録画面を表示する
        Dialog.ShowDialog()

        ' The dialog result is not read and nothing flows back to the page; the form is then
        ' disposed.
        Dialog.Dispose()
        Dialog = Nothing

    End Sub

    ''' <summary>設計者登録</summary>
    ''' <param name="Shikaku">参照した内容を返す建築士資格テキストボックス</param>
    ''' <param name="ShikakuTouroku">参照した内容を返す建築士資格テキストボックス</param>
    ''' <param name="ShikakuNo">参照した内容を返す建築士資格テキストボックス</param>
    ''' <param name="CompanyKana">参照した内容を返す会社名カナテキストボックス</param>
    ''' <param name="Company">参照した内容を返す会社名テキストボックス</param>
    ''' <param name="NameKana">参照した内容を返す氏名カナテキストボックス</param>
    ''' <param name="Name">参照した内容を返す氏名テキストボックス</param>
    ''' <param name="PostCode">参照した内容を返す郵便番号テキストボックス</param>
    ''' <param name="Pref">参照した内容を返す都道府県テキストボックス</param>
    ''' <param name="City">参照した内容を返す市区郡テキストボックス</param>
    ''' <param name="Towns">参照した内容を返す区町村テキストボックス</param>
    ''' <param name="HouseNumber">参照した内容を返す番地テキストボックス</param>
    ''' <param name="Telephone">参照した内容を返す電話番号テキストボックス</param>
    Private Sub ArchitectRegistry_Designer(ByVal mode As CommonDataObjects.RegisteredCompany.ReferenceTypes, ByRef Shikaku As ComboBox, ByRef ShikakuTouroku As ComboBox, ByRef ShikakuNo As TextBox, ByRef CompanyKana As TextBox, ByRef Company As TextBox, ByRef NameKana As TextBox, ByRef Name As TextBox, ByRef PostCode As MaskedTextBoxEx, ByRef Pref As ComboBox, ByRef City As TextBox, ByRef Towns As TextBox, ByRef HouseNumber As TextBox, ByRef Telephone As TextBox)

        '会社・個人登録画面
        Dim Dialog As New DialogObjects.PersonDialog(_root, DialogObjects.PersonDialog.ReferenceModes.登録, mode)

        ' The fields match ArchitectReference_Designer: qualification, both kana fields, names and
        ' the address and telephone fields, with no office fields.
        Dialog.ResultSet.建築士資格 = Shikaku.Text
        Dialog.ResultSet.建築士登録 = ShikakuTouroku.Text
        Dialog.ResultSet.建築士登録番号 = ShikakuNo.Text
        ' Both kana fields are sent here, unlike ApplicantRegistry_Designer, which leaves 会社名カナ
        ' and 氏名カナ unset in ResultSet.
        Dialog.ResultSet.会社名カナ = CompanyKana.Text
        Dialog.ResultSet.会社名 = Company.Text
        Dialog.ResultSet.氏名カナ = NameKana.Text
        Dialog.ResultSet.氏名 = Name.Text
        Dialog.ResultSet.郵便番号 = PostCode.Text
        Dialog.ResultSet.都道府県 = Pref.Text
        Dialog.ResultSet.市区郡 = City.Text
        Dialog.ResultSet.区町村 = Towns.Text
        Dialog.ResultSet.番地 = HouseNumber.Text
        Dialog.ResultSet.電話番号 = Telephone.Text

        ' Called once the thirteen fields are set; the order has to stay this way for the dialog
        ' to receive the complete data.
        Dialog.SetInputArea(Dialog.ResultSet)

        '工事監理者登録画面を表示する
        Dialog.ShowDialog()

        ' The form is disposed without reading its result, as in the other registry methods.
        Dialog.Dispose()
        Dialog = Nothing

    End Sub

    ''' <summary>建築工事施工者登録</summary>
    ''' <param name="CompanyKana">参照した内容を返す会社名カナリストボックス</param>
    ''' <param name="Company">参照した内容を返す会社名テキストボックス</param>
    ''' <param name="NameKana">参照した内容を返す氏名カナリストボックス</param>
    ''' <param name="Name">参照した内容を返す氏名テキストボックス</param>
    ''' <param name="Kyoka">参照した内容を返す許可登録テキストボックス</param>
    ''' <param name="KyokaNo">参照した内容を返す許可登録番号テキストボックス</param>
    ''' <param name="PostCode">参照した内容を返す郵便番号テキストボックス</param>
    ''' <param name="Pref">参照した内容を返す都道府県テキストボックス</param>
    ''' <param name="City">参照した内容を返す市区郡テキストボックス</param>
    ''' <param name="Towns">参照した内容を返す区町村テキストボックス</param>
    ''' <param name="HouseNumber">参照した内容を返す番地テキストボックス</param>
    ''' <param name="Telephone">参照した内容を返す電話番号テキストボックス</param>
    Private Sub ApplicantRegistry_Builder(ByVal mode As CommonDataObjects.RegisteredCompany.ReferenceTypes, ByRef CompanyKana As TextBox, ByRef Company As TextBox, ByRef NameKana As TextBox, ByRef Name As TextBox, ByRef Kyoka As ComboBox, ByRef KyokaNo As TextBox, ByRef PostCode As MaskedTextBoxEx, ByRef Pref As ComboBox, ByRef City As TextBox, ByRef Towns As TextBox, ByRef HouseNumber As TextBox, ByRef Telephone As TextBox)

        '会社・個人登録画面
        Dim Dialog As New DialogObjects.PersonDialog(_root, DialogObjects.PersonDialog.ReferenceModes.登録, mode)

        ' The fields match ApplicantReference_Builder, including the permission fields taken from
        ' Kyoka and KyokaNo.
        Dialog.ResultSet.会社名カナ = CompanyKana.Text
        Dialog.ResultSet.会社名 = Company.Text
        Dialog.ResultSet.氏名カナ = NameKana.Text
        Dialog.ResultSet.氏名 = Name.Text
        ' Kyoka is a ComboBox, and its Text is stored rather than an index, so a value typed
        ' outside the list goes into 許可登録 as it stands.
        Dialog.ResultSet.許可登録 = Kyoka.Text
        Dialog.ResultSet.許可登録番号 = KyokaNo.Text
        Dialog.ResultSet.郵便番号 = PostCode.Text
        Dialog.ResultSet.都道府県 = Pref.Text
        Dialog.ResultSet.市区郡 = City.Text
        Dialog.ResultSet.区町村 = Towns.Text
        Dialog.ResultSet.番地 = HouseNumber.Text
        Dialog.ResultSet.電話番号 = Telephone.Text

        ' SetInputArea gets the ResultSet only after every field above has been written.
        Dialog.SetInputArea(Dialog.ResultSet)

        '工事監理者登録画面を表示する
        Dialog.ShowDialog()

        ' The outcome of ShowDialog is not read; the dialog is then disposed, and the page
        ' controls stay unchanged.
        Dialog.Dispose()
        Dialog = Nothing

    End Sub

#End Region

#Region "クリア"

    ''' <summary>申請者クリア</summary>
    ''' <param name="CompanyKana">会社名カナテキストボックス</param>
    ''' <param name="Company">会社名テキストボックス</param>
    ''' <param name="NameKana">氏名カナテキストボックス</param>
    ''' <param name="Name">氏名テキストボックス</param>
    ''' <param name="PostCode">郵便番号テキストボックス</param>
    ''' <param name="Pref">都道府県テキストボックス</param>
    ''' <param name="City">市区郡テキストボックス</param>
    ''' <param name="Towns">区町村テキストボックス</param>
    ''' <param name="HouseNumber">番地テキストボックス</param>
    ''' <param name="Telephone">電話番号テキストボックス</param>
    Private Sub ApplicantClear(ByVal mode As CommonDataObjects.RegisteredCompany.ReferenceTypes, ByRef CompanyKana As TextBox, ByRef Company As TextBox, ByRef NameKana As TextBox, ByRef Name As TextBox, ByRef PostCode As MaskedTextBoxEx, ByRef Pref As ComboBox, ByRef City As TextBox, ByRef Towns As TextBox, ByRef HouseNumber As TextBox, ByRef Telephone As TextBox)

        ' No dialog is involved: each control passed in is set to an empty string. The parameter
        ' list mirrors ApplicantReference and ApplicantRegistry, so the same control group can be
        ' passed to all three.
        CompanyKana.Text = ""
        Company.Text = ""
        NameKana.Text = ""
        Name.Text = ""
        ' PostCode, a MaskedTextBoxEx, and Pref, a ComboBox, are blanked through Text in the same
        ' way as the plain text boxes.
        PostCode.Text = ""
        Pref.Text = ""
        City.Text = ""
        Towns.Text = ""
        HouseNumber.Text = ""
        Telephone.Text = ""

    End Sub

    ''' <summary>申請者クリア</summary>
    ''' <param name="Shikaku">建築士資格テキストボックス</param>
    ''' <param name="ShikakuTouroku">建築士資格テキストボックス</param>
    ''' <param name="ShikakuNo">建築士資格テキストボックス</param>
    ''' <param name="Company">会社名テキストボックス</param>
    ''' <param name="Name">氏名テキストボックス</param>
    ''' <param name="Jimu">事務所資格テキストボックス</param>
    ''' <param name="JimuTouroku">事務所資格テキストボックス</param>
    ''' <param name="JimuNo">事務所資格テキストボックス</param>
    ''' <param name="PostCode">郵便番号テキストボックス</param>
    ''' <param name="Pref">都道府県テキストボックス</param>
    ''' <param name="City">市区郡テキストボックス</param>
    ''' <param name="Towns">区町村テキストボックス</param>
    ''' <param name="HouseNumber">番地テキストボックス</param>
    ''' <param name="Telephone">電話番号テキストボックス</param>
    Private Sub ApplicantClear_Designer(ByVal mode As CommonDataObjects.RegisteredCompany.ReferenceTypes, ByRef Shikaku As ComboBox, ByRef ShikakuTouroku As ComboBox, ByRef ShikakuNo As TextBox, ByRef Company As TextBox, ByRef Name As TextBox, ByRef Jimu As ComboBox, ByRef JimuTouroku As ComboBox, ByRef JimuNo As TextBox, ByRef PostCode As MaskedTextBoxEx, ByRef Pref As ComboBox, ByRef City As TextBox, ByRef Towns As TextBox, ByRef HouseNumber As TextBox, ByRef Telephone As TextBox)

        ' Clears the fourteen-control group used by ApplicantReference_Designer and
        ' ApplicantRegistry_Designer, including the three office-related controls.
        Shikaku.Text = ""
        ShikakuTouroku.Text = ""
        ShikakuNo.Text = ""
        Company.Text = ""
        Name.Text = ""
        ' The office ComboBoxes are emptied through Text. Their item lists are left in place, so
        ' they can still be chosen from afterwards.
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

    ''' <summary>設計者クリア</summary>
    ''' <param name="Shikaku">建築士資格テキストボックス</param>
    ''' <param name="ShikakuTouroku">建築士資格テキストボックス</param>
    ''' <param name="ShikakuNo">建築士資格テキストボックス</param>
    ''' <param name="CompanyKana">会社名カナテキストボックス</param>
    ''' <param name="Company">会社名テキストボックス</param>
    ''' <param name="NameKana">氏名カナテキストボックス</param>
    ''' <param name="Name">氏名テキストボックス</param>
    ''' <param name="PostCode">郵便番号テキストボックス</param>
    ''' <param name="Pref">都道府県テキストボックス</param>
    ''' <param name="City">市区郡テキストボックス</param>
    ''' <param name="Towns">区町村テキストボックス</param>
    ''' <param name="HouseNumber">番地テキストボックス</param>
    ''' <param name="Telephone">電話番号テキストボックス</param>
    Private Sub ArchitectClear_Designer(ByVal mode As CommonDataObjects.RegisteredCompany.ReferenceTypes, ByRef Shikaku As ComboBox, ByRef ShikakuTouroku As ComboBox, ByRef ShikakuNo As TextBox, ByRef CompanyKana As TextBox, ByRef Company As TextBox, ByRef NameKana As TextBox, ByRef Name As TextBox, ByRef PostCode As MaskedTextBoxEx, ByRef Pref As ComboBox, ByRef City As TextBox, ByRef Towns As TextBox, ByRef HouseNumber As TextBox, ByRef Telephone As TextBox)

        ' Clears the group shared with ArchitectReference_Designer and ArchitectRegistry_Designer:
        ' qualification, kana, names and the address and telephone fields.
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

    ''' <summary>建築工事施工者クリア</summary>
    ''' <param name="Company">会社名テキストボックス</param>
    ''' <param name="Name">氏名テキストボックス</param>
    ''' <param name="Kyoka">許可行政庁及び許可番号許可登録コンボボックス</param>
    ''' <param name="KyokaNo">許可行政庁及び許可番号許可登録番号テキストボックス</param>
    ''' <param name="PostCode">郵便番号テキストボックス</param>
    ''' <param name="Pref">都道府県テキストボックス</param>
    ''' <param name="City">市区郡テキストボックス</param>
    ''' <param name="Towns">区町村テキストボックス</param>
    ''' <param name="HouseNumber">番地テキストボックス</param>
    ''' <param name="Telephone">電話番号テキストボックス</param>
    Private Sub ApplicantClear_Builder(ByVal mode As CommonDataObjects.RegisteredCompany.ReferenceTypes, ByRef Company As TextBox, ByRef Name As TextBox, ByRef Kyoka As ComboBox, ByRef KyokaNo As TextBox, ByRef PostCode As MaskedTextBoxEx, ByRef Pref As ComboBox, ByRef City As TextBox, ByRef Towns As TextBox, ByRef HouseNumber As TextBox, ByRef Telephone As TextBox)

        ' This variant takes no kana controls, so any kana boxes next to a builder block keep
        ' their text. BelsApplicantClear_Builder below covers the same fields plus both kana
        ' boxes.
        Company.Text = ""
        Name.Text = ""
        ' Kyoka is a ComboBox; setting Text to an empty string empties the visible text and keeps
        ' its list.
        Kyoka.Text = ""
        KyokaNo.Text = ""
        PostCode.Text = ""
        Pref.Text = ""
        City.Text = ""
        Towns.Text = ""
        HouseNumber.Text = ""
        Telephone.Text = ""

    End Sub

    ''' <summary>建築工事施工者クリア</summary>
    ''' <param name="CompanyKana">会社名カナテキストボックス</param>
    ''' <param name="Company">会社名テキストボックス</param>
    ''' <param name="NameKana">氏名カナテキストボックス</param>
    ''' <param name="Name">氏名テキストボックス</param>
    ''' <param name="Kyoka">許可行政庁及び許可番号許可登録コンボボックス</param>
    ''' <param name="KyokaNo">許可行政庁及び許可番号許可登録番号テキストボックス</param>
    ''' <param name="PostCode">郵便番号テキストボックス</param>
    ''' <param name="Pref">都道府県テキストボックス</param>
    ''' <param name="City">市区郡テキストボックス</param>
    ''' <param name="Towns">区町村テキストボックス</param>
    ''' <param name="HouseNumber">番地テキストボックス</param>
    ''' <param name="Telephone">電話番号テキストボックス</param>
    Private Sub BelsApplicantClear_Builder(ByVal mode As CommonDataObjects.RegisteredCompany.ReferenceTypes, ByRef CompanyKana As TextBox, ByRef Company As TextBox, ByRef NameKana As TextBox, ByRef Name As TextBox, ByRef Kyoka As ComboBox, ByRef KyokaNo As TextBox, ByRef PostCode As MaskedTextBoxEx, ByRef Pref As ComboBox, ByRef City As TextBox, ByRef Towns As TextBox, ByRef HouseNumber As TextBox, ByRef Telephone As TextBox)

        ' Clears the same twelve controls that ApplicantReference_Builder and
        ' ApplicantRegistry_Builder fill and read, kana boxes included.
        CompanyKana.Text = ""
        Company.Text = ""
        NameKana.Text = ""
        Name.Text = ""
        Kyoka.Text = ""
        KyokaNo.Text = ""
        ' Address and telephone controls are blanked in the same order as in every other clear
        ' method.
        PostCode.Text = ""
        Pref.Text = ""
        City.Text = ""
        Towns.Text = ""
        HouseNumber.Text = ""
        Telephone.Text = ""

    End Sub

#End Region

#End Region


#Region "コピーボタン"

    '申請者のコピー
    Private Sub btnCopy1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy1.Click
        ' Copies the A1 block into the A3 block field by field and overwrites A3 even where A1 is
        ' empty. btnCopy4 does the exact reverse. VB identifiers are not case-sensitive, so
        ' txtComp_kana_A1 and txtName_kana_A1 name the same controls btnCopy4 writes.
        txtComp_Kana_A3.Text = txtComp_kana_A1.Text
        txtComp_A3.Text = txtComp_A1.Text
        txtName_Kana_A3.Text = txtName_kana_A1.Text
        txtName_A3.Text = txtName_A1.Text
        txtZip_A3.Text = txtZip_A1.Text
        ' The prefecture goes from ComboBox to ComboBox as text, so a value that is not in the
        ' target's list is still carried over.
        cmbAdd_A3_1.Text = cmbAdd_A1_1.Text
        txtAdd_A3_2.Text = txtAdd_A1_2.Text
        txtAdd_A3_3.Text = txtAdd_A1_3.Text
        txtAdd_A3_4.Text = txtAdd_A1_4.Text
        txtTel_A3.Text = txtTel_A1.Text

    End Sub

    '設計者のコピー
    Private Sub btnCopy2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy2.Click
        ' Copies the A2 block into the B1 block, replacing all ten B1 values.
        txtComp_Kana_B1.Text = txtComp_Kana_A2.Text
        txtComp_B1.Text = txtComp_A2.Text
        txtName_Kana_B1.Text = txtName_Kana_A2.Text
        txtName_B1.Text = txtName_A2.Text
        ' The postcode moves between two masked boxes through Text.
        txtZip_B1.Text = txtZip_A2.Text
        cmbAdd_B1_1.Text = cmbAdd_A2_1.Text
        txtAdd_B1_2.Text = txtAdd_A2_2.Text
        txtAdd_B1_3.Text = txtAdd_A2_3.Text
        txtAdd_B1_4.Text = txtAdd_A2_4.Text
        txtTel_B1.Text = txtTel_A2.Text

    End Sub

    '工事監理者のコピー
    Private Sub btnCopy3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy3.Click
        ' Copies the B1 block into the K1 block. Since B1 is what btnCopy2 writes, pressing
        ' btnCopy2 and then btnCopy3 carries the A2 values through to K1; pressing them in the
        ' other order copies the old B1 values to K1.
        txtComp_Kana_K1.Text = txtComp_Kana_B1.Text
        txtComp_K1.Text = txtComp_B1.Text
        txtName_Kana_K1.Text = txtName_Kana_B1.Text
        txtName_K1.Text = txtName_B1.Text
        txtZip_K1.Text = txtZip_B1.Text
        ' The prefecture is copied as ComboBox text, as in the other copy handlers.
        cmbAdd_K1_1.Text = cmbAdd_B1_1.Text
        txtAdd_K1_2.Text = txtAdd_B1_2.Text
        txtAdd_K1_3.Text = txtAdd_B1_3.Text
        txtAdd_K1_4.Text = txtAdd_B1_4.Text
        txtTel_K1.Text = txtTel_B1.Text

    End Sub

    '建築主のコピー
    Private Sub btnCopy4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy4.Click
        ' Copies the A3 block back into the A1 block, the reverse of btnCopy1. Pressing btnCopy1
        ' and then btnCopy4 leaves both blocks holding the A1 values.
        txtComp_kana_A1.Text = txtComp_Kana_A3.Text
        txtComp_A1.Text = txtComp_A3.Text
        txtName_kana_A1.Text = txtName_Kana_A3.Text
        txtName_A1.Text = txtName_A3.Text
        ' Postcode and address parts follow in the same order as in btnCopy1, so the two handlers
        ' stay exact mirrors.
        txtZip_A1.Text = txtZip_A3.Text
        cmbAdd_A1_1.Text = cmbAdd_A3_1.Text
        txtAdd_A1_2.Text = txtAdd_A3_2.Text
        txtAdd_A1_3.Text = txtAdd_A3_3.Text
        txtAdd_A1_4.Text = txtAdd_A3_4.Text
        txtTel_A1.Text = txtTel_A3.Text

    End Sub

#End Region


    ''' <summary>
    ''' Overwrites four applicant blocks, suffixes 1 to 4 with ten fields each, and three free-text
    ''' boxes with values read by key from _document.ApplicationSummary. Current text is replaced
    ''' even when the stored value is empty, and nothing is written back to the document. Under
    ''' Option Strict On, each GetValue result is assigned straight to Text, so GetValue must return
    ''' a type that widens to String.
    ''' </summary>
    Private Sub btnAllCopyShin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAllCopyShin.Click
        '設計_申請者1_会社名カナ(③申請に係る事務所)
        txtShinComp_K_1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者1_会社名カナ)
        '設計_申請者1_会社名(③申請に係る事務所)
        txtShinComp_1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者1_会社名)
        '設計_申請者1_氏名カナ(③申請に係る事務所)
        txtShinName_K_1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者1_氏名カナ)
        '設計_申請者1_氏名(③申請に係る事務所)
        txtShinName_1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者1_氏名)
        '設計_申請者1_郵便番号(③申請に係る事務所)
        txtShinZip_1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者1_郵便番号)
        '設計_申請者1_都道府県(③申請に係る事務所)
        cmbShinAdd_1_1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者1_都道府県)
        '設計_申請者1_市区郡(③申請に係る事務所)
        txtShinAdd_1_2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者1_市区郡)
        '設計_申請者1_区町村(③申請に係る事務所)
        txtShinAdd_1_3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者1_区町村)
        '設計_申請者1_番地(③申請に係る事務所)
        txtShinAdd_1_4.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者1_番地)
        '設計_申請者1_電話番号(③申請に係る事務所)
        txtShinTel_1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者1_電話番号)

        '設計_申請者2_会社名カナ(④申請に係る事務所)
        txtShinComp_K_2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者2_会社名カナ)
        '設計_申請者2_会社名(④申請に係る事務所)
        txtShinComp_2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者2_会社名)
        '設計_申請者2_氏名カナ(④申請に係る事務所)
        txtShinName_K_2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者2_氏名カナ)
        '設計_申請者2_氏名(④申請に係る事務所)
        txtShinName_2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者2_氏名)
        '設計_申請者2_郵便番号(④申請に係る事務所)
        txtShinZip_2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者2_郵便番号)
        '設計_申請者2_都道府県(④申請に係る事務所)
        cmbShinAdd_2_1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者2_都道府県)
        '設計_申請者2_市区郡(④申請に係る事務所)
        txtShinAdd_2_2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者2_市区郡)
        '設計_申請者2_区町村(④申請に係る事務所)
        txtShinAdd_2_3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者2_区町村)
        '設計_申請者2_番地(④申請に係る事務所)
        txtShinAdd_2_4.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者2_番地)
        '設計_申請者2_電話番号(④申請に係る事務所)
        txtShinTel_2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者2_電話番号)

        '設計_申請者3_会社名カナ(⑤申請に係る事務所)
        txtShinComp_K_3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者3_会社名カナ)
        '設計_申請者3_会社名(⑤申請に係る事務所)
        txtShinComp_3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者3_会社名)
        '設計_申請者3_氏名カナ(⑤申請に係る事務所)
        txtShinName_K_3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者3_氏名カナ)
        '設計_申請者3_氏名(⑤申請に係る事務所)
        txtShinName_3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者3_氏名)
        '設計_申請者3_郵便番号(⑤申請に係る事務所)
        txtShinZip_3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者3_郵便番号)
        '設計_申請者3_都道府県(⑤申請に係る事務所)
        cmbShinAdd_3_1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者3_都道府県)
        '設計_申請者3_市区郡(⑤申請に係る事務所)
        txtShinAdd_3_2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者3_市区郡)
        '設計_申請者3_区町村(⑤申請に係る事務所)
        txtShinAdd_3_3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者3_区町村)
        '設計_申請者3_番地(⑤申請に係る事務所)
        txtShinAdd_3_4.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者3_番地)
        '設計_申請者3_電話番号(⑤申請に係る事務所)
        txtShinTel_3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者3_電話番号)

        '設計_申請者4_会社名カナ(⑥申請に係る事務所)
        txtShinComp_K_4.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者4_会社名カナ)
        '設計_申請者4_会社名(⑥申請に係る事務所)
        txtShinComp_4.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者4_会社名)
        '設計_申請者4_氏名カナ(⑥申請に係る事務所)
        txtShinName_K_4.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者4_氏名カナ)
        '設計_申請者4_氏名(⑥申請に係る事務所)
        txtShinName_4.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者4_氏名)
        '設計_申請者4_郵便番号(⑥申請に係る事務所)
        txtShinZip_4.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者4_郵便番号)
        '設計_申請者4_都道府県(⑥申請に係る事務所)
        cmbShinAdd_4_1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者4_都道府県)
        '設計_申請者4_市区郡(⑥申請に係る事務所)
        txtShinAdd_4_2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者4_市区郡)
        '設計_申請者4_区町村(⑥申請に係る事務所)
        txtShinAdd_4_3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者4_区町村)
        '設計_申請者4_番地(⑥申請に係る事務所)
        txtShinAdd_4_4.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者4_番地)
        '設計_申請者4_電話番号(⑥申請に係る事務所)
        txtShinTel_4.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者4_電話番号)

        '設計_申請者_その他必要な事項等1(③その他欄)
        txtShinEtc1.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者_その他必要な事項等1)
        '設計_申請者_その他必要な事項等2(③その他欄)
        txtShinEtc2.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者_その他必要な事項等2)
        '設計_申請者_その他必要な事項等3(③その他欄)
        txtShinEtc3.Text = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者_その他必要な事項等3)

    End Sub


End Class
End Namespace
