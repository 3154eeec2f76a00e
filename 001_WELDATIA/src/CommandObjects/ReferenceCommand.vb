' Imports applicant and property data from an erirct XML file into the active document, once the
' user confirms and picks a file. Click asks for confirmation. importFromErirct then opens and
' parses the file, and canImport checks that the required sections exist. clearCommon empties the
' overview and the ApplicationSummary groups that get rewritten, and transferValue copies the
' values into Root.ActiveDocument. Clearing runs only after canImport succeeds and before
' transferValue, so a rejected file leaves the document unchanged. Both lookup helpers return an
' empty string when data is absent rather than failing.
Namespace CommandObjects
''' <summary>
''' [共通] 申請書から読込
''' </summary>
''' <remarks></remarks>
Public Class ReferenceCommand
    Inherits Command

    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    ''' <param name="ownerCollection">所有コレクション</param>
    ''' <remarks></remarks>
    Public Sub New(ByVal ownerCollection As Commands, ByVal image As Image)
        ' Passes the owning collection and the image straight to the base Command, which keeps
        ' them; this class adds no state of its own.
        MyBase.New(ownerCollection, image)
    End Sub

    ''' <summary>
    ''' コマンド名を返す
    ''' </summary>
    Public Overrides ReadOnly Property Text As String
        Get
            ' Fixed caption for the command; it does not change with the document or the menu
            ' mode.
            Return "建築確認申請物件読込"
        End Get
    End Property

    ''' <summary>
    ''' 有効状態を返す
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overrides ReadOnly Property Enabled As Boolean
        Get
            ' The command never disables itself. Whether it appears is decided by Visible instead.
            Return True
        End Get
    End Property

    ''' <summary>
    ''' 表示状態を返す
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overrides ReadOnly Property Visible As Boolean
        Get
            ' Starts as hidden, so the command stays hidden while the main window has not been
            ' created yet.
            Dim result As Boolean = False

            'メインウィンドウが生成済みの場合、Basic/Advanceモードの取得
            If Not IsNothing(Root.MainWindow) Then
                ' Only Basic menu mode shows the command. Any other MenuMode value leaves result
                ' False.
                If Root.MainWindow.MenuMode = WELDATIA.MainWindow.MenuModeKeys.Basic Then
                    result = True
                End If
            End If

            ' Example: the main window exists and is in Basic mode, so this returns True; with no
            ' main window yet it returns False.
            Return result
        End Get
    End Property

    ''' <summary>
    ''' クリック時に発生するイベント
    ''' </summary>
    Public Overrides Sub Click()
        ' Only the OK button leads to an import. Cancel or closing the box returns without opening
        ' a file dialog or touching the document.
        If MessageBox.Show("申請物件概要と申請者等の概要を読込んでよろしいですか？", "確認", MessageBoxButtons.OKCancel) = Windows.Forms.DialogResult.OK Then
            ' All file handling, checking and copying happens in importFromErirct; Click only adds
            ' the confirmation step in front of it.
            importFromErirct()
        End If
    End Sub

    ''' <summary>
    ''' erirct読込
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub importFromErirct()
        ' An empty name stands for "no file chosen"; the check further down relies on this to skip
        ' loading when the dialog is cancelled.
        Dim fname As String = ""
        '
        Dim ofd As New OpenFileDialog
        ' The dialog opens in the folder held in the application configuration, so the user starts
        ' where the current work lives.
        ofd.InitialDirectory = Root.AppConfig.CurrentFolderPath
        ' Only files with the .erirct extension are listed; the file content is still checked
        ' later by the XML parser and by canImport.
        ofd.Filter = "erirctファイル (*.erirct)|*.erirct"
        ' FileName is copied only on OK, so a cancelled dialog keeps fname empty.
        If ofd.ShowDialog() = Windows.Forms.DialogResult.OK Then
            fname = ofd.FileName
        End If
        ' The dialog is disposed before any parsing begins; only the chosen path is kept after
        ' this point.
        ofd.Dispose()
        ofd = Nothing

        ' Nothing below runs when the dialog was cancelled, and that includes the page refresh.
        If fname.Length <> 0 Then

            ' The XmlDocument comes from the shared XmlTools helper rather than from a plain New.
            Dim xmlDoc As Xml.XmlDocument = Belsara.Utilitys.XmlTools.CreateXmlDocument
            ' With no resolver, the XmlDocument does not fetch external DTDs or entities named in
            ' the file while loading it.
            xmlDoc.XmlResolver = Nothing
            Try
                ' A file that is not well-formed XML raises XmlException here; the user sees the
                ' parser message and the method returns before any data is cleared.
                xmlDoc.Load(fname)
            Catch ex As Xml.XmlException
                ' The parser message is shown as-is, owned by the main window, with the product
                ' name as the caption.
                MessageBox.Show(Root.MainWindow, ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return
            End Try

            ' Every later lookup starts from the document element, and canImport and transferValue
            ' both receive this same element.
            Dim rootElement As Xml.XmlElement = xmlDoc.DocumentElement
            ' The document is changed only when every required section is present. clearCommon
            ' runs first so that fields missing from the file end up empty rather than keeping old
            ' values.
            If canImport(rootElement) = True Then
                clearCommon()
                transferValue(rootElement)
            End If

            ' The page is redrawn whenever a file was loaded, even when canImport rejected it; a
            ' parse failure has already returned above and skips this.
            Root.ActiveWorkPage.RefreshPage()
        End If

    End Sub

    ''' <summary>
    ''' 書式クリア
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub clearCommon()

        ' Works on whichever document is active at the moment of the call; transferValue later
        ' writes into the same Root.ActiveDocument.
        Dim doc As DocumentObjects.Document = Root.ActiveDocument

        '物件概要
        doc.Overview.ClearAll()

        '--申請書2面-------------------------------------------------------
        '申請者
        doc.ApplicationSummary.RangeClear( _
            DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者_会社名カナ, _
            DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者_電話番号)
        '代理者
        doc.ApplicationSummary.RangeClear( _
            DocumentObjects.DocumentApplicationSummaryKeys.設計_代理者_会社名カナ, _
            DocumentObjects.DocumentApplicationSummaryKeys.設計_代理者_電話番号)
        '建築主
        doc.ApplicationSummary.RangeClear( _
            DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主_会社名カナ, _
            DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主_利用関係)
        '設計者
        doc.ApplicationSummary.RangeClear( _
            DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者_建築士資格, _
            DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者_電話番号)
        '工事施工者
        doc.ApplicationSummary.RangeClear( _
            DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者_会社名カナ, _
            DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者_電話番号)
        '備考1
        doc.ApplicationSummary.RangeClear( _
            DocumentObjects.DocumentApplicationSummaryKeys.設計_備考1, _
            DocumentObjects.DocumentApplicationSummaryKeys.設計_補助活用)
        'その他の申請者
        doc.ApplicationSummary.RangeClear( _
            DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者1_会社名カナ, _
            DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者1_電話番号)
        ' Each additional applicant slot is cleared with its own key pair in the same way as slot
        ' 1; slot 4 is cleared too, though transferValue writes only to slots 1 to 3.
        doc.ApplicationSummary.RangeClear( _
            DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者2_会社名カナ, _
            DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者2_電話番号)
        doc.ApplicationSummary.RangeClear( _
            DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者3_会社名カナ, _
            DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者3_電話番号)
        doc.ApplicationSummary.RangeClear( _
            DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者4_会社名カナ, _
            DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者4_電話番号)
        ' These fields are cleared by the import but not refilled by transferValue, so after an
        ' import they remain empty.
        doc.ApplicationSummary.RangeClear( _
            DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者_その他必要な事項等1, _
            DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者_その他必要な事項等3)
        '建築主1
        doc.ApplicationSummary.RangeClear( _
            DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主1_会社名カナ, _
            DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主1_電話番号)
        '建築主2
        doc.ApplicationSummary.RangeClear( _
            DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主2_会社名カナ, _
            DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主2_電話番号)
        '建築主3
        doc.ApplicationSummary.RangeClear( _
            DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主3_会社名カナ, _
            DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主3_電話番号)
        ' Clears the remaining building-owner fields, which no import step refills afterwards.
        doc.ApplicationSummary.RangeClear( _
            DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主_その他必要な事項等1, _
            DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主_その他必要な事項等3)
        '設計者1
        doc.ApplicationSummary.RangeClear( _
            DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者1_建築士資格, _
            DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者1_電話番号)
        '設計者2
        doc.ApplicationSummary.RangeClear( _
            DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者2_建築士資格, _
            DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者2_電話番号)
        '設計者3
        doc.ApplicationSummary.RangeClear( _
            DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者3_建築士資格, _
            DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者3_電話番号)
        ' Clears the remaining designer fields; transferValue writes designer data only to the
        ' main designer and slots 1 to 3.
        doc.ApplicationSummary.RangeClear( _
            DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者_その他必要な事項等1, _
            DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者_その他必要な事項等3)
        '工事施工者1
        doc.ApplicationSummary.RangeClear( _
            DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者1_会社名, _
            DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者1_電話番号)
        '工事施工者2
        doc.ApplicationSummary.RangeClear( _
            DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者2_会社名, _
            DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者2_電話番号)
        '工事施工者3
        doc.ApplicationSummary.RangeClear( _
            DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者3_会社名, _
            DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者3_電話番号)
        ' Clears the remaining contractor fields; after this the document holds no contractor data
        ' from before the import.
        doc.ApplicationSummary.RangeClear( _
            DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者_その他必要な事項等1, _
            DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者_その他必要な事項等3)
        '--------------------------------------------------------------------

    End Sub

    ''' <summary>
    ''' Xmlタグ内の値を取得する
    ''' </summary>
    ''' <param name="xmlElement"></param>
    ''' <param name="tagName"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function getXmlContentsByElement(ByVal xmlElement As Xml.XmlElement, ByVal tagName As String) As String
        ' The empty string is the result for every "not found" case, so callers can pass it
        ' straight to SetValue.
        Dim result As String = ""
        '
        If IsNothing(xmlElement) Then Return result
        ' GetElementsByTagName searches all descendants at any depth, not only direct children,
        ' and names must match exactly, so "会社名" does not match "会社名のフリガナ".
        Dim xmlNodes As Xml.XmlNodeList = xmlElement.GetElementsByTagName(tagName)
        ' When several descendants share the name, only the first in document order is used.
        If xmlNodes.Count > 0 Then
            'データが存在する場合
            result = xmlNodes.Item(0).InnerText
        End If
        ' Returns either the text of the first matching descendant or an empty string.
        Return result
    End Function

    ''' <summary>
    ''' 指定位置の子要素の値を取得する
    ''' </summary>
    ''' <remarks></remarks>
    Private Function getChildText(ByVal node As Xml.XmlNode, ByVal index As Integer) As String
        ' Counts element children only, so pos is an index that skips text, whitespace and comment
        ' nodes.
        Dim pos As Integer = 0
        ' Walks the children in document order, which makes positions depend on the element order
        ' in the file.
        For Each child As Xml.XmlNode In node.ChildNodes
            If child.NodeType = Xml.XmlNodeType.Element Then
                ' Example: children <a/>, whitespace, <b>X</b>, <c/> with index 1 gives "X",
                ' because the whitespace node is never counted.
                If pos = index Then Return child.InnerText
                pos += 1
            End If
        Next
        ' An index past the last element child, or a node with no elements at all, yields an empty
        ' string, so shorter entries fill their missing fields with blanks.
        Return ""
    End Function

    ''' <summary>
    ''' ERIRCTの読込みが出来るか否か
    ''' </summary>
    ''' <param name="rootNode"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function canImport( _
        ByVal rootNode As Xml.XmlElement) As Boolean
        ' Stays False unless every check below passes.
        Dim result As Boolean = False
        '
        Const NOTICE_HEADER As String = "データがありません。"
        '
        Dim hasError As Boolean = False

        ' Reused for each tag lookup in turn; its contents are only meaningful right after each
        ' assignment.
        Dim xmlNodes As Xml.XmlNodeList
        ' Kept apart from xmlNodes so that each page check can begin again from the first building
        ' node.
        Dim buildingNodes As Xml.XmlNodeList
        Dim xmlElement As Xml.XmlElement

        '基本情報
        xmlNodes = rootNode.GetElementsByTagName("基本情報")
        ' A file without 基本情報 is rejected before anything else is looked at.
        If xmlNodes.Count = 0 Then
            MessageBox.Show(Root.MainWindow, NOTICE_HEADER, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            hasError = True
        End If
        If hasError = False Then
            '確認申請書_建築物
            buildingNodes = rootNode.GetElementsByTagName("確認申請書_建築物")
            ' Without at least one 確認申請書_建築物, transferValue's buildingNodes.Item(0) would be
            ' Nothing, so the import is refused here.
            If buildingNodes.Count = 0 Then
                MessageBox.Show(Root.MainWindow, NOTICE_HEADER, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                hasError = True
            End If
            '
            If hasError = False Then
                '第一面
                xmlElement = buildingNodes.Item(0)
                ' 第一面 is optional: if it is absent, this check passes without requiring 申請者.
                xmlNodes = xmlElement.GetElementsByTagName("第一面")
                If xmlNodes.Count > 0 Then
                    ' The search for 申請者 runs over the whole first building element, not only
                    ' inside 第一面.
                    xmlNodes = xmlElement.GetElementsByTagName("申請者")
                    If xmlNodes.Count = 0 Then
                        MessageBox.Show(Root.MainWindow, NOTICE_HEADER, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        hasError = True
                    End If
                End If
            End If
            '第二面
            If hasError = False Then
                ' Each page check resets to the first building element, because the 第一面 check
                ' above left xmlElement pointing at it.
                xmlElement = buildingNodes.Item(0)
                xmlNodes = xmlElement.GetElementsByTagName("第二面")
                ' An absent 第二面 skips all five checks below; transferValue uses the same Count > 0
                ' test and skips that page too.
                If xmlNodes.Count > 0 Then
                    ' From here on, the searches are limited to the first 第二面 element.
                    xmlElement = xmlNodes.Item(0)
                    '
                    If hasError = False Then
                        ' Each role element must appear somewhere under 第二面; missing child fields
                        ' inside it are allowed and later become empty strings.
                        xmlNodes = xmlElement.GetElementsByTagName("建築主")
                        If xmlNodes.Count = 0 Then
                            MessageBox.Show(Root.MainWindow, NOTICE_HEADER, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            hasError = True
                        End If
                    End If
                    '
                    If hasError = False Then
                        xmlNodes = xmlElement.GetElementsByTagName("代理者")
                        If xmlNodes.Count = 0 Then
                            MessageBox.Show(Root.MainWindow, NOTICE_HEADER, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            hasError = True
                        End If
                    End If
                    '
                    If hasError = False Then
                        xmlNodes = xmlElement.GetElementsByTagName("設計者")
                        If xmlNodes.Count = 0 Then
                            MessageBox.Show(Root.MainWindow, NOTICE_HEADER, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            hasError = True
                        End If
                    End If
                    '
                    If hasError = False Then
                        ' 工事監理者 is part of the required set for 第二面.
                        xmlNodes = xmlElement.GetElementsByTagName("工事監理者")
                        If xmlNodes.Count = 0 Then
                            MessageBox.Show(Root.MainWindow, NOTICE_HEADER, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            hasError = True
                        End If
                    End If
                    '
                    If hasError = False Then
                        ' Last check for 第二面. Passing it lets the 第三面 checks run.
                        xmlNodes = xmlElement.GetElementsByTagName("工事施工者")
                        If xmlNodes.Count = 0 Then
                            MessageBox.Show(Root.MainWindow, NOTICE_HEADER, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            hasError = True
                        End If
                    End If
                End If
            End If
            '第三面
            If hasError = False Then
                ' Starts again from the first building element, since xmlElement now points at
                ' 第二面.
                xmlElement = buildingNodes.Item(0)
                xmlNodes = xmlElement.GetElementsByTagName("第三面")
                ' An absent 第三面 skips these checks, so a file without that page is still accepted.
                If xmlNodes.Count > 0 Then
                    xmlElement = xmlNodes.Item(0)
                    '地名地番
                    If hasError = False Then
                        ' Each required element under 第三面 only has to exist. Its content is not
                        ' validated, and transferValue copies it as text.
                        xmlNodes = xmlElement.GetElementsByTagName("地名地番")
                        If xmlNodes.Count = 0 Then
                            MessageBox.Show(Root.MainWindow, NOTICE_HEADER, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            hasError = True
                        End If
                    End If
                    '住居表示
                    If hasError = False Then
                        xmlNodes = xmlElement.GetElementsByTagName("住居表示")
                        If xmlNodes.Count = 0 Then
                            MessageBox.Show(Root.MainWindow, NOTICE_HEADER, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            hasError = True
                        End If
                    End If
                    '主要用途
                    If hasError = False Then
                        xmlNodes = xmlElement.GetElementsByTagName("主要用途")
                        If xmlNodes.Count = 0 Then
                            MessageBox.Show(Root.MainWindow, NOTICE_HEADER, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            hasError = True
                        End If
                    End If
                    '延べ面積
                    If hasError = False Then
                        ' 延べ面積 must exist, but its 延べ面積_合計 child is not checked; if that child is
                        ' missing, transferValue stores an empty string.
                        xmlNodes = xmlElement.GetElementsByTagName("延べ面積")
                        If xmlNodes.Count = 0 Then
                            MessageBox.Show(Root.MainWindow, NOTICE_HEADER, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            hasError = True
                        End If
                    End If
                    '工事完了予定年月日
                    If hasError = False Then
                        ' 工事完了予定年月日 is searched under 第三面 here. transferValue reads it with a
                        ' descendant search from the same element.
                        xmlNodes = xmlElement.GetElementsByTagName("工事完了予定年月日")
                        If xmlNodes.Count = 0 Then
                            MessageBox.Show(Root.MainWindow, NOTICE_HEADER, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            hasError = True
                        End If
                    End If
                End If
            End If
        End If
        '
        result = Not (hasError) 'エラーがないならtrue
        ' Example: a file with 基本情報 and a building that has only 第一面 and 申請者 passes, because the
        ' 第二面 and 第三面 checks are skipped.
        Return result
    End Function

    ''' <summary>
    '''  Xmlデータを随所に転送する
    ''' </summary>
    ''' <param name="rootNode"></param>
    ''' <remarks></remarks>
    Private Sub transferValue(ByVal rootNode As Xml.XmlElement)

        ' Writes into the same active document that clearCommon just emptied, so any value not set
        ' here stays blank.
        Dim doc As DocumentObjects.Document = Root.ActiveDocument

        '一時変数
        Dim isSkip As Boolean = False
        ' Holds each looked-up value between the XML read and the matching SetValue call.
        Dim temp As String = ""

        Dim xmlNodes As Xml.XmlNodeList
        Dim buildingNodes As Xml.XmlNodeList
        Dim xmlElements As Xml.XmlElement

        ' Loop counter shared by the 申請者 and 建築主 loops; the designer and contractor loops use
        ' their own cnt2.
        Dim cnt As Integer

        '基本情報
        xmlNodes = rootNode.GetElementsByTagName("基本情報")
        ' Must be called only after canImport returned True, which guarantees that Item(0) of 基本情報
        ' exists.
        If isSkip = False Then
            '物件名
            temp = getXmlContentsByElement(xmlNodes.Item(0), "物件名")
            ' The property name becomes an empty string when 物件名 is missing under 基本情報.
            doc.Properties.SubjectName = temp
        End If
        '
        If isSkip = False Then
            ' The same search canImport used, so Item(0) below refers to the building element that
            ' was checked.
            buildingNodes = rootNode.GetElementsByTagName("確認申請書_建築物")
            If isSkip = False Then
                '第一面
                xmlElements = buildingNodes.Item(0)
                ' If several buildings are present, only the first is read.
                xmlNodes = xmlElements.GetElementsByTagName("第一面")
                ' Item(0) of an empty list is Nothing, and the IsNothing test below turns a
                ' missing 第一面 into a skip.
                xmlElements = xmlNodes.Item(0)
                If isSkip = False AndAlso Not IsNothing(xmlElements) Then
                    '申請者
                    xmlNodes = xmlElements.GetElementsByTagName("申請者")
                    ' 申請者 is searched inside 第一面. An absent element gives Nothing, and the helper
                    ' then returns an empty string.
                    temp = getXmlContentsByElement(xmlNodes.Item(0), "会社名")
                    doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者_会社名, temp)
                    '
                    temp = getXmlContentsByElement(xmlNodes.Item(0), "氏名")
                    doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者_氏名, temp)

                    'その他の申請者
                    Dim xn As Xml.XmlNodeList = rootNode.SelectNodes("//確認申請書_建築物/第一面/その他の申請者")
                    ' The XPath searches the whole document, not just the first building. Every
                    ' match writes to the same three slots, so the last match's values are the
                    ' ones kept.
                    For Each node As Xml.XmlNode In xn
                        ' At most three children per match are read, and they go to slots 1 to 3;
                        ' any further children are ignored.
                        For cnt = 0 To 2
                            ' ChildNodes indexes every node type, including text and whitespace,
                            ' and returns Nothing past the end. Fewer than three children simply
                            ' leave the later slots as cleared.
                            Dim cn As Xml.XmlNode = node.ChildNodes(cnt)
                            If Not IsNothing(cn) Then
                                ' Inside each entry, element 0 is not read: element 1 becomes the
                                ' company name and element 2 the person's name.
                                Dim kaisya As String = getChildText(cn, 1)
                                Dim simei As String = getChildText(cn, 2)
                                ' The child position selects the slot. Example: cnt 1 writes to
                                ' the 申請者2 keys.
                                Select Case cnt
                                    Case 0
                                        doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者1_会社名, kaisya)
                                        doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者1_氏名, simei)
                                    Case 1
                                        doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者2_会社名, kaisya)
                                        doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者2_氏名, simei)
                                    Case 2
                                        doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者3_会社名, kaisya)
                                        doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者3_氏名, simei)
                                End Select
                            End If
                        Next
                    Next
                End If
            End If

            '第二面
            If isSkip = False Then
                ' Resets to the first building element, since xmlElements still points at 第一面.
                xmlElements = buildingNodes.Item(0)
                xmlNodes = xmlElements.GetElementsByTagName("第二面")
                ' A missing 第二面 skips the building owner, agent, designer and contractor blocks
                ' together.
                If xmlNodes.Count > 0 Then
                    ' Every role lookup below searches under this first 第二面 element.
                    xmlElements = xmlNodes.Item(0)
                    If isSkip = False Then
                        '建築主
                        xmlNodes = xmlElements.GetElementsByTagName("建築主")
                        '会社名カナ
                        temp = getXmlContentsByElement(xmlNodes.Item(0), "会社名のフリガナ")
                        ' Each field is written even when empty, so a missing tag results in an
                        ' empty field, which clearCommon had already produced.
                        doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主_会社名カナ, temp)
                        '氏名カナ
                        temp = getXmlContentsByElement(xmlNodes.Item(0), "氏名のフリガナ")
                        doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主_氏名カナ, temp)
                        '会社名
                        temp = getXmlContentsByElement(xmlNodes.Item(0), "会社名")
                        doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主_会社名, temp)
                        '氏名
                        temp = getXmlContentsByElement(xmlNodes.Item(0), "氏名")
                        doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主_氏名, temp)
                        '郵便番号
                        temp = getXmlContentsByElement(xmlNodes.Item(0), "郵便番号")
                        doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主_郵便番号, temp)
                        '都道府県
                        temp = getXmlContentsByElement(xmlNodes.Item(0), "住所_都道府県")
                        doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主_都道府県, temp)
                        '市区郡
                        temp = getXmlContentsByElement(xmlNodes.Item(0), "住所_市区郡")
                        doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主_市区郡, temp)
                        '区町村
                        temp = getXmlContentsByElement(xmlNodes.Item(0), "住所_区町村")
                        doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主_区町村, temp)
                        '番地
                        temp = getXmlContentsByElement(xmlNodes.Item(0), "住所_番地")
                        doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主_番地, temp)
                        '電話番号
                        temp = getXmlContentsByElement(xmlNodes.Item(0), "電話番号")
                        doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主_電話番号, temp)

                        '利用関係
                        temp = getXmlContentsByElement(xmlNodes.Item(0), "利用関係")
                        ' 利用関係 is the last key of the owner range that clearCommon empties, and it
                        ' is refilled from here.
                        doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主_利用関係, temp)

                        'その他の建築主 'Select.NodesでxmlNodeListが返ってくる
                        Dim xn As Xml.XmlNodeList = rootNode.SelectNodes("//確認申請書_建築物/第二面/その他の建築主")
                        ' As with other applicants, every match in the document writes into slots
                        ' 1 to 3, and later matches overwrite earlier ones.
                        For Each node As Xml.XmlNode In xn
                            For cnt = 0 To 2
                                ' ChildNodes counts all node types, so only the first three child
                                ' nodes of any kind are considered for the three slots.
                                Dim cn As Xml.XmlNode = node.ChildNodes(cnt)
                                If Not IsNothing(cn) Then
                                    ' Positions come from getChildText and count elements only: 1
                                    ' company kana, 2 name kana, 3 company, 4 name, 5 postal code,
                                    ' 6 prefecture, 7 city, 8 ward or town, 9 lot number, 10
                                    ' phone.
                                    Dim kana As String = getChildText(cn, 1)
                                    Dim ka As String = getChildText(cn, 2)
                                    Dim cp As String = getChildText(cn, 3)
                                    Dim c As String = getChildText(cn, 4)
                                    Dim yu As String = getChildText(cn, 5)
                                    ' Brackets are needed because To is a reserved word in Visual
                                    ' Basic.
                                    Dim [to] As String = getChildText(cn, 6)
                                    Dim shi As String = getChildText(cn, 7)
                                    Dim ku As String = getChildText(cn, 8)
                                    Dim ch As String = getChildText(cn, 9)
                                    Dim de As String = getChildText(cn, 10)
                                    ' Example: the second child node (cnt 1) with eleven element
                                    ' children fills all ten 建築主2 keys; with only five children,
                                    ' the fields from postal code on become empty.
                                    Select Case cnt
                                        Case 0
                                            ' The variable order does not match the key order: cp
                                            ' goes to 会社名 and ka to 氏名カナ, following the positions
                                            ' read above.
                                            doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主1_会社名カナ, kana)
                                            doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主1_会社名, cp)
                                            doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主1_氏名カナ, ka)
                                            doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主1_氏名, c)
                                            doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主1_郵便番号, yu)
                                            doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主1_都道府県, [to])
                                            doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主1_市区郡, shi)
                                            doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主1_区町村, ku)
                                            doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主1_番地, ch)
                                            doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主1_電話番号, de)
                                        Case 1
                                            doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主2_会社名カナ, kana)
                                            doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主2_会社名, cp)
                                            doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主2_氏名カナ, ka)
                                            doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主2_氏名, c)
                                            doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主2_郵便番号, yu)
                                            doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主2_都道府県, [to])
                                            doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主2_市区郡, shi)
                                            doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主2_区町村, ku)
                                            doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主2_番地, ch)
                                            doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主2_電話番号, de)
                                        Case 2
                                            doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主3_会社名カナ, kana)
                                            doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主3_会社名, cp)
                                            doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主3_氏名カナ, ka)
                                            doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主3_氏名, c)
                                            doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主3_郵便番号, yu)
                                            doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主3_都道府県, [to])
                                            doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主3_市区郡, shi)
                                            doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主3_区町村, ku)
                                            doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主3_番地, ch)
                                            doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主3_電話番号, de)
                                    End Select
                                End If
                            Next
                        Next

                    End If
                    If isSkip = False Then
                        '代理者
                        xmlNodes = xmlElements.GetElementsByTagName("代理者")
                        ' The agent's address tags begin with 所在地_, not 住所_ as the owner's do, so
                        ' the tag names here differ even where the document keys match.
                        temp = getXmlContentsByElement(xmlNodes.Item(0), "建築士事務所名_事務所名")
                        doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_代理者_会社名, temp)
                        '
                        temp = getXmlContentsByElement(xmlNodes.Item(0), "氏名")
                        doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_代理者_氏名, temp)
                        '郵便番号
                        temp = getXmlContentsByElement(xmlNodes.Item(0), "郵便番号")
                        doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_代理者_郵便番号, temp)
                        '都道府県
                        temp = getXmlContentsByElement(xmlNodes.Item(0), "所在地_都道府県")
                        doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_代理者_都道府県, temp)
                        '市区郡
                        temp = getXmlContentsByElement(xmlNodes.Item(0), "所在地_市区郡")
                        doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_代理者_市区郡, temp)
                        '区町村
                        temp = getXmlContentsByElement(xmlNodes.Item(0), "所在地_区町村")
                        doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_代理者_区町村, temp)
                        '番地
                        temp = getXmlContentsByElement(xmlNodes.Item(0), "所在地_番地")
                        doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_代理者_番地, temp)
                        '電話番号
                        temp = getXmlContentsByElement(xmlNodes.Item(0), "電話番号")
                        doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_代理者_電話番号, temp)

                    End If
                    If isSkip = False Then
                        '設計者
                        xmlNodes = xmlElements.GetElementsByTagName("設計者")
                        temp = getXmlContentsByElement(xmlNodes.Item(0), "資格_種別")
                        doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者_建築士資格, temp)
                        ' The tag 資格_建設業許可 is stored under the 建築士登録 key.
                        temp = getXmlContentsByElement(xmlNodes.Item(0), "資格_建設業許可")
                        doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者_建築士登録, temp)
                        temp = getXmlContentsByElement(xmlNodes.Item(0), "資格_登録番号")
                        doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者_建築士登録番号, temp)
                        temp = getXmlContentsByElement(xmlNodes.Item(0), "氏名")
                        doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者_氏名, temp)
                        ' The office name goes into the designer company key.
                        temp = getXmlContentsByElement(xmlNodes.Item(0), "建築士事務所名_事務所名")
                        doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者_会社名, temp)
                        temp = getXmlContentsByElement(xmlNodes.Item(0), "郵便番号")
                        doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者_郵便番号, temp)
                        temp = getXmlContentsByElement(xmlNodes.Item(0), "所在地_都道府県")
                        doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者_都道府県, temp)
                        temp = getXmlContentsByElement(xmlNodes.Item(0), "所在地_市区郡")
                        doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者_市区郡, temp)
                        temp = getXmlContentsByElement(xmlNodes.Item(0), "所在地_区町村")
                        doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者_区町村, temp)
                        temp = getXmlContentsByElement(xmlNodes.Item(0), "所在地_番地")
                        doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者_番地, temp)
                        temp = getXmlContentsByElement(xmlNodes.Item(0), "電話番号")
                        doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者_電話番号, temp)


                        'その他の設計者
                        Dim xn As Xml.XmlNodeList = rootNode.SelectNodes("//確認申請書_建築物/第二面/その他の設計者")
                        ' Every その他の設計者 match writes to designer slots 1 to 3, so only the last
                        ' match survives.
                        For Each node As Xml.XmlNode In xn
                            Dim cnt2 As Integer = 0
                            ' Reads up to three child nodes, of any node type, per match, one for
                            ' each designer slot.
                            For cnt2 = 0 To 2
                                Dim cn As Xml.XmlNode = node.ChildNodes(cnt2)
                                If Not IsNothing(cn) Then
                                    ' Element positions: 1 qualification, 2 registration, 3
                                    ' registration number, 4 name, 8 company, 9 postal code, 10
                                    ' prefecture, 11 city, 12 ward or town, 13 lot number, 14
                                    ' phone.
                                    Dim sikaku As String = getChildText(cn, 1)
                                    Dim kentiku As String = getChildText(cn, 2)
                                    ' Brackets let the reserved word Not be used as a variable
                                    ' name.
                                    Dim [NoT] As String = getChildText(cn, 3)
                                    Dim simei As String = getChildText(cn, 4)
                                    Dim jimusyoSikaku As String = getChildText(cn, 5)
                                    Dim jimusyoTouroku As String = getChildText(cn, 6)
                                    Dim jimusyoNoT As String = getChildText(cn, 7)
                                    Dim kaisya As String = getChildText(cn, 8)
                                    Dim yuubin As String = getChildText(cn, 9)
                                    Dim todoshuken As String = getChildText(cn, 10)
                                    Dim shikutyouson As String = getChildText(cn, 11)
                                    Dim ku As String = getChildText(cn, 12)
                                    Dim banti As String = getChildText(cn, 13)
                                    Dim denwa As String = getChildText(cn, 14)

                                    ' Example: cnt2 0 writes the 設計者1 keys. Positions 5 to 7 are
                                    ' read above, but no key receives them.
                                    Select Case cnt2
                                        Case 0
                                            doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者1_建築士資格, sikaku)
                                            doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者1_建築士登録, kentiku)
                                            doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者1_建築士登録番号, [NoT])
                                            doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者1_会社名, kaisya)
                                            doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者1_氏名, simei)
                                            doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者1_郵便番号, yuubin)
                                            doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者1_都道府県, todoshuken)
                                            doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者1_市区郡, shikutyouson)
                                            doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者1_区町村, ku)
                                            doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者1_番地, banti)
                                            doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者1_電話番号, denwa)
                                        Case 1
                                            doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者2_建築士資格, sikaku)
                                            doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者2_建築士登録, kentiku)
                                            doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者2_建築士登録番号, [NoT])
                                            doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者2_会社名, kaisya)
                                            doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者2_氏名, simei)
                                            doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者2_郵便番号, yuubin)
                                            doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者2_都道府県, todoshuken)
                                            doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者2_市区郡, shikutyouson)
                                            doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者2_区町村, ku)
                                            doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者2_番地, banti)
                                            doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者2_電話番号, denwa)
                                        Case 2
                                            doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者3_建築士資格, sikaku)
                                            doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者3_建築士登録, kentiku)
                                            doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者3_建築士登録番号, [NoT])
                                            doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者3_会社名, kaisya)
                                            doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者3_氏名, simei)
                                            doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者3_郵便番号, yuubin)
                                            doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者3_都道府県, todoshuken)
                                            doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者3_市区郡, shikutyouson)
                                            doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者3_区町村, ku)
                                            doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者3_番地, banti)
                                            doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者3_電話番号, denwa)
                                    End Select
                                End If
                            Next
                        Next

                    End If
                    If isSkip = False Then
                        '工事施工者
                        xmlNodes = xmlElements.GetElementsByTagName("工事施工者")
                        temp = getXmlContentsByElement(xmlNodes.Item(0), "氏名")
                        doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者_氏名, temp)
                        ' The permit and number fields come from the 営業所名_ tags, not from a 資格_
                        ' group as for the designer.
                        temp = getXmlContentsByElement(xmlNodes.Item(0), "営業所名_建設業許可")
                        doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者_許可登録, temp)
                        temp = getXmlContentsByElement(xmlNodes.Item(0), "営業所名_登録番号")
                        doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者_許可登録番号, temp)
                        ' The office name becomes the contractor company name.
                        temp = getXmlContentsByElement(xmlNodes.Item(0), "営業所名_営業所名")
                        doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者_会社名, temp)
                        temp = getXmlContentsByElement(xmlNodes.Item(0), "郵便番号")
                        doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者_郵便番号, temp)
                        temp = getXmlContentsByElement(xmlNodes.Item(0), "所在地_都道府県")
                        doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者_都道府県, temp)
                        temp = getXmlContentsByElement(xmlNodes.Item(0), "所在地_市区郡")
                        doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者_市区郡, temp)
                        temp = getXmlContentsByElement(xmlNodes.Item(0), "所在地_区町村")
                        doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者_区町村, temp)
                        temp = getXmlContentsByElement(xmlNodes.Item(0), "所在地_番地")
                        doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者_番地, temp)
                        temp = getXmlContentsByElement(xmlNodes.Item(0), "電話番号")
                        doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者_電話番号, temp)

                        'その他の工事施工者(その他の建築主と同じようにする)
                        Dim xm As Xml.XmlNodeList = rootNode.SelectNodes("//確認申請書_建築物/第二面/その他の工事施工者")
                        ' Same pattern as the other roles: every match writes to contractor slots
                        ' 1 to 3, and the last one wins.
                        For Each node As Xml.XmlNode In xm
                            Dim cnt2 As Integer = 0
                            For cnt2 = 0 To 2
                                Dim cn As Xml.XmlNode = node.ChildNodes(cnt2)
                                If Not IsNothing(cn) Then
                                    ' Element positions: 1 name, 2 permit, 3 permit number, 4
                                    ' company, 5 postal code, 6 prefecture, 7 city, 8 ward or
                                    ' town, 9 lot number, 10 phone.
                                    Dim ko_simei As String = getChildText(cn, 1)
                                    Dim ko_kokyo As String = getChildText(cn, 2)
                                    Dim ko_NoT As String = getChildText(cn, 3)
                                    Dim ko_kaisya As String = getChildText(cn, 4)
                                    Dim ko_yuubin As String = getChildText(cn, 5)
                                    Dim ko_todoshu As String = getChildText(cn, 6)
                                    Dim ko_shikutyouson As String = getChildText(cn, 7)
                                    Dim ko_ku As String = getChildText(cn, 8)
                                    Dim ko_banti As String = getChildText(cn, 9)
                                    Dim ko_denwa As String = getChildText(cn, 10)

                                    ' Example: with children at positions 0 and 1 only (cnt2 0 and
                                    ' 1), slots 1 and 2 are written and slot 3 stays cleared.
                                    Select Case cnt2
                                        Case 0
                                            doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者1_氏名, ko_simei)
                                            doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者1_許可登録, ko_kokyo)
                                            doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者1_許可登録番号, ko_NoT)
                                            doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者1_会社名, ko_kaisya)
                                            doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者1_郵便番号, ko_yuubin)
                                            doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者1_都道府県, ko_todoshu)
                                            doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者1_市区郡, ko_shikutyouson)
                                            doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者1_区町村, ko_ku)
                                            doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者1_番地, ko_banti)
                                            doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者1_電話番号, ko_denwa)
                                        Case 1
                                            doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者2_氏名, ko_simei)
                                            doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者2_許可登録, ko_kokyo)
                                            doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者2_許可登録番号, ko_NoT)
                                            doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者2_会社名, ko_kaisya)
                                            doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者2_郵便番号, ko_yuubin)
                                            doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者2_都道府県, ko_todoshu)
                                            doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者2_市区郡, ko_shikutyouson)
                                            doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者2_区町村, ko_ku)
                                            doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者2_番地, ko_banti)
                                            doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者2_電話番号, ko_denwa)
                                        Case 2
                                            doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者3_氏名, ko_simei)
                                            doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者3_許可登録, ko_kokyo)
                                            doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者3_許可登録番号, ko_NoT)
                                            doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者3_会社名, ko_kaisya)
                                            doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者3_郵便番号, ko_yuubin)
                                            doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者3_都道府県, ko_todoshu)
                                            doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者3_市区郡, ko_shikutyouson)
                                            doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者3_区町村, ko_ku)
                                            doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者3_番地, ko_banti)
                                            doc.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者3_電話番号, ko_denwa)
                                    End Select
                                End If
                            Next
                        Next

                    End If
                End If
            End If

            '第三面
            If isSkip = False Then
                ' Starts again from the first building element, because xmlElements now points at
                ' 第二面.
                xmlElements = buildingNodes.Item(0)
                xmlNodes = xmlElements.GetElementsByTagName("第三面")
                ' A missing 第三面 leaves every overview field empty after Overview.ClearAll, apart
                ' from those already set above.
                If xmlNodes.Count > 0 Then
                    '新築等のとき
                    temp = getXmlContentsByElement(xmlNodes.Item(0), "工事完了予定年月日")
                    doc.Overview.SetValue(DocumentObjects.DocumentOverviewKeys.新築竣工時期, temp)
                    ' The template's separate year and month fields are blanked each time the
                    ' completion text is set, so only the imported text value remains.
                    doc.TemplateDesign.SetValue(DocumentObjects.DocumentDesignKeys.第三面_新築竣工時期_年, "")
                    doc.TemplateDesign.SetValue(DocumentObjects.DocumentDesignKeys.第三面_新築竣工時期_月, "")

                    ' From here on, the lookups are limited to the first 第三面 element.
                    xmlElements = xmlNodes.Item(0)
                    '地名地番
                    xmlNodes = xmlElements.GetElementsByTagName("地名地番")
                    ' The location tags here carry no 所在地_ or 住所_ prefix; each is looked up inside
                    ' 地名地番.
                    temp = getXmlContentsByElement(xmlNodes.Item(0), "都道府県")
                    doc.Overview.SetValue(DocumentObjects.DocumentOverviewKeys.地名都道府県, temp)
                    '市区郡
                    temp = getXmlContentsByElement(xmlNodes.Item(0), "市区郡")
                    doc.Overview.SetValue(DocumentObjects.DocumentOverviewKeys.地名市区郡, temp)
                    '区町村
                    temp = getXmlContentsByElement(xmlNodes.Item(0), "区町村")
                    doc.Overview.SetValue(DocumentObjects.DocumentOverviewKeys.地名区町村, temp)
                    '番地
                    temp = getXmlContentsByElement(xmlNodes.Item(0), "番地")
                    doc.Overview.SetValue(DocumentObjects.DocumentOverviewKeys.地名番地, temp)

                    '延べ面積
                    '(床面積の合計)
                    xmlNodes = xmlElements.GetElementsByTagName("延べ面積")
                    ' Only the total under 延べ面積 is imported; any other children of it are ignored.
                    temp = getXmlContentsByElement(xmlNodes.Item(0), "延べ面積_合計")
                    doc.Overview.SetValue(DocumentObjects.DocumentOverviewKeys.延べ面積, temp)

                    '建築物の高さ等
                    xmlNodes = xmlElements.GetElementsByTagName("建築物の高さ等")
                    '階数(地上)
                    temp = getXmlContentsByElement(xmlNodes.Item(0), "階数_地上_申請に係る建築物")
                    ' Floor counts are stored as text, exactly as they appear in the file.
                    doc.Overview.SetValue(DocumentObjects.DocumentOverviewKeys.地上, temp)
                    '階数(地下)
                    temp = getXmlContentsByElement(xmlNodes.Item(0), "階数_地下_申請に係る建築物")
                    doc.Overview.SetValue(DocumentObjects.DocumentOverviewKeys.地下, temp)
                    '構造 用途の方の構造
                    temp = getXmlContentsByElement(xmlNodes.Item(0), "構造_主要")
                    ' The raw structure text passes through
                    ' WELDATIAConstants.ImportStructureConvert before it is stored, and the
                    ' partial structure below is treated the same way.
                    temp = WELDATIA.WELDATIAConstants.ImportStructureConvert(temp)
                    doc.Overview.SetValue(DocumentObjects.DocumentOverviewKeys.構造, temp)
                    '一部
                    temp = getXmlContentsByElement(xmlNodes.Item(0), "構造_一部")
                    ' The partial structure goes through the same conversion before it is written
                    ' to the 一部 key.
                    temp = WELDATIA.WELDATIAConstants.ImportStructureConvert(temp)
                    doc.Overview.SetValue(DocumentObjects.DocumentOverviewKeys.一部, temp)
                End If
            End If

        End If

    End Sub


End Class
End Namespace
