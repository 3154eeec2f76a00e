Imports System.Reflection
Imports System.Windows.Forms
Imports CommonDataObjects
Imports DocumentObjects
Imports WELDATIA

''' <summary>
''' The 申請者等の概要 page (J11, J12): the parties through the document, registering a party in the
''' common data and referencing it back through PersonDialog, a クリア button, the person tabs and the
''' common-data file, on the new document the program opens at its start.
''' </summary>
Public Class PersonsTests
    Implements IDisposable

    ''' <summary>
    ''' A new root and folder for each test; the same root serves the constructor, the test and
    ''' Dispose.
    ''' </summary>
    Private ReadOnly _root As New TestRoot(Path.Combine(Path.GetTempPath(), "PersonsTests" & Guid.NewGuid().ToString("N")), True)
    Private ReadOnly _page As WorkPageFormBase

    Public Sub New()
        ' Showing the main window opens a new document, as at the start.
        _root.MainWindow.Show()
        ' As the left menu does once the 申請物件概要 page lets it go.
        Dim workPage = _root.ActiveDocument.WorkPages(WorkPageKeys.申請者等の概要)
        workPage.Activate(True)
        ' Each test finds its controls on this form and stores them through StorePage.
        _page = workPage.WorkPageForm
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        _root.Close()
    End Sub

    Private ReadOnly Property Summary As DocumentApplicationSummary
        Get
            ' Read through the active document at each use, so it follows whatever document is
            ' active.
            Return _root.ActiveDocument.ApplicationSummary
        End Get
    End Property

    Private Shared Function Find(Of T As Control)(ByVal parent As Control, ByVal name As String) As T
        ' Takes the first match in any nested container; a missing name throws rather than
        ' returning Nothing.
        Return DirectCast(parent.Controls.Find(name, True)(0), T)
    End Function

    ''' <summary>Clicks a page button as a user does (OnClick: the button may sit on a tab not shown).</summary>
    Private Sub Click(ByVal name As String)
        ' PerformClick clicks only a button that can be selected, which a control on an unselected
        ' tab page is not; OnClick raises Click regardless.
        GetType(Button).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Find(Of Button)(_page, name), {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Runs action and hands the PersonDialog it opens to onDialog; message boxes are answered OK and
    ''' their texts returned.
    ''' </summary>
    Private Shared Function WithDialog(ByVal action As Action, ByVal onDialog As Action(Of Form)) As List(Of String)
        ' Set by the callback, so a click that opened no PersonDialog fails the assertion below.
        Dim shown = False
        ' Message boxes are answered OK, and the forms the action shows come to the callback.
        Dim messages = DialogAnswerer.Answering(action, DialogResult.OK,
                                                Sub(dialog)
                                                    If TypeOf dialog Is DialogObjects.PersonDialog Then
                                                        shown = True
                                                        onDialog(dialog)
                                                    Else
                                                        ' Any other form is closed by giving it a result,
                                                        ' which ends its modal loop.
                                                        dialog.DialogResult = DialogResult.OK
                                                    End If
                                                End Sub)
        Assert.True(shown)
        Return messages
    End Function

    <Fact>
    Public Sub PartiesAreStoredAndRefreshedThroughTheDocument()
        ' Surrounding spaces are stored trimmed.
        Find(Of TextBox)(_page, "txtComp_A1").Text = " 申請建設株式会社 "
        ' Typed as digits; the mask makes the stored value carry a hyphen after the third digit.
        Find(Of MaskedTextBox)(_page, "txtZip_A1").Text = "1000001"
        ' This radio button is stored as the value 3.
        Find(Of RadioButton)(_page, "chkRiyou3_A3").Checked = True
        Find(Of ComboBox)(_page, "cmbSekShikaku_2").Text = "二級"
        Find(Of TextBox)(_page, "txtSekShikakuNo_3").Text = "12345"
        Find(Of TextBox)(_page, "txtBikouSek2").Text = "補助なし"
        ' StorePage copies the controls into the document's application summary.
        _page.StorePage()

        Assert.Equal("申請建設株式会社", Summary.GetValue(DocumentApplicationSummaryKeys.設計_申請者_会社名))
        Assert.Equal("100-0001", Summary.GetValue(DocumentApplicationSummaryKeys.設計_申請者_郵便番号))
        Assert.Equal("3", Summary.GetValue(DocumentApplicationSummaryKeys.設計_建築主_利用関係))
        Assert.Equal("二級", Summary.GetValue(DocumentApplicationSummaryKeys.設計_設計者2_建築士資格))
        Assert.Equal("12345", Summary.GetValue(DocumentApplicationSummaryKeys.設計_設計者3_建築士登録番号))
        Assert.Equal("補助なし", Summary.GetValue(DocumentApplicationSummaryKeys.設計_備考2))
        ' A 二級建築士 is registered with a governor, not the minister.
        Dim touroku = Find(Of ComboBox)(_page, "cmbSekShikakuTouroku_2")
        Assert.Contains("東京都知事", touroku.Items.Cast(Of Object).Select(Function(i) CStr(i)))
        Assert.DoesNotContain("大臣", touroku.Items.Cast(Of Object).Select(Function(i) CStr(i)))

        ' Values set in the document directly reach the controls once the current page is
        ' activated again.
        Summary.SetValue(DocumentApplicationSummaryKeys.設計_建築主2_氏名, "建築 次郎")
        Summary.SetValue(DocumentApplicationSummaryKeys.設計_建築主_利用関係, "5")
        Summary.SetValue(DocumentApplicationSummaryKeys.設計_代理者_電話番号, "03-1234-5678")
        _root.ActiveWorkPage.Activate(True)
        Assert.Equal("建築 次郎", Find(Of TextBox)(_page, "txtKenName_2").Text)
        Assert.True(Find(Of RadioButton)(_page, "chkRiyou5_A3").Checked)
        ' Storing 5 checks its button and unchecks the one chosen earlier.
        Assert.False(Find(Of RadioButton)(_page, "chkRiyou3_A3").Checked)
        Assert.Equal("03-1234-5678", Find(Of TextBox)(_page, "txtTel_A2").Text)
        ' A field the document did not change keeps the value stored before.
        Assert.Equal("申請建設株式会社", Find(Of TextBox)(_page, "txtComp_A1").Text)
    End Sub

    <Fact>
    Public Sub PrefectureAndQualificationListsOfferTheFixedDataAndKeepThePick()
        Dim pref = Find(Of ComboBox)(_page, "cmbAdd_A1_1")
        Dim shikaku = Find(Of ComboBox)(_page, "cmbShikaku_B1")
        ' The empty entry, then the 47 prefectures.
        Assert.Equal(48, pref.Items.Count)
        Assert.Equal(48, Find(Of ComboBox)(_page, "cmbKenAdd_5_1").Items.Count)
        ' Both lists open with an empty entry; the designer's qualification list has the same four
        ' entries.
        Assert.Equal({"", "一級", "二級", "木造"}, shikaku.Items.Cast(Of Object).Select(Function(i) i.ToString()).ToArray())
        Assert.Equal(4, Find(Of ComboBox)(_page, "cmbSekShikaku_3").Items.Count)
        ' The registration list stays empty while no qualification is chosen.
        Assert.Empty(Find(Of ComboBox)(_page, "cmbSekShikakuTouroku_3").Items)
        ' Entry 13 is the prefecture asserted below and entry 2 the second grade, which fills the
        ' registration list with governors.
        pref.SelectedIndex = 13
        shikaku.SelectedIndex = 2
        Assert.Contains("東京都知事", Find(Of ComboBox)(_page, "cmbShikakuTouroku_B1").Items.Cast(Of Object).Select(Function(i) CStr(i)))
        _page.StorePage()
        Assert.Equal("東京都", Summary.GetValue(DocumentApplicationSummaryKeys.設計_申請者_都道府県))
        Assert.Equal("二級", Summary.GetValue(DocumentApplicationSummaryKeys.設計_設計者_建築士資格))
        ' The reset is not stored, so activating the page loads the stored prefecture and selects
        ' its entry again.
        pref.SelectedIndex = 0
        _root.ActiveWorkPage.Activate(True)
        Assert.Equal("東京都", pref.Text)
        Assert.Equal(13, pref.SelectedIndex)
    End Sub

    <Fact>
    Public Sub ARegisteredApplicantIsReferencedBackIntoAnotherEntry()
        ' A half-width kana reading, carried over unchanged to the third entry.
        Find(Of TextBox)(_page, "txtShinComp_K_1").Text = "ﾄｳﾛｸｹﾝｾﾂ"
        Find(Of TextBox)(_page, "txtShinComp_1").Text = "登録建設"
        Find(Of TextBox)(_page, "txtShinName_1").Text = "登録 花子"
        Find(Of ComboBox)(_page, "cmbShinAdd_1_1").Text = "大阪府"
        Find(Of TextBox)(_page, "txtShinAdd_1_4").Text = "1-2-3"
        Find(Of TextBox)(_page, "txtShinTel_1").Text = "06-1111-2222"
        ' The save button in the dialog registers the applicant typed into entry 1.
        WithDialog(Sub() Click("btnShinSave1"), Sub(dialog) Find(Of Button)(dialog, "_saveButton").PerformClick())

        Dim company = Assert.Single(_root.CommonData.RegisteredCompanies)
        Assert.Equal(RegisteredCompany.ReferenceTypes.申請者, company.CompanyData.Type)
        ' The index recorded is the number of the entry it was saved from.
        Assert.Equal(1, company.CompanyData.Index)
        Assert.Equal("登録建設", company.Text)

        ' The agent's list holds no applicant; the applicant's list gives it back on OK.
        Dim agents As Integer = -1
        ' The agent's reference dialog lists only companies of its own type, so it shows none;
        ' agents starts at -1 so that an unread list cannot pass as empty.
        WithDialog(Sub() Click("btnRefer2"),
                   Sub(dialog)
                       agents = Find(Of ListView)(dialog, "_companyListView").Items.Count
                       Find(Of Button)(dialog, "_cancelButton").PerformClick()
                   End Sub)
        Assert.Equal(0, agents)
        ' Referencing from entry 3 copies the registered applicant's fields into that entry.
        WithDialog(Sub() Click("btnShinRef3"),
                   Sub(dialog)
                       Find(Of ListView)(dialog, "_companyListView").Items(0).Selected = True
                       Find(Of Button)(dialog, "_okButton").PerformClick()
                   End Sub)
        Assert.Equal("ﾄｳﾛｸｹﾝｾﾂ", Find(Of TextBox)(_page, "txtShinComp_K_3").Text)
        Assert.Equal("登録建設", Find(Of TextBox)(_page, "txtShinComp_3").Text)
        Assert.Equal("登録 花子", Find(Of TextBox)(_page, "txtShinName_3").Text)
        Assert.Equal("大阪府", Find(Of ComboBox)(_page, "cmbShinAdd_3_1").Text)
        Assert.Equal("1-2-3", Find(Of TextBox)(_page, "txtShinAdd_3_4").Text)
        Assert.Equal("06-1111-2222", Find(Of TextBox)(_page, "txtShinTel_3").Text)
    End Sub

    <Fact>
    Public Sub NoMoreThanTheLimitOfOneTypeIsRegistered()
        Dim companies = _root.CommonData.RegisteredCompanies
        ' Fills the agent type to its limit, with entries numbered from 1.
        For i = 1 To companies.MaxRecordOfType
            companies.Add().CompanyData = New RegisteredCompany.CompanyStructClass With {.Type = RegisteredCompany.ReferenceTypes.代理者, .Index = i, .会社名 = "代理" & i}
        Next
        Find(Of TextBox)(_page, "txtComp_A2").Text = "代理事務所"
        ' The save is refused with one message box, and the cancel button then closes the dialog.
        Dim messages = WithDialog(Sub() Click("btnSave2"),
                                  Sub(dialog) dialog.BeginInvoke(
                                      Sub()
                                          ' Posted, so that the timer is free to answer the message box.
                                          Find(Of Button)(dialog, "_saveButton").PerformClick()
                                          Find(Of Button)(dialog, "_cancelButton").PerformClick()
                                      End Sub))
        Assert.Equal({"代理者は 30 件まで登録できます。上書きする登録を一覧から選んでください。"}, messages)
        ' The refused save neither added a company nor overwrote one.
        Assert.Equal(companies.MaxRecordOfType, companies.Count)
        Assert.DoesNotContain(companies, Function(c) c.CompanyData.会社名 = "代理事務所")
    End Sub

    <Fact>
    Public Sub ClearEmptiesEveryFieldOfTheDesigner()
        ' Every field of designer 1, each given a value before the clear.
        Dim names = {"cmbSekShikaku_1", "cmbSekShikakuTouroku_1", "txtSekShikakuNo_1", "txtSekComp_K_1", "txtSekComp_1", "txtSekName_K_1", "txtSekName_1",
                     "cmbSekAdd_1_1", "txtSekAdd_1_2", "txtSekAdd_1_3", "txtSekAdd_1_4", "txtSekTel_1"}
        For Each name In names
            Find(Of Control)(_page, name).Text = "x"
        Next
        ' A designer 2 field, to show that the clear stays within entry 1.
        Find(Of TextBox)(_page, "txtSekComp_2").Text = "残る"
        Click("btnSekClear1")
        For Each name In names
            Assert.Equal("", Find(Of Control)(_page, name).Text)
        Next
        Assert.Equal("残る", Find(Of TextBox)(_page, "txtSekComp_2").Text)
    End Sub

    <Fact>
    Public Sub TheContractorTabIsShownOnlyForFormsThatHaveIt()
        Dim tabs = Find(Of TabControl)(_page, "_personTabs")
        ' A function, so the tab names are read again after each activation.
        Dim names = Function() String.Join(",", tabs.TabPages.Cast(Of TabPage).Select(Function(t) t.Name))
        ' The form style decides the tabs on activation: the first style gives four tabs, the
        ' second a contractor tab as well.
        _root.ActiveDocument.Properties.ApplicationDtStyle = ApplicationDtStyle.新制度2404
        _root.ActiveWorkPage.Activate(True)
        Assert.Equal("TabDaihyou,TabFukuShin,TabFukuKen,TabFukuSek", names())
        _root.ActiveDocument.Properties.ApplicationDtStyle = ApplicationDtStyle.新基準2
        _root.ActiveWorkPage.Activate(True)
        Assert.Equal("TabDaihyou,TabFukuShin,TabFukuKen,TabFukuSek,TabFukuSekou", names())
        ' The contractor tab is selected before typing, and its field is stored as contractor 1's
        ' company name.
        tabs.SelectedTab = tabs.TabPages("TabFukuSekou")
        Find(Of TextBox)(_page, "txtSekouComp_1").Text = "施工株式会社"
        _page.StorePage()
        Assert.Equal("施工株式会社", Summary.GetValue(DocumentApplicationSummaryKeys.設計_工事施工者1_会社名))
    End Sub

    <Fact>
    Public Sub RegisteredCompaniesComeBackFromTheCommonDataFile()
        Dim data As New RegisteredCompany.CompanyStructClass With {.Type = RegisteredCompany.ReferenceTypes.工事監理者, .Index = 2}
        ' Each string field gets its own name plus a suffix, so a field dropped or swapped on
        ' reload shows up.
        For Each p In GetType(RegisteredCompany.CompanyStructClass).GetProperties().Where(Function(x) x.PropertyType Is GetType(String))
            p.SetValue(data, p.Name & "の値", Nothing)
        Next
        Dim added = _root.CommonData.RegisteredCompanies.Add()
        added.CompanyData = data
        ' Text is set from the company name and checked after reloading.
        added.Text = data.会社名
        ' As the main window does when it closes.
        Assert.True(_root.CommonData.Save())

        ' The common data is read back from the saved file into a separate object.
        Dim reopened = TestRoot.OpenCommonData(_root).ActiveItem
        Dim company = Assert.Single(reopened.RegisteredCompanies)
        Assert.Equal("会社名の値", company.Text)
        ' The key survives the round trip.
        Assert.Equal(added.Key, company.Key)
        ' All properties, Type and Index included, must come back equal.
        For Each p In GetType(RegisteredCompany.CompanyStructClass).GetProperties()
            Assert.Equal(p.GetValue(data, Nothing), p.GetValue(company.CompanyData, Nothing))
        Next
    End Sub

End Class
