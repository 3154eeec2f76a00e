' Two document classes keep their field values in the SimpleDocumentBase store, and typed Get/Set
' wrappers turn each enum key into the integer key the base methods take.
' DocumentApplicationSummary counts how many person slots hold any input. It picks the slots from
' the requested page or person type and from the main window's operation mode, then treats the 19
' consecutive keys starting at each slot's company-name key as that slot's fields. It also reads
' company records from an INI file, one section per role and slot, and appends each one to the
' shared registered-company list with the next free number for its type, saving common data after
' every append. DocumentOverview adds a clear of every defined key up to a fixed value.
Imports WELDATIA

Namespace DocumentObjects
#Region " 課題"
#Region " 外皮計算書1"
#End Region

#Region " 外皮計算書2"


#End Region
#End Region
#Region " 一次評価"

#Region " 設備"
#End Region
#End Region

#Region "その他"


#End Region
#Region " 概要書"


    ''' <summary>
    ''' Document behind the 申請者等の概要 work page, holding applicant, agent, owner and designer slots
    ''' that can be counted, cleared by key range or filled from an INI file.
    ''' </summary>
    Public Class DocumentApplicationSummary
        Inherits SimpleDocumentBase
        ''' <summary>指定した申請者ページ種別のデータの登録数を取得します</summary>
        Default Public ReadOnly Property EntryCount(ByVal personPage As PersonPages) As Integer
            Get
                ' Because this is the Default property, summary(page) returns the same count as
                ' summary.EntryCount(page); the result is 0 when the page gets no slots in the
                ' current operation mode.
                Return getEntryCount(personPage)
            End Get
        End Property
        ''' <summary>指定した申請者の種別のデータの登録数を取得します</summary>
        Public ReadOnly Property EntryCountByType(ByVal personType As PersonTypes) As Integer
            Get
                ' Counts slots by role across all numbered slots of that role rather than by page,
                ' so the representative slot 1 is included here.
                Return getEntryCountByType(personType)
            End Get
        End Property
        ''' <summary>
        ''' 指定したデータ項目を全てクリアします
        ''' </summary>
        ''' <param name="startKey">削除範囲開始データ項目キー</param>
        ''' <param name="endKey">削除範囲終了データ項目キー</param>
        Public Sub RangeClear(ByVal startKey As DocumentApplicationSummaryKeys, _
                                              ByVal endKey As DocumentApplicationSummaryKeys)
            ' The For loop visits every integer from startKey to endKey inclusive, including
            ' values that name no enum member, and runs zero times when startKey is greater than
            ' endKey.
            For i As DocumentApplicationSummaryKeys = startKey To endKey
                SetValue(i, "")
            Next
        End Sub
        Public Sub ImportOldVersionData(ByVal _root As Root, ByVal fileName As String)
            ' Each role is read from sections numbered 0 to 29, for example shinseisya0 through
            ' shinseisya29, so at most 30 entries per role can be imported.
            Dim itemCount As Integer = 30
            ' Import runs only when fileName is empty or names an existing file; otherwise the
            ' method returns with nothing added or saved. VB's Or evaluates both sides, so
            ' File.Exists is called even for an empty name.
            If fileName = "" Or System.IO.File.Exists(fileName) Then
                For i As Integer = 0 To itemCount - 1
                    Dim entry As New CommonDataObjects.RegisteredCompany.CompanyStructClass
                    With entry
                        .Type = CommonDataObjects.RegisteredCompany.ReferenceTypes.申請者
                        ' Index 0 tells AddItem to give the entry the next free number for its
                        ' type; AddItem adds no entry whose Index is not 0.
                        .Index = 0
                        .会社名カナ = GetIniString("shinseisya" & i.ToString, "kaisya_kana", "", fileName)
                        .会社名 = GetIniString("shinseisya" & i.ToString, "kaisya", "", fileName)
                        .氏名カナ = GetIniString("shinseisya" & i.ToString, "name_kana", "", fileName)
                        .氏名 = GetIniString("shinseisya" & i.ToString, "name", "", fileName)
                        .郵便番号 = GetIniString("shinseisya" & i.ToString, "zip", "", fileName)
                        .都道府県 = GetIniString("shinseisya" & i.ToString, "address1", "", fileName)
                        .市区郡 = GetIniString("shinseisya" & i.ToString, "address2", "", fileName)
                        .区町村 = GetIniString("shinseisya" & i.ToString, "address3", "", fileName)
                        .番地 = GetIniString("shinseisya" & i.ToString, "address4", "", fileName)
                        .電話番号 = GetIniString("shinseisya" & i.ToString, "tel", "", fileName)
                    End With
                    ' A section whose kaisya value comes back empty is skipped, so gaps in the
                    ' numbering such as shinseisya2 missing between 1 and 3 cost nothing; AddItem
                    ' repeats the same check.
                    If entry.会社名.Length > 0 Then
                        AddItem(_root, entry)
                    End If
                Next

                ' Agent sections use the same keys as the applicant sections, only with the
                ' dairisya prefix and the 代理者 type.
                For i As Integer = 0 To itemCount - 1
                    Dim entry As New CommonDataObjects.RegisteredCompany.CompanyStructClass
                    With entry
                        .Type = CommonDataObjects.RegisteredCompany.ReferenceTypes.代理者
                        .Index = 0
                        .会社名カナ = GetIniString("dairisya" & i.ToString, "kaisya_kana", "", fileName)
                        .会社名 = GetIniString("dairisya" & i.ToString, "kaisya", "", fileName)
                        .氏名カナ = GetIniString("dairisya" & i.ToString, "name_kana", "", fileName)
                        .氏名 = GetIniString("dairisya" & i.ToString, "name", "", fileName)
                        .郵便番号 = GetIniString("dairisya" & i.ToString, "zip", "", fileName)
                        .都道府県 = GetIniString("dairisya" & i.ToString, "address1", "", fileName)
                        .市区郡 = GetIniString("dairisya" & i.ToString, "address2", "", fileName)
                        .区町村 = GetIniString("dairisya" & i.ToString, "address3", "", fileName)
                        .番地 = GetIniString("dairisya" & i.ToString, "address4", "", fileName)
                        .電話番号 = GetIniString("dairisya" & i.ToString, "tel", "", fileName)
                    End With
                    If entry.会社名.Length > 0 Then
                        AddItem(_root, entry)
                    End If
                Next

                ' Owner sections use the same keys again under the kenchikunushi prefix; because
                ' numbering in AddItem is per type, the order in which roles are imported does not
                ' change any role's numbers.
                For i As Integer = 0 To itemCount - 1
                    Dim entry As New CommonDataObjects.RegisteredCompany.CompanyStructClass
                    With entry
                        .Type = CommonDataObjects.RegisteredCompany.ReferenceTypes.建築主
                        .Index = 0
                        .会社名カナ = GetIniString("kenchikunushi" & i.ToString, "kaisya_kana", "", fileName)
                        .会社名 = GetIniString("kenchikunushi" & i.ToString, "kaisya", "", fileName)
                        .氏名カナ = GetIniString("kenchikunushi" & i.ToString, "name_kana", "", fileName)
                        .氏名 = GetIniString("kenchikunushi" & i.ToString, "name", "", fileName)
                        .郵便番号 = GetIniString("kenchikunushi" & i.ToString, "zip", "", fileName)
                        .都道府県 = GetIniString("kenchikunushi" & i.ToString, "address1", "", fileName)
                        .市区郡 = GetIniString("kenchikunushi" & i.ToString, "address2", "", fileName)
                        .区町村 = GetIniString("kenchikunushi" & i.ToString, "address3", "", fileName)
                        .番地 = GetIniString("kenchikunushi" & i.ToString, "address4", "", fileName)
                        .電話番号 = GetIniString("kenchikunushi" & i.ToString, "tel", "", fileName)
                    End With
                    If entry.会社名.Length > 0 Then
                        AddItem(_root, entry)
                    End If
                Next

                ' Designer sections have no kana fields and instead carry architect and office
                ' qualification, registration and number keys (lc_ and kj_ prefixes).
                For i As Integer = 0 To itemCount - 1
                    Dim entry As New CommonDataObjects.RegisteredCompany.CompanyStructClass
                    With entry
                        .Type = CommonDataObjects.RegisteredCompany.ReferenceTypes.設計者
                        .Index = 0
                        .建築士資格 = GetIniString("sekkeisya" & i.ToString, "lc_class", "", fileName)
                        .建築士登録 = GetIniString("sekkeisya" & i.ToString, "lc_reg", "", fileName)
                        .建築士登録番号 = GetIniString("sekkeisya" & i.ToString, "lc_no", "", fileName)
                        .事務所資格 = GetIniString("sekkeisya" & i.ToString, "kj_class", "", fileName)
                        .事務所登録 = GetIniString("sekkeisya" & i.ToString, "kj_reg", "", fileName)
                        .事務所登録番号 = GetIniString("sekkeisya" & i.ToString, "kj_no", "", fileName)
                        .会社名 = GetIniString("sekkeisya" & i.ToString, "kaisya", "", fileName)
                        .氏名 = GetIniString("sekkeisya" & i.ToString, "name", "", fileName)
                        .郵便番号 = GetIniString("sekkeisya" & i.ToString, "zip", "", fileName)
                        .都道府県 = GetIniString("sekkeisya" & i.ToString, "address1", "", fileName)
                        .市区郡 = GetIniString("sekkeisya" & i.ToString, "address2", "", fileName)
                        .区町村 = GetIniString("sekkeisya" & i.ToString, "address3", "", fileName)
                        .番地 = GetIniString("sekkeisya" & i.ToString, "address4", "", fileName)
                        .電話番号 = GetIniString("sekkeisya" & i.ToString, "tel", "", fileName)
                    End With
                    If entry.会社名.Length > 0 Then
                        AddItem(_root, entry)
                    End If
                Next

                ' Construction supervisor sections use the same architect and office key set as
                ' designers, under the koujikanrisya prefix.
                For i As Integer = 0 To itemCount - 1
                    Dim entry As New CommonDataObjects.RegisteredCompany.CompanyStructClass
                    With entry
                        .Type = CommonDataObjects.RegisteredCompany.ReferenceTypes.工事監理者
                        .Index = 0
                        .建築士資格 = GetIniString("koujikanrisya" & i.ToString, "lc_class", "", fileName)
                        .建築士登録 = GetIniString("koujikanrisya" & i.ToString, "lc_reg", "", fileName)
                        .建築士登録番号 = GetIniString("koujikanrisya" & i.ToString, "lc_no", "", fileName)
                        .事務所資格 = GetIniString("koujikanrisya" & i.ToString, "kj_class", "", fileName)
                        .事務所登録 = GetIniString("koujikanrisya" & i.ToString, "kj_reg", "", fileName)
                        .事務所登録番号 = GetIniString("koujikanrisya" & i.ToString, "kj_no", "", fileName)
                        .会社名 = GetIniString("koujikanrisya" & i.ToString, "kaisya", "", fileName)
                        .氏名 = GetIniString("koujikanrisya" & i.ToString, "name", "", fileName)
                        .郵便番号 = GetIniString("koujikanrisya" & i.ToString, "zip", "", fileName)
                        .都道府県 = GetIniString("koujikanrisya" & i.ToString, "address1", "", fileName)
                        .市区郡 = GetIniString("koujikanrisya" & i.ToString, "address2", "", fileName)
                        .区町村 = GetIniString("koujikanrisya" & i.ToString, "address3", "", fileName)
                        .番地 = GetIniString("koujikanrisya" & i.ToString, "address4", "", fileName)
                        .電話番号 = GetIniString("koujikanrisya" & i.ToString, "tel", "", fileName)
                    End With
                    If entry.会社名.Length > 0 Then
                        AddItem(_root, entry)
                    End If
                Next

                ' Contractor sections carry a permit and permit number (perm, perm_no) instead of
                ' architect or office registration.
                For i As Integer = 0 To itemCount - 1
                    Dim entry As New CommonDataObjects.RegisteredCompany.CompanyStructClass
                    With entry
                        .Type = CommonDataObjects.RegisteredCompany.ReferenceTypes.工事施工者
                        .Index = 0
                        .許可登録 = GetIniString("koujisekousya" & i.ToString, "perm", "", fileName)
                        .許可登録番号 = GetIniString("koujisekousya" & i.ToString, "perm_no", "", fileName)
                        .会社名 = GetIniString("koujisekousya" & i.ToString, "kaisya", "", fileName)
                        .氏名 = GetIniString("koujisekousya" & i.ToString, "name", "", fileName)
                        .郵便番号 = GetIniString("koujisekousya" & i.ToString, "zip", "", fileName)
                        .都道府県 = GetIniString("koujisekousya" & i.ToString, "address1", "", fileName)
                        .市区郡 = GetIniString("koujisekousya" & i.ToString, "address2", "", fileName)
                        .区町村 = GetIniString("koujisekousya" & i.ToString, "address3", "", fileName)
                        .番地 = GetIniString("koujisekousya" & i.ToString, "address4", "", fileName)
                        .電話番号 = GetIniString("koujisekousya" & i.ToString, "tel", "", fileName)
                    End With
                    If entry.会社名.Length > 0 Then
                        AddItem(_root, entry)
                    End If
                Next
            End If
        End Sub
        ''' <summary>
        ''' Appends one company to the shared RegisteredCompanies list of the given root and saves
        ''' common data; nothing compares the entry with existing ones, so importing the same file
        ''' twice adds every company again with new numbers.
        ''' </summary>
        Private Sub AddItem(ByVal _root As Root, ByVal entry As CommonDataObjects.RegisteredCompany.CompanyStructClass)
            Dim s As CommonDataObjects.RegisteredCompanyCollection = _root.CommonData.RegisteredCompanies
            Dim addi As CommonDataObjects.RegisteredCompany
            If entry.会社名.Length > 0 Then
                ' Entries that arrive with a nonzero Index are not added, but the Save below still
                ' runs for them.
                If entry.Index = 0 Then
                    Dim index As Integer = 1
                    ' The loop leaves index as one more than the largest Index among companies of
                    ' the same type, or 1 if there are none; with existing indexes 3 then 1, index
                    ' becomes 4 at the first and stays 4, and with 1 then 3 it goes 2 then 4.
                    For Each d As CommonDataObjects.RegisteredCompany In s
                        If d.CompanyData.Type = entry.Type Then
                            If index > d.CompanyData.Index Then

                            Else
                                index = d.CompanyData.Index + 1
                            End If
                        End If
                    Next
                    entry.Index = index

                    addi = s.Add()
                    ' The list item shows the company name as its Text, and CompanyData keeps the
                    ' full record including the assigned Index.
                    addi.CompanyData = entry
                    addi.Text = entry.会社名
                End If
                ' Saving after every single entry means an import of N companies writes common
                ' data N times.
                _root.CommonData.Save()
            End If
        End Sub

        ''' <summary>
        ''' Collects the company-name keys of every numbered slot of the role and returns how many
        ''' of those slots have any input.
        ''' </summary>
        Private Function getEntryCountByType(ByVal personType As PersonTypes) As Integer
            Dim result As Integer = 0
            Dim targetKeys As New List(Of Integer)
            Select Case personType
                Case PersonTypes.申請者
                    ' Only BELS申請 mode adds keys; in 建設評価 mode or any other mode the list stays
                    ' empty and the count is 0.
                    Select Case Document.Root.MainWindow.OperationMode
                        Case MainWindow.OperationModeKeys.BELS申請

                            targetKeys.Add(DocumentApplicationSummaryKeys.申請者1会社名)
                            targetKeys.Add(DocumentApplicationSummaryKeys.申請者2会社名)
                            targetKeys.Add(DocumentApplicationSummaryKeys.申請者3会社名)
                            targetKeys.Add(DocumentApplicationSummaryKeys.申請者4会社名)
                            targetKeys.Add(DocumentApplicationSummaryKeys.申請者5会社名)
                        Case MainWindow.OperationModeKeys.建設評価

                    End Select
                Case PersonTypes.建築主
                    Select Case Document.Root.MainWindow.OperationMode
                        Case MainWindow.OperationModeKeys.BELS申請
                            targetKeys.Add(DocumentApplicationSummaryKeys.建築主1会社名)
                            targetKeys.Add(DocumentApplicationSummaryKeys.建築主2会社名)
                            targetKeys.Add(DocumentApplicationSummaryKeys.建築主3会社名)
                            targetKeys.Add(DocumentApplicationSummaryKeys.建築主4会社名)
                        Case MainWindow.OperationModeKeys.建設評価

                    End Select
                Case PersonTypes.設計者
                    Select Case Document.Root.MainWindow.OperationMode
                        Case MainWindow.OperationModeKeys.BELS申請
                            targetKeys.Add(DocumentApplicationSummaryKeys.設計者1会社名)
                            targetKeys.Add(DocumentApplicationSummaryKeys.設計者2会社名)
                            targetKeys.Add(DocumentApplicationSummaryKeys.設計者3会社名)
                            targetKeys.Add(DocumentApplicationSummaryKeys.設計者4会社名)
                        Case MainWindow.OperationModeKeys.建設評価

                    End Select
                ' 工事監理者 and 工事施工者 add no keys in either mode, so their count is always 0.
                Case PersonTypes.工事監理者
                    Select Case Document.Root.MainWindow.OperationMode
                        Case MainWindow.OperationModeKeys.BELS申請

                        Case MainWindow.OperationModeKeys.建設評価

                    End Select
                Case PersonTypes.工事施工者
                    Select Case Document.Root.MainWindow.OperationMode
                        Case MainWindow.OperationModeKeys.BELS申請

                        Case MainWindow.OperationModeKeys.建設評価

                    End Select
                ' Agents have a single slot, so the count for 代理者 is 0 or 1.
                Case PersonTypes.代理者
                    Select Case Document.Root.MainWindow.OperationMode
                        Case MainWindow.OperationModeKeys.BELS申請
                            targetKeys.Add(DocumentApplicationSummaryKeys.代理者1会社名)
                        Case MainWindow.OperationModeKeys.建設評価

                    End Select

            End Select
            targetKeys.Reverse()
            ' countEntries counts each key on its own, so a slot with input after an empty one
            ' still adds to the total.
            result = countEntries(targetKeys)
            Return result
        End Function

        ''' <summary>申請者ページ種別のデータの登録数を取得します</summary>
        Private Function getEntryCount(ByVal personPage As PersonPages) As Integer
            ' Pages split the slots differently from roles: the representative page takes slot 1
            ' of four roles, and each 代表以外 page takes slots 2 and up of one role.
            Dim result As Integer = 0
            Dim targetKeys As New List(Of Integer)
            Select Case personPage
                Case PersonPages.設計_代表

                    ' Here an If replaces the Select used elsewhere, and it has the same effect:
                    ' outside BELS申請 the list is empty and the count is 0; in BELS申請 the result is
                    ' 0 to 4, one per role whose first slot has input.
                    If Document.Root.MainWindow.OperationMode = MainWindow.OperationModeKeys.BELS申請 Then
                        targetKeys.Add(DocumentApplicationSummaryKeys.申請者1会社名)
                        targetKeys.Add(DocumentApplicationSummaryKeys.代理者1会社名)
                        targetKeys.Add(DocumentApplicationSummaryKeys.建築主1会社名)
                        targetKeys.Add(DocumentApplicationSummaryKeys.設計者1会社名)
                    End If
                Case PersonPages.代表以外の申請者
                    Select Case Document.Root.MainWindow.OperationMode
                        Case MainWindow.OperationModeKeys.BELS申請
                            targetKeys.Add(DocumentApplicationSummaryKeys.申請者2会社名)
                            targetKeys.Add(DocumentApplicationSummaryKeys.申請者3会社名)
                            targetKeys.Add(DocumentApplicationSummaryKeys.申請者4会社名)
                            targetKeys.Add(DocumentApplicationSummaryKeys.申請者5会社名)
                        Case MainWindow.OperationModeKeys.建設評価

                    End Select
                Case PersonPages.代表以外の建築主
                    Select Case Document.Root.MainWindow.OperationMode
                        Case MainWindow.OperationModeKeys.BELS申請
                            targetKeys.Add(DocumentApplicationSummaryKeys.建築主2会社名)
                            targetKeys.Add(DocumentApplicationSummaryKeys.建築主3会社名)
                            targetKeys.Add(DocumentApplicationSummaryKeys.建築主4会社名)
                        Case MainWindow.OperationModeKeys.建設評価

                    End Select
                Case PersonPages.代表以外の設計者
                    Select Case Document.Root.MainWindow.OperationMode
                        Case MainWindow.OperationModeKeys.BELS申請
                            targetKeys.Add(DocumentApplicationSummaryKeys.設計者2会社名)
                            targetKeys.Add(DocumentApplicationSummaryKeys.設計者3会社名)
                            targetKeys.Add(DocumentApplicationSummaryKeys.設計者4会社名)
                        Case MainWindow.OperationModeKeys.建設評価

                    End Select
                ' The 代表以外の工事監理者 page adds no keys in either mode, and a page value with no Case
                ' here also leaves the list empty, giving 0.
                Case PersonPages.代表以外の工事監理者
                    Select Case Document.Root.MainWindow.OperationMode
                        Case MainWindow.OperationModeKeys.BELS申請

                        Case MainWindow.OperationModeKeys.建設評価

                    End Select

            End Select
            targetKeys.Reverse()
            result = countEntries(targetKeys)
            Return result
        End Function
        ''' <summary>
        ''' Each list value is cast back to a summary key and tested with IsEntried; for example, if
        ''' 申請者2 and 申請者4 have any field filled and 申請者3 and 申請者5 do not, the result is 2.
        ''' </summary>
        Private Function countEntries(ByVal entries As List(Of Integer)) As Integer
            Dim result As Integer = 0
            Dim count As Integer = 0

            For Each i As Integer In entries
                If IsEntried(CType(i, DocumentApplicationSummaryKeys)) Then
                    count += 1
                End If
            Next
            result = count

            Return result
        End Function
        ''' <summary>指定した申請者（事業所含む）に入力がある場合は trueが返ります</summary>
        ''' <param name="startKey">入力チェック開始オプションコード</param>
        Public Function IsEntried(ByVal startKey As DocumentApplicationSummaryKeys) As Boolean
            Dim result As Boolean = False
            ' One slot is taken as the 19 keys from startKey to startKey + 18 inclusive, so
            ' callers must pass the first key of a slot, its company-name key, for the range to
            ' cover that slot's fields.
            Dim endKey As DocumentApplicationSummaryKeys = CType(startKey + 18, DocumentApplicationSummaryKeys)
            For i As DocumentApplicationSummaryKeys = startKey To endKey
                ' Values are read through the owning document's ApplicationSummary property rather
                ' than through Me.GetValue.
                Dim temp As String = _document.ApplicationSummary.GetValue(i)
                ' Hyphens are removed before the length test, so a field holding only hyphens and
                ' spaces such as "-" or " - " counts as empty, while "03-1" becomes "031" and
                ' counts as input.
                temp = temp.Replace("-", "")
                If temp.Trim.Length > 0 Then
                    result = True
                    ' The loop stops at the first field with input, so the result is True as soon
                    ' as any one of the 19 fields is filled.
                    Exit For
                End If
            Next
            Return result
        End Function
        Public Function GetValue(ByVal key As DocumentApplicationSummaryKeys) As String
            ' These four wrappers only cast the enum key to Integer, so a key's enum value is its
            ' storage key in the base class.
            Return [BaseGetValue](CType(key, Integer))
        End Function
        Public Function GetIntValue(ByVal key As DocumentApplicationSummaryKeys) As Integer
            Return [BaseGetIntValue](CType(key, Integer))
        End Function
        Public Function GetBoolValue(ByVal key As DocumentApplicationSummaryKeys) As Boolean
            Return [BaseGetBoolValue](CType(key, Integer))
        End Function
        Public Sub SetValue(ByVal key As DocumentApplicationSummaryKeys, ByVal value As String)
            [BaseSetValue](CType(key, Integer), value)
        End Sub
        Public Sub New(ByVal document As Document)
            MyBase.New(document)
            ' The constructor turns UseDescription off and ties this document to the 申請者等の概要 work
            ' page through DisplayItemKey.
            Me.UseDescription = False
            DisplayItemKey = WorkPageKeys.申請者等の概要
        End Sub
    End Class


    ''' <summary>
    ''' Document behind the 申請物件概要 work page, read and written through the same enum-to-integer
    ''' wrappers as the summary document.
    ''' </summary>
    Public Class DocumentOverview
        Inherits SimpleDocumentBase


        Public Function GetValue( _
                          ByVal key As DocumentOverviewKeys) As String
            Return [BaseGetValue](CType(key, Integer))
        End Function
        Public Function GetIntValue( _
                          ByVal key As DocumentOverviewKeys) As Integer
            Return [BaseGetIntValue](CType(key, Integer))
        End Function
        Public Function GetBoolValue( _
                          ByVal key As DocumentOverviewKeys) As Boolean
            Return [BaseGetBoolValue](CType(key, Integer))
        End Function
        Public Sub SetValue( _
                          ByVal key As DocumentOverviewKeys, _
                          ByVal value As String)
            [BaseSetValue](CType(key, Integer), value)
        End Sub
        Public Sub ClearAll()
            ' The clear covers the values from 地名都道府県 up to the literal 803, so any key with a
            ' smaller value than 地名都道府県 or a value above 803 keeps its content.
            For i As DocumentOverviewKeys = DocumentOverviewKeys.地名都道府県 To CType(803, DocumentOverviewKeys)
                ' The IsDefined check skips gaps in the enum numbering, so only real keys are
                ' written with "", unlike RangeClear, which writes every value in its range.
                If [Enum].IsDefined(GetType(DocumentOverviewKeys), i) Then
                    SetValue(i, "")
                End If
            Next
        End Sub


        Public Sub New(ByVal document As Document)
            MyBase.New(document)
            Me.UseDescription = False
            ' As in the summary document, UseDescription is turned off and DisplayItemKey ties
            ' this document to its own work page, here 申請物件概要.
            DisplayItemKey = WorkPageKeys.申請物件概要
        End Sub
    End Class


#End Region
End Namespace
