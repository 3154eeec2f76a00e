Imports System.Reflection
Imports System.Windows.Forms
Imports DocumentObjects
Imports WELDATIA

''' <summary>
''' The four import buttons of 申請物件概要 (J19): each file is read by the command's own canImport,
''' clearCommon and transferValue (the steps below its OK/Cancel box and file dialog), then the page
''' is refreshed as the command does.
''' </summary>
Public Class ImportTests
    Implements IClassFixture(Of ImportTests.ProgramFixture)

    ''' <summary>The program as Root.Run sets it up (without common data and message loop); showing the
    ''' main window opens a new document on 申請物件概要.</summary>
    Public Class ProgramFixture
        Inherits TestRoot
        Implements IDisposable

        ''' <summary>
        ''' The unique temp folder becomes the fixture's Folder, which Import writes each test file
        ''' into.
        ''' </summary>
        Public Sub New()
            MyBase.New(Path.Combine(Path.GetTempPath(), "ImportTests" & Guid.NewGuid().ToString("N")))
            MainWindow.Show()
        End Sub

        ''' <summary>
        ''' With IClassFixture, xUnit builds one fixture for the whole class and disposes it after
        ''' the class's last test, so Close runs once.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub
    End Class

    ''' <summary>
    ''' Every test in the class works on this one program and its active document. Tests run in no
    ''' fixed order, so each test sets any earlier value it checks itself.
    ''' </summary>
    Private ReadOnly _root As ProgramFixture

    Public Sub New(ByVal fixture As ProgramFixture)
        _root = fixture
    End Sub

    ''' <summary>
    ''' Read anew on each use, so it always follows whichever document is active at the time.
    ''' </summary>
    Private ReadOnly Property Doc As Document
        Get
            Return _root.ActiveDocument
        End Get
    End Property

    ''' <summary>Writes the file and runs the command's steps on it; True when canImport took it.</summary>
    Private Function Import(ByVal command As CommandObjects.Command, ByVal fileName As String, ByVal xml As String) As Boolean
        ' A file of the same name from an earlier call is overwritten. The name and extension only
        ' decide where the text is written; Load reads it by path.
        Dim filePath = Path.Combine(_root.Folder, fileName)
        File.WriteAllText(filePath, xml)
        Dim xmlDoc = Belsara.Utilitys.XmlTools.CreateXmlDocument()
        ' With no resolver, Load fetches no external DTD or entity while reading the file.
        xmlDoc.XmlResolver = Nothing
        xmlDoc.Load(filePath)
        Dim rootElement = xmlDoc.DocumentElement
        ' canImport sees the root element and returns a boxed Boolean. When it refuses,
        ' clearCommon and transferValue are skipped, so the document keeps its values.
        Dim accepted = CBool(CallPrivate(command, "canImport", rootElement))
        If accepted Then
            ' clearCommon runs before transferValue, so fields the file lacks end empty instead of
            ' keeping old values. The preset 建築主3 name in the first test shows this.
            CallPrivate(command, "clearCommon")
            CallPrivate(command, "transferValue", rootElement)
        End If
        ' The page is refreshed even after a refusal, so page checks always see the document's
        ' current values.
        _root.ActiveWorkPage.RefreshPage()
        Return accepted
    End Function

    ''' <summary>
    ''' GetMethod with NonPublic and Instance does not return private methods declared on a base
    ''' class. The named method must therefore be on the command's own class, with a single
    ''' overload. Any exception it throws comes back wrapped in TargetInvocationException.
    ''' </summary>
    Private Shared Function CallPrivate(ByVal target As Object, ByVal name As String, ByVal ParamArray args As Object()) As Object
        Return target.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(target, args)
    End Function

    Private Function Summary(ByVal key As DocumentApplicationSummaryKeys) As String
        Return Doc.ApplicationSummary.GetValue(key)
    End Function

    Private Function Overview(ByVal key As DocumentOverviewKeys) As String
        Return Doc.Overview.GetValue(key)
    End Function

    Private Function PageText(ByVal controlName As String) As String
        ' The search includes nested containers. Index 0 throws if no control has that name.
        Return _root.ActiveWorkPage.WorkPageForm.Controls.Find(controlName, True)(0).Text
    End Function

    <Fact>
    Public Sub BuildingConfirmationFileFillsDocumentAndPage()
        ' This value is absent from the file, so the empty result at the end shows that
        ' clearCommon emptied it.
        Doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_建築主3_氏名, "古い値")
        Dim xml = "<確認申請><基本情報><物件名>確認物件</物件名></基本情報><確認申請書_建築物>" &
            "<第一面><申請者><会社名>申請社</会社名><氏名>申請太郎</氏名></申請者></第一面>" &
            "<第二面><建築主><会社名のフリガナ>ケンチク</会社名のフリガナ><会社名>建築社</会社名><住所_都道府県>東京都</住所_都道府県></建築主>" &
            "<代理者><建築士事務所名_事務所名>代理事務所</建築士事務所名_事務所名></代理者><設計者><氏名>設計花子</氏名></設計者>" &
            "<工事監理者/><工事施工者><営業所名_営業所名>施工社</営業所名_営業所名></工事施工者></第二面>" &
            "<第三面><工事完了予定年月日>令和7年3月</工事完了予定年月日><地名地番><都道府県>東京都</都道府県><市区郡>千代田区</市区郡></地名地番>" &
            "<住居表示/><主要用途/><延べ面積><延べ面積_合計>123.45</延べ面積_合計></延べ面積>" &
            "<建築物の高さ等><階数_地上_申請に係る建築物>2</階数_地上_申請に係る建築物><構造_主要>RC造</構造_主要><構造_一部>Ｓ</構造_一部></建築物の高さ等>" &
            "</第三面></確認申請書_建築物></確認申請>"

        Assert.True(Import(_root.Commands.Reference, "a.erirct", xml))

        Assert.Equal("確認物件", Doc.Properties.SubjectName)
        Assert.Equal("申請太郎", Summary(DocumentApplicationSummaryKeys.設計_申請者_氏名))
        Assert.Equal("ケンチク", Summary(DocumentApplicationSummaryKeys.設計_建築主_会社名カナ))
        Assert.Equal("東京都", Summary(DocumentApplicationSummaryKeys.設計_建築主_都道府県))
        Assert.Equal("代理事務所", Summary(DocumentApplicationSummaryKeys.設計_代理者_会社名))
        Assert.Equal("施工社", Summary(DocumentApplicationSummaryKeys.設計_工事施工者_会社名))
        Assert.Equal("", Summary(DocumentApplicationSummaryKeys.設計_建築主3_氏名))
        Assert.Equal("令和7年3月", Overview(DocumentOverviewKeys.新築竣工時期))
        Assert.Equal("123.45", Overview(DocumentOverviewKeys.延べ面積))
        ' The structure text is turned into full names: "RC造" becomes 鉄筋コンクリート造, and the
        ' full-width "Ｓ" in 構造_一部 becomes 鉄骨造.
        Assert.Equal("鉄筋コンクリート造", Overview(DocumentOverviewKeys.構造))
        Assert.Equal("鉄骨造", Overview(DocumentOverviewKeys.一部))
        ' These read the page's controls, not the document, so they show that RefreshPage pushed
        ' the imported values onto the form.
        Assert.Equal("千代田区", PageText("_addressCity"))
        Assert.Equal("鉄筋コンクリート造", PageText("_structure"))
    End Sub

    <Fact>
    Public Sub DetachedHouseFileFillsDocument()
        Dim xml = "<kodate><basic_info><t_name>戸建物件</t_name></basic_info><shinsei_gaiyou>" &
            "<shinseisya><kaisya_kana>シンセイ</kaisya_kana><name>申請一郎</name><address1>大阪府</address1></shinseisya>" &
            "<fuku_shinseisya_1><name>申請二郎</name></fuku_shinseisya_1>" &
            "<kenchikunushi><kaisya_kana>ヌシ</kaisya_kana><name>建築主</name><riyou>所有</riyou></kenchikunushi><hojo>補助あり</hojo></shinsei_gaiyou>" &
            "<kenchiku><chimei_chiban><address1>大阪府</address1><address2>大阪市</address2></chimei_chiban><kuiki/>" &
            "<nobe_m>98.7</nobe_m><floor>2</floor><kouzou>木造</kouzou><kouzou_s>木造（２×４）</kouzou_s><jyuko_all>1</jyuko_all></kenchiku>" &
            "<onnetsu><kubun>6</kubun></onnetsu></kodate>"

        Assert.True(Import(_root.Commands.IndependentReference, "b.xml", xml))

        Assert.Equal("戸建物件", Doc.Properties.SubjectName)
        Assert.Equal("シンセイ", Summary(DocumentApplicationSummaryKeys.設計_申請者_会社名カナ))
        Assert.Equal("大阪府", Summary(DocumentApplicationSummaryKeys.設計_申請者_都道府県))
        ' The first extra applicant, fuku_shinseisya_1, lands in the 申請者1 fields.
        Assert.Equal("申請二郎", Summary(DocumentApplicationSummaryKeys.設計_申請者1_氏名))
        Assert.Equal("所有", Summary(DocumentApplicationSummaryKeys.設計_建築主_利用関係))
        Assert.Equal("補助あり", Summary(DocumentApplicationSummaryKeys.設計_補助活用))
        Assert.Equal("大阪市", Overview(DocumentOverviewKeys.地名市区郡))
        Assert.Equal("98.7", Overview(DocumentOverviewKeys.延べ面積))
        Assert.Equal("木造", Overview(DocumentOverviewKeys.構造))
        Assert.Equal("木造（２×４）", Overview(DocumentOverviewKeys.一部))
        ' As in the application .xml import, kubun 6 is stored as "6地域".
        Assert.Equal("6地域", Overview(DocumentOverviewKeys.温熱環境地域区分))
    End Sub

    <Fact>
    Public Sub LongTermFileFillsDocumentWithStructureCodes()
        Dim xml = "<chouki><basic_info><t_name>長期物件</t_name></basic_info><iraisyo>" &
            "<iraisya_daihyou><kaisya_kana>イライ</kaisya_kana><name>依頼太郎</name><zipcode>100-0001</zipcode></iraisya_daihyou>" &
            "<iraisya_renmei_2><name>連名次郎</name></iraisya_renmei_2><dairisya><kaisya_kana>ダイリ</kaisya_kana><tel>03-1111</tel></dairisya></iraisyo>" &
            "<kenchiku_jikou><chimei_chiban><cb_address1>愛知県</cb_address1><cb_address4>1-2</cb_address4></chimei_chiban>" &
            "<nobe_m>150</nobe_m><floor>3</floor><kouzuo>3</kouzuo><kouzuo_s>１</kouzuo_s><kosuu>1</kosuu></kenchiku_jikou></chouki>"

        ' The structure tags are spelled kouzuo here. Code 3 gives 鉄骨造 for 構造, and the full-width
        ' "１" gives 木造 for 一部.
        Assert.True(Import(_root.Commands.LongReference, "c.xml", xml))

        Assert.Equal("長期物件", Doc.Properties.SubjectName)
        Assert.Equal("100-0001", Summary(DocumentApplicationSummaryKeys.設計_申請者_郵便番号))
        Assert.Equal("連名次郎", Summary(DocumentApplicationSummaryKeys.設計_申請者2_氏名))
        Assert.Equal("03-1111", Summary(DocumentApplicationSummaryKeys.設計_代理者_電話番号))
        Assert.Equal("愛知県", Overview(DocumentOverviewKeys.地名都道府県))
        Assert.Equal("1-2", Overview(DocumentOverviewKeys.地名番地))
        Assert.Equal("鉄骨造", Overview(DocumentOverviewKeys.構造))
        Assert.Equal("木造", Overview(DocumentOverviewKeys.一部))
        ' kosuu is carried over unchanged as the text "1".
        Assert.Equal("1", Overview(DocumentOverviewKeys.範囲_評価対象住戸))
    End Sub

    <Fact>
    Public Sub EnergyPlanFileFillsDocumentAndSplitsAddress()
        Dim xml = "<省エネ><基本情報><物件名>省エネ物件</物件名><申請書種別>4</申請書種別></基本情報><計画書>" &
            "<第一面><申請者><住所>神奈川県横浜市中区本町1-2</住所><会社名>申請社</会社名><氏名>申請三郎</氏名></申請者></第一面>" &
            "<第二面><建築主><氏名>建築主</氏名></建築主><代理者><氏名>代理人</氏名></代理者><設計者><資格_種別>1</資格_種別></設計者><備考><備考>一行目&#13;二行目</備考></備考></第二面>" &
            "<第三面><地名地番><都道府県>北海道</都道府県><市区郡>札幌市</市区郡></地名地番><敷地面積/><建築面積/><延べ面積/>" &
            "<建築物の階数><地上>3</地上><地下>1</地下></建築物の階数><構造><主要>鉄骨造</主要></構造><該当する地域の区分>2</該当する地域の区分></第三面>" &
            "</計画書></省エネ>"

        ' 申請書種別 4 is accepted; the refusal test below uses 2 with the same command.
        Assert.True(Import(_root.Commands.ERIENE, "d.eriene", xml))

        Assert.Equal("省エネ物件", Doc.Properties.SubjectName)
        ' A single-line address is split into three parts: "神奈川県横浜市中区本町1-2" gives 神奈川県, 横浜市中区 and
        ' 本町1-2.
        Assert.Equal("神奈川県", Summary(DocumentApplicationSummaryKeys.設計_申請者_都道府県))
        Assert.Equal("横浜市中区", Summary(DocumentApplicationSummaryKeys.設計_申請者_市区郡))
        Assert.Equal("本町1-2", Summary(DocumentApplicationSummaryKeys.設計_申請者_区町村))
        Assert.Equal("申請三郎", Summary(DocumentApplicationSummaryKeys.設計_申請者_氏名))
        Assert.Equal("代理人", Summary(DocumentApplicationSummaryKeys.設計_代理者_氏名))
        Assert.Equal("1", Summary(DocumentApplicationSummaryKeys.設計_設計者_建築士資格))
        ' The &#13; entity is a carriage return inside the remark. The part after it lands in 備考2.
        Assert.Equal("二行目", Summary(DocumentApplicationSummaryKeys.設計_備考2))
        Assert.Equal("札幌市", Overview(DocumentOverviewKeys.地名市区郡))
        Assert.Equal("1", Overview(DocumentOverviewKeys.地下))
        Assert.Equal("鉄骨造", Overview(DocumentOverviewKeys.構造))
        Assert.Equal("2地域", Overview(DocumentOverviewKeys.温熱環境地域区分))
    End Sub

    <Fact>
    Public Sub EnergyPlanFileOfAnotherKindIsRefusedAndLeavesDocument()
        ' Both values are set before the import, so the checks after the refusal show they were
        ' left as they were.
        Doc.Properties.SubjectName = "そのまま"
        Doc.Overview.SetValue(DocumentOverviewKeys.延べ面積, "77")
        Dim xml = "<省エネ><基本情報><物件名>別物件</物件名><申請書種別>2</申請書種別></基本情報>" &
            "<計画書><第三面><地名地番/><敷地面積/><建築面積/><延べ面積>10</延べ面積></第三面></計画書></省エネ>"

        ' canImport tells why in a message box; it is closed as a user would.
        Dim shown = DialogAnswerer.Answering(Sub() Assert.False(Import(_root.Commands.ERIENE, "e.eriene", xml)), DialogResult.OK)

        ' The only box is canImport's explanation. Import returned False, so clearCommon and
        ' transferValue never ran.
        Assert.Equal(1, shown.Count)
        Assert.Equal("そのまま", Doc.Properties.SubjectName)
        Assert.Equal("77", Overview(DocumentOverviewKeys.延べ面積))
    End Sub

    <Fact>
    Public Sub FilesWithoutTheirOptionalPartsAreImported()
        ' No 第一面, an extra owner whose entry stops after the kana, and no 建築物の高さ等.
        Dim xml = "<確認申請><基本情報><物件名>確認物件2</物件名></基本情報><確認申請書_建築物>" &
            "<第二面><建築主/><代理者/><設計者/><工事監理者/><工事施工者/>" &
            "<その他の建築主><建築主1><番号>1</番号><!-- 任意 --><会社名のフリガナ>ヌシイチ</会社名のフリガナ></建築主1></その他の建築主></第二面>" &
            "<第三面><工事完了予定年月日/><地名地番/><住居表示/><主要用途/><延べ面積/></第三面></確認申請書_建築物></確認申請>"
        ' Answering returns the texts of the boxes shown. Empty means none appeared while
        ' canImport and transferValue met the missing parts.
        Assert.Empty(DialogAnswerer.Answering(Sub() Assert.True(Import(_root.Commands.Reference, "e.erirct", xml)), DialogResult.OK))
        Assert.Equal("確認物件2", Doc.Properties.SubjectName)
        Assert.Equal("ヌシイチ", Summary(DocumentApplicationSummaryKeys.設計_建築主1_会社名カナ))
        ' The owner entry ends after the kana, so the kana is taken and the company name stays
        ' empty.
        Assert.Equal("", Summary(DocumentApplicationSummaryKeys.設計_建築主1_会社名))

        ' No shinseisya.
        xml = "<kodate><basic_info><t_name>戸建物件2</t_name></basic_info><shinsei_gaiyou><kenchikunushi><kaisya_kana>ヌシ</kaisya_kana><name>建築主</name></kenchikunushi></shinsei_gaiyou>" &
            "<kenchiku><chimei_chiban><address1>大阪府</address1></chimei_chiban><kuiki/><nobe_m>98.7</nobe_m></kenchiku><onnetsu><kubun>6</kubun></onnetsu></kodate>"
        Assert.Empty(DialogAnswerer.Answering(Sub() Assert.True(Import(_root.Commands.IndependentReference, "f.xml", xml)), DialogResult.OK))
        Assert.Equal("戸建物件2", Doc.Properties.SubjectName)
        Assert.Equal("建築主", Summary(DocumentApplicationSummaryKeys.設計_建築主_氏名))

        ' No 第一面, and a 第三面 without 建築物の階数 and 構造.
        xml = "<省エネ><基本情報><物件名>省エネ物件2</物件名><申請書種別>1</申請書種別></基本情報><計画書>" &
            "<第三面><地名地番><市区郡>札幌市</市区郡></地名地番><敷地面積/><建築面積/><延べ面積/><該当する地域の区分>2</該当する地域の区分></第三面></計画書></省エネ>"
        ' With no 建築物の階数 or 構造, the file is still accepted, and the area class alone is carried
        ' over.
        Assert.Empty(DialogAnswerer.Answering(Sub() Assert.True(Import(_root.Commands.ERIENE, "g.eriene", xml)), DialogResult.OK))
        Assert.Equal("省エネ物件2", Doc.Properties.SubjectName)
        Assert.Equal("2地域", Overview(DocumentOverviewKeys.温熱環境地域区分))
    End Sub

    <Fact>
    Public Sub DamagedFileIsReportedByEachImportAndLeavesDocument()
        Doc.Properties.SubjectName = "そのまま"
        Dim commands As CommandObjects.Command() = {_root.Commands.Reference, _root.Commands.IndependentReference, _root.Commands.LongReference, _root.Commands.ERIENE}
        Dim extensions = {".erirct", ".xml", ".xml", ".eriene"}
        ' Unlike Import, each pass runs the command's full Click, from the confirmation box
        ' through the file dialog to the import.
        For index = 0 To commands.Length - 1
            Dim filePath = Path.Combine(_root.Folder, "damaged" & index & extensions(index))
            ' An unclosed element is not well-formed XML, so loading it fails inside each command.
            File.WriteAllText(filePath, "<物件名>壊れた")
            ' The confirmation is answered OK, the file is picked in the file dialog, and the report
            ' of the damaged file is closed.
            Dim shown = DialogAnswerer.Answering(AddressOf commands(index).Click, DialogResult.OK,
                                                 Sub(dialog)
                                                     ' The first combo box that is not a drop-down list
                                                     ' is taken as the file-name box and gets the path
                                                     ' typed in.
                                                     dialog.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle <> ComboBoxStyle.DropDownList).Text = filePath
                                                     dialog.Controls.OfType(Of Button)().First(Function(b) b.Visible AndAlso b.DialogResult = DialogResult.None).PerformClick()
                                                 End Sub)
            ' Two boxes close per command: the OK/Cancel confirmation and the report of the
            ' damaged file.
            Assert.Equal(2, shown.Count)
            ' The name set before the loop survives all four commands, so a load failure changes
            ' nothing.
            Assert.Equal("そのまま", Doc.Properties.SubjectName)
        Next
    End Sub
End Class
