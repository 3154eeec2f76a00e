Imports System.Windows.Forms
Imports DocumentObjects
Imports WELDATIA

''' <summary>
''' 申請ファイル作成 (OutputXMLWorkPage, OutputXmlDocument) and 変更申請の開始 (StartModifyWorkPage), run from their pages.
''' </summary>
Public Class OutputXmlTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance for each test, so each test gets its own folder and program
    ''' root.
    ''' </summary>
    Private ReadOnly _folder As String = Path.Combine(Path.GetTempPath(), "OutputXmlTests" & Guid.NewGuid().ToString("N"))
    Private ReadOnly _root As TestRoot
    ''' <summary>
    ''' Answers the program's message boxes: Expect lists the answers for the next boxes in order
    ''' and clears Texts, which then collects the text of each box shown.
    ''' </summary>
    Private ReadOnly _dialogs As New DialogAnswerer(DialogResult.Cancel)

    Public Sub New()
        _root = New TestRoot(_folder)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        _dialogs.Dispose()
        _root.Close()
    End Sub

    ''' <summary>
    ''' Opens a document saved as 物件A.weldatia in the test folder, with values that pass clsValueCheck, and shows the window.
    ''' </summary>
    Private Function OpenTestDocument(ByVal createdXml As Boolean) As Document
        Dim doc As Document = _root.Documents.Add()
        doc.Properties.SubjectName = "物件A"
        doc.Properties.IsDesignCreatedXML = createdXml
        doc.Overview.SetValue(DocumentOverviewKeys.地名都道府県, "東京都")
        ' The region text becomes its number alone, 6, in the output.
        doc.Overview.SetValue(DocumentOverviewKeys.温熱環境地域区分, "6地域")
        ' Written with a thousands separator; the output carries it as 1234.56.
        doc.Overview.SetValue(DocumentOverviewKeys.延べ面積, "1,234.56")
        doc.Overview.SetValue(DocumentOverviewKeys.範囲_建築物全体, "1")
        doc.Overview.SetValue(DocumentOverviewKeys.性能基準, "1")
        doc.Overview.SetValue(DocumentOverviewKeys.一次エネ仕様基準, "1")
        doc.Overview.SetValue(DocumentOverviewKeys.範囲_評価対象住戸, "2")
        ' U+E001 is a private-use character; the output replaces it with $# and reports the
        ' replacement in a message.
        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者_氏名, "申請 太郎" & ChrW(&HE001))
        Dim design = doc.TemplateDesign
        design.SetValue(DocumentDesignKeys.第一面一名_申請日, "2024/04/01")
        ' Year, month and period are joined into one output value, the month padded to two digits,
        ' so 4 becomes 04.
        design.SetValue(DocumentDesignKeys.第三面_新築竣工時期_年, "2025")
        design.SetValue(DocumentDesignKeys.第三面_新築竣工時期_月, "4")
        design.SetValue(DocumentDesignKeys.第三面_新築竣工時期_期間, "上旬")
        For Each key In {DocumentDesignKeys.第四面_用途_住宅, DocumentDesignKeys.第四面_再エネ設備の有無_無,
                         DocumentDesignKeys.第四面_エネルギー消費性能の多段階表示_4段階, DocumentDesignKeys.第四面_二次エネルギー消費量等に関する項目以外の情報_記載しない,
                         DocumentDesignKeys.第四面_目安光熱費の表示_希望しない, DocumentDesignKeys.掲載承諾書第二面_建築物名称_公開,
                         DocumentDesignKeys.掲載承諾書第二面_申請者名_非公開, DocumentDesignKeys.掲載承諾書第二面_設計者名_非公開}
            ' Check-box keys are set by storing the text True.
            design.SetValue(key, "True")
        Next
        doc.FilePath = Path.Combine(_folder, "物件A.weldatia")
        ' The saved path decides the folder and default name of the output file, and the change
        ' test later reads this file back.
        Assert.True(doc.Save())
        _root.Documents.ActiveItem = doc
        _root.MainWindow.Show()
        ' The window is refreshed for the document just made active, and DoEvents lets the
        ' messages this queues run before a page is shown.
        _root.MainWindow.RefreshOperationMode()
        Application.DoEvents()
        Return doc
    End Function

    ''' <summary>
    ''' Shows the page the way its menu command does, past the checks of the 申請物件概要 page it leaves.
    ''' </summary>
    Private Function ShowPage(ByVal key As WorkPageKeys) As Form
        _root.ActiveDocument.WorkPages(key).Activate(True)
        ' Pumps the messages the activation queued before the page's controls are read.
        Application.DoEvents()
        Return _root.ActiveWorkPage.WorkPageForm
    End Function

    Private Shared Function Find(Of T As Control)(ByVal page As Control, ByVal name As String) As T
        ' Takes the first control of that name in any nested container; a missing name or a wrong
        ' type throws.
        Return DirectCast(page.Controls.Find(name, True)(0), T)
    End Function

    <Fact>
    Public Sub ApplicationFileHoldsTheDocumentValues()
        Dim doc = OpenTestDocument(False)
        Dim page = ShowPage(WorkPageKeys.申請ファイル作成)
        Dim outputPath = Path.Combine(_folder, "物件ABELS.xml")
        ' The default output path is the document's folder with the subject name and a fixed
        ' suffix.
        Assert.Equal(outputPath, Find(Of TextBox)(page, "_fileNameTextBox").Text)
        Find(Of TextBox)(page, "_receiptNumberTextBox").Text = "12345678"
        Find(Of CheckBox)(page, "_openOutputFolderCheckBox").Checked = False

        ' Two boxes follow the click: the first is answered Yes and the second, which reports the
        ' replaced character, OK.
        _dialogs.Expect(DialogResult.Yes, DialogResult.OK)
        Find(Of Button)(page, "_outputXMLButton").PerformClick()
        Assert.Equal(2, _dialogs.Texts.Count)
        Assert.Contains("1文字の外字を'$#'に置き換えました。", _dialogs.Texts(1))

        ' Writing the file sets the created flag on the document itself.
        Assert.True(doc.Properties.IsDesignCreatedXML)
        ' The page shows the status when it is shown again.
        Assert.Equal("作成済み", Find(Of Label)(ShowPage(WorkPageKeys.申請ファイル作成), "_outputXMLStatusLabel").Text)
        Dim xml As New XmlDocument()
        xml.Load(outputPath)
        Dim bels = xml.DocumentElement
        Assert.Equal("bels", bels.Name)
        Assert.Equal("12345678", bels.SelectSingleNode("shinsei/basic_info/uketsuke_no").InnerText)
        Assert.Equal("物件A", bels.SelectSingleNode("shinsei/basic_info/t_name").InnerText)
        Assert.Equal("2024/04/01", bels.SelectSingleNode("shinsei/basic_info/shinsei_dt").InnerText)
        ' The name keeps its space and ends in the replacement for the private-use character.
        Assert.Equal("申請 太郎$#", bels.SelectSingleNode("shinsei/shinsei_gaiyou/shinseisya/name").InnerText)
        Assert.Equal("東京都", bels.SelectSingleNode("shinsei/sheet3/syozaichi/address1").InnerText)
        Assert.Equal("6", bels.SelectSingleNode("shinsei/sheet3/chiiki").InnerText)
        Assert.Equal("1234.56", bels.SelectSingleNode("shinsei/sheet3/nobe_m").InnerText)
        Assert.Equal("00100000000", bels.SelectSingleNode("shinsei/sheet3/hani").InnerText)
        Assert.Equal("2025/04上旬", bels.SelectSingleNode("shinsei/sheet3/new_dt").InnerText)
        Assert.Equal("100000000", bels.SelectSingleNode("shinsei/sheet4/youto").InnerText)
        Assert.Equal("2", bels.SelectSingleNode("shinsei/sheet4/hyouka/hyouka_h").InnerText)
        Assert.Equal("1", bels.SelectSingleNode("shinsei/sheet4/gaihi/ghyouka_h").InnerText)
        Assert.Equal("0", bels.SelectSingleNode("shinsei/mousikomi/home_page/hp_tname").InnerText)
        ' A first application carries no change section.
        Assert.Null(bels.SelectSingleNode("shinsei/mousikomi/henkou"))
        Assert.Equal(2, bels.SelectNodes("setumeisyo/sheet2").Count)
    End Sub

    <Fact>
    Public Sub ReceiptNumberThatIsNotEightDigitsIsRefused()
        Dim doc = OpenTestDocument(False)
        Dim page = ShowPage(WorkPageKeys.申請ファイル作成)
        Dim outputPath = Find(Of TextBox)(page, "_fileNameTextBox").Text
        ' Eight characters, but one is a letter.
        Find(Of TextBox)(page, "_receiptNumberTextBox").Text = "1234567a"

        _dialogs.Expect(DialogResult.OK)
        Find(Of Button)(page, "_outputXMLButton").PerformClick()
        Assert.Equal({"受付番号は8桁の数字を入力してください。"}, _dialogs.Texts)

        ' A sign before seven digits is not eight digits either.
        Find(Of TextBox)(page, "_receiptNumberTextBox").Text = "+1234567"
        _dialogs.Expect(DialogResult.OK)
        Find(Of Button)(page, "_outputXMLButton").PerformClick()
        Assert.Equal({"受付番号は8桁の数字を入力してください。"}, _dialogs.Texts)

        ' Neither refused attempt wrote the file or set the created flag.
        Assert.False(File.Exists(outputPath))
        Assert.False(doc.Properties.IsDesignCreatedXML)
    End Sub

    <Fact>
    Public Sub ApplicationDateBeforeApril2024BlocksTheFile()
        Dim doc = OpenTestDocument(False)
        ' The application date is moved before the cutoff named in the message and the ID given 19
        ' digits, so two problems are found.
        doc.TemplateDesign.SetValue(DocumentDesignKeys.第一面一名_申請日, "2024/03/31")
        doc.TemplateDesign.SetValue(DocumentDesignKeys.第三面_不動産ID不動産番号13桁, "1234567890123456789")
        ' The checks run when the page is shown, so the answer is queued before ShowPage.
        _dialogs.Expect(DialogResult.OK)
        Dim page = ShowPage(WorkPageKeys.申請ファイル作成)
        Assert.False(Find(Of Button)(page, "_outputXMLButton").Enabled)
        ' Both problems come in one box, one per line in this order, and the output button stays
        ' disabled.
        Dim lines = _dialogs.Texts.Single().Split({vbCrLf}, StringSplitOptions.None)
        Assert.Contains("申請日が2024年4月1日より前の日付になっています。", lines(0))
        Assert.Contains("不動産IDの記載が異常です。", lines(1))

        ' An application date that is not a date stops the check, and the user is told why.
        doc.TemplateDesign.SetValue(DocumentDesignKeys.第一面一名_申請日, "未定")
        ' The ID is emptied so only the date problem remains.
        doc.TemplateDesign.SetValue(DocumentDesignKeys.第三面_不動産ID不動産番号13桁, "")
        _dialogs.Expect(DialogResult.OK)
        page = ShowPage(WorkPageKeys.申請ファイル作成)
        Assert.False(Find(Of Button)(page, "_outputXMLButton").Enabled)
        ' The message quotes the text that could not be read as a date.
        Assert.Contains("未定", _dialogs.Texts.Single())
    End Sub

    <Fact>
    Public Sub ChangeApplicationIsMadeAndOpenedInChangeMode()
        ' The document starts with its file already made; the change document opened later has
        ' that flag cleared.
        Dim doc = OpenTestDocument(True)
        Dim page = ShowPage(WorkPageKeys.変更設計の開始)
        ' The page's form being activated leaves the hidden next-change option unchecked.
        GetType(Form).GetMethod("OnActivated", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(page, {EventArgs.Empty})
        ' The proposed name is the subject name with a change suffix and the change count 1, next
        ' to the original file.
        Dim newPath = Path.Combine(_folder, "物件A_変更BELS_1.weldatia")
        Assert.Equal(newPath, Find(Of TextBox)(page, "_fileNameTextBox").Text)

        ' Yes to saving the changes the pages stored and to starting the change, then No to
        ' overwriting a file of that name: the open document is left as it was.
        File.WriteAllText(newPath, "")
        Find(Of TextBox)(page, "_summary1").Text = "変更の概要"
        _dialogs.Expect(DialogResult.Yes, DialogResult.Yes, DialogResult.No)
        Find(Of Button)(page, "_startModifyButton").PerformClick()
        Assert.Contains("上書きしますか?", _dialogs.Texts.Last())
        Assert.False(doc.Properties.IsModifiedBELS)
        ' The original stays unmarked and saved: the Yes to saving took effect and the refused
        ' overwrite changed nothing else.
        Assert.True(doc.Saved)
        ' With the file gone the second click raises no overwrite question, so one Yes is enough.
        File.Delete(newPath)

        _dialogs.Expect(DialogResult.Yes)
        Find(Of Button)(page, "_startModifyButton").PerformClick()
        ' The new file is opened by the message posted to the main window, after the click has returned.
        Assert.Null(_root.ActiveDocument)
        ' Messages are pumped for up to ten seconds, until the posted message has opened the new
        ' document.
        Dim until = DateTime.Now.AddSeconds(10)
        While _root.ActiveDocument Is Nothing AndAlso DateTime.Now < until
            Application.DoEvents()
        End While
        Assert.Contains("BELS変更申請を開始します。", _dialogs.Texts.Last())

        Dim opened = _root.ActiveDocument
        Assert.Equal(newPath, opened.FilePath)
        Assert.True(opened.Properties.IsModifiedBELS)
        Assert.False(opened.Properties.IsDesignCreatedXML)
        ' The new document counts its first design change.
        Assert.Equal(1, opened.Alteration.GetIntValue(DocumentAlterationKeys.設計_回数))
        ' The original file on disk never receives the change marking.
        Assert.DoesNotContain("IsModifiedBELS", File.ReadAllText(Path.Combine(_folder, "物件A.weldatia")))
    End Sub

End Class
