' Copies the contents of a user-chosen .eriene XML file into the active document's overview and
' application-summary fields. Click asks for confirmation and then calls importFromEriene. That
' method loads the file and runs canImport, which checks for required elements and reports the
' first one missing. Only if every check passes does clearCommon wipe the target field ranges,
' after which transferValue writes the new values. getXmlContentsByElement supplies each value as
' the text of the first matching descendant, and GetPref, GetCountyCity and ChkCity_ICHI split
' free-form addresses into prefecture, city or county, and remainder. Every method reads and
' writes Root.ActiveDocument at the moment it runs.
Imports System.Xml
Imports Belsara.Utilitys.XmlTools

Namespace CommandObjects
    ''' <summary>
    ''' 省エネ計画書物件読込コマンドクラス
    ''' </summary>
    ''' <remarks></remarks>
    Public Class ERIENECommand
        Inherits CommandObjects.Command

        Protected _document As DocumentObjects.Document = Nothing

#Region "コンストラクタ"
        ''' <summary>
        ''' コンストラクタ
        ''' </summary>
        ''' <param name="ownerCollection">所有しているコマンドコレクションクラス</param>
        Public Sub New(ByVal ownerCollection As Commands, ByVal image As Image)
            ' Both arguments go straight to the base Command constructor; nothing else is
            ' initialised here.
            MyBase.New(ownerCollection, image)
        End Sub
#End Region

#Region "プロパティ"

        ''' <summary>
        ''' コマンドを実行する文字列を示します。
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Overrides ReadOnly Property Text() As String
            Get
                ' A constant caption, so every instance reports the same text.
                Return "省エネ計画書物件読込"
            End Get
        End Property

        ''' <summary>
        ''' コマンドが使用可能かどうかを示します。
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Overrides ReadOnly Property Enabled() As Boolean
            Get
                ' The command is never disabled; whether it can be reached at all is decided only
                ' by Visible.
                Return True
            End Get
        End Property

        ''' <summary>
        ''' コマンドが表示可能かどうかを示します。
        ''' </summary>
        ''' <value></value>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Overrides ReadOnly Property Visible() As Boolean
            Get
                ' Defaults to hidden, so a missing main window yields False instead of a null
                ' dereference on MenuMode.
                Dim Result As Boolean = False
                If Not IsNothing(Root.MainWindow) Then
                    ' The command is shown only in the Basic menu mode; any other MenuModeKeys
                    ' value hides it.
                    If Root.MainWindow.MenuMode = WELDATIA.MainWindow.MenuModeKeys.Basic Then
                        Result = True
                    End If
                End If

                Return Result
            End Get
        End Property
#End Region

