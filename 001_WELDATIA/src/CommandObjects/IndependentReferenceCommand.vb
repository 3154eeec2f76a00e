' Implements a menu command that, once the user confirms, picks an XML file holding a
' detached-house application, checks it, and copies its data into the active document. That data
' covers the applicant, agent, building owner, designer, remarks, building and thermal sections.
' Click leads to importFromXML, which loads the file and then calls canImport, clearCommon and
' transferValue in that order before refreshing the active work page. canImport must pass before
' anything is cleared, so a rejected file leaves the document's data unchanged. clearCommon runs
' before transferValue, so fields the file lacks end up empty instead of keeping earlier values.
' Every read goes through getXmlContentsByElement, which turns a missing tag into an empty string.
Imports System.Xml
Imports Belsara.Utilitys
Imports WELDATIA
Imports DocumentObjects

Namespace CommandObjects

    ''' <summary>
    ''' 戸建申請情報を読込み、転用する
    ''' </summary>
    ''' <remarks></remarks>
    Public Class IndependentReferenceCommand
        Inherits Command

        ''' <summary>
        ''' Passes the owning command collection and the menu image straight to the base Command.
        ''' The class keeps no state of its own; each step reads Root for the window, the
        ''' configuration and the active document at the moment it runs.
        ''' </summary>
        Public Sub New(ByVal ownerCollection As Commands, ByVal image As System.Drawing.Image)
            MyBase.New(ownerCollection, image)
        End Sub

        Public Overrides ReadOnly Property Text As String
            Get

                ' Caption shown for this command; it is a fixed string and does not depend on any
                ' state.
                Return "戸建申請物件読込"

            End Get
        End Property

        Public Overrides ReadOnly Property Enabled As Boolean
            Get

                ' The command is never greyed out; whether it is offered at all is decided by
                ' Visible.
                Return True

            End Get
        End Property

        ''' <summary>
        ''' Evaluated on each read, so the command appears or disappears as the main window's menu
        ''' mode changes.
        ''' </summary>
        Public Overrides ReadOnly Property Visible As Boolean
            Get

                ' Stays False unless both conditions below hold, so the command is also hidden
                ' while no main window exists.
                Dim result As Boolean = False

                ' Testing MainWindow for Nothing first keeps the MenuMode read from failing at a
                ' moment when Root has no window.
                If Not IsNothing(Root.MainWindow) Then
                    ' Only the Basic menu mode shows this command; any other MenuModeKeys value
                    ' leaves it hidden.
                    If Root.MainWindow.MenuMode = MainWindow.MenuModeKeys.Basic Then
                        result = True
                    End If
                End If

                Return result

            End Get
        End Property

        ''' <summary>
        ''' Entry point from the menu; it asks first because an accepted import clears and
        ''' overwrites the shared fields of the active document.
        ''' </summary>
        Public Overrides Sub Click()

            Dim result As DialogResult
            ' OK and Cancel are the only choices; no owner window is passed here, unlike the later
            ' warnings, which use Root.MainWindow as owner.
            result = MessageBox.Show("転用可能なデータを読込んでよろしいですか？" _
                            , "確認" _
                            , MessageBoxButtons.OKCancel _
                            )
            ' Cancel, or closing the box, ends the command with no file read and no page refresh.
            If result = Windows.Forms.DialogResult.OK Then
                ' All the work happens in importFromXML; Click itself changes no data.
                importFromXML()
            End If

        End Sub

#Region "リソース読込み"

        ''' <summary>
        ''' Runs the whole import: choose a file, parse it, check it, clear, copy, then refresh the
        ''' page. Every exit taken before clearCommon leaves the active document's data as it was.
        ''' </summary>
        Private Sub importFromXML()

            ' 読込元選択
            Dim filename As String = ""
            ' A new dialog is created on each call and disposed below, so no selection state
            ' carries over between imports.
            Dim f As New OpenFileDialog
            ' Browsing starts in the folder held by the application configuration; the chosen path
            ' is not written back to it here.
            f.InitialDirectory = Root.AppConfig.CurrentFolderPath
            ' Only files with the .xml extension are listed; their content is judged later by Load
            ' and canImport, not by this filter.
            f.Filter = "xmlファイル (*.xml)|*.xml"
            If f.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                ' Only OK sets filename; after a cancelled dialog it stays the empty string it was
                ' declared with, which is what the length test below looks for.
                filename = f.FileName
            End If
            ' The dialog is released before the file is parsed, so it is not held open while the
            ' document loads.
            f.Dispose()
            f = Nothing

            ' 選択されなかった場合の処理
            If filename.Length = 0 Then

                ' A cancelled selection returns before the refresh at the end of this method, so
                ' the screen is not redrawn.
                Exit Sub

            End If

            ' The document comes from the shared XmlTools helper rather than from New XmlDocument.
            Dim xmlDocument As XmlDocument = XmlTools.CreateXmlDocument
            ' With no resolver set, Load does not fetch external resources, such as a DTD or
            ' external entities, that the file refers to.
            xmlDocument.XmlResolver = Nothing
            ' A file that is not well-formed XML is reported before clearCommon runs, so the
            ' current document keeps its data.
            Try
                ' Only XmlException is caught; other failures that Load raises, such as a missing
                ' or locked file, are not handled in this method.
                xmlDocument.Load(filename)
            Catch ex As XmlException
                ' The parser's own message is shown, with the main window as owner and the
                ' application name as title.
                MessageBox.Show(Root.MainWindow, ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                ' Returning here skips the check, the clearing, the copying and the page refresh.
                Return
            End Try
            ' The root element is passed on as is. canImport and transferValue both search its
            ' descendants by tag name, so the sections they need may sit at any depth below it,
            ' but never on the root element itself.
            Dim rootNode As XmlElement = xmlDocument.DocumentElement

            ' 読込み可能なデータかチェック
            If canImport(rootNode) Then
                ' データ転送
                ' 読込み前に既存データをクリア
                clearCommon()
                ' Runs only after clearCommon has emptied the shared fields, so a tag the file
                ' lacks leaves its field blank. When canImport rejects the file, neither the clear
                ' nor the transfer runs, but the page refresh that follows still does.
                transferValue(rootNode)
            End If

            ' 画面更新
            Root.ActiveWorkPage.RefreshPage()

        End Sub

        '' 帳票【１】１頁　帳票【２】１頁　で共通している項目をクリア
        Private Sub clearCommon()

            ' Works on whichever document is active at this moment. transferValue reads
            ' Root.ActiveDocument again, so both steps touch the same document only while the
            ' active document stays the same between the two calls. Overview.ClearAll below
            ' empties every overview field, including ones transferValue never writes.
            Dim doc As DocumentObjects.Document = Root.ActiveDocument

            ' 物件の概要
            doc.Overview.ClearAll()

            ' 申請物件の概要
            '  申請者
            doc.ApplicationSummary.RangeClear(DocumentApplicationSummaryKeys.設計_申請者_会社名カナ, DocumentApplicationSummaryKeys.設計_申請者_電話番号)
            ' Each RangeClear pair here is bounded by the first and last keys transferValue writes
            ' for that role: 会社名カナ and 電話番号 for the agent, 会社名カナ and 利用関係 for the owner, 建築士資格 and
            ' 電話番号 for the designer. Keep the bounds in step when a field is added.
            doc.ApplicationSummary.RangeClear(DocumentApplicationSummaryKeys.設計_代理者_会社名カナ, DocumentApplicationSummaryKeys.設計_代理者_電話番号)

            ' 申請物件の概要
            '  建築主1～建築主3
            doc.ApplicationSummary.RangeClear(DocumentApplicationSummaryKeys.設計_建築主_会社名カナ, DocumentApplicationSummaryKeys.設計_建築主_利用関係)

            ' 申請物件の概要
            '  設計者1～設計者3
            doc.ApplicationSummary.RangeClear(DocumentApplicationSummaryKeys.設計_設計者_建築士資格, DocumentApplicationSummaryKeys.設計_設計者_電話番号)

            ' 申請物件の概要
            '  工事施工者1～工事施工者3
            doc.ApplicationSummary.RangeClear(DocumentApplicationSummaryKeys.設計_工事施工者_会社名カナ, DocumentApplicationSummaryKeys.設計_工事施工者_電話番号)

            ' 備考
            doc.ApplicationSummary.RangeClear(DocumentApplicationSummaryKeys.設計_備考1, DocumentApplicationSummaryKeys.設計_補助活用)

            ' 申請物件の概要
            '  申請者
            doc.ApplicationSummary.RangeClear(DocumentApplicationSummaryKeys.設計_申請者1_会社名カナ, DocumentApplicationSummaryKeys.設計_申請者1_電話番号)
            ' The additional applicants are cleared one RangeClear per person, matching the
            ' separate blocks in transferValue where fuku_shinseisya_2 fills 申請者2; 申請者1, filled
            ' from fuku_shinseisya_1, is cleared just above.
            doc.ApplicationSummary.RangeClear(DocumentApplicationSummaryKeys.設計_申請者2_会社名カナ, DocumentApplicationSummaryKeys.設計_申請者2_電話番号)
            doc.ApplicationSummary.RangeClear(DocumentApplicationSummaryKeys.設計_申請者3_会社名カナ, DocumentApplicationSummaryKeys.設計_申請者3_電話番号)
            doc.ApplicationSummary.RangeClear(DocumentApplicationSummaryKeys.設計_申請者4_会社名カナ, DocumentApplicationSummaryKeys.設計_申請者4_電話番号)
            ' The applicants' three free-text lines are cleared as one range, with the first and
            ' third lines as its bounds.
            doc.ApplicationSummary.RangeClear(DocumentApplicationSummaryKeys.設計_申請者_その他必要な事項等1, DocumentApplicationSummaryKeys.設計_申請者_その他必要な事項等3)

            ' 申請物件の概要
            '  建築主1～建築主3
            doc.ApplicationSummary.RangeClear(DocumentApplicationSummaryKeys.設計_建築主1_会社名カナ, DocumentApplicationSummaryKeys.設計_建築主1_電話番号)
            ' Same per-person clearing for owners two and three; fuku_kenchikunushi_1 maps to
            ' 建築主1, which is cleared just above, and the owners' free-text lines follow as one
            ' range.
            doc.ApplicationSummary.RangeClear(DocumentApplicationSummaryKeys.設計_建築主2_会社名カナ, DocumentApplicationSummaryKeys.設計_建築主2_電話番号)
            doc.ApplicationSummary.RangeClear(DocumentApplicationSummaryKeys.設計_建築主3_会社名カナ, DocumentApplicationSummaryKeys.設計_建築主3_電話番号)
            doc.ApplicationSummary.RangeClear(DocumentApplicationSummaryKeys.設計_建築主_その他必要な事項等1, DocumentApplicationSummaryKeys.設計_建築主_その他必要な事項等3)

            ' 申請物件の概要
            '  設計者1～設計者3
            doc.ApplicationSummary.RangeClear(DocumentApplicationSummaryKeys.設計_設計者1_建築士資格, DocumentApplicationSummaryKeys.設計_設計者1_電話番号)
            ' Designers two and three are cleared the same way, with 建築士資格 as the lower bound
            ' because designer entries carry no kana fields.
            doc.ApplicationSummary.RangeClear(DocumentApplicationSummaryKeys.設計_設計者2_建築士資格, DocumentApplicationSummaryKeys.設計_設計者2_電話番号)
            doc.ApplicationSummary.RangeClear(DocumentApplicationSummaryKeys.設計_設計者3_建築士資格, DocumentApplicationSummaryKeys.設計_設計者3_電話番号)
            doc.ApplicationSummary.RangeClear(DocumentApplicationSummaryKeys.設計_設計者_その他必要な事項等1, DocumentApplicationSummaryKeys.設計_設計者_その他必要な事項等3)

            ' 申請物件の概要
            '  工事施工者1～工事施工者3
            doc.ApplicationSummary.RangeClear(DocumentApplicationSummaryKeys.設計_工事施工者1_会社名カナ, DocumentApplicationSummaryKeys.設計_工事施工者1_電話番号)
            ' transferValue writes no 工事施工者 keys, so after an import all contractor fields cleared
            ' in this method stay empty. That covers the first contractor's range, each numbered
            ' contractor and the contractors' free-text lines.
            doc.ApplicationSummary.RangeClear(DocumentApplicationSummaryKeys.設計_工事施工者2_会社名カナ, DocumentApplicationSummaryKeys.設計_工事施工者2_電話番号)
            doc.ApplicationSummary.RangeClear(DocumentApplicationSummaryKeys.設計_工事施工者3_会社名カナ, DocumentApplicationSummaryKeys.設計_工事施工者3_電話番号)
            doc.ApplicationSummary.RangeClear(DocumentApplicationSummaryKeys.設計_工事施工者_その他必要な事項等1, DocumentApplicationSummaryKeys.設計_工事施工者_その他必要な事項等3)

        End Sub

        '' xmlエレメント,タグ名からタグ内の値を取得する
        Private Function getXmlContentsByElement(ByVal xmlElement As XmlElement, _
           ByVal tagName As String) As String
            ' The result stays an empty string when the tag is absent, so callers can store it
            ' directly with no Nothing check; a tag with no text gives the same empty string.
            Dim result As String = ""
            Dim xNodelist As XmlNodeList
            ' GetElementsByTagName searches all descendants in document order, not only the direct
            ' children. The first matching element at any depth wins, so a tag nested two levels
            ' down is found just like a child.
            xNodelist = xmlElement.GetElementsByTagName(tagName)
            If xNodelist.Count > 0 Then
                ' InnerText joins the text of the element and of all its descendants, so an
                ' element with child elements returns their texts run together.
                result = xNodelist.Item(0).InnerText
            End If
            Return result
        End Function

        '' 読込み可能なら True
        Private Function canImport(ByVal rootNode As XmlElement) As Boolean

            ' result is a stop flag, not the answer. It turns True at the first failed check, and
            ' the function returns its negation.
            Dim result As Boolean = False
            '' 警告を出すべき項目があればtrue
            Dim alert As Boolean = True

            ' Reused for each top-level lookup; the building block below depends on it still
            ' holding the kenchiku list when that block runs.
            Dim xnlists As XmlNodeList

            '' 【基本情報】

            ' ノードが無ければ処理中止
            xnlists = rootNode.GetElementsByTagName("basic_info")
            ' Only the presence of basic_info is checked here, not its content; a missing t_name
            ' is accepted and later stored as an empty subject name.
            If xnlists.Count = 0 Then
                ' Each failed check shows exactly one warning, because every later check is
                ' guarded by Not result.
                MessageBox.Show(Root.MainWindow, "データがありません。", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                result = True        '中止フラグ
            End If

            '' 【申請物件の概要】

            If Not result Then
                ' ノードが無ければ処理中止
                xnlists = rootNode.GetElementsByTagName("shinsei_gaiyou")
                ' shinsei_gaiyou is looked for only when basic_info passed; without it, the role
                ' checks nested below are skipped too.
                If xnlists.Count = 0 Then
                    MessageBox.Show(Root.MainWindow, "データがありません。", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    result = True        '中止フラグ
                End If
                If Not result Then
                    ' ノードが取れた場合、一段目のノードのみ使用する（この段で１件の申請が終る）
                    Dim xnSummary As XmlElement
                    ' Only the first shinsei_gaiyou is inspected. transferValue also reads only
                    ' the first, so any further ones are ignored by both methods.
                    xnSummary = xnlists.Item(0)
                    ' この下に各件数(申請者1,建築主1,建築主2,…,設計者1,設計者2…)のノードがある
                    Dim xnItem As XmlNodeList
                    ' An absent role node passes this check; only a role node that is present
                    ' requires kaisya_kana.
                    xnItem = xnSummary.GetElementsByTagName("shinseisya")
                    If xnItem.Count > 0 Then
                        '申請者が一人目なら会社名カナ
                        xnItem = xnSummary.GetElementsByTagName("kaisya_kana")
                        ' The kaisya_kana search runs over the whole summary, not over the
                        ' shinseisya node. One kaisya_kana anywhere under shinsei_gaiyou therefore
                        ' satisfies this check and the three similar ones below.
                        If xnItem.Count = 0 Then
                            MessageBox.Show(Root.MainWindow, "データがありません。", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            result = True        '処理中止フラグ
                        End If
                    End If
                    '' 【申請物件の概要】（代理者）
                    If Not result Then
                        ' ノードが無ければ処理中止
                        xnItem = xnSummary.GetElementsByTagName("dairisya")
                        ' The agent follows the same rule: only an existing dairisya triggers the
                        ' kaisya_kana search.
                        If xnItem.Count > 0 Then
                            '申請者が一人目なら会社名カナ
                            xnItem = xnSummary.GetElementsByTagName("kaisya_kana")
                            If xnItem.Count = 0 Then
                                MessageBox.Show(Root.MainWindow, "データがありません。", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                result = True        '処理中止フラグ
                            End If
                        End If
                    End If
                    '' 【申請物件の概要】（建築主）
                    If Not result Then
                        ' ノードが無ければ処理中止
                        xnItem = xnSummary.GetElementsByTagName("kenchikunushi")
                        ' Worked trace: a summary that holds only kenchikunushi, with no
                        ' kaisya_kana anywhere, sets result True here and shows one warning. The
                        ' designer check and the whole building section are then skipped.
                        If xnItem.Count > 0 Then
                            '申請者が一人目なら会社名カナ
                            xnItem = xnSummary.GetElementsByTagName("kaisya_kana")
                            If xnItem.Count = 0 Then
                                MessageBox.Show(Root.MainWindow, "データがありません。", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                result = True        '処理中止フラグ
                            End If
                        End If
                    End If
                    '' 【申請物件の概要】（設計者）
                    If Not result Then
                        ' ノードが無ければ処理中止
                        xnItem = xnSummary.GetElementsByTagName("sekkeisya")
                        ' This is the last of the four role checks. After it, result alone decides
                        ' whether the building section is examined.
                        If xnItem.Count > 0 Then
                            '申請者が一人目なら会社名カナ
                            xnItem = xnSummary.GetElementsByTagName("kaisya_kana")
                            If xnItem.Count = 0 Then
                                MessageBox.Show(Root.MainWindow, "データがありません。", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                                result = True        '処理中止フラグ
                            End If
                        End If
                    End If
                End If
            End If

            '' 【建築物の概要】

            If Not result Then
                ' ノードが無ければ処理中止
                xnlists = rootNode.GetElementsByTagName("kenchiku")
                ' kenchiku is required even when every check above passed; its absence rejects the
                ' file.
                If xnlists.Count = 0 Then
                    MessageBox.Show(Root.MainWindow, "データがありません。", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    result = True        '中止フラグ
                End If
            End If
            If Not result Then
                ' ノードが取れた場合、一段目のノードのみ使用する（この段で１件の建築物が終る）
                Dim xnKenchiku As XmlElement
                ' xnlists still holds the kenchiku list, because this block runs only when the
                ' lookup above ran and found at least one node.
                xnKenchiku = xnlists.Item(0)
                ' この下に各件数(number/lc_class/chimeichibanなど)のノードがある
                Dim xnItem As XmlNodeList
                ' The building checks require chimei_chiban, kuiki and nobe_m somewhere under the
                ' first kenchiku element, in that order, stopping at the first one missing.
                xnItem = xnKenchiku.GetElementsByTagName("chimei_chiban")
                If xnItem.Count = 0 Then
                    MessageBox.Show(Root.MainWindow, "データがありません。", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    result = True        '処理中止フラグ
                End If
                If Not result Then
                    Dim xnItem2 As XmlElement
                    ' xnItem2 refers to the same kenchiku element, so these searches cover the
                    ' same subtree as the chimei_chiban search.
                    xnItem2 = xnKenchiku
                    If Not result Then
                        xnItem = xnItem2.GetElementsByTagName("kuiki")
                        If xnItem.Count = 0 Then
                            MessageBox.Show(Root.MainWindow, "データがありません。", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            result = True        '処理中止フラグ
                        End If
                    End If
                    If Not result Then
                        xnItem = xnItem2.GetElementsByTagName("nobe_m")
                        If xnItem.Count = 0 Then
                            MessageBox.Show(Root.MainWindow, "データがありません。", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            result = True        '処理中止フラグ
                        End If
                    End If
                End If

            End If

            ' Example: a file that lacks only nobe_m sets result True at the last check, so
            ' canImport returns False. importFromXML then skips both clearing and copying.
            Return Not result

        End Function '''' canImport

        '' xmlデータの内容をシートへコピー
        Private Sub transferValue(ByVal rootNode As XmlElement)

            ' カレントのドキュメントを取得
            Dim doc As DocumentObjects.Document = Root.ActiveDocument

            ' alert starts False, and each section below runs only while it stays False.
            Dim alert As Boolean = False
            ' value carries each tag's text from getXmlContentsByElement to the matching SetValue
            ' and is overwritten by every read.
            Dim value As String = ""

            ' 警告を出すべき項目があればtrue
            Dim warning As Boolean = True

            ' Reused for basic_info, shinsei_gaiyou, kenchiku and onnetsu in turn. The free-text
            ' and 補助活用 reads depend on it still holding shinsei_gaiyou at that point.
            Dim xnlists As XmlNodeList

            '' 【基本情報】

            xnlists = rootNode.GetElementsByTagName("basic_info")
            '  物件名
            If Not alert Then
                ' Depends on canImport having found basic_info; otherwise Item(0) returns Nothing.
                ' A missing t_name stores an empty subject name.
                value = getXmlContentsByElement(xnlists.Item(0), "t_name")
                ' SubjectName lives in doc.Properties, outside what clearCommon empties, but it is
                ' overwritten here on every import.
                doc.Properties.SubjectName = value
            End If

            '' 【申請物件の概要】

            xnlists = rootNode.GetElementsByTagName("shinsei_gaiyou")
            ' ノードが取れた場合、一段目のノードのみ使用する（この段で１件の申請が終る）
            Dim xnSummary As XmlElement
            ' First shinsei_gaiyou only, as in canImport; every role lookup below searches the
            ' descendants of this one element.
            xnSummary = xnlists.Item(0)
            ' この下に各件数(申請者1,建築主1,建築主2,…,設計者1,設計者2…)のノードがある
            Dim xnItem As XmlNodeList


            '  申請者
            If Not alert Then
                ' Tag names must match exactly, so shinseisya does not pick up fuku_shinseisya_1,
                ' and the main applicant and the additional applicants stay apart.
                xnItem = xnSummary.GetElementsByTagName("shinseisya")
                '  表面
                '   1人目
                If Not alert AndAlso xnItem.Count > 0 Then
                    ' Only the first shinseisya is used. Each of its ten sub-tags is copied
                    ' separately, and a missing sub-tag stores an empty string in its field.
                    value = getXmlContentsByElement(xnItem.Item(0), "kaisya_kana")
                    doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者_会社名カナ, value)
                    value = getXmlContentsByElement(xnItem.Item(0), "kaisya")
                    doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者_会社名, value)
                    value = getXmlContentsByElement(xnItem.Item(0), "name_kana")
                    doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者_氏名カナ, value)
                    value = getXmlContentsByElement(xnItem.Item(0), "name")
                    doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者_氏名, value)
                    value = getXmlContentsByElement(xnItem.Item(0), "zip")
                    doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者_郵便番号, value)
                    value = getXmlContentsByElement(xnItem.Item(0), "address1")
                    ' The address is split across four keys: address1 goes to 都道府県, address2 to
                    ' 市区郡, address3 to 区町村 and address4 to 番地.
                    doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者_都道府県, value)
                    value = getXmlContentsByElement(xnItem.Item(0), "address2")
                    doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者_市区郡, value)
                    value = getXmlContentsByElement(xnItem.Item(0), "address3")
                    doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者_区町村, value)
                    value = getXmlContentsByElement(xnItem.Item(0), "address4")
                    doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者_番地, value)
                    value = getXmlContentsByElement(xnItem.Item(0), "tel")
                    doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者_電話番号, value)
                End If
                '  2人目～5人目
                If Not alert Then
                    ' fuku_shinseisya_1 to fuku_shinseisya_4 fill 申請者1 to 申請者4. An absent node
                    ' leaves that person's fields as clearCommon left them.
                    xnItem = xnSummary.GetElementsByTagName("fuku_shinseisya_1")
                    If xnItem.Count > 0 Then
                        value = getXmlContentsByElement(xnItem.Item(0), "kaisya_kana")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者1_会社名カナ, value)
                        value = getXmlContentsByElement(xnItem.Item(0), "kaisya")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者1_会社名, value)
                        value = getXmlContentsByElement(xnItem.Item(0), "name_kana")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者1_氏名カナ, value)
                        value = getXmlContentsByElement(xnItem.Item(0), "name")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者1_氏名, value)
                        value = getXmlContentsByElement(xnItem.Item(0), "zip")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者1_郵便番号, value)
                        value = getXmlContentsByElement(xnItem.Item(0), "address1")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者1_都道府県, value)
                        value = getXmlContentsByElement(xnItem.Item(0), "address2")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者1_市区郡, value)
                        value = getXmlContentsByElement(xnItem.Item(0), "address3")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者1_区町村, value)
                        value = getXmlContentsByElement(xnItem.Item(0), "address4")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者1_番地, value)
                        value = getXmlContentsByElement(xnItem.Item(0), "tel")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者1_電話番号, value)
                    End If
                End If
                If Not alert Then
                    ' Same ten-field mapping for the next person, fuku_shinseisya_2 into the 申請者2
                    ' keys.
                    xnItem = xnSummary.GetElementsByTagName("fuku_shinseisya_2")
                    If xnItem.Count > 0 Then
                        value = getXmlContentsByElement(xnItem.Item(0), "kaisya_kana")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者2_会社名カナ, value)
                        value = getXmlContentsByElement(xnItem.Item(0), "kaisya")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者2_会社名, value)
                        value = getXmlContentsByElement(xnItem.Item(0), "name_kana")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者2_氏名カナ, value)
                        value = getXmlContentsByElement(xnItem.Item(0), "name")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者2_氏名, value)
                        value = getXmlContentsByElement(xnItem.Item(0), "zip")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者2_郵便番号, value)
                        value = getXmlContentsByElement(xnItem.Item(0), "address1")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者2_都道府県, value)
                        value = getXmlContentsByElement(xnItem.Item(0), "address2")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者2_市区郡, value)
                        value = getXmlContentsByElement(xnItem.Item(0), "address3")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者2_区町村, value)
                        value = getXmlContentsByElement(xnItem.Item(0), "address4")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者2_番地, value)
                        value = getXmlContentsByElement(xnItem.Item(0), "tel")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者2_電話番号, value)
                    End If
                End If
                If Not alert Then
                    ' Same mapping, fuku_shinseisya_3 into the 申請者3 keys.
                    xnItem = xnSummary.GetElementsByTagName("fuku_shinseisya_3")
                    If xnItem.Count > 0 Then
                        value = getXmlContentsByElement(xnItem.Item(0), "kaisya_kana")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者3_会社名カナ, value)
                        value = getXmlContentsByElement(xnItem.Item(0), "kaisya")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者3_会社名, value)
                        value = getXmlContentsByElement(xnItem.Item(0), "name_kana")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者3_氏名カナ, value)
                        value = getXmlContentsByElement(xnItem.Item(0), "name")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者3_氏名, value)
                        value = getXmlContentsByElement(xnItem.Item(0), "zip")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者3_郵便番号, value)
                        value = getXmlContentsByElement(xnItem.Item(0), "address1")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者3_都道府県, value)
                        value = getXmlContentsByElement(xnItem.Item(0), "address2")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者3_市区郡, value)
                        value = getXmlContentsByElement(xnItem.Item(0), "address3")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者3_区町村, value)
                        value = getXmlContentsByElement(xnItem.Item(0), "address4")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者3_番地, value)
                        value = getXmlContentsByElement(xnItem.Item(0), "tel")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者3_電話番号, value)
                    End If
                End If
                If Not alert Then
                    ' Same mapping, fuku_shinseisya_4 into the 申請者4 keys.
                    xnItem = xnSummary.GetElementsByTagName("fuku_shinseisya_4")
                    If xnItem.Count > 0 Then
                        value = getXmlContentsByElement(xnItem.Item(0), "kaisya_kana")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者4_会社名カナ, value)
                        value = getXmlContentsByElement(xnItem.Item(0), "kaisya")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者4_会社名, value)
                        value = getXmlContentsByElement(xnItem.Item(0), "name_kana")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者4_氏名カナ, value)
                        value = getXmlContentsByElement(xnItem.Item(0), "name")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者4_氏名, value)
                        value = getXmlContentsByElement(xnItem.Item(0), "zip")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者4_郵便番号, value)
                        value = getXmlContentsByElement(xnItem.Item(0), "address1")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者4_都道府県, value)
                        value = getXmlContentsByElement(xnItem.Item(0), "address2")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者4_市区郡, value)
                        value = getXmlContentsByElement(xnItem.Item(0), "address3")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者4_区町村, value)
                        value = getXmlContentsByElement(xnItem.Item(0), "address4")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者4_番地, value)
                        value = getXmlContentsByElement(xnItem.Item(0), "tel")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者4_電話番号, value)
                    End If
                End If
                '  裏面
                If Not alert Then
                    ' These lines are read from xnlists.Item(0), which is still the first
                    ' shinsei_gaiyou, the same element as xnSummary, and not from an applicant
                    ' node. Absent tags give empty lines.
                    value = getXmlContentsByElement(xnlists.Item(0), "fuku_shinseisya_etc1")
                    doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者_その他必要な事項等1, value)
                    value = getXmlContentsByElement(xnlists.Item(0), "fuku_shinseisya_etc2")
                    doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者_その他必要な事項等2, value)
                    value = getXmlContentsByElement(xnlists.Item(0), "fuku_shinseisya_etc3")
                    doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者_その他必要な事項等3, value)
                End If
            End If
            '  代理者
            If Not alert Then
                ' Only the first dairisya is used; the agent has no numbered additional entries.
                xnItem = xnSummary.GetElementsByTagName("dairisya")
                If xnItem.Count > 0 Then
                    value = getXmlContentsByElement(xnItem.Item(0), "kaisya_kana")
                    doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_代理者_会社名カナ, value)
                    value = getXmlContentsByElement(xnItem.Item(0), "kaisya")
                    doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_代理者_会社名, value)
                    value = getXmlContentsByElement(xnItem.Item(0), "name_kana")
                    doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_代理者_氏名カナ, value)
                    value = getXmlContentsByElement(xnItem.Item(0), "name")
                    doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_代理者_氏名, value)
                    value = getXmlContentsByElement(xnItem.Item(0), "zip")
                    doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_代理者_郵便番号, value)
                    value = getXmlContentsByElement(xnItem.Item(0), "address1")
                    doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_代理者_都道府県, value)
                    value = getXmlContentsByElement(xnItem.Item(0), "address2")
                    doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_代理者_市区郡, value)
                    value = getXmlContentsByElement(xnItem.Item(0), "address3")
                    doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_代理者_区町村, value)
                    value = getXmlContentsByElement(xnItem.Item(0), "address4")
                    doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_代理者_番地, value)
                    value = getXmlContentsByElement(xnItem.Item(0), "tel")
                    doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_代理者_電話番号, value)
                End If
            End If
            '  建築主
            If Not alert Then
                '   表面
                '    1人目
                xnItem = xnSummary.GetElementsByTagName("kenchikunushi")
                ' The first owner carries one more field than an applicant: riyou, stored as 利用関係.
                ' The numbered owners below do not copy it.
                If xnItem.Count > 0 Then
                    value = getXmlContentsByElement(xnItem.Item(0), "kaisya_kana")
                    doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_建築主_会社名カナ, value)
                    value = getXmlContentsByElement(xnItem.Item(0), "kaisya")
                    doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_建築主_会社名, value)
                    value = getXmlContentsByElement(xnItem.Item(0), "name_kana")
                    doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_建築主_氏名カナ, value)
                    value = getXmlContentsByElement(xnItem.Item(0), "name")
                    doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_建築主_氏名, value)
                    value = getXmlContentsByElement(xnItem.Item(0), "zip")
                    doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_建築主_郵便番号, value)
                    value = getXmlContentsByElement(xnItem.Item(0), "address1")
                    doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_建築主_都道府県, value)
                    value = getXmlContentsByElement(xnItem.Item(0), "address2")
                    doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_建築主_市区郡, value)
                    value = getXmlContentsByElement(xnItem.Item(0), "address3")
                    doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_建築主_区町村, value)
                    value = getXmlContentsByElement(xnItem.Item(0), "address4")
                    doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_建築主_番地, value)
                    value = getXmlContentsByElement(xnItem.Item(0), "tel")
                    doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_建築主_電話番号, value)
                    value = getXmlContentsByElement(xnItem.Item(0), "riyou")
                    doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_建築主_利用関係, value)
                End If
                '   2人目～3人目
                If Not alert Then
                    ' fuku_kenchikunushi_1 to fuku_kenchikunushi_3 map to 建築主1 to 建築主3, with the
                    ' same ten fields as the applicants.
                    xnItem = xnSummary.GetElementsByTagName("fuku_kenchikunushi_1")
                    If xnItem.Count > 0 Then
                        value = getXmlContentsByElement(xnItem.Item(0), "kaisya_kana")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_建築主1_会社名カナ, value)
                        value = getXmlContentsByElement(xnItem.Item(0), "kaisya")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_建築主1_会社名, value)
                        value = getXmlContentsByElement(xnItem.Item(0), "name_kana")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_建築主1_氏名カナ, value)
                        value = getXmlContentsByElement(xnItem.Item(0), "name")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_建築主1_氏名, value)
                        value = getXmlContentsByElement(xnItem.Item(0), "zip")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_建築主1_郵便番号, value)
                        value = getXmlContentsByElement(xnItem.Item(0), "address1")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_建築主1_都道府県, value)
                        value = getXmlContentsByElement(xnItem.Item(0), "address2")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_建築主1_市区郡, value)
                        value = getXmlContentsByElement(xnItem.Item(0), "address3")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_建築主1_区町村, value)
                        value = getXmlContentsByElement(xnItem.Item(0), "address4")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_建築主1_番地, value)
                        value = getXmlContentsByElement(xnItem.Item(0), "tel")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_建築主1_電話番号, value)
                    End If
                End If
                If Not alert Then
                    xnItem = xnSummary.GetElementsByTagName("fuku_kenchikunushi_2")
                    If xnItem.Count > 0 Then
                        value = getXmlContentsByElement(xnItem.Item(0), "kaisya_kana")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_建築主2_会社名カナ, value)
                        value = getXmlContentsByElement(xnItem.Item(0), "kaisya")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_建築主2_会社名, value)
                        value = getXmlContentsByElement(xnItem.Item(0), "name_kana")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_建築主2_氏名カナ, value)
                        value = getXmlContentsByElement(xnItem.Item(0), "name")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_建築主2_氏名, value)
                        value = getXmlContentsByElement(xnItem.Item(0), "zip")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_建築主2_郵便番号, value)
                        value = getXmlContentsByElement(xnItem.Item(0), "address1")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_建築主2_都道府県, value)
                        value = getXmlContentsByElement(xnItem.Item(0), "address2")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_建築主2_市区郡, value)
                        value = getXmlContentsByElement(xnItem.Item(0), "address3")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_建築主2_区町村, value)
                        value = getXmlContentsByElement(xnItem.Item(0), "address4")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_建築主2_番地, value)
                        value = getXmlContentsByElement(xnItem.Item(0), "tel")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_建築主2_電話番号, value)
                    End If
                End If
                If Not alert Then
                    xnItem = xnSummary.GetElementsByTagName("fuku_kenchikunushi_3")
                    If xnItem.Count > 0 Then
                        value = getXmlContentsByElement(xnItem.Item(0), "kaisya_kana")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_建築主3_会社名カナ, value)
                        value = getXmlContentsByElement(xnItem.Item(0), "kaisya")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_建築主3_会社名, value)
                        value = getXmlContentsByElement(xnItem.Item(0), "name_kana")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_建築主3_氏名カナ, value)
                        value = getXmlContentsByElement(xnItem.Item(0), "name")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_建築主3_氏名, value)
                        value = getXmlContentsByElement(xnItem.Item(0), "zip")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_建築主3_郵便番号, value)
                        value = getXmlContentsByElement(xnItem.Item(0), "address1")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_建築主3_都道府県, value)
                        value = getXmlContentsByElement(xnItem.Item(0), "address2")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_建築主3_市区郡, value)
                        value = getXmlContentsByElement(xnItem.Item(0), "address3")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_建築主3_区町村, value)
                        value = getXmlContentsByElement(xnItem.Item(0), "address4")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_建築主3_番地, value)
                        value = getXmlContentsByElement(xnItem.Item(0), "tel")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_建築主3_電話番号, value)
                    End If
                End If
                '   裏面
                If Not alert Then
                    ' Same source element as the applicants' free-text lines, the first
                    ' shinsei_gaiyou, with the owner-specific tag names.
                    value = getXmlContentsByElement(xnlists.Item(0), "fuku_kenchikunushi_etc1")
                    doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_建築主_その他必要な事項等1, value)
                    value = getXmlContentsByElement(xnlists.Item(0), "fuku_kenchikunushi_etc2")
                    doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_建築主_その他必要な事項等2, value)
                    value = getXmlContentsByElement(xnlists.Item(0), "fuku_kenchikunushi_etc3")
                    doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_建築主_その他必要な事項等3, value)
                End If
            End If
            '  設計者
            If Not alert Then
                '   表面
                '    1人目
                xnItem = xnSummary.GetElementsByTagName("sekkeisya")
                ' Designer fields differ from the other roles: lc_class, lc_reg and lc_no fill the
                ' qualification and registration keys, and no kana fields are read.
                If xnItem.Count > 0 Then
                    value = getXmlContentsByElement(xnItem.Item(0), "lc_class")
                    doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者_建築士資格, value)
                    value = getXmlContentsByElement(xnItem.Item(0), "lc_reg")
                    doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者_建築士登録, value)
                    value = getXmlContentsByElement(xnItem.Item(0), "lc_no")
                    doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者_建築士登録番号, value)
                    value = getXmlContentsByElement(xnItem.Item(0), "kaisya")
                    doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者_会社名, value)
                    value = getXmlContentsByElement(xnItem.Item(0), "name")
                    doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者_氏名, value)
                    value = getXmlContentsByElement(xnItem.Item(0), "zip")
                    doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者_郵便番号, value)
                    value = getXmlContentsByElement(xnItem.Item(0), "address1")
                    doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者_都道府県, value)
                    value = getXmlContentsByElement(xnItem.Item(0), "address2")
                    doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者_市区郡, value)
                    value = getXmlContentsByElement(xnItem.Item(0), "address3")
                    doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者_区町村, value)
                    value = getXmlContentsByElement(xnItem.Item(0), "address4")
                    doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者_番地, value)
                    value = getXmlContentsByElement(xnItem.Item(0), "tel")
                    doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者_電話番号, value)
                End If
                '   2人目～3人目
                If Not alert Then
                    ' fuku_sekkeisya_1 to fuku_sekkeisya_3 map to 設計者1 to 設計者3, with the same
                    ' eleven fields as the first designer.
                    xnItem = xnSummary.GetElementsByTagName("fuku_sekkeisya_1")
                    If xnItem.Count > 0 Then
                        value = getXmlContentsByElement(xnItem.Item(0), "lc_class")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者1_建築士資格, value)
                        value = getXmlContentsByElement(xnItem.Item(0), "lc_reg")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者1_建築士登録, value)
                        value = getXmlContentsByElement(xnItem.Item(0), "lc_no")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者1_建築士登録番号, value)
                        value = getXmlContentsByElement(xnItem.Item(0), "kaisya")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者1_会社名, value)
                        value = getXmlContentsByElement(xnItem.Item(0), "name")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者1_氏名, value)
                        value = getXmlContentsByElement(xnItem.Item(0), "zip")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者1_郵便番号, value)
                        value = getXmlContentsByElement(xnItem.Item(0), "address1")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者1_都道府県, value)
                        value = getXmlContentsByElement(xnItem.Item(0), "address2")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者1_市区郡, value)
                        value = getXmlContentsByElement(xnItem.Item(0), "address3")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者1_区町村, value)
                        value = getXmlContentsByElement(xnItem.Item(0), "address4")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者1_番地, value)
                        value = getXmlContentsByElement(xnItem.Item(0), "tel")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者1_電話番号, value)
                    End If
                End If
                If Not alert Then
                    xnItem = xnSummary.GetElementsByTagName("fuku_sekkeisya_2")
                    If xnItem.Count > 0 Then
                        value = getXmlContentsByElement(xnItem.Item(0), "lc_class")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者2_建築士資格, value)
                        value = getXmlContentsByElement(xnItem.Item(0), "lc_reg")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者2_建築士登録, value)
                        value = getXmlContentsByElement(xnItem.Item(0), "lc_no")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者2_建築士登録番号, value)
                        value = getXmlContentsByElement(xnItem.Item(0), "kaisya")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者2_会社名, value)
                        value = getXmlContentsByElement(xnItem.Item(0), "name")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者2_氏名, value)
                        value = getXmlContentsByElement(xnItem.Item(0), "zip")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者2_郵便番号, value)
                        value = getXmlContentsByElement(xnItem.Item(0), "address1")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者2_都道府県, value)
                        value = getXmlContentsByElement(xnItem.Item(0), "address2")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者2_市区郡, value)
                        value = getXmlContentsByElement(xnItem.Item(0), "address3")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者2_区町村, value)
                        value = getXmlContentsByElement(xnItem.Item(0), "address4")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者2_番地, value)
                        value = getXmlContentsByElement(xnItem.Item(0), "tel")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者2_電話番号, value)
                    End If
                End If
                If Not alert Then
                    xnItem = xnSummary.GetElementsByTagName("fuku_sekkeisya_3")
                    If xnItem.Count > 0 Then
                        value = getXmlContentsByElement(xnItem.Item(0), "lc_class")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者3_建築士資格, value)
                        value = getXmlContentsByElement(xnItem.Item(0), "lc_reg")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者3_建築士登録, value)
                        value = getXmlContentsByElement(xnItem.Item(0), "lc_no")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者3_建築士登録番号, value)
                        value = getXmlContentsByElement(xnItem.Item(0), "kaisya")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者3_会社名, value)
                        value = getXmlContentsByElement(xnItem.Item(0), "name")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者3_氏名, value)
                        value = getXmlContentsByElement(xnItem.Item(0), "zip")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者3_郵便番号, value)
                        value = getXmlContentsByElement(xnItem.Item(0), "address1")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者3_都道府県, value)
                        value = getXmlContentsByElement(xnItem.Item(0), "address2")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者3_市区郡, value)
                        value = getXmlContentsByElement(xnItem.Item(0), "address3")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者3_区町村, value)
                        value = getXmlContentsByElement(xnItem.Item(0), "address4")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者3_番地, value)
                        value = getXmlContentsByElement(xnItem.Item(0), "tel")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者3_電話番号, value)
                    End If
                End If
                '   裏面
                If Not alert Then
                    ' The designers' free-text lines also come from the first shinsei_gaiyou, not
                    ' from a designer node.
                    value = getXmlContentsByElement(xnlists.Item(0), "fuku_sekkeisya_etc1")
                    doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者_その他必要な事項等1, value)
                    value = getXmlContentsByElement(xnlists.Item(0), "fuku_sekkeisya_etc2")
                    doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者_その他必要な事項等2, value)
                    value = getXmlContentsByElement(xnlists.Item(0), "fuku_sekkeisya_etc3")
                    doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_設計者_その他必要な事項等3, value)
                End If
            End If
            '' 【備考】
            If Not alert Then
                ' [補助活用]
                doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_備考1, "")
                ' The three remark lines are set to empty strings here rather than read from the
                ' file, so remarks entered before the import do not survive it.
                doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_備考2, "")
                doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_備考3, "")
                ' hojo is looked up under the first shinsei_gaiyou; when it is absent, 補助活用
                ' becomes an empty string.
                value = getXmlContentsByElement(xnlists.Item(0), "hojo")
                doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_補助活用, value)
            End If

            '' 【建築物の概要】

            xnlists = rootNode.GetElementsByTagName("kenchiku")
            ' ノードが取れた場合、一段目のノードのみ使用する（この段で１件の建築物が終る）
            Dim xnKenchiku As XmlElement
            ' Depends on canImport having found kenchiku; only the first kenchiku element is used.
            xnKenchiku = xnlists.Item(0)
            ' この下に各件数(number/lc_class/chimeichibanなど)のノードがある
            Dim xnItem2 As XmlNodeList
            ' canImport has already required chimei_chiban, so this block runs for any accepted
            ' file. If chimei_chiban were missing, the address and every building value below
            ' would be skipped.
            xnItem2 = xnKenchiku.GetElementsByTagName("chimei_chiban")
            If xnItem2.Count > 0 Then
                '  地名地番
                If Not alert Then
                    ' The address parts come from the first chimei_chiban element, with address1
                    ' to address4 filling the four 地名 keys.
                    value = getXmlContentsByElement(xnItem2.Item(0), "address1")
                    doc.Overview.SetValue(DocumentOverviewKeys.地名都道府県, value)
                    value = getXmlContentsByElement(xnItem2.Item(0), "address2")
                    doc.Overview.SetValue(DocumentOverviewKeys.地名市区郡, value)
                    value = getXmlContentsByElement(xnItem2.Item(0), "address3")
                    doc.Overview.SetValue(DocumentOverviewKeys.地名区町村, value)
                    value = getXmlContentsByElement(xnItem2.Item(0), "address4")
                    doc.Overview.SetValue(DocumentOverviewKeys.地名番地, value)
                End If

                '  延べ面積
                If Not alert Then
                    ' Building values are read from anywhere under the kenchiku element, taking
                    ' the first match in document order. They are stored as text with no numeric
                    ' conversion, and a missing tag stores an empty string.
                    value = getXmlContentsByElement(xnKenchiku, "nobe_m")
                    doc.Overview.SetValue(DocumentOverviewKeys.延べ面積, value)
                    '  地上階数
                    value = getXmlContentsByElement(xnKenchiku, "floor")
                    doc.Overview.SetValue(DocumentOverviewKeys.地上, value)
                    '  地下
                    value = getXmlContentsByElement(xnKenchiku, "basement")
                    doc.Overview.SetValue(DocumentOverviewKeys.地下, value)
                    '  構造
                    value = getXmlContentsByElement(xnKenchiku, "kouzou")
                    ' The raw kouzou text is not stored directly. It is first passed through
                    ' WELDATIAConstants.ImportStructureConvert, and kouzou_s below is handled the
                    ' same way.
                    value = WELDATIAConstants.ImportStructureConvert(value)
                    doc.Overview.SetValue(DocumentOverviewKeys.構造, value)
                    '  一部
                    value = getXmlContentsByElement(xnKenchiku, "kouzou_s")
                    value = WELDATIAConstants.ImportStructureConvert(value)
                    doc.Overview.SetValue(DocumentOverviewKeys.一部, value)
                    '  範囲 建物全体:jyuko_all  評価対象住戸:h_jyuko'家データは常に評価対象住戸="有り"なので2段表示はしない
                    value = getXmlContentsByElement(xnKenchiku, "jyuko_all")
                    ' jyuko_all and h_jyuko fill the two 範囲 keys independently, each stored
                    ' exactly as read.
                    doc.Overview.SetValue(DocumentOverviewKeys.範囲_建物全体, value)
                    value = getXmlContentsByElement(xnKenchiku, "h_jyuko")
                    doc.Overview.SetValue(DocumentOverviewKeys.範囲_評価対象住戸, value)
                End If
            End If

            '' 【温熱環境】

            Dim warning2 As Boolean = True
            ' The thermal section is optional, because canImport does not check onnetsu. When it
            ' is absent, the region key keeps the value that Overview.ClearAll left.
            xnlists = rootNode.GetElementsByTagName("onnetsu")
            If xnlists.Count > 0 Then
                value = getXmlContentsByElement(xnlists.Item(0), "kubun")
                ' The suffix is appended to whatever kubun holds; for example, a kubun of "6" is
                ' stored as "6地域".
                doc.Overview.SetValue(DocumentOverviewKeys.温熱環境地域区分, value + "地域")
            End If

        End Sub '''' transferValue

#End Region

    End Class

End Namespace
