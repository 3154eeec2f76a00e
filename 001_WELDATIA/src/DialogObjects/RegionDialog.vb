' Lets the user pick an energy-saving standard region class (省エネルギー基準地域区分) for a prefecture and
' municipality. On construction it builds the region-name list, using either the new 1–8 naming or
' the old Ⅰ–Ⅵ naming, then the 47-prefecture list. It then reads every row of 地域区分.txt beside the
' executable into RegionTable, sorted by region key. When the form loads, rows whose prefecture
' key equals _currentPrefCode fill the list box; choosing one sets CurrentRegion and shows its
' municipality text. The previous/next buttons search that text for a string, keeping their place
' in _startPosition and _isChangeSearchItem, and OK closes the dialog only once CurrentRegion is
' non-zero.
Namespace DialogObjects
''' <summary>
''' 省エネルギー基準地域区分ダイアログクラス
''' </summary>
Partial Public Class RegionDialog
    Inherits DialogBase
#Region "Declaration"
    ''' <summary>地域名称と地域区分参照テーブルのキー値を格納する構造体</summary>
    Public Structure KeyedItem
        ''' <summary>地域区分参照テーブルのキー値</summary>
        Public Key As Integer
        ''' <summary>地域区分名称</summary>
        Public Item As Object
        ''' <summary>文字列変換</summary>
        Public Overrides Function ToString() As String
            ' Returns Item converted to String, so the entry displays as its name; GetKeyByText
            ' and GetTextByKey read Item.ToString the same way.
            Return Item
        End Function
    End Structure
    ''' <summary>地域区分情報クラス</summary>
    Public Class EnergySavingRegion
        ''' <summary>親クラスの参照</summary>
        Private _parent As RegionDialog = Nothing
        ''' <summary>都道府県キー</summary>
        Public Property PrefectureKey() As Integer = 0
        ''' <summary>地域区分キー</summary>
        Public Property EnergySavingRegionKey() As Integer = 0
        ''' <summary>市区町村連結文字列</summary>
        Public Property MunicipalityText() As String = ""
        ''' <summary>
        ''' Filled by SetCurrentRegionTable with the region name from ToString; the list-box handler
        ''' joins these names when a row has no municipality text.
        ''' </summary>
        Public Property Text() As String = ""
        Public Property Text2() As String = ""
        ''' <summary>〔当分の間 将来は削除〕旧地域区分内容</summary>
        Protected Friend _old_regions As List(Of KeyedItem) = Nothing
        ''' <summary>〔当分の間 将来は削除〕新地域区分内容</summary>
        Protected Friend _new_regions As List(Of KeyedItem) = Nothing

        ''' <summary>
        ''' Each instance builds its own old and new name lists through the parent; setRegionList
        ''' takes each field ByRef and replaces it, so both start as Nothing and end populated.
        ''' </summary>
        Public Sub New(ByVal parent As RegionDialog)
            Me._parent = parent
            Me._parent.setRegionList(Me._old_regions, False)
            Me._parent.setRegionList(Me._new_regions, True)
        End Sub

        Public Sub SetRegionKey(ByVal key As Integer)
            Me.EnergySavingRegionKey = key
        End Sub

        ''' <summary>
        ''' Looks the name up at call time in whichever list matches the parent's _IsNewStandard, so
        ''' key 4 reads "4地域" or "Ⅲ地域" depending on the parent's current setting; an unknown key,
        ''' such as 0 from a non-numeric file value, gives an empty string.
        ''' </summary>
        Public Overrides Function ToString() As String
            Dim text As String = ""
            If Me._parent._IsNewStandard Then
                text = Me._parent.GetTextByKey(Me._new_regions, Me.EnergySavingRegionKey)
            Else
                text = Me._parent.GetTextByKey(Me._old_regions, Me.EnergySavingRegionKey)
            End If
            Return text
        End Function
    End Class

    ''' <summary>現在の都道府県コード・都道府県名・市区町村名</summary>
    Protected Friend _currentPrefCode As Integer = 0
    Protected Friend _currentPrefName As String = ""
    Protected Friend _currentMunicName As String = ""
    ''' <summary>前検索結果候補リスト</summary>
    Protected Friend _currentRegionList As List(Of EnergySavingRegion)
    ''' <summary>検索済みの検索方向・検索文字列
    ''' <para>true：検索文字列に変更がある場合</para>
    ''' </summary>
    Protected Friend _isChangeSearchItem As Boolean = False
    ''' <summary>検索済みの市区町村名の開始位置</summary>
    Protected Friend _startPosition As Integer = -1
    ''' <summary>検索方向</summary>
    Private Enum SearchDirections
        ''' <summary>前</summary>
        前 = 0
        ''' <summary>次</summary>
        次 = 1
    End Enum
