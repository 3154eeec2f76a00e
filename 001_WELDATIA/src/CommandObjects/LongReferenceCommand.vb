' Imports applicant and building data from an XML file into the active document, as a menu command
' that appears only in the basic menu mode. A click asks for confirmation, then importFromXML lets
' the user pick a file and loads it. It calls canImport to check that the required elements exist,
' and only if that passes does it clear the target fields with clearCommon and fill them with
' transferValue. Clearing must come first, because transferValue skips party elements that are
' absent from the file, and those fields should not keep old values. Every value is read through
' getXmlContentsByElement, which turns a missing tag into an empty string.
Imports System.Windows.Forms
Imports Belsara.Utilitys
Imports DocumentObjects

Namespace CommandObjects
    ''' <summary>
    ''' Command subclass whose constructor only forwards to the base class; it overrides the label,
    ''' availability and click behaviour.
    ''' </summary>
    Public Class LongReferenceCommand
        Inherits Command

        Public Sub New(ByVal ownerCollection As Commands, ByVal image As System.Drawing.Image)
            MyBase.New(ownerCollection, image)
        End Sub

        Public Overrides ReadOnly Property Text() As String
            Get
                Return "長期申請物件読込"
            End Get
        End Property

        Public Overrides ReadOnly Property Enabled() As Boolean
            Get
                ' Always enabled; whether the user can reach the command is decided only by
                ' Visible.
                Return True
            End Get
        End Property

        Public Overrides ReadOnly Property Visible() As Boolean
            Get
                Dim bEnable As Boolean = False
                ' MainWindow is checked before MenuMode is read; when it is Nothing the command
                ' stays hidden.
                If Not (IsNothing(Root.MainWindow)) Then
                    ' Only the Basic menu mode shows the command; every other mode hides it.
                    If Root.MainWindow.MenuMode = WELDATIA.MainWindow.MenuModeKeys.Basic Then
                        bEnable = True
                    End If
                End If
                Return bEnable
            End Get
        End Property

        Public Overrides Sub Click()

            ' Nothing is read or changed until the user confirms; Cancel, or closing the box,
            ' returns without opening the file dialog.
            Dim result As DialogResult = MessageBox.Show( _
                "転用可能なデータを読込んでよろしいですか？", _
                "確認", _
                MessageBoxButtons.OKCancel _
            )

            If result = DialogResult.OK Then
                importFromXML()
            End If

        End Sub

        Private Sub importFromXML()

            Dim wrkFilename As String = ""

            Dim openFileDialog As New System.Windows.Forms.OpenFileDialog()
            ' Browsing starts in the configured current folder, and the filter lists only .xml
            ' files.
            openFileDialog.InitialDirectory = Root.AppConfig.CurrentFolderPath
            openFileDialog.Filter = "xmlファイル (*.xml)|*.xml"

            If (openFileDialog.ShowDialog = Windows.Forms.DialogResult.OK) Then
                wrkFilename = openFileDialog.FileName
            End If
            ' The dialog is disposed before loading, so its window resources are released whether
            ' or not a file was chosen.
            openFileDialog.Dispose()
            openFileDialog = Nothing

            ' wrkFilename is still empty when the dialog was cancelled, and that is the signal to
            ' stop here.
            If wrkFilename.Length = 0 Then
                Exit Sub
            End If

            'XMLドキュメントのロード
            Dim xmlDoc As System.Xml.XmlDocument
            xmlDoc = XmlTools.CreateXmlDocument()
            ' With no resolver, references to external DTDs or entities in the file are not
            ' fetched, so loading depends only on the chosen file.
            xmlDoc.XmlResolver = Nothing
            ' An unreadable file makes Load throw, and a malformed one is reported, before anything
            ' in the document has been cleared.
            Try
                xmlDoc.Load(wrkFilename)
            Catch ex As System.Xml.XmlException
                ' The parser's message is shown and the import stops, leaving the document
                ' untouched and the page not refreshed.
                MessageBox.Show(Root.MainWindow, ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return
            End Try

            'XMLドキュメントのルート要素を取得
            Dim rootElement As System.Xml.XmlElement = xmlDoc.DocumentElement

            'データの入力チェック
            If canImport(rootElement) Then
                ' Clearing happens only after validation passes, so a file rejected by canImport
                ' leaves existing data as it was. It must come before transferValue, because that
                ' method writes nothing for a missing party element and relies on the cleared
                ' values for it.
                Call clearCommon()
                Call transferValue(rootElement)
            End If

            ' Runs whether or not canImport accepted the file, so the page is redrawn even after a
            ' rejected import.
            Root.ActiveWorkPage.RefreshPage()

        End Sub

        ''' <summary>
        ''' Resets the Overview and a set of ApplicationSummary ranges before new values are
        ''' written. Each RangeClear call takes a starting and an ending key, so the fields it
        ''' covers depend on the order of DocumentApplicationSummaryKeys. The ranges include the
        ''' 建築主, 設計者 and 工事施工者 groups and the その他必要な事項等 keys. transferValue never writes any of
        ''' these, so after an import they hold what RangeClear left and nothing from the file.
        ''' </summary>
        Private Sub clearCommon()

            Dim doc As DocumentObjects.Document = Root.ActiveDocument

            ' ClearAll covers the whole Overview, whereas transferValue sets only the eleven keys
            ' fed from chimei_chiban and kenchiku_jikou.
            doc.Overview.ClearAll()
            doc.ApplicationSummary.RangeClear(DocumentApplicationSummaryKeys.設計_申請者_会社名カナ, DocumentApplicationSummaryKeys.設計_申請者_電話番号)
            doc.ApplicationSummary.RangeClear(DocumentApplicationSummaryKeys.設計_代理者_会社名カナ, DocumentApplicationSummaryKeys.設計_代理者_電話番号)
            doc.ApplicationSummary.RangeClear(DocumentApplicationSummaryKeys.設計_建築主_会社名カナ, DocumentApplicationSummaryKeys.設計_建築主_利用関係)
            doc.ApplicationSummary.RangeClear(DocumentApplicationSummaryKeys.設計_設計者_建築士資格, DocumentApplicationSummaryKeys.設計_設計者_電話番号)
            doc.ApplicationSummary.RangeClear(DocumentApplicationSummaryKeys.設計_工事施工者_会社名カナ, DocumentApplicationSummaryKeys.設計_工事施工者_電話番号)
            doc.ApplicationSummary.RangeClear(DocumentApplicationSummaryKeys.設計_備考1, DocumentApplicationSummaryKeys.設計_補助活用)
            doc.ApplicationSummary.RangeClear(DocumentApplicationSummaryKeys.設計_申請者1_会社名カナ, DocumentApplicationSummaryKeys.設計_申請者1_電話番号)
            doc.ApplicationSummary.RangeClear(DocumentApplicationSummaryKeys.設計_申請者2_会社名カナ, DocumentApplicationSummaryKeys.設計_申請者2_電話番号)
            doc.ApplicationSummary.RangeClear(DocumentApplicationSummaryKeys.設計_申請者3_会社名カナ, DocumentApplicationSummaryKeys.設計_申請者3_電話番号)
            doc.ApplicationSummary.RangeClear(DocumentApplicationSummaryKeys.設計_申請者4_会社名カナ, DocumentApplicationSummaryKeys.設計_申請者4_電話番号)
            doc.ApplicationSummary.RangeClear(DocumentApplicationSummaryKeys.設計_申請者_その他必要な事項等1, DocumentApplicationSummaryKeys.設計_申請者_その他必要な事項等3)
            doc.ApplicationSummary.RangeClear(DocumentApplicationSummaryKeys.設計_建築主1_会社名カナ, DocumentApplicationSummaryKeys.設計_建築主1_電話番号)
            doc.ApplicationSummary.RangeClear(DocumentApplicationSummaryKeys.設計_建築主2_会社名カナ, DocumentApplicationSummaryKeys.設計_建築主2_電話番号)
            doc.ApplicationSummary.RangeClear(DocumentApplicationSummaryKeys.設計_建築主3_会社名カナ, DocumentApplicationSummaryKeys.設計_建築主3_電話番号)
            doc.ApplicationSummary.RangeClear(DocumentApplicationSummaryKeys.設計_建築主_その他必要な事項等1, DocumentApplicationSummaryKeys.設計_建築主_その他必要な事項等3)
            doc.ApplicationSummary.RangeClear(DocumentApplicationSummaryKeys.設計_設計者1_建築士資格, DocumentApplicationSummaryKeys.設計_設計者1_電話番号)
            doc.ApplicationSummary.RangeClear(DocumentApplicationSummaryKeys.設計_設計者2_建築士資格, DocumentApplicationSummaryKeys.設計_設計者2_電話番号)
            doc.ApplicationSummary.RangeClear(DocumentApplicationSummaryKeys.設計_設計者3_建築士資格, DocumentApplicationSummaryKeys.設計_設計者3_電話番号)
            doc.ApplicationSummary.RangeClear(DocumentApplicationSummaryKeys.設計_設計者_その他必要な事項等1, DocumentApplicationSummaryKeys.設計_設計者_その他必要な事項等3)
            doc.ApplicationSummary.RangeClear(DocumentApplicationSummaryKeys.設計_工事施工者1_会社名カナ, DocumentApplicationSummaryKeys.設計_工事施工者1_電話番号)
            doc.ApplicationSummary.RangeClear(DocumentApplicationSummaryKeys.設計_工事施工者2_会社名カナ, DocumentApplicationSummaryKeys.設計_工事施工者2_電話番号)
            doc.ApplicationSummary.RangeClear(DocumentApplicationSummaryKeys.設計_工事施工者3_会社名カナ, DocumentApplicationSummaryKeys.設計_工事施工者3_電話番号)
            doc.ApplicationSummary.RangeClear(DocumentApplicationSummaryKeys.設計_工事施工者_その他必要な事項等1, DocumentApplicationSummaryKeys.設計_工事施工者_その他必要な事項等3)

        End Sub

        'XmlElementの子ノードの内容を返す関数
        Private Function getXmlContentsByElement(ByVal xmlElement As System.Xml.XmlElement, ByVal tagName As String) As String
            Dim contents As String = ""
            ' GetElementsByTagName searches all descendants, not only direct children, so the
            ' first matching tag anywhere beneath xmlElement in document order is used. For
            ' example, with <iraisya_daihyou><kaisya>A</kaisya></iraisya_daihyou>, the tag kaisya
            ' gives A, and tel gives an empty string because no node matches.
            Dim xmlNodeList As System.Xml.XmlNodeList = xmlElement.GetElementsByTagName(tagName)
            If xmlNodeList.Count > 0 Then
                ' InnerText joins all the text inside the node, so a tag that has child elements
                ' yields their text run together.
                contents = xmlNodeList.Item(0).InnerText
            End If
            Return contents
        End Function

        ''' <summary>
        ''' Checks that the elements transferValue dereferences are present, and returns False at
        ''' the first failure after showing one message. Required: basic_info and iraisyo anywhere
        ''' under the root, and kenchiku_jikou with chimei_chiban and nobe_m beneath it.
        ''' iraisya_daihyou and dairisya are optional, but when present a kaisya_kana must also be
        ''' found.
        ''' </summary>
        Private Function canImport(ByVal rootNode As System.Xml.XmlElement) As Boolean

            ' bErr gates every later check, so after one failure the rest are skipped and the user
            ' sees a single message.
            Dim bErr As Boolean = False
            Dim bStop As Boolean = True

            'データ（basic_info）がなければ終了
            Dim xmlBasicInfoList As System.Xml.XmlNodeList = rootNode.GetElementsByTagName("basic_info")
            If xmlBasicInfoList.Count = 0 Then
                ' Every failure uses the same message text, so the message alone does not tell
                ' which element was missing.
                MessageBox.Show(Root.MainWindow, "データがありません。", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                bErr = True
            End If

            If Not bErr Then
                'データ（iraisyo）がなければ終了
                Dim xmlIraisyoList As System.Xml.XmlNodeList = rootNode.GetElementsByTagName("iraisyo")
                If xmlIraisyoList.Count = 0 Then
                    MessageBox.Show(Root.MainWindow, "データがありません。", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    bErr = True
                End If

                If Not bErr Then
                    'データ（iraisyo->iraisya_daihyou）がなければ終了
                    Dim xmlIraisyoElement As System.Xml.XmlElement = xmlIraisyoList.Item(0)
                    Dim xmlIraisyaDaihyouList As System.Xml.XmlNodeList = xmlIraisyoElement.GetElementsByTagName("iraisya_daihyou")
                    If xmlIraisyaDaihyouList.Count > 0 Then
                        ' This kaisya_kana search starts from the iraisyo element, not from
                        ' iraisya_daihyou, so a kaisya_kana anywhere under iraisyo satisfies it,
                        ' including one inside dairisya.
                        xmlIraisyaDaihyouList = xmlIraisyoElement.GetElementsByTagName("kaisya_kana")
                        If xmlIraisyaDaihyouList.Count = 0 Then
                            MessageBox.Show(Root.MainWindow, "データがありません。", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            bErr = True
                        End If
                    End If
                End If

                If Not bErr Then
                    'データ（iraisyo->dairisya）がなければ終了
                    Dim xmlIraisyoElement As System.Xml.XmlElement = xmlIraisyoList.Item(0)
                    Dim xmlDairisyaList As System.Xml.XmlNodeList = xmlIraisyoElement.GetElementsByTagName("dairisya")
                    If xmlDairisyaList.Count > 0 Then
                        ' As above, the search covers all of iraisyo, so a kaisya_kana inside
                        ' iraisya_daihyou also satisfies the dairisya check.
                        xmlDairisyaList = xmlIraisyoElement.GetElementsByTagName("kaisya_kana")
                        If xmlDairisyaList.Count = 0 Then
                            MessageBox.Show(Root.MainWindow, "データがありません。", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            bErr = True
                        End If
                    End If
                End If
            End If

            If Not bErr Then
                'データ（kenchiku_jikou）がなければ終了
                Dim xmlKenchikuJikouList As System.Xml.XmlNodeList = rootNode.GetElementsByTagName("kenchiku_jikou")
                If xmlKenchikuJikouList.Count = 0 Then
                    MessageBox.Show(Root.MainWindow, "データがありません。", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    bErr = True
                End If

                If Not bErr Then
                    'データ（kenchiku_jikou->chimei_chiban）がなければ終了
                    Dim xmlKenchikuJikouElement As System.Xml.XmlElement = xmlKenchikuJikouList.Item(0)
                    ' transferValue writes building fields only when chimei_chiban exists, so
                    ' requiring it here ensures that section is imported.
                    Dim xmlChimeiChibanList As System.Xml.XmlNodeList = xmlKenchikuJikouElement.GetElementsByTagName("chimei_chiban")
                    If xmlChimeiChibanList.Count = 0 Then
                        MessageBox.Show(Root.MainWindow, "データがありません。", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        bErr = True
                    End If
                    'データ（kenchiku_jikou->nobe_m）がなければ終了
                    If Not bErr Then
                        Dim xmlKenchikuJikouElement2 As System.Xml.XmlElement = xmlKenchikuJikouList.Item(0)
                        ' The list variable is reused for nobe_m. The search spans all of
                        ' kenchiku_jikou, so nobe_m may sit at any depth, including inside
                        ' chimei_chiban.
                        xmlChimeiChibanList = xmlKenchikuJikouElement2.GetElementsByTagName("nobe_m")
                        If xmlChimeiChibanList.Count = 0 Then
                            MessageBox.Show(Root.MainWindow, "データがありません。", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            bErr = True
                        End If
                    End If
                End If
            End If

            ' True only when no check set bErr.
            Return Not bErr

        End Function

        ''' <summary>
        ''' Copies values from the validated XML into the active document. It relies on canImport
        ''' having confirmed that basic_info, iraisyo and kenchiku_jikou exist, so that Item(0) on
        ''' each list returns an element. A missing leaf tag writes an empty string. A missing party
        ''' element writes nothing and leaves the fields as clearCommon set them.
        ''' </summary>
        Private Sub transferValue(ByVal rootNode As System.Xml.XmlElement)

            Dim doc As DocumentObjects.Document = Root.ActiveDocument
            Dim bErr As Boolean = False
            Dim wrkStr As String = ""
            Dim bStop As Boolean = True

            'データ（備考に事項名）
            Dim xmlBasicInfoList As System.Xml.XmlNodeList = rootNode.GetElementsByTagName("basic_info")
            If Not bErr Then
                ' SubjectName is always overwritten, with an empty string when t_name is absent;
                ' clearCommon does not touch it.
                wrkStr = getXmlContentsByElement(xmlBasicInfoList.Item(0), "t_name")
                doc.Properties.SubjectName = wrkStr
            End If

            'データ（申請者）
            Dim bCombine As Boolean = True
            Dim xmlIraisyoList As System.Xml.XmlNodeList = rootNode.GetElementsByTagName("iraisyo")
            If Not bErr Then
                Dim xmlIraisyoElement As System.Xml.XmlElement = xmlIraisyoList.Item(0)
                Dim xmlIraisyaDaihyouList As System.Xml.XmlNodeList = xmlIraisyoElement.GetElementsByTagName("iraisya_daihyou")
                ' The representative applicant fills ten keys, one per tag; address1 through
                ' address4 map in order to the four address keys.
                If Not bErr AndAlso 0 < xmlIraisyaDaihyouList.Count Then
                    wrkStr = getXmlContentsByElement(xmlIraisyaDaihyouList.Item(0), "kaisya_kana")
                    doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者_会社名カナ, wrkStr)
                    wrkStr = getXmlContentsByElement(xmlIraisyaDaihyouList.Item(0), "kaisya")
                    doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者_会社名, wrkStr)
                    wrkStr = getXmlContentsByElement(xmlIraisyaDaihyouList.Item(0), "name_kana")
                    doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者_氏名カナ, wrkStr)
                    wrkStr = getXmlContentsByElement(xmlIraisyaDaihyouList.Item(0), "name")
                    doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者_氏名, wrkStr)
                    wrkStr = getXmlContentsByElement(xmlIraisyaDaihyouList.Item(0), "zipcode")
                    doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者_郵便番号, wrkStr)
                    wrkStr = getXmlContentsByElement(xmlIraisyaDaihyouList.Item(0), "address1")
                    doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者_都道府県, wrkStr)
                    wrkStr = getXmlContentsByElement(xmlIraisyaDaihyouList.Item(0), "address2")
                    doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者_市区郡, wrkStr)
                    wrkStr = getXmlContentsByElement(xmlIraisyaDaihyouList.Item(0), "address3")
                    doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者_区町村, wrkStr)
                    wrkStr = getXmlContentsByElement(xmlIraisyaDaihyouList.Item(0), "address4")
                    doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者_番地, wrkStr)
                    wrkStr = getXmlContentsByElement(xmlIraisyaDaihyouList.Item(0), "tel")
                    doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者_電話番号, wrkStr)
                End If
                '(連名申請者（1）)
                If Not bErr Then
                    ' The same list variable is reused for each joint applicant and for dairisya.
                    ' Each block stands alone, so iraisya_renmei_2 is imported even when
                    ' iraisya_renmei_1 is absent.
                    xmlIraisyaDaihyouList = xmlIraisyoElement.GetElementsByTagName("iraisya_renmei_1")
                    If 0 < xmlIraisyaDaihyouList.Count Then
                        wrkStr = getXmlContentsByElement(xmlIraisyaDaihyouList.Item(0), "kaisya_kana")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者1_会社名カナ, wrkStr)
                        wrkStr = getXmlContentsByElement(xmlIraisyaDaihyouList.Item(0), "kaisya")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者1_会社名, wrkStr)
                        wrkStr = getXmlContentsByElement(xmlIraisyaDaihyouList.Item(0), "name_kana")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者1_氏名カナ, wrkStr)
                        wrkStr = getXmlContentsByElement(xmlIraisyaDaihyouList.Item(0), "name")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者1_氏名, wrkStr)
                        wrkStr = getXmlContentsByElement(xmlIraisyaDaihyouList.Item(0), "zipcode")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者1_郵便番号, wrkStr)
                        wrkStr = getXmlContentsByElement(xmlIraisyaDaihyouList.Item(0), "address1")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者1_都道府県, wrkStr)
                        wrkStr = getXmlContentsByElement(xmlIraisyaDaihyouList.Item(0), "address2")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者1_市区郡, wrkStr)
                        wrkStr = getXmlContentsByElement(xmlIraisyaDaihyouList.Item(0), "address3")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者1_区町村, wrkStr)
                        wrkStr = getXmlContentsByElement(xmlIraisyaDaihyouList.Item(0), "address4")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者1_番地, wrkStr)
                        wrkStr = getXmlContentsByElement(xmlIraisyaDaihyouList.Item(0), "tel")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者1_電話番号, wrkStr)
                    End If
                End If
                '(連名申請者（2）)
                If Not bErr Then
                    xmlIraisyaDaihyouList = xmlIraisyoElement.GetElementsByTagName("iraisya_renmei_2")
                    If 0 < xmlIraisyaDaihyouList.Count Then
                        wrkStr = getXmlContentsByElement(xmlIraisyaDaihyouList.Item(0), "kaisya_kana")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者2_会社名カナ, wrkStr)
                        wrkStr = getXmlContentsByElement(xmlIraisyaDaihyouList.Item(0), "kaisya")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者2_会社名, wrkStr)
                        wrkStr = getXmlContentsByElement(xmlIraisyaDaihyouList.Item(0), "name_kana")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者2_氏名カナ, wrkStr)
                        wrkStr = getXmlContentsByElement(xmlIraisyaDaihyouList.Item(0), "name")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者2_氏名, wrkStr)
                        wrkStr = getXmlContentsByElement(xmlIraisyaDaihyouList.Item(0), "zipcode")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者2_郵便番号, wrkStr)
                        wrkStr = getXmlContentsByElement(xmlIraisyaDaihyouList.Item(0), "address1")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者2_都道府県, wrkStr)
                        wrkStr = getXmlContentsByElement(xmlIraisyaDaihyouList.Item(0), "address2")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者2_市区郡, wrkStr)
                        wrkStr = getXmlContentsByElement(xmlIraisyaDaihyouList.Item(0), "address3")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者2_区町村, wrkStr)
                        wrkStr = getXmlContentsByElement(xmlIraisyaDaihyouList.Item(0), "address4")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者2_番地, wrkStr)
                        wrkStr = getXmlContentsByElement(xmlIraisyaDaihyouList.Item(0), "tel")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者2_電話番号, wrkStr)
                    End If
                End If
                '(連名申請者（3）)
                If Not bErr Then
                    xmlIraisyaDaihyouList = xmlIraisyoElement.GetElementsByTagName("iraisya_renmei_3")
                    If 0 < xmlIraisyaDaihyouList.Count Then
                        wrkStr = getXmlContentsByElement(xmlIraisyaDaihyouList.Item(0), "kaisya_kana")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者3_会社名カナ, wrkStr)
                        wrkStr = getXmlContentsByElement(xmlIraisyaDaihyouList.Item(0), "kaisya")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者3_会社名, wrkStr)
                        wrkStr = getXmlContentsByElement(xmlIraisyaDaihyouList.Item(0), "name_kana")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者3_氏名カナ, wrkStr)
                        wrkStr = getXmlContentsByElement(xmlIraisyaDaihyouList.Item(0), "name")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者3_氏名, wrkStr)
                        wrkStr = getXmlContentsByElement(xmlIraisyaDaihyouList.Item(0), "zipcode")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者3_郵便番号, wrkStr)
                        wrkStr = getXmlContentsByElement(xmlIraisyaDaihyouList.Item(0), "address1")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者3_都道府県, wrkStr)
                        wrkStr = getXmlContentsByElement(xmlIraisyaDaihyouList.Item(0), "address2")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者3_市区郡, wrkStr)
                        wrkStr = getXmlContentsByElement(xmlIraisyaDaihyouList.Item(0), "address3")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者3_区町村, wrkStr)
                        wrkStr = getXmlContentsByElement(xmlIraisyaDaihyouList.Item(0), "address4")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者3_番地, wrkStr)
                        wrkStr = getXmlContentsByElement(xmlIraisyaDaihyouList.Item(0), "tel")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者3_電話番号, wrkStr)
                    End If
                End If
                '(連名申請者（4）)
                If Not bErr Then
                    xmlIraisyaDaihyouList = xmlIraisyoElement.GetElementsByTagName("iraisya_renmei_4")
                    If 0 < xmlIraisyaDaihyouList.Count Then
                        wrkStr = getXmlContentsByElement(xmlIraisyaDaihyouList.Item(0), "kaisya_kana")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者4_会社名カナ, wrkStr)
                        wrkStr = getXmlContentsByElement(xmlIraisyaDaihyouList.Item(0), "kaisya")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者4_会社名, wrkStr)
                        wrkStr = getXmlContentsByElement(xmlIraisyaDaihyouList.Item(0), "name_kana")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者4_氏名カナ, wrkStr)
                        wrkStr = getXmlContentsByElement(xmlIraisyaDaihyouList.Item(0), "name")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者4_氏名, wrkStr)
                        wrkStr = getXmlContentsByElement(xmlIraisyaDaihyouList.Item(0), "zipcode")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者4_郵便番号, wrkStr)
                        wrkStr = getXmlContentsByElement(xmlIraisyaDaihyouList.Item(0), "address1")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者4_都道府県, wrkStr)
                        wrkStr = getXmlContentsByElement(xmlIraisyaDaihyouList.Item(0), "address2")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者4_市区郡, wrkStr)
                        wrkStr = getXmlContentsByElement(xmlIraisyaDaihyouList.Item(0), "address3")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者4_区町村, wrkStr)
                        wrkStr = getXmlContentsByElement(xmlIraisyaDaihyouList.Item(0), "address4")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者4_番地, wrkStr)
                        wrkStr = getXmlContentsByElement(xmlIraisyaDaihyouList.Item(0), "tel")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者4_電話番号, wrkStr)
                    End If
                End If
                '(代理者)
                If Not bErr Then
                    ' dairisya is looked up only inside the first iraisyo; one placed elsewhere
                    ' under the root is not read.
                    xmlIraisyaDaihyouList = xmlIraisyoElement.GetElementsByTagName("dairisya")
                    If 0 < xmlIraisyaDaihyouList.Count Then
                        wrkStr = getXmlContentsByElement(xmlIraisyaDaihyouList.Item(0), "kaisya_kana")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_代理者_会社名カナ, wrkStr)
                        wrkStr = getXmlContentsByElement(xmlIraisyaDaihyouList.Item(0), "kaisya")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_代理者_会社名, wrkStr)
                        wrkStr = getXmlContentsByElement(xmlIraisyaDaihyouList.Item(0), "name_kana")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_代理者_氏名カナ, wrkStr)
                        wrkStr = getXmlContentsByElement(xmlIraisyaDaihyouList.Item(0), "name")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_代理者_氏名, wrkStr)
                        wrkStr = getXmlContentsByElement(xmlIraisyaDaihyouList.Item(0), "zipcode")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_代理者_郵便番号, wrkStr)
                        wrkStr = getXmlContentsByElement(xmlIraisyaDaihyouList.Item(0), "address1")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_代理者_都道府県, wrkStr)
                        wrkStr = getXmlContentsByElement(xmlIraisyaDaihyouList.Item(0), "address2")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_代理者_市区郡, wrkStr)
                        wrkStr = getXmlContentsByElement(xmlIraisyaDaihyouList.Item(0), "address3")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_代理者_区町村, wrkStr)
                        wrkStr = getXmlContentsByElement(xmlIraisyaDaihyouList.Item(0), "address4")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_代理者_番地, wrkStr)
                        wrkStr = getXmlContentsByElement(xmlIraisyaDaihyouList.Item(0), "tel")
                        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_代理者_電話番号, wrkStr)
                    End If
                End If
            End If



            '建築物に関する事項
            Dim xmlKenchikuJikouList As System.Xml.XmlNodeList = rootNode.GetElementsByTagName("kenchiku_jikou")
            If Not bErr Then
                Dim xmlKenchikuJikouElement As System.Xml.XmlElement = xmlKenchikuJikouList.Item(0)
                ' Only the first chimei_chiban under the first kenchiku_jikou supplies the four
                ' location parts.
                Dim xmlChimeiChibanList As System.Xml.XmlNodeList = xmlKenchikuJikouElement.GetElementsByTagName("chimei_chiban")
                '建設地
                If xmlChimeiChibanList.Count > 0 Then
                    If Not bErr Then
                        wrkStr = getXmlContentsByElement(xmlChimeiChibanList.Item(0), "cb_address1")
                        doc.Overview.SetValue(DocumentOverviewKeys.地名都道府県, wrkStr)
                        wrkStr = getXmlContentsByElement(xmlChimeiChibanList.Item(0), "cb_address2")
                        doc.Overview.SetValue(DocumentOverviewKeys.地名市区郡, wrkStr)
                        wrkStr = getXmlContentsByElement(xmlChimeiChibanList.Item(0), "cb_address3")
                        doc.Overview.SetValue(DocumentOverviewKeys.地名区町村, wrkStr)
                        wrkStr = getXmlContentsByElement(xmlChimeiChibanList.Item(0), "cb_address4")
                        doc.Overview.SetValue(DocumentOverviewKeys.地名番地, wrkStr)
                    End If
                    If Not bErr Then
                        '延べ面積
                        wrkStr = getXmlContentsByElement(xmlKenchikuJikouList.Item(0), "nobe_m")
                        doc.Overview.SetValue(DocumentOverviewKeys.延べ面積, wrkStr)
                        '地上
                        wrkStr = getXmlContentsByElement(xmlKenchikuJikouList.Item(0), "floor")
                        doc.Overview.SetValue(DocumentOverviewKeys.地上, wrkStr)
                        '地下
                        wrkStr = getXmlContentsByElement(xmlKenchikuJikouList.Item(0), "basement")
                        doc.Overview.SetValue(DocumentOverviewKeys.地下, wrkStr)
                        '構造
                        wrkStr = getXmlContentsByElement(xmlKenchikuJikouList.Item(0), "kouzuo")
                        ' Both structure values pass through ImportStructureConvert and its return
                        ' value is what gets stored; the other building fields are stored as read.
                        wrkStr = WELDATIA.WELDATIAConstants.ImportStructureConvert(wrkStr)
                        doc.Overview.SetValue(DocumentOverviewKeys.構造, wrkStr)
                        '一部
                        wrkStr = getXmlContentsByElement(xmlKenchikuJikouList.Item(0), "kouzuo_s")
                        wrkStr = WELDATIA.WELDATIAConstants.ImportStructureConvert(wrkStr)
                        doc.Overview.SetValue(DocumentOverviewKeys.一部, wrkStr)
                        '建物全体
                        wrkStr = getXmlContentsByElement(xmlKenchikuJikouList.Item(0), "jyuko_all")
                        ' jyuko_all and kosuu are not checked by canImport; when absent they are
                        ' written as empty strings.
                        doc.Overview.SetValue(DocumentOverviewKeys.範囲_建物全体, wrkStr)
                        '評価対象住戸
                        wrkStr = getXmlContentsByElement(xmlKenchikuJikouList.Item(0), "kosuu")
                        doc.Overview.SetValue(DocumentOverviewKeys.範囲_評価対象住戸, wrkStr)
                    End If
                End If
            End If

        End Sub


    End Class


End Namespace
