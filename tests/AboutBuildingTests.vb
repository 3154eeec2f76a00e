Imports System.Reflection
Imports System.Windows.Forms
Imports WELDATIA
Imports DocumentObjects

''' <summary>
''' The 申請物件概要 page (J08-J10): its values through the document, CanNext, the region dialog
''' and データ反映. The page is created by the document's WorkPages, as the menu does.
''' </summary>
Public Class AboutBuildingTests
    Implements IDisposable

    ''' <summary>
    ''' A fresh GUID per instance gives each test its own folder under the temp path, because xUnit
    ''' builds a new class instance for every test.
    ''' </summary>
    Private ReadOnly _folder As String = Path.Combine(Path.GetTempPath(), "AboutBuildingTests" & Guid.NewGuid().ToString("N"))
    Private ReadOnly _root As TestRoot
    Private ReadOnly _doc As Document
    Private ReadOnly _page As WorkPageFormBase

    ''' <summary>
    ''' Runs before each test, so every test starts from a new root and document. The form is read
    ''' only after Activate(True), so the tests drive the form that activation put on the work page.
    ''' </summary>
    Public Sub New()
        _root = New TestRoot(_folder)
        _doc = _root.Documents.Add()
        _root.Documents.ActiveItem = _doc
        Dim workPage = _doc.WorkPages(WorkPageKeys.申請物件概要)
        workPage.Activate(True)
        _page = workPage.WorkPageForm
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        _root.Close()
    End Sub

    ''' <summary>
    ''' Find searches nested containers too and the first match is taken; an unknown name gives an
    ''' empty array and (0) throws IndexOutOfRangeException, and a control of another type makes
    ''' DirectCast throw.
    ''' </summary>
    Private Function C(Of T As Control)(ByVal form As Form, ByVal name As String) As T
        Return DirectCast(form.Controls.Find(name, True)(0), T)
    End Function

    ''' <summary>
    ''' Clicks a button of the page. The main window is not shown here, so the page's buttons are not
    ''' visible and PerformClick would skip them; OnClick raises Click as a user's click does.
    ''' </summary>
    Private Sub Click(ByVal name As String)
        GetType(Button).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(C(Of Button)(_page, name), {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub StoreAndRefreshCarryTheValuesThroughTheDocument()
        C(Of TextBox)(_page, "_projectName").Text = "テスト邸"
        C(Of ComboBox)(_page, "_addressPref").Text = "東京都"
        ' The surrounding spaces are meant to be trimmed by StorePage, as the 八王子市 assertion
        ' checks.
        C(Of TextBox)(_page, "_addressCity").Text = " 八王子市 "
        ' Index 6 must come out as "6地域" in the document's region value.
        C(Of ComboBox)(_page, "_thermalRegion").SelectedIndex = 6
        C(Of TextBox)(_page, "_upperFloor").Text = "2"
        C(Of CheckBox)(_page, "_dueToFloor").Checked = True
        C(Of RadioButton)(_page, "_Plate").Checked = True
        C(Of MaskedTextBox)(_page, "txtKoufuNO").Text = "12345678901"
        Dim picker = C(Of DateTimePicker)(_page, "dtpKOUFU_DT")
        picker.Checked = True
        picker.Value = New Date(2024, 5, 7)
        ' StorePage copies the controls into the document: the name into Properties, the address,
        ' region and check boxes into Overview (a checked box as "1"), and the date parts into
        ' ApplicationSummary.
        _page.StorePage()

        Assert.Equal("テスト邸", _doc.Properties.SubjectName)
        Assert.Equal("東京都", _doc.Overview.GetValue(DocumentOverviewKeys.地名都道府県))
        Assert.Equal("八王子市", _doc.Overview.GetValue(DocumentOverviewKeys.地名市区郡))
        Assert.Equal("6地域", _doc.Overview.GetValue(DocumentOverviewKeys.温熱環境地域区分))
        Assert.Equal("1", _doc.Overview.GetValue(DocumentOverviewKeys.範囲_フロアによる))
        Assert.Equal("1", _doc.Overview.GetValue(DocumentOverviewKeys.プレート_希望する))
        Assert.Equal("2024", _doc.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_交付年月日YYYY))

        ' The document is changed directly and the page activated again, so the asserts below show
        ' the page reading values back rather than keeping its own.
        _doc.Overview.SetValue(DocumentOverviewKeys.地名市区郡, "府中市")
        _doc.Overview.SetValue(DocumentOverviewKeys.範囲_フロアによる, "")
        ' With the stored year 2024 and month 05, day "09" gives the picker 2024-05-09.
        _doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_交付年月日DD, "09")
        _doc.WorkPages(WorkPageKeys.申請物件概要).Activate(True)
        Assert.Equal("府中市", C(Of TextBox)(_page, "_addressCity").Text)
        Assert.False(C(Of CheckBox)(_page, "_dueToFloor").Checked)
        Assert.Equal("6地域", C(Of ComboBox)(_page, "_thermalRegion").Text)
        Assert.Equal(New Date(2024, 5, 9), picker.Value.Date)
        ' Hyphens are dropped before comparing, so the check holds whether or not the mask's
        ' literal characters appear in Text.
        Assert.Equal("12345678901", C(Of MaskedTextBox)(_page, "txtKoufuNO").Text.Replace("-", ""))

        ' A date with parts missing leaves the picker as it was.
        _doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_交付年月日MM, "")
        _doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_交付年月日DD, "")
        _doc.WorkPages(WorkPageKeys.申請物件概要).Activate(True)
        Assert.Equal(New Date(2024, 5, 9), picker.Value.Date)
    End Sub

    <Fact>
    Public Sub CanNextRefusesAWrongKoufuNumber()
        ' Every other input is set to an acceptable choice, so the number is what decides CanNext;
        ' the True result with eleven digits shows these settings pass.
        C(Of ComboBox)(_page, "_thermalRegion").SelectedIndex = 6
        C(Of CheckBox)(_page, "_chkSeinou").Checked = True
        C(Of CheckBox)(_page, "_chkSeinou2").Checked = True
        C(Of RadioButton)(_page, "_NoPlate").Checked = True
        C(Of RadioButton)(_page, "_zeroEneNoBook").Checked = True
        C(Of DateTimePicker)(_page, "dtpKOUFU_DT").Checked = True
        Dim number = C(Of MaskedTextBox)(_page, "txtKoufuNO")

        number.Text = "1234567"
        ' Starting at True means the False assertion proves that CanNext itself returned False.
        Dim result As Boolean = True
        ' The action runs while each dialog it raises is answered with OK, and the texts of those
        ' dialogs come back for comparison.
        Dim messages = DialogAnswerer.Answering(Sub() result = _page.CanNext(), DialogResult.OK)
        Assert.False(result)
        Assert.Equal({"評価書交付番号の入力が異常です。確認してください。"}, messages)

        number.Text = "12345678901"
        messages = DialogAnswerer.Answering(Sub() result = _page.CanNext(), DialogResult.OK)
        Assert.True(result)
        Assert.Empty(messages)
    End Sub

    <Fact>
    Public Sub RegionDialogFindsTheMunicipalityAndTheRegionLandsInTheDocument()
        ' The dialog reads the table from Application.StartupPath, which under the test host is the
        ' host's folder; the shipped table is put there for this test and removed afterwards.
        Dim table = Path.Combine(Application.StartupPath, "地域区分.txt")
        ' The table is copied only when none is there yet, so an existing file is neither
        ' overwritten nor deleted in the Finally block.
        Dim placed = Not File.Exists(table)
        If placed Then File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "地域区分.txt"), table)
        Try
            Dim pref = C(Of ComboBox)(_page, "_addressPref")
            pref.SelectedIndex = pref.FindStringExact("東京都")
            ' The third argument works on the region dialog while it is open: search forward for
            ' 奥多摩, move the selection by hand, search back, then confirm with OK.
            DialogAnswerer.Answering(Sub() Click("_regionButton"), DialogResult.OK,
                      Sub(dialog)
                          C(Of TextBox)(dialog, "_searchMunicipalityTextBox").Text = "奥多摩"
                          C(Of Button)(dialog, "_searchNextButton").PerformClick()
                          ' Picking the shorter entry by hand and searching back finds the match again.
                          C(Of ListBox)(dialog, "_energySavingRegionTypeListBox").SelectedIndex = 1
                          C(Of Button)(dialog, "_searchPreviousButton").PerformClick()
                          C(Of Button)(dialog, "_okButton").PerformClick()
                      End Sub)
        Finally
            If placed Then File.Delete(table)
        End Try
        ' The region chosen in the dialog must reach both the combo box and the document's
        ' Overview.
        Assert.Equal("5地域", C(Of ComboBox)(_page, "_thermalRegion").Text)
        Assert.Equal("5地域", _doc.Overview.GetValue(DocumentOverviewKeys.温熱環境地域区分))
    End Sub

    ''' <summary>
    ''' データ反映 with a Ver.2.6 result. Mono's clipboard keeps only Latin-1 text, so the text is
    ''' split and searched as _pdfdatadFunction_Click does and handed to its parser.
    ''' </summary>
    <Fact>
    Public Sub PastedCalculationResultsGoIntoTheDesign()
        ' Splitting on Cr alone leaves a line feed at the start of every line after the first.
        Dim lines = String.Join(vbCrLf, {
            "一次エネルギー消費量計算結果（住宅版）",
            "(2)床面積",
            "29.81㎡ 46.37㎡ 44.71㎡ 120.89㎡",
            "暖房設備18000 23000",
            "冷房設備3000 4000",
            "換気設備4500 4500",
            "給湯設備20000 26000",
            "照明設備5000 10000",
            "発電設備の発電量のうち自家消費分 - ---",
            "コージェネレーション設備の売電量に係る控除量 - ---",
            "(2) 発電量・売電量",
            "コージェネレーション 太陽光発電 売電量",
            "(MJ/年) (MJ/年) (MJ/年)",
            "-- 4560 --",
            "(6)BEI 一次エネルギー消費量 50500 67500",
            "BEI 0.75",
            "外皮平均熱貫流率0.56 W/(㎡･K)",
            "冷房期の平均日射熱取得率ηAC 2.8"}).Split(ControlChars.Cr)
        ' No line contains "UA値", so iRow is -1; iRow2 is 16, the index of the 外皮平均熱貫流率 line.
        Dim iRow = Array.FindIndex(lines, Function(l) l.Contains("UA値"))
        Dim iRow2 = Array.FindIndex(lines, Function(l) l.Contains("外皮平均熱貫流率"))
        ' The private parser is called by reflection; GetMethod returns Nothing if no such method
        ' exists, and Invoke then throws NullReferenceException.
        _page.GetType().GetMethod("_pdfdataH28V26", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(_page, {lines, iRow, iRow2})

        Dim design = _doc.TemplateDesign
        ' 120.89 is the last figure on the floor-area line.
        Assert.Equal("120.89", design.GetValue(DocumentDesignKeys.第四面_対象面積))
        ' Numbers are stored with thousands separators: 18000 from the 暖房設備 row becomes "18,000".
        Assert.Equal("18,000", design.GetValue(DocumentDesignKeys.ゼロエネH28V26_暖房_設計))
        ' The second figure of a row is the reference value: 26000 on the 給湯設備 row.
        Assert.Equal("26,000", design.GetValue(DocumentDesignKeys.ゼロエネH28V26_給湯_基準))
        ' 4560 sits under the 太陽光発電 heading in the "-- 4560 --" row.
        Assert.Equal("4,560", design.GetValue(DocumentDesignKeys.ゼロエネH28V26_発電量_太陽光発電))
        Assert.Equal("0.75", design.GetValue(DocumentDesignKeys.ゼロエネH28V26_BEI))
        Assert.Equal("0.56", design.GetValue(DocumentDesignKeys.ゼロエネH28V26_UA値_設計値))
        Assert.Equal("2.8", design.GetValue(DocumentDesignKeys.ゼロエネH28V26_ηAC値_設計値))

        ' A row that shows dashes is taken as blank.
        lines(4) = "冷房設備- -"
        _page.GetType().GetMethod("_pdfdataH28V26", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(_page, {lines, iRow, iRow2})
        Assert.Equal("", design.GetValue(DocumentDesignKeys.ゼロエネH28V26_冷房_設計))
        ' The UA value survives the second parse, so a blank row does not disturb the rows after
        ' it.
        Assert.Equal("0.56", design.GetValue(DocumentDesignKeys.ゼロエネH28V26_UA値_設計値))
    End Sub

End Class