#Region "コマンドの実行"

        ''' <summary>
        ''' コマンドの実行
        ''' </summary>
        ''' <remarks></remarks>
        Public Overrides Sub Click()
            ' Only OK continues. Cancel or closing the box leaves the document and the page
            ' exactly as they were.
            If MessageBox.Show("転用可能なデータを読み込んでよろしいですか？", "確認", MessageBoxButtons.OKCancel) = Windows.Forms.DialogResult.OK Then
                importFromEriene()
            End If
        End Sub

        ''' <summary>
        ''' eCS/eCS-Liteのファイルから読み込み
        ''' </summary>
        ''' <remarks></remarks>
        Private Sub importFromEriene()
            ' Stays "" when the dialog is cancelled, and the length test below then skips loading,
            ' clearing and the page refresh.
            Dim fileName As String = ""

            Dim openFileDlg As New OpenFileDialog
            ' The dialog opens in the configured current folder and lists only *.eriene files; the
            ' chosen path is not written back to AppConfig here.
            openFileDlg.InitialDirectory = Root.AppConfig.CurrentFolderPath
            openFileDlg.Filter = "erieneファイル (*.eriene)|*.eriene"
            If openFileDlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
                fileName = openFileDlg.FileName
            End If

            ' The dialog is released as soon as the name has been captured, before any XML work or
            ' message boxes.
            openFileDlg.Dispose()
            openFileDlg = Nothing

            If fileName.Length <> 0 Then
                'XMLファイルの読込
                Dim xmlDoc As XmlDocument = CreateXmlDocument()
                ' With no resolver, Load does not fetch external DTDs or entities that the file
                ' refers to, so only the chosen file itself is read.
                xmlDoc.XmlResolver = Nothing
                ' A file that is not well-formed XML is reported before anything in the document
                ' has been cleared.
                Try
                    ' Only XmlException is handled here. Other failures from Load, such as a
                    ' missing or locked file, are not caught in this method.
                    xmlDoc.Load(fileName)
                Catch ex As XmlException
                    ' The parser's own message is shown with the main window as owner, and the
                    ' method returns before the page refresh.
                    MessageBox.Show(Root.MainWindow, ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Return
                End Try

                ' All later lookups go through GetElementsByTagName or a // XPath from this root,
                ' so element names are matched at any depth, not only as direct children.
                Dim rootNode As XmlElement = xmlDoc.DocumentElement

                '取り込みが可能か調べる
                If canImport(rootNode) Then

                    '共通項目をクリア
                    clearCommon()

                    ' transferValue runs only after clearCommon, so fields with no counterpart in
                    ' the file end up blank instead of keeping earlier values. When canImport
                    ' fails, nothing is cleared or written, but the page is still refreshed.
                    transferValue(rootNode)
                End If

                'メイン画面の再表示
                Root.ActiveWorkPage.RefreshPage()
            End If
        End Sub
#End Region

#Region "ヘルパー"
        ''' <summary>
        ''' 共通項目のデータをクリア
        ''' </summary>
        ''' <remarks></remarks>
        Private Sub clearCommon()

            ' Clears whichever document is active at call time, which is the same document
            ' transferValue writes to right afterwards.
            Dim document As DocumentObjects.Document = Root.ActiveDocument

            ' Empties every overview field, so overview values that transferValue does not reach,
            ' such as storey counts when 建築物の階数 is missing, are left cleared.
            document.Overview.ClearAll()
            ' Each RangeClear call is given the first and last key of one group. A new key added
            ' to a group must lie within those bounds in DocumentApplicationSummaryKeys for an
            ' import to clear it.
            document.ApplicationSummary.RangeClear(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者_会社名カナ, DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者_電話番号)
            document.ApplicationSummary.RangeClear(DocumentObjects.DocumentApplicationSummaryKeys.設計_代理者_会社名カナ, DocumentObjects.DocumentApplicationSummaryKeys.設計_代理者_電話番号)
            document.ApplicationSummary.RangeClear(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主_会社名カナ, DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主_利用関係)
            ' Unlike the other person groups, the designer range starts at 建築士資格 rather than
            ' 会社名カナ, matching the first designer field that transferValue writes.
            document.ApplicationSummary.RangeClear(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者_建築士資格, DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者_電話番号)
            document.ApplicationSummary.RangeClear(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者_会社名カナ, DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者_電話番号)
            ' This range covers 設計_備考1 to 設計_備考3, which transferValue fills from 備考, and runs on
            ' to 設計_補助活用.
            document.ApplicationSummary.RangeClear(DocumentObjects.DocumentApplicationSummaryKeys.設計_備考1, DocumentObjects.DocumentApplicationSummaryKeys.設計_補助活用)
            ' The four numbered applicant ranges match the four slots, 0 to 3, that transferValue
            ' fills from その他の申請者.
            document.ApplicationSummary.RangeClear(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者1_会社名カナ, DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者1_電話番号)
            document.ApplicationSummary.RangeClear(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者2_会社名カナ, DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者2_電話番号)
            document.ApplicationSummary.RangeClear(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者3_会社名カナ, DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者3_電話番号)
            document.ApplicationSummary.RangeClear(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者4_会社名カナ, DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者4_電話番号)
            document.ApplicationSummary.RangeClear(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者_その他必要な事項等1, DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者_その他必要な事項等3)
            ' Owners 1 to 3 and designers 1 to 3 are refilled by transferValue. The contractor
            ' groups and the その他必要な事項等 ranges are only cleared, because transferValue writes none
            ' of them.
            document.ApplicationSummary.RangeClear(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主1_会社名カナ, DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主1_電話番号)
            document.ApplicationSummary.RangeClear(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主2_会社名カナ, DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主2_電話番号)
            document.ApplicationSummary.RangeClear(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主3_会社名カナ, DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主3_電話番号)
            document.ApplicationSummary.RangeClear(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主_その他必要な事項等1, DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主_その他必要な事項等3)
            document.ApplicationSummary.RangeClear(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者1_建築士資格, DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者1_電話番号)
            document.ApplicationSummary.RangeClear(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者2_建築士資格, DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者2_電話番号)
            document.ApplicationSummary.RangeClear(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者3_建築士資格, DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者3_電話番号)
            document.ApplicationSummary.RangeClear(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者_その他必要な事項等1, DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者_その他必要な事項等3)
            document.ApplicationSummary.RangeClear(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者1_会社名カナ, DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者1_電話番号)
            document.ApplicationSummary.RangeClear(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者2_会社名カナ, DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者2_電話番号)
            document.ApplicationSummary.RangeClear(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者3_会社名カナ, DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者3_電話番号)
            document.ApplicationSummary.RangeClear(DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者_その他必要な事項等1, DocumentObjects.DocumentApplicationSummaryKeys.設計_工事施工者_その他必要な事項等3)

        End Sub

        ''' <summary>
        ''' 取り込み可能なファイルか確認
        ''' </summary>
        ''' <param name="rootNode"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Private Function canImport(ByVal rootNode As XmlElement) As Boolean
            ' Set at the first failed check. Every later check is guarded by it, so the user sees
            ' at most one message and the function returns False.
            Dim errFlag As Boolean = False

            ' Only the first 基本情報 found anywhere under the root is examined here and later read by
            ' transferValue.
            Dim nodeList As XmlNodeList = rootNode.GetElementsByTagName("基本情報")
            If nodeList.Count = 0 Then
                'データがありません
                MessageBox.Show(Root.MainWindow, "データがありません。", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                errFlag = True
            End If
            If Not errFlag Then
                'ksOfDoc 「方法が異なっています」 1:eCS-Lite 4:eCS
                Dim ksOfDoc As String = getXmlContentsByElement(nodeList.Item(0), "申請書種別")
                ' A plain string comparison on the untrimmed text. For example, "4" passes, while
                ' "2" or " 1" fails. A missing 申請書種別 gives "" and is rejected with the kind
                ' message, not the no-data message.
                If Not (ksOfDoc = "1" Or ksOfDoc = "4") Then
                    'ファイル種別が異なります
                    MessageBox.Show(Root.MainWindow, "このファイルは区分が異なるデータの為、データ読込は出来ません。", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    errFlag = True
                End If
            End If
            If Not errFlag Then
                ' 計画書 is required, and as with 基本情報 only its first occurrence is used in the
                ' checks below and in transferValue.
                nodeList = rootNode.GetElementsByTagName("計画書")
                If nodeList.Count = 0 Then
                    'データがありません
                    MessageBox.Show(Root.MainWindow, "データがありません。", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    errFlag = True
                End If
                '第一面
                If Not errFlag Then
                    ' Each face check below starts again from this first 計画書.
                    Dim xmlRoot As XmlElement = CType(nodeList.Item(0), XmlElement)
                    ' 第一面 itself is optional; its requirements apply only when it exists.
                    Dim nodeDan1 As XmlNodeList = xmlRoot.GetElementsByTagName("第一面")
                    If nodeDan1.Count > 0 Then
                        ' The 申請者 search runs over the whole first 計画書, not just under 第一面, so an
                        ' 申請者 element anywhere in it satisfies the check.
                        nodeDan1 = xmlRoot.GetElementsByTagName("申請者")
                        If nodeDan1.Count = 0 Then
                            'データがありません
                            MessageBox.Show(Root.MainWindow, "データがありません。", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            errFlag = True
                        End If

                    End If
                End If
                '第二面
                If Not errFlag Then
                    Dim xmlRoot As XmlElement = CType(nodeList.Item(0), XmlElement)
                    ' 第二面 is optional. When present, 建築主, 代理者 and 設計者 must all appear under its
                    ' first occurrence, checked in that order.
                    Dim nodeDan2 As XmlNodeList = xmlRoot.GetElementsByTagName("第二面")
                    If nodeDan2.Count > 0 Then
                        ' The three searches below are limited to the first 第二面, matching where
                        ' transferValue reads them.
                        Dim xmlRoot2 As XmlElement = CType(nodeDan2.Item(0), XmlElement)
                        If Not errFlag Then
                            nodeDan2 = xmlRoot2.GetElementsByTagName("建築主")
                            If nodeDan2.Count = 0 Then
                                'データがありません
                                MessageBox.Show(Root.MainWindow, "データがありません。", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                errFlag = True
                            End If
                        End If
                        If Not errFlag Then
                            nodeDan2 = xmlRoot2.GetElementsByTagName("代理者")
                            If nodeDan2.Count = 0 Then
                                'データがありません
                                MessageBox.Show(Root.MainWindow, "データがありません。", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                errFlag = True
                            End If
                        End If
                        If Not errFlag Then
                            nodeDan2 = xmlRoot2.GetElementsByTagName("設計者")
                            If nodeDan2.Count = 0 Then
                                'データがありません
                                MessageBox.Show(Root.MainWindow, "データがありません。", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                errFlag = True
                            End If
                        End If

                    End If
                End If
                '第三面
                If Not errFlag Then
                    Dim xmlRoot As XmlElement = CType(nodeList.Item(0), XmlElement)
                    ' 第三面 is optional. When present, 地名地番, 敷地面積, 建築面積 and 延べ面積 must all appear
                    ' under its first occurrence.
                    Dim nodeDan3 As XmlNodeList = xmlRoot.GetElementsByTagName("第三面")
                    If nodeDan3.Count > 0 Then
                        Dim xmlRoot3 As XmlElement = CType(nodeDan3.Item(0), XmlElement)
                        If Not errFlag Then
                            nodeDan3 = xmlRoot3.GetElementsByTagName("地名地番")
                            If nodeDan3.Count = 0 Then
                                'データがありません
                                MessageBox.Show(Root.MainWindow, "データがありません。", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                errFlag = True
                            End If
                        End If
                        If Not errFlag Then
                            ' 敷地面積, 建築面積 and 延べ面積 are required here, although transferValue reads
                            ' none of them.
                            nodeDan3 = xmlRoot3.GetElementsByTagName("敷地面積")
                            If nodeDan3.Count = 0 Then
                                'データがありません
                                MessageBox.Show(Root.MainWindow, "データがありません。", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                errFlag = True
                            End If
                        End If
                        If Not errFlag Then
                            nodeDan3 = xmlRoot3.GetElementsByTagName("建築面積")
                            If nodeDan3.Count = 0 Then
                                'データがありません
                                MessageBox.Show(Root.MainWindow, "データがありません。", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                errFlag = True
                            End If
                        End If
                        If Not errFlag Then
                            nodeDan3 = xmlRoot3.GetElementsByTagName("延べ面積")
                            If nodeDan3.Count = 0 Then
                                'データがありません
                                MessageBox.Show(Root.MainWindow, "データがありません。", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                errFlag = True
                            End If
                        End If

                    End If
                End If
            End If
            ' True only when no check above set the flag.
            Return Not errFlag
        End Function

        ''' <summary>
        ''' CSVの内容をチェックシートへコピー
        ''' </summary>
        ''' <param name="rootNode">XmlのDocumentElement</param>
        ''' <remarks></remarks>
        Private Sub transferValue(ByVal rootNode As XmlElement)
            'リンク情報
            Dim document As DocumentObjects.Document = Root.ActiveDocument

            ' errFlag stays False throughout this method, so each block it guards runs in order:
            ' 基本情報, 第一面, 第二面, 第三面.
            Dim errFlag As Boolean = False
            Dim value As String = ""

            '基本情報
            Dim nodeListKihon As XmlNodeList = rootNode.GetElementsByTagName("基本情報")
            If Not errFlag Then
                'ks_bukkenmei 物件名
                value = getXmlContentsByElement(nodeListKihon.Item(0), "物件名")
                ' canImport has already required 基本情報, so Item(0) is present. A missing 物件名 stores
                ' "" as the subject name.
                document.Properties.SubjectName = value
            End If

            Dim xmlRoot As XmlElement
            Dim nodeListDan As XmlNodeList
            Dim xmlRootDan As XmlElement
            '申請書
            Dim nodeListSinseisho As XmlNodeList = rootNode.GetElementsByTagName("計画書")
            If Not errFlag Then
                ' The first 計画書, which canImport has already required. The face blocks below all
                ' read from it.
                xmlRoot = CType(nodeListSinseisho.Item(0), XmlElement)
                nodeListDan = xmlRoot.GetElementsByTagName("第一面")
                ' Like the 第二面 and 第三面 blocks below, the 申請者 fields are read only when a 第一面
                ' element exists under the first 計画書.
                xmlRootDan = CType(nodeListDan.Item(0), XmlElement)
                ' The 第一面 element is fetched before the count check, but it is used only inside
                ' this branch, where at least one exists.
                If Not errFlag AndAlso nodeListDan.Count > 0 Then
                    ' The single 住所 text is split in three. For example, "○○県××市△△町1" gives 都道府県
                    ' "○○県" from GetPref; GetCountyCity on "××市△△町1" gives "××市"; and "△△町1" goes
                    ' to 区町村, with no separate 番地.
                    nodeListDan = xmlRootDan.GetElementsByTagName("申請者")
                    ' 住所_ks_jyuusho
                    value = getXmlContentsByElement(nodeListDan.Item(0), "住所")
                    ' 県
                    Dim Ken As String = GetPref(value)
                    document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者_都道府県, Ken)
                    ' Cuts the address just after the first occurrence of Ken. When GetPref
                    ' returned "", IndexOf("") is 0 and the length is 0, so the text is left
                    ' whole.
                    value = value.Substring(value.IndexOf(Ken) + Ken.Length)
                    ' 市、郡
                    Dim Shi As String = GetCountyCity(value)
                    document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者_市区郡, Shi)
                    ' 区、町、村
                    value = value.Substring(value.IndexOf(Shi) + Shi.Length)
                    document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者_区町村, value)

                    'ks_kaisyamei 会社名
                    value = getXmlContentsByElement(nodeListDan.Item(0), "会社名")
                    ' 会社名 and 氏名 are taken from the first matching tags under 申請者, and "" is
                    ' stored when either tag is absent.
                    document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者_会社名, value)
                    'ks_simei 氏名
                    value = getXmlContentsByElement(nodeListDan.Item(0), "氏名")
                    document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者_氏名, value)
                End If

                'その他の申請者
                Dim nodeListSono As XmlNodeList = rootNode.SelectNodes("//計画書/第一面/その他の申請者")
                ' This XPath searches the whole document, not just the first 計画書, and runs even
                ' when 第一面 was absent above. Each match supplies up to five slot child nodes. When
                ' there are several matches, later ones overwrite the same numbered fields.
                For Each xElem As System.Xml.XmlNode In nodeListSono
                    For jj As Integer = 0 To 4
                        ' ChildNodes(jj) returns Nothing past the last child, so an element with
                        ' fewer than five children just leaves the remaining numbered applicants
                        ' cleared.
                        Dim xElemChild As XmlNode = xElem.ChildNodes(jj)
                        ' Values are read by position, not by tag name. Child 1 is the address,
                        ' child 2 the company and child 3 the name, and child 0 is not read, so
                        ' each slot needs at least four child nodes in this order.
                        If Not IsNothing(xElemChild) Then
                            'ks_jyuusho 住所
                            Dim jyuusho As String = xElemChild.ChildNodes(1).InnerText
                            ' The same prefecture and city split as for the main 申請者 is applied,
                            ' and the remainder is stored as 区町村.
                            Dim Ken As String = GetPref(jyuusho)
                            jyuusho = jyuusho.Substring(jyuusho.IndexOf(Ken) + Ken.Length)
                            Dim Shi As String = GetCountyCity(jyuusho)
                            jyuusho = jyuusho.Substring(jyuusho.IndexOf(Shi) + Shi.Length)
                            'ks_kaisyamei 会社名
                            Dim kaisyamei As String = xElemChild.ChildNodes(2).InnerText
                            'ks_simei 氏名
                            Dim simei As String = xElemChild.ChildNodes(3).InnerText

                            ' Slot positions 0 to 3 map to 申請者1 to 申請者4. A fifth slot at position
                            ' 4 is read but not stored.
                            Select Case jj
                                Case 0
                                    document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者1_都道府県, Ken)
                                    document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者1_市区郡, Shi)
                                    document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者1_区町村, jyuusho)
                                    document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者1_会社名, kaisyamei)
                                    document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者1_氏名, simei)
                                Case 1
                                    document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者2_都道府県, Ken)
                                    document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者2_市区郡, Shi)
                                    document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者2_区町村, jyuusho)
                                    document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者2_会社名, kaisyamei)
                                    document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者2_氏名, simei)
                                Case 2
                                    document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者3_都道府県, Ken)
                                    document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者3_市区郡, Shi)
                                    document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者3_区町村, jyuusho)
                                    document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者3_会社名, kaisyamei)
                                    document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者3_氏名, simei)
                                Case 3
                                    document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者4_都道府県, Ken)
                                    document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者4_市区郡, Shi)
                                    document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者4_区町村, jyuusho)
                                    document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者4_会社名, kaisyamei)
                                    document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者4_氏名, simei)
                                ' The fifth slot has no matching keys in the summary, so its
                                ' values are dropped.
                                Case 4
                            End Select
                        End If
                    Next
                Next
            End If

            '第2面
            If Not errFlag Then
                xmlRoot = CType(nodeListSinseisho.Item(0), XmlElement)
                nodeListDan = xmlRoot.GetElementsByTagName("第二面")

                ' When 第二面 is missing, this block, including 備考, is skipped and its fields keep
                ' the values left by clearCommon.
                If nodeListDan.Count > 0 Then
                    xmlRootDan = CType(nodeListDan.Item(0), XmlElement)
                    If Not errFlag Then
                        '建築主
                        nodeListDan = xmlRootDan.GetElementsByTagName("建築主")

                        'ks_kaisyamei_huri　会社名_フリガナ
                        value = getXmlContentsByElement(nodeListDan.Item(0), "会社名のフリガナ")
                        ' Unlike 申請者, 建築主 already carries its address in separate tags, so each
                        ' value is stored as read with no address parsing, and "" is stored for a
                        ' missing tag.
                        document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主_会社名カナ, value)
                        'ks_simei_huri　氏名_フリガナ
                        value = getXmlContentsByElement(nodeListDan.Item(0), "氏名のフリガナ")
                        document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主_氏名カナ, value)
                        'ks_kaisyamei 会社名
                        value = getXmlContentsByElement(nodeListDan.Item(0), "会社名")
                        document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主_会社名, value)
                        'ks_simei 氏名
                        value = getXmlContentsByElement(nodeListDan.Item(0), "氏名")
                        document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主_氏名, value)
                        'ks_yuubin_no 郵便番号
                        value = getXmlContentsByElement(nodeListDan.Item(0), "郵便番号")
                        document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主_郵便番号, value)
                        'ks_jyuusho_todouhuken_seatsu 住所_都道府県
                        value = getXmlContentsByElement(nodeListDan.Item(0), "住所_都道府県")
                        document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主_都道府県, value)
                        'ks_jyuusho_sikugun_seatsu　住所_市区郡
                        value = getXmlContentsByElement(nodeListDan.Item(0), "住所_市区郡")
                        document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主_市区郡, value)
                        'ks_jyuusho_kutyouson_seatsu　住所_区町村
                        value = getXmlContentsByElement(nodeListDan.Item(0), "住所_区町村")
                        document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主_区町村, value)
                        'ks_jyuusho_bantikatou_seatsu　住所_番地
                        value = getXmlContentsByElement(nodeListDan.Item(0), "住所_番地")
                        document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主_番地, value)
                        'ks_tel 電話番号
                        value = getXmlContentsByElement(nodeListDan.Item(0), "電話番号")
                        document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主_電話番号, value)

                        'その他の建築主
                        Dim nodeListSono As XmlNodeList = rootNode.SelectNodes("//計画書/第二面/その他の建築主")
                        ' This XPath is document-wide, like the applicant one. Each slot is read
                        ' by position from child 1 to child 10, so a slot needs at least eleven
                        ' child nodes in the order shown in the trailing comments.
                        For Each xElem As System.Xml.XmlNode In nodeListSono
                            For jj As Integer = 0 To 4
                                Dim xElemChild As XmlNode = xElem.ChildNodes(jj)
                                If Not IsNothing(xElemChild) Then
                                    Dim kaisyamei_huri As String = xElemChild.ChildNodes(1).InnerText     '会社名_フリガナ
                                    Dim simei_huri As String = xElemChild.ChildNodes(2).InnerText     '氏名_フリガナ
                                    Dim kaisyamei As String = xElemChild.ChildNodes(3).InnerText     '会社名
                                    Dim simei As String = xElemChild.ChildNodes(4).InnerText     '氏名
                                    Dim yuubin_no As String = xElemChild.ChildNodes(5).InnerText     '郵便番号
                                    Dim jyuusho_todouhuken_seatsu As String = xElemChild.ChildNodes(6).InnerText     '住所_都道府県
                                    Dim jyuusho_sikugun_seatsu As String = xElemChild.ChildNodes(7).InnerText     '住所_市区郡
                                    Dim jyuusho_kutyouson_seatsu As String = xElemChild.ChildNodes(8).InnerText     '住所_区町村
                                    Dim jyuusho_bantikatou_seatsu As String = xElemChild.ChildNodes(9).InnerText     '住所_番地
                                    Dim tel As String = xElemChild.ChildNodes(10).InnerText    '電話番号

                                    ' Slots 0 to 2 fill 建築主1 to 建築主3. Slots 3 and 4 are read but
                                    ' stored nowhere.
                                    Select Case jj
                                        Case 0
                                            document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主1_会社名カナ, kaisyamei_huri)
                                            document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主1_会社名, kaisyamei)
                                            document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主1_氏名カナ, simei_huri)
                                            document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主1_氏名, simei)
                                            document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主1_郵便番号, yuubin_no)
                                            document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主1_都道府県, jyuusho_todouhuken_seatsu)
                                            document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主1_市区郡, jyuusho_sikugun_seatsu)
                                            document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主1_区町村, jyuusho_kutyouson_seatsu)
                                            document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主1_番地, jyuusho_bantikatou_seatsu)
                                            document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主1_電話番号, tel)
                                        Case 1
                                            document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主2_会社名カナ, kaisyamei_huri)
                                            document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主2_会社名, kaisyamei)
                                            document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主2_氏名カナ, simei_huri)
                                            document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主2_氏名, simei)
                                            document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主2_郵便番号, yuubin_no)
                                            document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主2_都道府県, jyuusho_todouhuken_seatsu)
                                            document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主2_市区郡, jyuusho_sikugun_seatsu)
                                            document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主2_区町村, jyuusho_kutyouson_seatsu)
                                            document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主2_番地, jyuusho_bantikatou_seatsu)
                                            document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主2_電話番号, tel)
                                        Case 2
                                            document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主3_会社名カナ, kaisyamei_huri)
                                            document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主3_会社名, kaisyamei)
                                            document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主3_氏名カナ, simei_huri)
                                            document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主3_氏名, simei)
                                            document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主3_郵便番号, yuubin_no)
                                            document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主3_都道府県, jyuusho_todouhuken_seatsu)
                                            document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主3_市区郡, jyuusho_sikugun_seatsu)
                                            document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主3_区町村, jyuusho_kutyouson_seatsu)
                                            document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主3_番地, jyuusho_bantikatou_seatsu)
                                            document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_建築主3_電話番号, tel)
                                        Case 3
                                        Case 4
                                    End Select
                                End If
                            Next
                        Next

                        '代理者
                        nodeListDan = xmlRootDan.GetElementsByTagName("代理者")
                        ' The agent's company name is taken from 建築士事務所名_事務所名. No kana fields are
                        ' written for the agent, so they stay as clearClommon left them.
                        value = getXmlContentsByElement(nodeListDan.Item(0), "建築士事務所名_事務所名")
                        document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_代理者_会社名, value)
                        value = getXmlContentsByElement(nodeListDan.Item(0), "氏名")
                        document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_代理者_氏名, value)
                        value = getXmlContentsByElement(nodeListDan.Item(0), "郵便番号")
                        document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_代理者_郵便番号, value)
                        value = getXmlContentsByElement(nodeListDan.Item(0), "所在地_都道府県")
                        document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_代理者_都道府県, value)
                        value = getXmlContentsByElement(nodeListDan.Item(0), "所在地_市区郡")
                        document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_代理者_市区郡, value)
                        value = getXmlContentsByElement(nodeListDan.Item(0), "所在地_区町村")
                        document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_代理者_区町村, value)
                        value = getXmlContentsByElement(nodeListDan.Item(0), "所在地_番地")
                        document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_代理者_番地, value)
                        value = getXmlContentsByElement(nodeListDan.Item(0), "電話番号")
                        document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_代理者_電話番号, value)

                    End If
                    ' The designer block follows the agent block and, like it, reads from the
                    ' first match under the first 第二面.
                    If Not errFlag Then
                        '設計者
                        nodeListDan = xmlRootDan.GetElementsByTagName("設計者")
                        'ks_sikaku_type 資格_種別  → 1:一級,2:二級
                        value = getXmlContentsByElement(nodeListDan.Item(0), "資格_種別")
                        ' The qualification code is stored as raw text, with no translation into a
                        ' label.
                        document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者_建築士資格, value)
                        'ks_sikaku_tourokusaki　資格_登録先
                        value = getXmlContentsByElement(nodeListDan.Item(0), "資格_登録先")
                        document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者_建築士登録, value)
                        'ks_sikaku_bangou　資格_登録番号
                        value = getXmlContentsByElement(nodeListDan.Item(0), "資格_登録番号")
                        document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者_建築士登録番号, value)
                        'ks_simei 氏名

                        value = getXmlContentsByElement(nodeListDan.Item(0), "氏名")
                        document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者_氏名, value)
                        'ks_kaisyamei 会社名
                        value = getXmlContentsByElement(nodeListDan.Item(0), "建築士事務所名_事務所名")
                        ' As with the agent, the company field is filled from the office name tag,
                        ' not from a 会社名 tag.
                        document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者_会社名, value)
                        'ks_yuubin_no 郵便番号
                        value = getXmlContentsByElement(nodeListDan.Item(0), "郵便番号")
                        document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者_郵便番号, value)
                        'ks_jyuusho_todouhuken_seatsu 所在地_都道府県
                        value = getXmlContentsByElement(nodeListDan.Item(0), "所在地_都道府県")
                        document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者_都道府県, value)
                        'ks_jyuusho_sikugun_seatsu  所在地_市区郡
                        value = getXmlContentsByElement(nodeListDan.Item(0), "所在地_市区郡")
                        document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者_市区郡, value)
                        'ks_jyuusho_kutyouson_seatsu　所在地_区町村
                        value = getXmlContentsByElement(nodeListDan.Item(0), "所在地_区町村")
                        document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者_区町村, value)
                        ' The 番地 value is fetched here and stored on the next statement, after the
                        ' tag-name comment.
                        value = getXmlContentsByElement(nodeListDan.Item(0), "所在地_番地")
                        'ks_jyuusho_bantikatou_seatsu　所在地_番地
                        document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者_番地, value)
                        'ks_tel 電話番号
                        value = getXmlContentsByElement(nodeListDan.Item(0), "電話番号")
                        document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者_電話番号, value)

                        'その他の設計者
                        Dim nodeListSono As XmlNodeList = rootNode.SelectNodes("//計画書/第二面/その他の設計者")
                        ' Each その他の設計者 slot is read by position from child 1 to child 14, so it
                        ' needs at least fifteen child nodes. Children 5 to 7 are read but not
                        ' stored, and child 8, the office name, becomes the company field.
                        For Each xElem As System.Xml.XmlNode In nodeListSono
                            For jj As Integer = 0 To 4
                                Dim xElemChild As XmlNode = xElem.ChildNodes(jj)
                                If Not IsNothing(xElemChild) Then
                                    Dim sikaku_type As String = xElemChild.ChildNodes(1).InnerText     '資格_種別
                                    Dim sikaku_tourokusaki As String = xElemChild.ChildNodes(2).InnerText     '資格_登録先
                                    Dim sikaku_bangou As String = xElemChild.ChildNodes(3).InnerText     '資格_登録番号
                                    Dim simei As String = xElemChild.ChildNodes(4).InnerText     '氏名
                                    Dim jimusyo_seatsu As String = xElemChild.ChildNodes(5).InnerText     '建築士事務所名_区画
                                    Dim jimusyo_tourokusaki_seatsu As String = xElemChild.ChildNodes(6).InnerText
                                    Dim hayksy_no_seatsu As String = xElemChild.ChildNodes(7).InnerText     '建築士事務所名_登録番号
                                    Dim jimusyo_name_seatsu As String = xElemChild.ChildNodes(8).InnerText     '建築士事務所名_事務所名
                                    Dim yuubin_no As String = xElemChild.ChildNodes(9).InnerText     '郵便番号
                                    Dim todouhuken_seatsu As String = xElemChild.ChildNodes(10).InnerText     '所在地_都道府県
                                    Dim sikugun_seatsu As String = xElemChild.ChildNodes(11).InnerText     '所在地_市区郡
                                    Dim kutyouson_seatsu As String = xElemChild.ChildNodes(12).InnerText     '所在地_区町村
                                    Dim bantikatou_seatsu As String = xElemChild.ChildNodes(13).InnerText     '所在地_番地
                                    Dim tel As String = xElemChild.ChildNodes(14).InnerText    '電話番号
                                    ' Slots 0 to 2 fill 設計者1 to 設計者3. Slots 3 and 4 are read but
                                    ' discarded.
                                    Select Case jj
                                        Case 0
                                            document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者1_建築士資格, sikaku_type)
                                            document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者1_建築士登録, sikaku_tourokusaki)
                                            document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者1_建築士登録番号, sikaku_bangou)
                                            document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者1_会社名, jimusyo_name_seatsu)
                                            document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者1_氏名, simei)
                                            document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者1_郵便番号, yuubin_no)
                                            document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者1_都道府県, todouhuken_seatsu)
                                            document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者1_市区郡, sikugun_seatsu)
                                            document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者1_区町村, kutyouson_seatsu)
                                            document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者1_番地, bantikatou_seatsu)
                                            document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者1_電話番号, tel)
                                        Case 1
                                            document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者2_建築士資格, sikaku_type)
                                            document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者2_建築士登録, sikaku_tourokusaki)
                                            document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者2_建築士登録番号, sikaku_bangou)
                                            document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者2_会社名, jimusyo_name_seatsu)
                                            document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者2_氏名, simei)
                                            document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者2_郵便番号, yuubin_no)
                                            document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者2_都道府県, todouhuken_seatsu)
                                            document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者2_市区郡, sikugun_seatsu)
                                            document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者2_区町村, kutyouson_seatsu)
                                            document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者2_番地, bantikatou_seatsu)
                                            document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者2_電話番号, tel)
                                        Case 2
                                            document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者3_建築士資格, sikaku_type)
                                            document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者3_建築士登録, sikaku_tourokusaki)
                                            document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者3_建築士登録番号, sikaku_bangou)
                                            document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者3_会社名, jimusyo_name_seatsu)
                                            document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者3_氏名, simei)
                                            document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者3_郵便番号, yuubin_no)
                                            document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者3_都道府県, todouhuken_seatsu)
                                            document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者3_市区郡, sikugun_seatsu)
                                            document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者3_区町村, kutyouson_seatsu)
                                            document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者3_番地, bantikatou_seatsu)
                                            document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_設計者3_電話番号, tel)
                                        Case 3
                                        Case 4
                                    End Select
                                End If
                            Next
                        Next

                    End If
                    '備考
                    nodeListDan = xmlRootDan.GetElementsByTagName("備考")
                    'ks_bikou 備考
                    value = getXmlContentsByElement(nodeListDan.Item(0), "備考")
                    ' 備考 is read from a 備考 element nested inside the first 備考 under 第二面, so that
                    ' outer element must exist. XML parsing turns literal line breaks into LF, so
                    ' a CR reaches this split only when the file encodes one, for example as
                    ' &#13;. Otherwise the whole text lands in 設計_備考1.
                    Dim sng As String() = value.Split(New Char() {ChrW(13)})
                    ' Split always returns at least one element, so 設計_備考1 is always written, with
                    ' "" for empty text. Pieces after the third are dropped.
                    If sng.Count > 0 Then
                        document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_備考1, sng(0))
                        If sng.Count > 1 Then
                            document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_備考2, sng(1))
                            If sng.Count > 2 Then
                                document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_備考3, sng(2))
                            End If
                        End If
                    End If
                End If
            End If
            '第3面
            If Not errFlag Then
                xmlRoot = CType(nodeListSinseisho.Item(0), XmlElement)
                nodeListDan = xmlRoot.GetElementsByTagName("第三面")
                ' When 第三面 is missing, the overview keeps the values left by ClearAll.
                If nodeListDan.Count > 0 Then

                    'リンク情報の読込を行う
                    xmlRootDan = CType(nodeListDan.Item(0), XmlElement)
                    '地名地番
                    nodeListDan = xmlRootDan.GetElementsByTagName("地名地番")
                    'ks_tiban_toudou_fuken　地名地番_都道府県
                    value = getXmlContentsByElement(nodeListDan.Item(0), "都道府県")
                    ' 地名地番 already has separate address tags, so they are stored directly without
                    ' GetPref or GetCountyCity.
                    document.Overview.SetValue(DocumentObjects.DocumentOverviewKeys.地名都道府県, value)
                    'ks_tiban_sikugun_detail　地名地番_市区郡
                    value = getXmlContentsByElement(nodeListDan.Item(0), "市区郡")
                    document.Overview.SetValue(DocumentObjects.DocumentOverviewKeys.地名市区郡, value)
                    'ks_tiban_kutyouson_detail　地名地番_区町村
                    value = getXmlContentsByElement(nodeListDan.Item(0), "区町村")
                    document.Overview.SetValue(DocumentObjects.DocumentOverviewKeys.地名区町村, value)
                    'ks_tiban_bantikatou_detai　地名地番_番地
                    value = getXmlContentsByElement(nodeListDan.Item(0), "番地")
                    document.Overview.SetValue(DocumentObjects.DocumentOverviewKeys.地名番地, value)

                    '建築物の階数
                    nodeListDan = xmlRootDan.GetElementsByTagName("建築物の階数")
                    ' Only the storey and structure groups are checked for presence here; the
                    ' other 第三面 lookups rely on canImport or on the helper returning "".
                    If nodeListDan.Count > 0 Then
                    'ks_tate_kai 建築物の階数_地上
                    value = getXmlContentsByElement(nodeListDan.Item(0), "地上")
                    ' Storey counts are stored as text exactly as found, and "" is stored when the
                    ' element is absent. When 建築物の階数 or 構造 is missing under 第三面, its fields
                    ' keep the values left by Overview.ClearAll.
                    document.Overview.SetValue(DocumentObjects.DocumentOverviewKeys.地上, value)
                    'ks_tate_reskai_kai 建築物の階数_地下
                    value = getXmlContentsByElement(nodeListDan.Item(0), "地下")
                    document.Overview.SetValue(DocumentObjects.DocumentOverviewKeys.地下, value)
                    End If
                    '建築物の構造
                    nodeListDan = xmlRootDan.GetElementsByTagName("構造")
                    ' 構造 is searched anywhere under the first 第三面, and its 主要 and 一部 texts are
                    ' stored as read.
                    If nodeListDan.Count > 0 Then
                    'ks_kouzou_syuyou 主要構造
                    value = getXmlContentsByElement(nodeListDan.Item(0), "主要")
                    document.Overview.SetValue(DocumentObjects.DocumentOverviewKeys.構造, value)
                    'ks_kouzou_itibu 一部
                    value = getXmlContentsByElement(nodeListDan.Item(0), "一部")
                    document.Overview.SetValue(DocumentObjects.DocumentOverviewKeys.一部, value)
                    End If
                    '該当する地域の区分
                    nodeListDan = xmlRoot.GetElementsByTagName("第三面")
                    'ks_chiiki 該当する地域の区分
                    value = getXmlContentsByElement(nodeListDan.Item(0), "該当する地域の区分")
                    ' "地域" is always appended. For example, a value of "6" becomes "6地域", while a
                    ' missing tag stores just "地域" instead of "".
                    document.Overview.SetValue(DocumentObjects.DocumentOverviewKeys.温熱環境地域区分, value & "地域")

                End If
            End If

        End Sub

        ''' <summary>
        ''' Formatting a YMD Date.
        ''' </summary>
        ''' <param name="sData"></param>
        ''' <returns></returns>
        ''' <remarks>
        ''' FP 年月日 変換
        ''' 年月日 2011/10/10 変換
        ''' Arg: 20111010 形式
        ''' Ret: 2011/10/10形式 true
        '''      失敗 false;
        ''' </remarks>
        Private Function fpCngYmd(ByRef sData As String) As Boolean
            ' The argument is ByRef: on success it is replaced with the parsed date in the current
            ' culture's short date format, and on failure it is left unchanged.
            Dim Result As Boolean = False
            ' Any length other than 8 fails at once, without attempting a parse.
            If sData.Length <> 8 Then
                Return Result
            End If
            Dim format As String = "yyyyMMdd"
            Try
                ' The value must match yyyyMMdd exactly and be a real calendar day. Eight digits
                ' such as a month of 13 throw here, and the catch turns that into False.
                Dim dt As DateTime = DateTime.ParseExact(sData, format, Nothing)
                ' With a Nothing provider, ParseExact and ToShortDateString both use the current
                ' culture, so the separator and order of the result follow the machine's settings.
                sData = dt.ToShortDateString()
                Result = True
            Catch ex As Exception
            End Try
            Return Result
        End Function
        ''' <summary>
        ''' Get the Contents By Element
        ''' </summary>
        ''' <param name="xmlElement"></param>
        ''' <param name="tagName"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Private Function getXmlContentsByElement(ByVal xmlElement As XmlElement, ByVal tagName As String) As String
            ' Returns "" when no element has the tag, so every caller can store the result without
            ' a null check. The element passed in must not be Nothing.
            Dim value As String = ""
            Dim nodeList As XmlNodeList
            ' Searches all descendants, not only direct children, and matches the tag name
            ' exactly.
            nodeList = xmlElement.GetElementsByTagName(tagName)
            If nodeList.Count > 0 Then
                ' Only the first match in document order is used. InnerText joins the text of that
                ' element's whole subtree.
                value = nodeList.Item(0).InnerText
            End If
            Return value
        End Function
        ''' <summary>
        ''' Analysis Addresses
        ''' </summary>
        ''' <param name="pAddress"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Private Function GetPref(ByVal pAddress As String) As String
            ' Checks are made in this priority order: 東京都 anywhere, then the first 県, then 府, then
            ' 道. Each of the last three counts only when it appears at index 0 to 3. For example,
            ' "○○県…" has 県 at index 2, so Substring(0, 3) returns "○○県".
            Dim Result As String = String.Empty
            ' 東京都 is matched anywhere in the text, not only at the start, and the caller then cuts
            ' the address just after it.
            If (pAddress.IndexOf("東京都") > -1) Then
                Result = "東京都"
            Else
                If (pAddress.IndexOf("県") > -1) Then
                    ' A 県 at index 4 or later is not taken as a prefecture ending, so an address
                    ' with no prefecture but a later 県 in its text yields "" here.
                    If (pAddress.IndexOf("県") >= 4) Then
                        Result = ""
                    Else
                        Result = pAddress.Substring(0, pAddress.IndexOf("県") + 1)
                    End If
                End If
                ' Tried only when 県 gave no result, using the same index limit of 3 for 府.
                If (Result = "" And pAddress.IndexOf("府") > -1) Then
                    If (pAddress.IndexOf("府") >= 4) Then
                        Result = ""
                    Else
                        Result = pAddress.Substring(0, pAddress.IndexOf("府") + 1)
                    End If
                End If
                ' The last fallback. When none of the checks match, "" is returned and the caller
                ' leaves the address whole.
                If (Result = "" And pAddress.IndexOf("道") > -1) Then
                    If (pAddress.IndexOf("道") >= 4) Then
                        Result = ""
                    Else
                        Result = pAddress.Substring(0, pAddress.IndexOf("道") + 1)
                    End If
                End If
            End If

            Return Result
        End Function
        ''' <summary>
        ''' Analysis Addresses
        ''' </summary>
        ''' <param name="pAddress"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Private Function GetCountyCity(ByVal pAddress As String) As String
            ' Only the first kind of character found decides the cut, in this priority: 郡, 区, 市,
            ' 町, 村. The result runs up to and including the first occurrence. For example,
            ' "××市△△区1" contains 区, so the result is "××市△△区", not "××市".
            Dim Result As String = String.Empty
            Try
                If (pAddress.IndexOf("郡") > -1) Then
                    Result = pAddress.Substring(0, pAddress.IndexOf("郡") + 1)
                Else
                    If (pAddress.IndexOf("区") > -1) Then
                        Result = pAddress.Substring(0, pAddress.IndexOf("区") + 1)
                    Else
                        If (pAddress.IndexOf("市") > -1) Then
                            ' The listed city names contain 市 before their final 市. For them, the
                            ' generic cut below would stop at the first 市; for example, "四日市市"
                            ' would give "四日市".
                            Result = Me.ChkCity_ICHI(pAddress)
                            If (Result.Length = 0) Then
                                Result = pAddress.Substring(0, pAddress.IndexOf("市") + 1)
                            End If
                        Else
                            If (pAddress.IndexOf("町") > -1) Then
                                Result = pAddress.Substring(0, pAddress.IndexOf("町") + 1)
                            Else
                                ' When none of the five characters appears, "" is returned and the
                                ' caller stores the whole remainder as 区町村.
                                If (pAddress.IndexOf("村") > -1) Then
                                    Result = pAddress.Substring(0, pAddress.IndexOf("村") + 1)
                                End If
                            End If
                        End If
                    End If
                End If
            Catch ex As Exception
                'エラーになった時点で解析不可能な住所のため、区分未定として空白を返す
                Result = String.Empty
            End Try

            Return Result
        End Function
        ''' <summary>
        ''' 「市川市」「市原市」「野々市市」の確認処理
        ''' </summary>
        ''' <param name="pCity"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Private Function ChkCity_ICHI(ByVal pCity As String) As String
            ' Returns the first listed name found anywhere in the text, and "" when none matches.
            ' Exit Try jumps past the remaining checks straight to the return.
            Dim Result As String = String.Empty
            Try
                ' A plain first-occurrence cut would fail for this name because IndexOf("市") is 0,
                ' so Substring(0, 1) would give just "市".
                If (pCity.IndexOf("市川市") > -1) Then
                    Result = "市川市"
                    Exit Try
                End If
                If (pCity.IndexOf("市原市") > -1) Then
                    Result = "市原市"
                    Exit Try
                End If
                If (pCity.IndexOf("野々市市") > -1) Then
                    Result = "野々市市"
                    Exit Try
                End If
                ' Five names are checked, including the two that follow the three named in the
                ' summary.
                If (pCity.IndexOf("四日市市") > -1) Then
                    Result = "四日市市"
                    Exit Try
                End If
                If (pCity.IndexOf("廿日市市") > -1) Then
                    Result = "廿日市市"
                    Exit Try
                End If
            Catch ex As Exception
                'エラーになった時点で解析不可能な住所のため、区分未定として空白を返す
                Result = String.Empty
            End Try

            ' "" tells GetCountyCity to fall back to cutting at the first 市.
            Return Result
        End Function
#End Region

    End Class
End Namespace