#End Region

    ''' <summary>
    ''' Uses the old naming, because _IsNewStandard is still False from the IsNewStandard
    ''' initializer. BuildPrefList must come before ReadRegionTable, since each file row resolves
    ''' its prefecture name against Prefs. No listed prefecture has an empty name, so
    ''' _currentPrefCode starts at 0 until SetCurrentPrefName is called.
    ''' </summary>
    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
        ' InitializeComponent() 呼び出しの後で初期化を追加します。

        Me.BuildRegionList(_IsNewStandard)
        Me.BuildPrefList()
        Me.ReadRegionTable()
        Me._currentPrefCode = Me.GetKeyByText(Me.Prefs, "")
        Me._currentPrefName = ""
        Me._currentMunicName = ""
    End Sub
    ''' <summary>
    ''' Forces the new 1–8 naming before anything is built. A prefecture name not found in Prefs
    ''' leaves _currentPrefCode at 0, and the load then lists only rows whose own prefecture name
    ''' was also unmatched.
    ''' </summary>
    Public Sub New(ByVal prefectureName As String, ByVal municipalName As String)

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
        ' InitializeComponent() 呼び出しの後で初期化を追加します。

        ' 新しい地域名に変更
        _IsNewStandard = True
        Me.BuildRegionList(_IsNewStandard)

        ' 「物件概要」タブで選択された都道府県名を選択状態にする
        Me.BuildPrefList()
        Me.ReadRegionTable()
        ' 都道府県名のコードを取得し格納
        Me._currentPrefCode = Me.GetKeyByText(Me.Prefs, prefectureName)
        Me._currentPrefName = prefectureName
        Me._currentMunicName = municipalName
    End Sub

    ''' <summary>
    ''' Region names for the standard last passed to BuildRegionList; the whole list is replaced on
    ''' each call.
    ''' </summary>
    Public Property Regions() As List(Of KeyedItem)
    Public Property Prefs() As List(Of KeyedItem)

    ''' <summary>
    ''' Every row of the region file, sorted by region key; SetCurrentRegionTable filters it per
    ''' prefecture.
    ''' </summary>
    Public Property RegionTable() As New List(Of EnergySavingRegion)
    ''' <summary>
    ''' Region key of the chosen row; 0 means nothing is chosen, which the OK button refuses.
    ''' Setting it before the form loads preselects the matching row.
    ''' </summary>
    Public Property CurrentRegion() As Integer = 0
    ''' <summary>
    ''' Its backing field _IsNewStandard is what the constructors, BuildRegionList and
    ''' EnergySavingRegion.ToString read and write.
    ''' </summary>
    Public Property IsNewStandard() As Boolean = False


    ''' <summary>
    ''' Only records the prefecture; the candidate list is rebuilt from it when the form loads.
    ''' </summary>
    Public Sub SetCurrentPrefName(ByVal prefectureName As String)
        Me._currentPrefCode = Me.GetKeyByText(Me.Prefs, prefectureName)
        Me._currentPrefName = prefectureName
    End Sub

    Public Sub SetCurrentMunicName(ByVal municipalName As String)
        Me._currentMunicName = municipalName
    End Sub

    ''' <summary>検索時に開始位置を初期化する</summary>
    Public Sub SetStartPositionReset()
        ' -1 means there is no previous match, so the next search scans a row's full text;
        ' Select(0, 0) drops the highlight left by the last match.
        Me._startPosition = -1
        Me._isChangeSearchItem = False
        Me._municipalityTextBox.Select(0, 0)
    End Sub
    ''' <summary>地域名候補の列挙構造体 引数として地域区分 新（true）／旧（false） を指定する</summary>
    ''' <datetime>2013/02/06</datetime>
    Public Sub BuildRegionList(ByVal isNewStandard As Boolean)
        ' Stores the choice in the IsNewStandard backing field, which EnergySavingRegion.ToString
        ' reads, so calling this also changes how every row names itself.
        Me._IsNewStandard = isNewStandard
        Me.Regions = New List(Of KeyedItem)
        Call setRegionList(Me.Regions, isNewStandard)
    End Sub
    ''' <summary>
    ''' regs is ByRef and is reassigned at once, so any list the caller passed is replaced, not
    ''' appended to. Both namings use keys 1–8. In the old naming, keys 1 and 2 both read "Ⅰ地域" and
    ''' keys 5 and 6 both read "Ⅳ地域", so a text lookup there returns the lower key.
    ''' </summary>
    Private Sub setRegionList(ByRef regs As List(Of KeyedItem), ByVal isNewStandard As Boolean)
        regs = New List(Of KeyedItem)
        If isNewStandard Then
            ' 新区分
            regs.Add(New KeyedItem With {.Key = 1, .Item = "1地域"})
            regs.Add(New KeyedItem With {.Key = 2, .Item = "2地域"})
            regs.Add(New KeyedItem With {.Key = 3, .Item = "3地域"})
            regs.Add(New KeyedItem With {.Key = 4, .Item = "4地域"})
            regs.Add(New KeyedItem With {.Key = 5, .Item = "5地域"})
            regs.Add(New KeyedItem With {.Key = 6, .Item = "6地域"})
            regs.Add(New KeyedItem With {.Key = 7, .Item = "7地域"})
            regs.Add(New KeyedItem With {.Key = 8, .Item = "8地域"})
        Else
            ' 旧区分
            regs.Add(New KeyedItem With {.Key = 1, .Item = "Ⅰ地域"})
            regs.Add(New KeyedItem With {.Key = 2, .Item = "Ⅰ地域"})
            regs.Add(New KeyedItem With {.Key = 3, .Item = "Ⅱ地域"})
            regs.Add(New KeyedItem With {.Key = 4, .Item = "Ⅲ地域"})
            regs.Add(New KeyedItem With {.Key = 5, .Item = "Ⅳ地域"})
            regs.Add(New KeyedItem With {.Key = 6, .Item = "Ⅳ地域"})
            regs.Add(New KeyedItem With {.Key = 7, .Item = "Ⅴ地域"})
            regs.Add(New KeyedItem With {.Key = 8, .Item = "Ⅵ地域"})
        End If
    End Sub

    ''' <summary>都道府県名リストを作成する</summary>
    ''' <datetime>2013/02/06</datetime>
    Private Sub BuildPrefList()
        ' Keys run from 1 to 47 in this order; file rows and the current prefecture resolve to
        ' these keys by exact name match, with 0 for any name not listed.
        Me.Prefs = New List(Of RegionDialog.KeyedItem)
        Me.Prefs.Add(New RegionDialog.KeyedItem With {.Key = 1, .Item = "北海道"})
        Me.Prefs.Add(New RegionDialog.KeyedItem With {.Key = 2, .Item = "青森県"})
        Me.Prefs.Add(New RegionDialog.KeyedItem With {.Key = 3, .Item = "岩手県"})
        Me.Prefs.Add(New RegionDialog.KeyedItem With {.Key = 4, .Item = "宮城県"})
        Me.Prefs.Add(New RegionDialog.KeyedItem With {.Key = 5, .Item = "秋田県"})
        Me.Prefs.Add(New RegionDialog.KeyedItem With {.Key = 6, .Item = "山形県"})
        Me.Prefs.Add(New RegionDialog.KeyedItem With {.Key = 7, .Item = "福島県"})
        Me.Prefs.Add(New RegionDialog.KeyedItem With {.Key = 8, .Item = "茨城県"})
        Me.Prefs.Add(New RegionDialog.KeyedItem With {.Key = 9, .Item = "栃木県"})
        Me.Prefs.Add(New RegionDialog.KeyedItem With {.Key = 10, .Item = "群馬県"})
        Me.Prefs.Add(New RegionDialog.KeyedItem With {.Key = 11, .Item = "埼玉県"})
        Me.Prefs.Add(New RegionDialog.KeyedItem With {.Key = 12, .Item = "千葉県"})
        Me.Prefs.Add(New RegionDialog.KeyedItem With {.Key = 13, .Item = "東京都"})
        Me.Prefs.Add(New RegionDialog.KeyedItem With {.Key = 14, .Item = "神奈川県"})
        Me.Prefs.Add(New RegionDialog.KeyedItem With {.Key = 15, .Item = "新潟県"})
        Me.Prefs.Add(New RegionDialog.KeyedItem With {.Key = 16, .Item = "富山県"})
        Me.Prefs.Add(New RegionDialog.KeyedItem With {.Key = 17, .Item = "石川県"})
        Me.Prefs.Add(New RegionDialog.KeyedItem With {.Key = 18, .Item = "福井県"})
        Me.Prefs.Add(New RegionDialog.KeyedItem With {.Key = 19, .Item = "山梨県"})
        Me.Prefs.Add(New RegionDialog.KeyedItem With {.Key = 20, .Item = "長野県"})
        Me.Prefs.Add(New RegionDialog.KeyedItem With {.Key = 21, .Item = "岐阜県"})
        Me.Prefs.Add(New RegionDialog.KeyedItem With {.Key = 22, .Item = "静岡県"})
        Me.Prefs.Add(New RegionDialog.KeyedItem With {.Key = 23, .Item = "愛知県"})
        Me.Prefs.Add(New RegionDialog.KeyedItem With {.Key = 24, .Item = "三重県"})
        Me.Prefs.Add(New RegionDialog.KeyedItem With {.Key = 25, .Item = "滋賀県"})
        Me.Prefs.Add(New RegionDialog.KeyedItem With {.Key = 26, .Item = "京都府"})
        Me.Prefs.Add(New RegionDialog.KeyedItem With {.Key = 27, .Item = "大阪府"})
        Me.Prefs.Add(New RegionDialog.KeyedItem With {.Key = 28, .Item = "兵庫県"})
        Me.Prefs.Add(New RegionDialog.KeyedItem With {.Key = 29, .Item = "奈良県"})
        Me.Prefs.Add(New RegionDialog.KeyedItem With {.Key = 30, .Item = "和歌山県"})
        Me.Prefs.Add(New RegionDialog.KeyedItem With {.Key = 31, .Item = "鳥取県"})
        Me.Prefs.Add(New RegionDialog.KeyedItem With {.Key = 32, .Item = "島根県"})
        Me.Prefs.Add(New RegionDialog.KeyedItem With {.Key = 33, .Item = "岡山県"})
        Me.Prefs.Add(New RegionDialog.KeyedItem With {.Key = 34, .Item = "広島県"})
        Me.Prefs.Add(New RegionDialog.KeyedItem With {.Key = 35, .Item = "山口県"})
        Me.Prefs.Add(New RegionDialog.KeyedItem With {.Key = 36, .Item = "徳島県"})
        Me.Prefs.Add(New RegionDialog.KeyedItem With {.Key = 37, .Item = "香川県"})
        Me.Prefs.Add(New RegionDialog.KeyedItem With {.Key = 38, .Item = "愛媛県"})
        Me.Prefs.Add(New RegionDialog.KeyedItem With {.Key = 39, .Item = "高知県"})
        Me.Prefs.Add(New RegionDialog.KeyedItem With {.Key = 40, .Item = "福岡県"})
        Me.Prefs.Add(New RegionDialog.KeyedItem With {.Key = 41, .Item = "佐賀県"})
        Me.Prefs.Add(New RegionDialog.KeyedItem With {.Key = 42, .Item = "長崎県"})
        Me.Prefs.Add(New RegionDialog.KeyedItem With {.Key = 43, .Item = "熊本県"})
        Me.Prefs.Add(New RegionDialog.KeyedItem With {.Key = 44, .Item = "大分県"})
        Me.Prefs.Add(New RegionDialog.KeyedItem With {.Key = 45, .Item = "宮崎県"})
        Me.Prefs.Add(New RegionDialog.KeyedItem With {.Key = 46, .Item = "鹿児島県"})
        Me.Prefs.Add(New RegionDialog.KeyedItem With {.Key = 47, .Item = "沖縄県"})
    End Sub

    ''' <summary>地域区分参照テーブルを読み込む</summary>
    ''' <datetime>2013/02/07</datetime>
    Private Sub ReadRegionTable()

        ' 地域区分.txtファイルのパスを作成
        Dim path As String = Application.StartupPath & "\地域区分.txt"
        ' The list is replaced rather than cleared, so repeated calls do not accumulate rows.
        Me.RegionTable = New List(Of EnergySavingRegion)
        ' 読み込む
        Dim reader As System.IO.StreamReader = New System.IO.StreamReader(path, System.Text.Encoding.GetEncoding("utf-8"))
        ' Peek returns -1 at end of stream, so this reads through the last line; blank lines are
        ' skipped below.
        While reader.Peek() > -1
            ' 行を読み込む
            Dim line As String = reader.ReadLine()
            If line.Length > 0 Then
                Dim linedata() As String = Split(line, ",")
                ' Needs at least three comma-separated fields; any fields after the third are
                ' ignored.
                If UBound(linedata) - LBound(linedata) >= 2 Then
                    Dim data As New EnergySavingRegion(Me)
                    ' Field 1 is the prefecture name; an unlisted name gives key 0.
                    data.PrefectureKey = Me.GetKeyByText(Me.Prefs, linedata(1))
                    ' Field 0 is the region key; a non-numeric value becomes 0, which ToString
                    ' renders as empty and the OK button treats as no choice.
                    data.SetRegionKey(If(IsNumeric(linedata(0)), CInt(linedata(0)), 0))
                    data.MunicipalityText = linedata(2)
                    Me.RegionTable.Add(data)
                End If
            End If
        End While
        ' Close
        reader.Close()
        ' Orders rows by region key, e.g. keys 6, 4, 5 become 4, 5, 6. List.Sort is not stable, so
        ' rows with equal keys may not keep their file order.
        Me.RegionTable.Sort(AddressOf CompareByTop)
    End Sub
    ''' <summary>地域区分データ比較処理</summary>
    ''' <datetime>2013/02/07</datetime>
    Public Shared Function CompareByTop(ByVal x As EnergySavingRegion, ByVal y As EnergySavingRegion) As Integer
        ' Nothing sorts before any row; otherwise the sign of the key difference decides, e.g.
        ' keys 3 and 7 give -4, placing 3 first.
        Dim result As Integer = 0
        If x Is Nothing AndAlso y Is Nothing Then
            result = 0
        ElseIf x Is Nothing Then
            result = -1
        ElseIf y Is Nothing Then
            result = 1
        Else
            result = x.EnergySavingRegionKey - y.EnergySavingRegionKey
        End If
        Return result
    End Function

    ''' <summary>指定された地域名に対応する地域区分キーを返す</summary>
    ''' <param name="target">参照する地域名候補の列挙構造体</param>
    ''' <param name="text">名称</param>
    ''' <returns>存在する場合は キー 、存在しない場合は 0</returns>
    Private Function GetKeyByText(ByVal target As List(Of KeyedItem), ByVal text As String) As Integer
        ' A linear scan that returns the first matching key, so a duplicated name resolves to its
        ' earliest entry; it returns 0 when nothing matches.
        Dim key As Integer = 0
        For Each ki As KeyedItem In target
            If ki.Item.ToString = text Then
                key = ki.Key
                Exit For
            End If
        Next
        Return key
    End Function


    ''' <summary>指定された地域名に対応する地域区分キーに該当する名称を返す</summary>
    ''' <param name="target">参照する地域名候補の列挙構造体</param>
    ''' <param name="key">キー</param>
    ''' <returns>存在する場合は 名称 、存在しない場合は 空文字列</returns>
    Private Function GetTextByKey(ByVal target As List(Of KeyedItem), ByVal key As Integer) As String
        ' The first entry with the key wins; a missing key gives an empty string.
        Dim text As String = ""
        For Each ki As KeyedItem In target
            If ki.Key = key Then
                text = ki.Item.ToString
                Exit For
            End If
        Next
        Return text
    End Function
    ''' <summary>指定された地域名に対応する地域区分キーのキー項目を返す</summary>
    ''' <param name="target">参照する地域名候補の列挙構造体</param>
    ''' <param name="key">キー</param>
    ''' <returns>存在する場合は キー 項目、存在しない場合は 既定値</returns>
    Private Function GetItem(ByVal target As List(Of KeyedItem), ByVal key As Integer) As KeyedItem
        ' A missing key returns the structure's default, with Key 0 and Item Nothing, so callers
        ' must check the key before using Item.
        Dim ret As New KeyedItem
        For Each ki As KeyedItem In target
            If ki.Key = key Then
                ret = ki
                Exit For
            End If
        Next
        Return ret
    End Function
    ''' <summary>選択された都道府県に該当する地域区分候補リストを構成する</summary>
    ''' <datetime>2013/02/07</datetime>
    Private Sub SetCurrentRegionTable()
        ' Builds a new list each time that holds the same row objects as RegionTable. Text is set
        ' here so it reflects the naming in force when the form loads. A prefecture code of 0
        ' selects only rows whose prefecture name was not recognised.
        Me._currentRegionList = New List(Of EnergySavingRegion)
        For Each d As EnergySavingRegion In Me.RegionTable
            If d.PrefectureKey = Me._currentPrefCode Then
                d.Text = d.ToString
                Me._currentRegionList.Add(d)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Compares by value on key, prefecture and municipality text rather than by reference, so
    ''' separately read rows with identical data count as the same.
    ''' </summary>
    Private Function IsSameRegion(ByVal verify As EnergySavingRegion, ByVal target As EnergySavingRegion) As Boolean
        Dim ret As Boolean = False
        If _
            verify.EnergySavingRegionKey = target.EnergySavingRegionKey AndAlso _
            verify.PrefectureKey = target.PrefectureKey AndAlso _
            verify.MunicipalityText = target.MunicipalityText _
            Then
            ret = True
        End If
        Return ret
    End Function

    ''' <summary>指定されたリスト位置の地域区分情報に検索文字列が存在すれば、その地域区分情報を返す</summary>
    ''' <datetime>2013/02/07</datetime>
    ''' <param name="listIndex">検索を実行するリストの位置</param>
    ''' <param name="searchText">検索する文字列</param>
    ''' <param name="searchDierction">検索方向 0=前、1=次</param>
    Private Function SearchMunicipalityName(ByVal listIndex As Integer, ByVal searchText As String, ByVal searchDierction As SearchDirections) As EnergySavingRegion
        ' Searches one list-box row. With _startPosition at -1 the whole municipality text is
        ' scanned; otherwise "previous" scans only the text before the last match and "next" only
        ' the text after it. On a hit, _startPosition becomes the match's index in the full text
        ' and _isChangeSearchItem is cleared, so the caller stays on this row. On a miss both are
        ' reset, so the caller moves on.
        Dim ret As EnergySavingRegion = Nothing
        Dim erc As EnergySavingRegion = CType(_energySavingRegionTypeListBox.Items(listIndex), EnergySavingRegion)
        Dim srcStr As String = ""

        If Me._startPosition = -1 Then
            srcStr = erc.MunicipalityText
        Else
            If searchDierction = SearchDirections.前 Then
                ' Math.Min keeps the length in range when this row's text is shorter than a
                ' position left by a match in another row.
                srcStr = erc.MunicipalityText.Substring(0, Math.Min(Me._startPosition, erc.MunicipalityText.Length))
            Else
                ' When the text is shorter than the position past the last match, srcStr stays
                ' empty and the search misses.
                If erc.MunicipalityText.Length < Me._startPosition + searchText.Length Then
                Else
                    srcStr = erc.MunicipalityText.Substring(Me._startPosition + searchText.Length)
                End If
            End If
        End If

        If srcStr.Contains(searchText) Then
            If searchDierction = SearchDirections.前 Then
                ' The scanned text starts at index 0, so LastIndexOf already gives the position in
                ' the full text; with _startPosition at -1 this finds the last occurrence.
                Me._startPosition = srcStr.LastIndexOf(searchText)
            Else
                ' Converts the index in the remainder back to the full text. For "XあYあZ" and "あ",
                ' starting from -1, IndexOf is 1 and -1 + 1 + 1 gives 1. The next call scans "YあZ"
                ' from index 2, where IndexOf is 1 and 1 + 1 + 1 gives 3, the second "あ".
                Me._startPosition += srcStr.IndexOf(searchText) + IIf(Me._startPosition = -1, 1, searchText.Length)
            End If
            Me._isChangeSearchItem = False
            ret = erc
        Else
            Me._startPosition = -1
            Me._isChangeSearchItem = True
        End If
        Return ret
    End Function

#Region "画面レイアウト関連"
    ''' <summary>
    ''' 画面ロード処理
    ''' </summary>
    Private Sub frmRegionDlg_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' 選択範囲を維持する
        Me._municipalityTextBox.HideSelection = False

        ' 現在選択状態の都道府県名を選択する
        Me._prefectureLabel.Text = Me._currentPrefName

        ' 検索市区町村名のテキストボックスへ現在の市区町村名を設定
        Me._searchMunicipalityTextBox.Text = Me._currentMunicName
        ' Holds the row to preselect; if several rows share CurrentRegion, the loop keeps the last
        ' one.
        Dim curReg As EnergySavingRegion = Nothing

        ' 地域区分候補リストの再構成
        Me.BuildRegionList(_IsNewStandard)
        ' BuildRegionList runs first so the naming in _IsNewStandard is set before
        ' SetCurrentRegionTable copies each row's ToString into Text.
        Call SetCurrentRegionTable()
        Me._energySavingRegionTypeListBox.Items.Clear()
        ' リストボックスへ設定
        For Each d As EnergySavingRegion In Me._currentRegionList
            Dim index As Integer = 0
            Me._energySavingRegionTypeListBox.Items.Add(d)
            If d.EnergySavingRegionKey = Me.CurrentRegion Then
                curReg = d
            End If
        Next

        ' 現在の地域区分情報と一致する項目を選択する
        If IsNothing(curReg) Then
            ' No row matches CurrentRegion, e.g. 0 when nothing has been chosen yet, so focus goes
            ' to the search box and the municipality text is cleared.
            _searchMunicipalityTextBox.Select()
            _municipalityTextBox.Text = String.Empty
        Else
            ' Setting SelectedItem raises SelectedIndexChanged, which fills the municipality text
            ' box for that row.
            Me._energySavingRegionTypeListBox.SelectedItem = curReg
            Me._energySavingRegionTypeListBox.Select()
        End If
    End Sub

