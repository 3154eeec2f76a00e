' Fills fields of the design document from the application summary. Each routine reads values by
' DocumentApplicationSummaryKeys through _document.ApplicationSummary and writes them with
' SetValue under DocumentDesignKeys. One routine fills the change form's second page for the
' applicant, agent, building owner and designer. Another gathers up to four entered applicants
' into attachment sheet 1, packing them into consecutive slots, and a third copies three building
' owners into attachment sheet 3 slot by slot. Addresses are split the same way throughout: 都道府県,
' 市区郡 and 区町村 joined with no separator form the upper line, and 番地 alone forms the lower line. The
' three routines write disjoint key sets (変更第二面, 第二面別紙1, 第二面別紙3) and share only _document, so
' their call order does not change the result.
Namespace DocumentObjects

    Partial Public Class DocumentTemplateWorkPageDesign
        Inherits SimpleDocumentBase

        ''' <summary>
        ''' Copies the applicant, agent, building owner and designer blocks, the owner's 利用関係
        ''' checkboxes, the designer's qualification and three remark lines into the 変更第二面 keys.
        ''' Most targets take exactly one source key, but each upper address line takes three and
        ''' the checkboxes are derived from one code. SetValue is called for every target on every
        ''' call, whatever the source holds, so rerunning it refreshes the whole page from the
        ''' current summary.
        ''' </summary>
        Private Sub SyncBelsApplicationReport2_Modify()
            Dim temp As String = ""

            ' Company kana goes to the upper row and person kana to the lower row. Names below use
            ' the same upper and lower split, so one party may fill either row or both.
            temp = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者_会社名カナ)
            SetValue(DocumentDesignKeys.変更第二面_申請者_氏名又は名称のフリガナ_上段, temp)
            temp = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者_氏名カナ)
            SetValue(DocumentDesignKeys.変更第二面_申請者_氏名又は名称のフリガナ_下段, temp)
            temp = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者_会社名)
            SetValue(DocumentDesignKeys.変更第二面_申請者_氏名又は名称_上段, temp)
            temp = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者_氏名)
            SetValue(DocumentDesignKeys.変更第二面_申請者_氏名又は名称_下段, temp)
            ' The upper address line is a plain concatenation with no separator. For example, A県 +
            ' B市 + C町 gives "A県B市C町", while the 番地 value goes on its own to the lower line.
            temp = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者_都道府県)
            temp += _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者_市区郡)
            temp += _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者_区町村)
            SetValue(DocumentDesignKeys.変更第二面_申請者_住所_上段, temp)
            temp = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者_番地)
            SetValue(DocumentDesignKeys.変更第二面_申請者_住所_下段, temp)

            ' The agent block repeats the applicant pattern field for field, only with 代理者 keys on
            ' both sides.
            temp = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_代理者_会社名カナ)
            SetValue(DocumentDesignKeys.変更第二面_代理者_氏名又は名称のフリガナ_上段, temp)
            temp = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_代理者_氏名カナ)
            SetValue(DocumentDesignKeys.変更第二面_代理者_氏名又は名称のフリガナ_下段, temp)
            temp = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_代理者_会社名)
            SetValue(DocumentDesignKeys.変更第二面_代理者_氏名又は名称_上段, temp)
            temp = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_代理者_氏名)
            SetValue(DocumentDesignKeys.変更第二面_代理者_氏名又は名称_下段, temp)
            temp = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_代理者_都道府県)
            temp += _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_代理者_市区郡)
            temp += _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_代理者_区町村)
            SetValue(DocumentDesignKeys.変更第二面_代理者_住所_上段, temp)
            temp = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_代理者_番地)
            SetValue(DocumentDesignKeys.変更第二面_代理者_住所_下段, temp)

            ' The building owner block uses the same pattern again, reading the 設計_建築主 keys. These
            ' are the unnumbered owner keys, not the numbered ones used for attachment sheet 3.
            temp = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_建築主_会社名カナ)
            SetValue(DocumentDesignKeys.変更第二面_建築主_氏名又は名称のフリガナ_上段, temp)
            temp = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_建築主_氏名カナ)
            SetValue(DocumentDesignKeys.変更第二面_建築主_氏名又は名称のフリガナ_下段, temp)
            temp = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_建築主_会社名)
            SetValue(DocumentDesignKeys.変更第二面_建築主_氏名又は名称_上段, temp)
            temp = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_建築主_氏名)
            SetValue(DocumentDesignKeys.変更第二面_建築主_氏名又は名称_下段, temp)
            temp = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_建築主_都道府県)
            temp += _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_建築主_市区郡)
            temp += _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_建築主_区町村)
            SetValue(DocumentDesignKeys.変更第二面_建築主_住所_上段, temp)
            temp = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_建築主_番地)
            SetValue(DocumentDesignKeys.変更第二面_建築主_住所_下段, temp)

            ' The 利用関係 code is held as a string. Each checkbox receives CStr of a Boolean
            ' comparison, so it holds "True" or "False". For example, "3" sets chk3 to "True" and
            ' the other four to "False". Any value other than "1" to "5", including an empty one,
            ' leaves all five "False". The comparison is plain string equality, so "03" or " 3"
            ' matches no box.
            temp = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_建築主_利用関係)
            SetValue(DocumentDesignKeys.変更第二面_建築主_利用関係chk1, CStr(temp = "1"))
            SetValue(DocumentDesignKeys.変更第二面_建築主_利用関係chk2, CStr(temp = "2"))
            SetValue(DocumentDesignKeys.変更第二面_建築主_利用関係chk3, CStr(temp = "3"))
            SetValue(DocumentDesignKeys.変更第二面_建築主_利用関係chk4, CStr(temp = "4"))
            SetValue(DocumentDesignKeys.変更第二面_建築主_利用関係chk5, CStr(temp = "5"))

            ' The designer's qualification kind, registration and registration number are copied
            ' verbatim. No check ties the three together.
            temp = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_設計者_建築士資格)
            SetValue(DocumentDesignKeys.変更第二面_設計者_資格_建築士, temp)
            temp = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_設計者_建築士登録)
            SetValue(DocumentDesignKeys.変更第二面_設計者_資格_登録, temp)
            temp = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_設計者_建築士登録番号)
            SetValue(DocumentDesignKeys.変更第二面_設計者_資格_号, temp)

            ' The designer's name rows follow the party pattern. The address targets are named 所在地
            ' rather than 住所 but are split into upper and lower lines the same way.
            temp = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_設計者_会社名カナ)
            SetValue(DocumentDesignKeys.変更第二面_設計者_氏名又は名称のフリガナ_上段, temp)
            temp = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_設計者_氏名カナ)
            SetValue(DocumentDesignKeys.変更第二面_設計者_氏名又は名称のフリガナ_下段, temp)
            temp = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_設計者_会社名)
            SetValue(DocumentDesignKeys.変更第二面_設計者_氏名又は名称_上段, temp)
            temp = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_設計者_氏名)
            SetValue(DocumentDesignKeys.変更第二面_設計者_氏名又は名称_下段, temp)
            temp = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_設計者_都道府県)
            temp += _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_設計者_市区郡)
            temp += _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_設計者_区町村)
            SetValue(DocumentDesignKeys.変更第二面_設計者_所在地_上段, temp)
            temp = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_設計者_番地)
            SetValue(DocumentDesignKeys.変更第二面_設計者_所在地_下段, temp)

            ' The three remark lines map one to one, so a remark longer than one line must already
            ' be split across 備考1 to 備考3 in the summary.
            temp = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_備考1)
            SetValue(DocumentDesignKeys.変更第二面_備考1, temp)
            temp = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_備考2)
            SetValue(DocumentDesignKeys.変更第二面_備考2, temp)
            temp = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_備考3)
            SetValue(DocumentDesignKeys.変更第二面_備考3, temp)
        End Sub

        ''' <summary>
        ''' 申請者情報を別紙に出力します
        ''' </summary>
        Private Sub SyncDesignApplicationReport2_Separate1()
            ' temp is only used for the three その他必要な情報 lines at the end; applicant fields go
            ' through appInfo instead.
            Dim temp As String = ""

            '申請者
            Dim appList As New List(Of ApplicantStructureClass)
            ' A new ApplicantStructureClass is created before each Add. Because of this, every
            ' list entry is its own object; reusing one instance would make all slots show the
            ' last applicant read.
            Dim appInfo As ApplicantStructureClass = Nothing

            ' Only the company-kana key is tested with IsEntried, so the decision to include an
            ' applicant rests on that one field. Skipped applicants leave no gap: if only
            ' applicants 1 and 3 are entered, the list becomes [1, 3] and applicant 3 is written
            ' to slot 2 of the sheet.
            If _document.ApplicationSummary.IsEntried(DocumentApplicationSummaryKeys.設計_申請者1_会社名カナ) Then
                appInfo = New ApplicantStructureClass
                appInfo.CompanyKana = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者1_会社名カナ)
                appInfo.PersonKana = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者1_氏名カナ)
                appInfo.CompanyName = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者1_会社名)
                appInfo.PersonName = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者1_氏名)
                ' Only the postal code is passed through reformPostalCode before storing; every
                ' other field is copied as returned by GetValue.
                appInfo.ZipCode = reformPostalCode(_document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者1_郵便番号))
                ' Address1 is assembled by the same three-part concatenation as the change page,
                ' and Address2 takes 番地 alone.
                appInfo.Address1 = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者1_都道府県)
                appInfo.Address1 += _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者1_市区郡)
                appInfo.Address1 += _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者1_区町村)
                appInfo.Address2 = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者1_番地)
                appInfo.Telephone = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者1_電話番号)
                appList.Add(appInfo)
            End If

            ' Applicant 2 is read exactly like applicant 1 and appended after it when entered.
            If _document.ApplicationSummary.IsEntried(DocumentApplicationSummaryKeys.設計_申請者2_会社名カナ) Then
                appInfo = New ApplicantStructureClass
                appInfo.CompanyKana = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者2_会社名カナ)
                appInfo.PersonKana = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者2_氏名カナ)
                appInfo.CompanyName = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者2_会社名)
                appInfo.PersonName = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者2_氏名)
                appInfo.ZipCode = reformPostalCode(_document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者2_郵便番号))
                appInfo.Address1 = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者2_都道府県)
                appInfo.Address1 += _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者2_市区郡)
                appInfo.Address1 += _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者2_区町村)
                appInfo.Address2 = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者2_番地)
                appInfo.Telephone = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者2_電話番号)
                appList.Add(appInfo)
            End If

            ' Applicant 3 is appended next, so list order follows the summary's numbering minus
            ' any skipped applicants.
            If _document.ApplicationSummary.IsEntried(DocumentApplicationSummaryKeys.設計_申請者3_会社名カナ) Then
                appInfo = New ApplicantStructureClass
                appInfo.CompanyKana = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者3_会社名カナ)
                appInfo.PersonKana = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者3_氏名カナ)
                appInfo.CompanyName = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者3_会社名)
                appInfo.PersonName = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者3_氏名)
                appInfo.ZipCode = reformPostalCode(_document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者3_郵便番号))
                appInfo.Address1 = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者3_都道府県)
                appInfo.Address1 += _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者3_市区郡)
                appInfo.Address1 += _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者3_区町村)
                appInfo.Address2 = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者3_番地)
                appInfo.Telephone = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者3_電話番号)
                appList.Add(appInfo)
            End If

            ' Applicant 4 is the last source slot, so at most four filled entries reach the list.
            If _document.ApplicationSummary.IsEntried(DocumentApplicationSummaryKeys.設計_申請者4_会社名カナ) Then
                appInfo = New ApplicantStructureClass
                appInfo.CompanyKana = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者4_会社名カナ)
                appInfo.PersonKana = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者4_氏名カナ)
                appInfo.CompanyName = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者4_会社名)
                appInfo.PersonName = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者4_氏名)
                appInfo.ZipCode = reformPostalCode(_document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者4_郵便番号))
                appInfo.Address1 = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者4_都道府県)
                appInfo.Address1 += _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者4_市区郡)
                appInfo.Address1 += _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者4_区町村)
                appInfo.Address2 = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者4_番地)
                appInfo.Telephone = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者4_電話番号)
                appList.Add(appInfo)
            End If
            ' The loop runs from Count - 1 to 4 inclusive and adds 6 - Count entries, so the list
            ' always ends with six items. For example, Count 2 adds indexes 1 to 4, which is four
            ' items, giving six; Count 0 adds -1 to 4, which is six items. Since at most four are
            ' added above, this condition always holds.
            If (appList.Count < 5) Then
                For index As Integer = appList.Count - 1 To 4
                    appList.Add(New ApplicantStructureClass())
                Next
            End If

            ' After padding, Count is at least six, so all four slot blocks run. Any slot without
            ' an entered applicant receives the properties of a freshly constructed
            ' ApplicantStructureClass, which overwrites what that slot held. The fifth and sixth
            ' entries are never read.
            If (appList.Count > 0) Then
                SetValue(DocumentDesignKeys.第二面別紙1_申請者1_氏名又は名称のフリガナ_上段, appList(0).CompanyKana)
                SetValue(DocumentDesignKeys.第二面別紙1_申請者1_氏名又は名称のフリガナ_下段, appList(0).PersonKana)
                SetValue(DocumentDesignKeys.第二面別紙1_申請者1_氏名又は名称_上段, appList(0).CompanyName)
                SetValue(DocumentDesignKeys.第二面別紙1_申請者1_氏名又は名称_下段, appList(0).PersonName)
                SetValue(DocumentDesignKeys.第二面別紙1_申請者1_郵便番号, appList(0).ZipCode)
                SetValue(DocumentDesignKeys.第二面別紙1_申請者1_住所_上段, appList(0).Address1)
                SetValue(DocumentDesignKeys.第二面別紙1_申請者1_住所_下段, appList(0).Address2)
                SetValue(DocumentDesignKeys.第二面別紙1_申請者1_電話番号, appList(0).Telephone)
            End If
            ' Slot 2 reads index 1, which is the second entered applicant and not necessarily
            ' applicant 2 in the summary.
            If (appList.Count > 1) Then
                SetValue(DocumentDesignKeys.第二面別紙1_申請者2_氏名又は名称のフリガナ_上段, appList(1).CompanyKana)
                SetValue(DocumentDesignKeys.第二面別紙1_申請者2_氏名又は名称のフリガナ_下段, appList(1).PersonKana)
                SetValue(DocumentDesignKeys.第二面別紙1_申請者2_氏名又は名称_上段, appList(1).CompanyName)
                SetValue(DocumentDesignKeys.第二面別紙1_申請者2_氏名又は名称_下段, appList(1).PersonName)
                SetValue(DocumentDesignKeys.第二面別紙1_申請者2_郵便番号, appList(1).ZipCode)
                SetValue(DocumentDesignKeys.第二面別紙1_申請者2_住所_上段, appList(1).Address1)
                SetValue(DocumentDesignKeys.第二面別紙1_申請者2_住所_下段, appList(1).Address2)
                SetValue(DocumentDesignKeys.第二面別紙1_申請者2_電話番号, appList(1).Telephone)
            End If
            ' Slot 3 reads index 2 under the same packing rule.
            If (appList.Count > 2) Then
                SetValue(DocumentDesignKeys.第二面別紙1_申請者3_氏名又は名称のフリガナ_上段, appList(2).CompanyKana)
                SetValue(DocumentDesignKeys.第二面別紙1_申請者3_氏名又は名称のフリガナ_下段, appList(2).PersonKana)
                SetValue(DocumentDesignKeys.第二面別紙1_申請者3_氏名又は名称_上段, appList(2).CompanyName)
                SetValue(DocumentDesignKeys.第二面別紙1_申請者3_氏名又は名称_下段, appList(2).PersonName)
                SetValue(DocumentDesignKeys.第二面別紙1_申請者3_郵便番号, appList(2).ZipCode)
                SetValue(DocumentDesignKeys.第二面別紙1_申請者3_住所_上段, appList(2).Address1)
                SetValue(DocumentDesignKeys.第二面別紙1_申請者3_住所_下段, appList(2).Address2)
                SetValue(DocumentDesignKeys.第二面別紙1_申請者3_電話番号, appList(2).Telephone)
            End If
            ' Slot 4 reads index 3. It is filled from the summary only when all four applicants
            ' passed the IsEntried test.
            If (appList.Count > 3) Then
                SetValue(DocumentDesignKeys.第二面別紙1_申請者4_氏名又は名称のフリガナ_上段, appList(3).CompanyKana)
                SetValue(DocumentDesignKeys.第二面別紙1_申請者4_氏名又は名称のフリガナ_下段, appList(3).PersonKana)
                SetValue(DocumentDesignKeys.第二面別紙1_申請者4_氏名又は名称_上段, appList(3).CompanyName)
                SetValue(DocumentDesignKeys.第二面別紙1_申請者4_氏名又は名称_下段, appList(3).PersonName)
                SetValue(DocumentDesignKeys.第二面別紙1_申請者4_郵便番号, appList(3).ZipCode)
                SetValue(DocumentDesignKeys.第二面別紙1_申請者4_住所_上段, appList(3).Address1)
                SetValue(DocumentDesignKeys.第二面別紙1_申請者4_住所_下段, appList(3).Address2)
                SetValue(DocumentDesignKeys.第二面別紙1_申請者4_電話番号, appList(3).Telephone)
            End If

            '・3-b-6　その他必要な情報
            temp = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者_その他必要な事項等1)
            ' The three その他必要な情報 lines are written unconditionally, whether or not any applicant
            ' was entered, and map one to one onto the sheet's rows.
            SetValue(DocumentDesignKeys.第二面別紙1_その他必要な情報_1行目, temp)
            temp = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者_その他必要な事項等2)
            SetValue(DocumentDesignKeys.第二面別紙1_その他必要な情報_2行目, temp)
            temp = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者_その他必要な事項等3)
            SetValue(DocumentDesignKeys.第二面別紙1_その他必要な情報_3行目, temp)
        End Sub

        ''' <summary>
        ''' Copies building owners 1 to 3 into attachment sheet 3. Unlike the applicant sheet, it
        ''' makes no IsEntried check and does no packing, so owner n always lands in slot n. If
        ''' owner 2 is blank and owner 3 is filled, slot 2 gets whatever GetValue returns and owner
        ''' 3 stays in slot 3. Each slot receives eight fields: two kana rows, two name rows, postal
        ''' code, two address lines and telephone.
        ''' </summary>
        Private Sub SyncDesignApplicationReport2_Separate3()
            Dim temp As String = ""

            ' 追加申請の表の中の記載を出力
            '建築主
            temp = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_建築主1_会社名カナ)
            SetValue(DocumentDesignKeys.第二面別紙3_建築主1_氏名又は名称のフリガナ_上段, temp)
            temp = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_建築主1_氏名カナ)
            SetValue(DocumentDesignKeys.第二面別紙3_建築主1_氏名又は名称のフリガナ_下段, temp)
            temp = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_建築主1_会社名)
            SetValue(DocumentDesignKeys.第二面別紙3_建築主1_氏名又は名称_上段, temp)
            temp = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_建築主1_氏名)
            SetValue(DocumentDesignKeys.第二面別紙3_建築主1_氏名又は名称_下段, temp)
            ' The postal code goes through reformPostalCode, as on the applicant sheet, while the
            ' remaining owner fields are copied as read.
            temp = reformPostalCode(_document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_建築主1_郵便番号))
            SetValue(DocumentDesignKeys.第二面別紙3_建築主1_郵便番号, temp)
            ' The upper address line again joins 都道府県, 市区郡 and 区町村 with no separator, and 番地 alone
            ' becomes the lower line.
            temp = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_建築主1_都道府県)
            temp += _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_建築主1_市区郡)
            temp += _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_建築主1_区町村)
            SetValue(DocumentDesignKeys.第二面別紙3_建築主1_住所_上段, temp)
            temp = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_建築主1_番地)
            SetValue(DocumentDesignKeys.第二面別紙3_建築主1_住所_下段, temp)
            ' The telephone number is stored exactly as held in the summary, with no reformatting.
            temp = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_建築主1_電話番号)
            SetValue(DocumentDesignKeys.第二面別紙3_建築主1_電話番号, temp)

            '建築主2
            temp = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_建築主2_会社名カナ)
            ' Owner 2 repeats owner 1's field order against the 建築主2 keys on both sides.
            SetValue(DocumentDesignKeys.第二面別紙3_建築主2_氏名又は名称のフリガナ_上段, temp)
            temp = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_建築主2_氏名カナ)
            SetValue(DocumentDesignKeys.第二面別紙3_建築主2_氏名又は名称のフリガナ_下段, temp)
            temp = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_建築主2_会社名)
            SetValue(DocumentDesignKeys.第二面別紙3_建築主2_氏名又は名称_上段, temp)
            temp = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_建築主2_氏名)
            SetValue(DocumentDesignKeys.第二面別紙3_建築主2_氏名又は名称_下段, temp)
            temp = reformPostalCode(_document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_建築主2_郵便番号))
            SetValue(DocumentDesignKeys.第二面別紙3_建築主2_郵便番号, temp)
            temp = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_建築主2_都道府県)
            temp += _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_建築主2_市区郡)
            temp += _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_建築主2_区町村)
            SetValue(DocumentDesignKeys.第二面別紙3_建築主2_住所_上段, temp)
            temp = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_建築主2_番地)
            SetValue(DocumentDesignKeys.第二面別紙3_建築主2_住所_下段, temp)
            temp = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_建築主2_電話番号)
            SetValue(DocumentDesignKeys.第二面別紙3_建築主2_電話番号, temp)

            '建築主3
            temp = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_建築主3_会社名カナ)
            ' Owner 3 fills the last slot; this routine reads no owner beyond the third.
            SetValue(DocumentDesignKeys.第二面別紙3_建築主3_氏名又は名称のフリガナ_上段, temp)
            temp = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_建築主3_氏名カナ)
            SetValue(DocumentDesignKeys.第二面別紙3_建築主3_氏名又は名称のフリガナ_下段, temp)
            temp = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_建築主3_会社名)
            SetValue(DocumentDesignKeys.第二面別紙3_建築主3_氏名又は名称_上段, temp)
            temp = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_建築主3_氏名)
            SetValue(DocumentDesignKeys.第二面別紙3_建築主3_氏名又は名称_下段, temp)
            temp = reformPostalCode(_document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_建築主3_郵便番号))
            SetValue(DocumentDesignKeys.第二面別紙3_建築主3_郵便番号, temp)
            temp = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_建築主3_都道府県)
            temp += _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_建築主3_市区郡)
            temp += _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_建築主3_区町村)
            SetValue(DocumentDesignKeys.第二面別紙3_建築主3_住所_上段, temp)
            temp = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_建築主3_番地)
            SetValue(DocumentDesignKeys.第二面別紙3_建築主3_住所_下段, temp)
            temp = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_建築主3_電話番号)
            SetValue(DocumentDesignKeys.第二面別紙3_建築主3_電話番号, temp)

        End Sub

    End Class

End Namespace
