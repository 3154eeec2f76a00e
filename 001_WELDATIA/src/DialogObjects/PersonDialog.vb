Namespace DialogObjects
''' <summary>
''' 登録済みの申請者等（共通データ Root.CommonData.RegisteredCompanies）の参照・登録ダイアログクラス
''' </summary>
Partial Public Class PersonDialog
    Inherits DialogBase

    ''' <summary>ダイアログの使い方</summary>
    Public Enum ReferenceModes
        ''' <summary>登録済みの一件を選んで ResultSet に返す</summary>
        参照
        ''' <summary>SetInputArea で渡した内容を登録する（新規、または選んだ一件の上書き）</summary>
        登録
    End Enum

    ''' <summary>
    ''' Chosen once in the constructor. In 参照 a list selection fills the grid and enables OK. In 登録
    ''' a list selection only marks the record that a save will overwrite.
    ''' </summary>
    Private _mode As ReferenceModes = ReferenceModes.参照
    ''' <summary>
    ''' Only records whose CompanyData.Type equals this are listed, counted against the per-type
    ''' limit and used for numbering. A save also stamps it onto the saved data.
    ''' </summary>
    Private _type As CommonDataObjects.RegisteredCompany.ReferenceTypes
    ''' <summary>表に出す項目（CompanyStructClass のプロパティ名）</summary>
    Private _itemNames() As String = Nothing
    ''' <summary>
    ''' Starts as an empty record of the dialog's type, so the grid has values to show. In 参照 it is
    ''' replaced by a copy when OK is clicked. In 登録 the grid's values are written into it on save.
    ''' </summary>
    Private _resultSet As CommonDataObjects.RegisteredCompany.CompanyStructClass = Nothing

    Public Sub New(ByVal root As WELDATIA.Root, ByVal mode As ReferenceModes, ByVal type As CommonDataObjects.RegisteredCompany.ReferenceTypes)
        MyBase.New(root)
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
        Me.InitializeForm()

        _mode = mode
        _type = type
        ' Created before ShowItems on the last line of the constructor, which reads every listed
        ' property from it.
        _resultSet = New CommonDataObjects.RegisteredCompany.CompanyStructClass With {.Type = type}
        _itemNames = GetItemNames(type)
        ' The title joins the two enum names, e.g. "設計者の登録".
        Me.Text = type.ToString & "の" & mode.ToString
        _saveButton.Visible = (mode = ReferenceModes.登録)
        _okButton.Visible = (mode = ReferenceModes.参照)
        ' OK stays disabled until the selection handler finds a selected record, so
        ' _okButton_Click has one to copy.
        _okButton.Enabled = False
        ' In 参照 the values are only shown. In 登録 the user types into this column, and
        ' _saveButton_Click reads it back.
        _valueColumn.ReadOnly = (mode = ReferenceModes.参照)
        LoadCompanies()
        ShowItems(_resultSet)
    End Sub

    ''' <summary>
    ''' 参照: OK で閉じたときに選ばれた一件の内容。登録: 登録する内容（SetInputArea に渡す前に呼び出し側が埋める）。
    ''' </summary>
    Public ReadOnly Property ResultSet() As CommonDataObjects.RegisteredCompany.CompanyStructClass
        Get
            Return _resultSet
        End Get
    End Property

    ''' <summary>
    ''' 入力欄に data を表示する。同じ会社名・氏名の登録があれば、それを上書きの対象として選んでおく。
    ''' </summary>
    Public Sub SetInputArea(ByVal data As CommonDataObjects.RegisteredCompany.CompanyStructClass)
        ' Only the grid shows data; _resultSet is not touched here, and the save reads the grid
        ' rather than data.
        ShowItems(data)
        ' Selecting an item raises SelectedIndexChanged, which does nothing to the grid in 登録, so
        ' the shown data stays. Exit For keeps the first match only; because the list is ordered
        ' by Index, that is the lowest-Index record with both names equal.
        For Each listItem As ListViewItem In _companyListView.Items
            Dim company As CommonDataObjects.RegisteredCompany.CompanyStructClass = CType(listItem.Tag, CommonDataObjects.RegisteredCompany).CompanyData
            If company.会社名 = data.会社名 AndAlso company.氏名 = data.氏名 Then
                listItem.Selected = True
                Exit For
            End If
        Next
    End Sub

    ''' <summary>種別ごとの項目。申請者等の概要の各欄が参照・登録する項目と同じ。</summary>
    Private Shared Function GetItemNames(ByVal type As CommonDataObjects.RegisteredCompany.ReferenceTypes) As String()
        Dim names() As String
        Select Case type
            Case CommonDataObjects.RegisteredCompany.ReferenceTypes.設計者
                names = {"建築士資格", "建築士登録", "建築士登録番号", "会社名カナ", "会社名", "氏名カナ", "氏名"}
            Case CommonDataObjects.RegisteredCompany.ReferenceTypes.工事監理者
                names = {"建築士資格", "建築士登録", "建築士登録番号", "会社名", "氏名", "事務所資格", "事務所登録", "事務所登録番号"}
            Case CommonDataObjects.RegisteredCompany.ReferenceTypes.工事施工者
                names = {"会社名カナ", "会社名", "氏名カナ", "氏名", "許可登録", "許可登録番号"}
            Case Else
                names = {"会社名カナ", "会社名", "氏名カナ", "氏名"}
        End Select
        ' Six address and phone items follow each type's own items, e.g. 工事施工者 gives 6 + 6 = 12
        ' grid rows. Every name must be a property of CompanyStructClass, since ShowItems and the
        ' save reach it by CallByName.
        Return names.Concat({"郵便番号", "都道府県", "市区郡", "区町村", "番地", "電話番号"}).ToArray()
    End Function

    ''' <summary>この種別の登録を Index の順に一覧に並べる。</summary>
    Private Sub LoadCompanies()
        _companyListView.Items.Clear()
        ' Tag holds the stored RegisteredCompany itself, so selection, SetInputArea and the save
        ' work on the registered record and not on a copy.
        For Each company As CommonDataObjects.RegisteredCompany In Root.CommonData.RegisteredCompanies.Where(Function(c) c.CompanyData.Type = _type).OrderBy(Function(c) c.CompanyData.Index)
            Dim listItem As New ListViewItem(New String() {company.CompanyData.会社名, company.CompanyData.氏名})
            listItem.Tag = company
            _companyListView.Items.Add(listItem)
        Next
    End Sub

    Private Sub ShowItems(ByVal data As CommonDataObjects.RegisteredCompany.CompanyStructClass)
        _itemGrid.Rows.Clear()
        For Each name As String In _itemNames
            ' The first cell holds the property name, which _saveButton_Click uses to write the
            ' edited value back to the same property.
            _itemGrid.Rows.Add(name, CallByName(data, name, CallType.Get))
        Next
    End Sub

    Private Function SelectedCompany() As CommonDataObjects.RegisteredCompany
        If _companyListView.SelectedItems.Count = 0 Then Return Nothing
        ' With several items selected, only the first counts.
        Return CType(_companyListView.SelectedItems(0).Tag, CommonDataObjects.RegisteredCompany)
    End Function

    ''' <summary>data の写し。登録した内容が呼び出し側の ResultSet と共有されないようにする。</summary>
    Private Shared Function CopyOf(ByVal data As CommonDataObjects.RegisteredCompany.CompanyStructClass) As CommonDataObjects.RegisteredCompany.CompanyStructClass
        Dim copy As New CommonDataObjects.RegisteredCompany.CompanyStructClass
        ' Every public property is copied by reflection, including Type and Index, so the copy
        ' carries all of them.
        For Each p As System.Reflection.PropertyInfo In GetType(CommonDataObjects.RegisteredCompany.CompanyStructClass).GetProperties()
            p.SetValue(copy, p.GetValue(data, Nothing), Nothing)
        Next
        Return copy
    End Function

    Private Sub _companyListView_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _companyListView.SelectedIndexChanged
        ' 登録では入力欄をそのまま残し、選んだ一件は上書きの対象になる。
        If _mode = ReferenceModes.参照 Then
            Dim company As CommonDataObjects.RegisteredCompany = SelectedCompany()
            ' The handler also runs when the selection is cleared, which disables OK again.
            _okButton.Enabled = (company IsNot Nothing)
            If company IsNot Nothing Then ShowItems(company.CompanyData)
        End If
    End Sub

    Private Sub _companyListView_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles _companyListView.DoubleClick
        ' A double-click stands in for OK only in 参照 and only with a selection.
        If _mode = ReferenceModes.参照 AndAlso SelectedCompany() IsNot Nothing Then _okButton.PerformClick()
    End Sub

    Private Sub _okButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _okButton.Click
        ' A copy is returned, so the caller may change ResultSet without altering the registered
        ' record.
        _resultSet = CopyOf(SelectedCompany().CompanyData)
    End Sub

    ''' <summary>
    ''' 入力欄の内容を登録する。一覧で選んだ一件があれば確認のうえ上書きし、なければ種別ごとの上限
    ''' （CommonDataObjects.RegisteredCompanyCollection.MaxRecordOfType）までは新しく加える。
    ''' </summary>
    Private Sub _saveButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _saveButton.Click
        ' Commits a cell that is still being edited, so its text is included in the loop below.
        _itemGrid.EndEdit()
        For Each row As DataGridViewRow In _itemGrid.Rows
            ' Empty cells become "" and values are trimmed. The values land in _resultSet even
            ' when the check below then stops the save.
            CallByName(_resultSet, CStr(row.Cells(0).Value), CallType.Let, If(row.Cells(1).Value Is Nothing, "", CStr(row.Cells(1).Value).Trim))
        Next
        ' At least one of the two names must be non-empty; otherwise the dialog stays open for
        ' correction.
        If _resultSet.会社名.Length = 0 AndAlso _resultSet.氏名.Length = 0 Then
            MessageBox.Show("会社名または氏名を入力してください。", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return
        End If

        Dim companies As CommonDataObjects.RegisteredCompanyCollection = Root.CommonData.RegisteredCompanies
        ' Counted before any Add, so the limit check and the new Index consider only records that
        ' already exist.
        Dim sameType As List(Of CommonDataObjects.RegisteredCompany) = companies.Where(Function(c) c.CompanyData.Type = _type).ToList()
        Dim target As CommonDataObjects.RegisteredCompany = SelectedCompany()
        If target IsNot Nothing Then
            If MessageBox.Show("「" & target.CompanyData.会社名 & " " & target.CompanyData.氏名 & "」の登録内容を上書きしますか？", Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then
                Return
            End If
            ' An overwrite keeps the target's Index, so the record stays in the same place in the
            ' list order.
            _resultSet.Index = target.CompanyData.Index
        Else
            ' The limit applies only to new records. At the limit, overwriting a selected record
            ' is still allowed, which is what the message points to.
            If sameType.Count >= companies.MaxRecordOfType Then
                MessageBox.Show(_type.ToString & "は " & companies.MaxRecordOfType & " 件まで登録できます。上書きする登録を一覧から選んでください。", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return
            End If
            ' 種別ごとに 1 からの通し番号（Documents の旧データ取り込みと同じ付け方）
            _resultSet.Index = If(sameType.Count = 0, 1, sameType.Max(Function(c) c.CompanyData.Index) + 1)
            ' The new record is created only after every check has passed, so a refused save
            ' leaves the collection unchanged.
            target = companies.Add()
        End If
        _resultSet.Type = _type
        ' The stored record gets a copy, so later changes by the caller to ResultSet do not reach
        ' it.
        target.CompanyData = CopyOf(_resultSet)
        target.Text = _resultSet.会社名

        ' Setting DialogResult closes a dialog shown with ShowDialog and reports OK. Each refusal
        ' above returns before this line, so the dialog stays open.
        Me.DialogResult = DialogResult.OK
    End Sub

End Class
End Namespace
