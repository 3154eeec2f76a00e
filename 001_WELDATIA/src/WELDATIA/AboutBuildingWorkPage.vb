' Holds the building-work page of a wizard, where the user enters the address, the regional
' classification, the application scope, the evaluation methods and the ZEH-related display
' options. The constructor fills the combo boxes through LoadData and puts focus on the prefecture
' selection. The wizard calls CanNext to check the entries before it advances. CanNext writes the
' chosen application period into the active document's properties and shows a message box for each
' failed check. CanLeave never blocks leaving the page.
Imports Belsara.FixedDataObjects
Imports Belsara.BaseCollections
Imports Belsara.Utilitys
Imports BL = WELDATIA.BusinessLogics

Namespace WELDATIA
Partial Public Class AboutBuildingWorkPage
    Inherits WorkPageFormBase

#Region "コンストラクタ"
  Public Sub New()
    ' この呼び出しは、Windows フォーム デザイナで必要です。
    InitializeComponent()
  End Sub
  Public Sub New(ByVal root As Root, ByVal workpageKeyValue As WorkPageKeys)
    ' The base constructor runs first, so _root and _document are set before LoadData and the
    ' Windows 10 check use them.
    MyBase.New(root, workpageKeyValue)

    ' この呼び出しは、Windows フォーム デザイナで必要です。
    InitializeComponent()
    InitializeControlDesignSettings(Me)
    ' With OwnerDrawFixed the region combo no longer paints its items itself; they appear only
    ' through its DrawItem event, and only on Windows 10.
    If _root.OsVersion.IsWindows10 Then
      _thermalRegion.DrawMode = DrawMode.OwnerDrawFixed
    End If
    ' The combos must be filled before focusing, so the prefecture list already has its items when
    ' the user first opens it.
    LoadData()
    _addressPref.Focus()
  End Sub
#End Region

#Region "ページから離れる時に実行する処理-CanNext()"
  Public Overloads Overrides Function CanLeave() As Boolean
    Return True
  End Function
#End Region