#End Region
#Region "地域区分候補リスト"
    ''' <summary>
    ''' リストボックス選択項目変更処理
    ''' </summary>
    Private Sub _energySavingRegionTypeListBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _energySavingRegionTypeListBox.SelectedIndexChanged
        If Not IsNothing(Me._energySavingRegionTypeListBox.SelectedIndex) Then
            ' Records the key immediately, so the OK button accepts as soon as any row with a
            ' non-zero key is selected.
            Dim erc As EnergySavingRegion = CType(Me._energySavingRegionTypeListBox.SelectedItem, EnergySavingRegion)
            Me.CurrentRegion = erc.EnergySavingRegionKey
            ' A row with no municipality text stands for the rest of the prefecture. The text box
            ' lists the Text (region name) of every other row, joined by "、" and followed by
            ' "以外の市区町村"; if this is the only row it reads "すべての市区町村". E.g. with other rows "5地域"
            ' and "6地域", it shows "5地域、6地域以外の市区町村".
            If erc.MunicipalityText.Length = 0 Then
                Dim str As String = ""

                For Each serc As EnergySavingRegion In Me._currentRegionList
                    ' Reference comparison skips only the selected row itself.
                    If erc Is serc Then
                    Else
                        str += IIf(str.Length = 0, "", "、") + serc.Text
                    End If
                Next
                If str.Length = 0 Then
                    str = "すべての市区町村"
                Else
                    str += "以外の市区町村"
                End If

                _municipalityTextBox.Text = str
            Else
                _municipalityTextBox.Text = erc.MunicipalityText
            End If
        End If
    End Sub
    ''' <summary>検索文字のバリデートイベントを処理するためのダミー処理 検索位置の初期化</summary>
    Private Sub _searchMunicipalityTextBox_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _searchMunicipalityTextBox.Validated
        ' Leaving the search box resets the search position, so a changed search string starts
        ' from the beginning of the current row's text rather than from the old match.
        Me._isChangeSearchItem = False
        Me._startPosition = -1
    End Sub

    ''' <summary>
    ''' OKボタン
    ''' </summary>
    Private Sub _okButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _okButton.Click
        ' CurrentRegion 0 means no usable row has been selected; DialogResult None keeps the
        ' dialog open after the warning.
        If Me.CurrentRegion = 0 Then
            Dim msgStr As String = "省エネルギー基準地域区分を選択してください。"
            Windows.Forms.MessageBox.Show(msgStr, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Me.DialogResult = Windows.Forms.DialogResult.None
        Else
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End If
    End Sub

    ''' <summary>前または次の検索を実行する</summary>
    Private Sub _searchButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _searchNextButton.Click, _searchPreviousButton.Click
        ' Both search buttons share this handler; sender tells which direction to search.
        Dim senderBtn As Button = CType(sender, Button)
        Dim sText As String = Trim(_searchMunicipalityTextBox.Text)
        Dim cIndex As Integer = _energySavingRegionTypeListBox.SelectedIndex
        Dim erc As EnergySavingRegion = Nothing
        Dim cnt As Integer = _energySavingRegionTypeListBox.Items.Count
        Dim lno As Integer = 0

        ' The search string is trimmed, so input made only of whitespace does nothing.
        If sText.Length = 0 Then
            Exit Sub
        End If

        ' With an empty list neither branch runs, erc stays Nothing, and the not-found message is
        ' shown.
        If cnt > 0 AndAlso senderBtn Is Me._searchPreviousButton Then
            ' 前ボタン押下時の処理
            If cIndex = -1 Then
                ' With no selection, a previous search starts from the last row.
                cIndex = _energySavingRegionTypeListBox.Items.Count - 1
            End If
            Do
                ' After a miss the loop moves to the preceding row, wrapping from the first row to
                ' the last; after a hit it stays on the same row so the search continues before
                ' the last match.
                If Me._isChangeSearchItem Then
                    cIndex -= 1
                    If cIndex = -1 Then
                        cIndex = cnt - 1
                    End If
                End If

                erc = SearchMunicipalityName(cIndex, sText, SearchDirections.前)

                ' lno caps the loop at one search call per row, so a string found nowhere ends
                ' after cnt tries.
                lno += 1
            Loop Until Not erc Is Nothing OrElse lno = cnt
        ElseIf cnt > 0 AndAlso senderBtn Is Me._searchNextButton Then
            ' 次ボタン押下時の処理
            If cIndex = -1 Then
                ' With no selection, a next search starts at the first row.
                cIndex = 0
            End If
            Do
                ' Mirrors the previous branch: a miss advances to the next row, wrapping from the
                ' last row to the first.
                If Me._isChangeSearchItem Then
                    cIndex += 1
                    If cIndex = cnt Then
                        cIndex = 0
                    End If
                End If

                erc = SearchMunicipalityName(cIndex, sText, SearchDirections.次)

                lno += 1
            Loop Until Not erc Is Nothing OrElse lno = cnt
        End If

        If Not erc Is Nothing Then
            _energySavingRegionTypeListBox.SelectedItem = erc
            ' Selecting the row fills the municipality text box through SelectedIndexChanged, then
            ' the match is highlighted at _startPosition. HideSelection was turned off at load, so
            ' the highlight stays visible while focus is elsewhere.
            _municipalityTextBox.Select(Me._startPosition, sText.Length)
        Else
            Dim msgStr As String = "'" & sText & "' は見つかりません。"
            Windows.Forms.MessageBox.Show(msgStr, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    ''' <summary>
    ''' リストボックスダブルクリックイベント
    ''' OKボタンと同じ処理を実行する
    ''' </summary>
    Private Sub _energySavingRegionTypeListBox_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles _energySavingRegionTypeListBox.MouseDoubleClick
        ' h is the height of all items stacked from the top, so only double-clicks on an item, not
        ' on blank space below the last one, act like the OK button.
        Dim h As Integer = _energySavingRegionTypeListBox.ItemHeight() * _energySavingRegionTypeListBox.Items.Count
        If e.Y < h Then
            Me._okButton.PerformClick()
        End If
    End Sub

#End Region
End Class
End Namespace