#Region "ページを次に進める時に実行する処理-CanNext()"
  Public Overloads Overrides Function CanNext() As Boolean
    'チェック処理
    Dim retValue As Boolean = True


      '申請予定時期
      Select Case True

        ' Select Case True takes the first radio button that is checked, in the order written. The
        ' chosen style is stored in the document right away, even when a later check fails.
        Case _rdoNinDt1.Checked
          _root.ActiveDocument.Properties.ApplicationDtStyle = DocumentObjects.ApplicationDtStyle.旧基準

        Case _rdoNinDt2.Checked
          _root.ActiveDocument.Properties.ApplicationDtStyle = DocumentObjects.ApplicationDtStyle.新基準1

        Case _rdoNinDt3.Checked
          _root.ActiveDocument.Properties.ApplicationDtStyle = DocumentObjects.ApplicationDtStyle.新基準2

        Case _rdoNinDt4.Checked
          _root.ActiveDocument.Properties.ApplicationDtStyle = DocumentObjects.ApplicationDtStyle.新制度2404

        Case Else
          MessageBox.Show("申請予定時期を選択してください。", Me.ProductName,
                            MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
          ' This is the only early exit. Without a period nothing else is checked, and the
          ' evaluation-method checks below depend on the style set here.
          Return False
      End Select

      '地域区分
      If _thermalRegion.SelectedIndex < 1 Then
        _thermalRegion.Focus()
        ' SelectedIndex below 1 rejects both "nothing selected" (-1) and the first entry (0). This
        ' check is not gated on retValue, so it runs after any earlier failure.
        MessageBox.Show("地域区分を選択してください。", Me.ProductName,
                          MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        retValue = False
      End If

    'ZEHビルダー
    If _zeroEneBook.Checked = True Then


        '2016/11/14　修正ここから
        '階数のチェック（標準入力に計算ロジックが組み込まれたので必須とする）
        If retValue = True Then
          ' Each floor check runs only while retValue is still True, so at most one of these
          ' messages appears per call.
          If _upperFloor.Text.Length = 0 Then
            _upperFloor.Focus()
            MessageBox.Show("地上階を入力してください。", Me.ProductName,
                            MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            retValue = False
          End If
        End If

        If retValue = True Then
          If _lowerFloor.Text.Length = 0 Then
            _lowerFloor.Focus()
            MessageBox.Show("地下階を入力してください。", Me.ProductName,
                            MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            retValue = False
          End If
        End If
      '2016/11/14　修正ここまで

    End If

    '申請の対象とする範囲
    If retValue = True Then
      If (_scopeIsDetached.Checked = False) AndAlso (_scopeIsapartment.Checked = False) AndAlso
          (_scopeIsWholeConstruct.Checked = False) AndAlso (_scopeIsDwellingUnit.Checked = False) AndAlso
          (_dueToFloor.Checked = False) AndAlso (_dueToTenant.Checked = False) AndAlso (_dueToOthers.Checked = False) Then
        MessageBox.Show("申請の対象とする範囲を選択してください。", Me.ProductName,
                        MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        retValue = False
      End If
    End If

    If retValue = True Then
      ' The two evaluation-method groups are required only when the style is not 旧基準. The second
      ' group does not wait on the first, so both messages can appear together.
      If _document.Properties.ApplicationDtStyle.Equals(DocumentObjects.ApplicationDtStyle.旧基準) = False Then
        '評価手法
        If (_chkSeinou.Checked = False) AndAlso (_chkSiyou.Checked = False) AndAlso
            (_chkYudo.Checked = False) AndAlso (_chkOther.Checked = False) Then
          MessageBox.Show("評価手法 外皮の選択が必要です。", Me.ProductName,
                          MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
          retValue = False
        End If

        '評価手法
        If (_chkSeinou2.Checked = False) AndAlso (_chkSiyou2.Checked = False) AndAlso
            (_chkYudo2.Checked = False) AndAlso (_chkOther2.Checked = False) Then
          MessageBox.Show("評価手法 一次エネルギー消費量の選択が必要です。", Me.ProductName,
                          MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
          retValue = False
        End If
      End If
    End If

    If retValue = True Then
      If (_Plate.Checked = False) AndAlso (_NoPlate.Checked = False) Then
        MessageBox.Show("ＢＥＬＳプレート・シールの作成の希望を選択してください。", Me.ProductName,
                          MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        retValue = False
      End If
    End If

    If retValue = True Then
      'ZEHビルダー

      If (_zeroEneBook.Checked = False) AndAlso (_zeroEneNoBook.Checked = False) Then
        MessageBox.Show("ZEH又はゼロエネ相当の記載を選択してください。", Me.ProductName,
                        MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        retValue = False
      End If
    End If

    If _zeroEneBook.Checked = True Then
      'ZEHビルダー
      If retValue = True Then
        ' The ZEH-mark selection is required only when _zeroEneH28V33 is checked.
        If _zeroEneH28V33.Checked = True _
            AndAlso (_chkZeh.Checked = False) AndAlso (_chkNearlyZeh.Checked = False) _
            AndAlso (_chkZehOriented.Checked = False) AndAlso (_chkZeroene.Checked = False) Then
          MessageBox.Show("いずれかの「ZEHマーク」等に関する表示の選択が必要です。", Me.ProductName,
                          MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
          retValue = False
        End If
      End If


      If retValue = True Then
        '全量売電のチェック
        If Panel4.Visible Then
          If _chkBaiden.Checked = False Then
            ' When the full-sale checkbox is shown but unchecked, checking ZEH Oriented is enough
            ' to pass.
            If _chkZehOriented.Checked = True Then
              '全量売電にチェックが無くても、「ZEH Oriented」にチェックされていたらOK
            Else
              MessageBox.Show("全量売電に関するチェックが必要です。", Me.ProductName,
                                                 MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
              retValue = False
            End If
          End If
        End If
      End If

      If retValue = True Then
        '「ZEH Oriented」にチェックされていたら、地域選択必須
        If _chkZehOriented.Checked = True Then
          If _chkZehOriented3.Checked = False AndAlso _chkZehOriented4.Checked = False Then
            MessageBox.Show("ZEH Orientedの表示を選択する場合、建設地の地域の選択が必要です。", Me.ProductName,
                            MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            retValue = False
          End If
        End If
      End If

    Else
      '全量売電のチェック
      If Panel4.Visible = False Then
        ' When no ZEH listing is chosen and the panel is hidden, the full-sale flag is cleared, so
        ' a stale check does not stay in the data. Calling CanNext can therefore change this
        ' checkbox.
        _chkBaiden.Checked = False
      End If
    End If

    '評価書交付番号
    Dim targetValue As String = Trim(txtKoufuNO.Text.Replace("-", ""))
    ' Hyphens are removed before trimming, so "123-4567-8901" becomes "12345678901" (11
    ' characters) and passes. The number checks below ignore retValue, so their messages can
    ' follow earlier failures.
    If targetValue.Length > 0 Then
      If targetValue.Length <> 11 Then
        MessageBox.Show("評価書交付番号の入力が異常です。確認してください。", Me.ProductName,
                         MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        retValue = False
      End If
    End If

    If targetValue.Length > 0 Then
      ' The issue number and the issue date must be given together. Either one without the other
      ' fails, and leaving both empty passes.
      If dtpKOUFU_DT.Checked = False Then
        MessageBox.Show("評価書交付日の入力が必要です。", Me.ProductName,
                         MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        retValue = False
      End If
    End If


    If dtpKOUFU_DT.Checked = True Then
      If targetValue.Length = 0 Then
        MessageBox.Show("評価書交付番号の入力が必要です。", Me.ProductName,
                         MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        retValue = False
      End If
    End If

    Return retValue
  End Function
#End Region

  ''' <summary>
  ''' Each combo is cleared before filling, so calling this again does not duplicate items. The
  ''' items are the fixed-data objects themselves, so each combo shows them through their ToString.
  ''' </summary>
  Protected Sub LoadData()
    Dim bfdataWorkAreaObj1 As DataFixedKeyObjectItem(Of PrefectureTypes, PrefectureTypeKeys)
    Dim bfdataWorkAreaObj2 As DataFixedKeyObjectItem(Of EnergySavingRegionTypes, EnergySavingRegionTypeKeys)
    Dim bfdataWorkAreaObj3 As DataFixedKeyObjectItem(Of ConstructionDetailTypes, ConstructionDetailTypeKeys)

    '都道府県コンボボックスのクリア
    _addressPref.Items.Clear()
    For Each bfdataWorkAreaObj1 In FixedDatas.PrefectureTypes
      _addressPref.Items.Add(bfdataWorkAreaObj1)
    Next
    '建築地(地域区分)コンボボックスのクリア
    _thermalRegion.Items.Clear()
    For Each bfdataWorkAreaObj2 In FixedDatas.EnergySavingRegionTypes
      _thermalRegion.Items.Add(bfdataWorkAreaObj2)
    Next
    '種類コンボボックスのクリア
    _structure.Items.Clear()
    For Each bfdataWorkAreaObj3 In FixedDatas.ConstructionDetailTypes
      _structure.Items.Add(bfdataWorkAreaObj3)
    Next
    '部位：床コンボボックスのクリア
    _part.Items.Clear()
    ' The floor part combo is filled from the same ConstructionDetailTypes list as _structure,
    ' reusing the same loop variable.
    For Each bfdataWorkAreaObj3 In FixedDatas.ConstructionDetailTypes
      _part.Items.Add(bfdataWorkAreaObj3)
    Next
  End Sub
End Class
End Namespace
