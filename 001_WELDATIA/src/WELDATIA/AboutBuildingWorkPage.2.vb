' Fills the building-overview work page from the active document each time the page is refreshed.
' It picks the application-standard option and shows or hides panels, then copies the overview,
' scope, ZEB, plate, zero-energy and issue-number values from the document's key-value stores into
' the form's controls. Most values come from _document.Overview through GetValue with a
' DocumentOverviewKeys key, and flag keys count as checked only when the stored text is "1".
' Several loops walk a contiguous range of enum keys, so they depend on the declaration order of
' DocumentOverviewKeys. The refresh also writes to the document: it stores the current region
' under a previous-region key and sets ConstructionMethod.
Imports Belsara
Imports Belsara.FixedDataObjects
Imports Belsara.BaseCollections
Imports Belsara.Utilitys

Imports DocumentObjects


Namespace WELDATIA
Partial Public Class AboutBuildingWorkPage
    Inherits WorkPageFormBase

    ''' <summary>
    ''' Runs the base refresh first and then sets controls in order, so display rules computed near
    ''' the top, such as visibility and enabled states, read control values from before the later
    ''' loads in this method.
    ''' </summary>
    Public Overrides Sub RefreshPage()
        MyBase.RefreshPage()
        '2,4
        '新第一面
        Select Case _root.ActiveDocument.Properties.ApplicationDtStyle
            ' Each listed ApplicationDtStyle value checks one radio; a style with no Case leaves
            ' all four radios as they were.
            Case ApplicationDtStyle.旧基準
                _rdoNinDt1.Checked = True
            Case ApplicationDtStyle.新基準1
                _rdoNinDt2.Checked = True
            Case ApplicationDtStyle.新基準2
                _rdoNinDt3.Checked = True
            Case ApplicationDtStyle.新制度2404
                _rdoNinDt4.Checked = True
        End Select

        'H25-2改正対応
        '評価手法を削除
        _rdoNinDt4.Checked = True
        ' Whatever the Select above chose, the line just before this one checks _rdoNinDt4 on
        ' every refresh, and this group box is hidden regardless of the document.
        GroupBox3.Visible = False
        '旧BELS(仮)
        If _document.Properties.IsModifiedBELS Then
            ' The old-BELS panel is shown only when IsModifiedBELS is False.
            pnlOldBELS.Visible = False
        Else
            pnlOldBELS.Visible = True
        End If

        ' These rules read the radio states as they stand after _rdoNinDt4 has been checked, so
        ' _chkYudo is visible whenever that radio is still checked.
        pnlHyouka.Visible = Not _rdoNinDt1.Checked
        '2,4の場合の遊休仕様基準の表示を抑止します。
        _chkYudo.Visible = _rdoNinDt4.Checked
        ' Enabled follows _chkOther as it is before the zero-energy loop below reloads that
        ' checkbox from the document.
        txtHyouka.Enabled = _chkOther.Checked
        If _rdoNinDt3.Checked = True Or _rdoNinDt4.Checked = True Then
            lblpnlHyouka.Text = "評価手法【外皮】："
        Else
            lblpnlHyouka.Text = "評価手法（一次エネルギー消費量の計算に用いた方法）："
        End If
        ' Key is reused by every loop below to hold the raw stored string for the enum key being
        ' visited.
        Dim Key As String = ""

        ''建築物の概要
        _projectName.Text = _document.Properties.SubjectName
        _addressPref.Text = _document.Overview.GetValue(DocumentObjects.DocumentOverviewKeys.地名都道府県)
        _addressCity.Text = _document.Overview.GetValue(DocumentObjects.DocumentOverviewKeys.地名市区郡)
        _addressTown.Text = _document.Overview.GetValue(DocumentObjects.DocumentOverviewKeys.地名区町村)
        _addressNumber.Text = _document.Overview.GetValue(DocumentObjects.DocumentOverviewKeys.地名番地)
        _thermalRegion.Text = _document.Overview.GetValue(DocumentObjects.DocumentOverviewKeys.温熱環境地域区分)
        ' Copies the region just loaded into the previous-region key, so every refresh overwrites
        ' that key with the value stored at refresh time, even when nothing on the page has
        ' changed.
        _document.Overview.SetValue(DocumentObjects.DocumentOverviewKeys.温熱環境地域区分前, _thermalRegion.Text)                   '変更前（地域区分）
        _totalArea.Text = _document.Overview.GetValue(DocumentObjects.DocumentOverviewKeys.延べ面積)
        _upperFloor.Text = _document.Overview.GetValue(DocumentObjects.DocumentOverviewKeys.地上)
        _lowerFloor.Text = _document.Overview.GetValue(DocumentObjects.DocumentOverviewKeys.地下)

        ' If the stored structure text contains both full-width digits ２ and ４, it is replaced by
        ' the first combo item whose text also contains both, so the combo shows a list entry. If
        ' no item matches, the stored text is kept. InStr returns 0 when the character is absent,
        ' including on an empty string.
        Dim work As String = _document.Overview.GetValue(DocumentObjects.DocumentOverviewKeys.構造)
        If InStr(work, "２") > 0 AndAlso InStr(work, "４") > 0 Then
            For Each obj As DataFixedKeyObjectItem(Of ConstructionDetailTypes, ConstructionDetailTypeKeys) In _structure.Items
                If InStr(obj.Text, "２") > 0 AndAlso InStr(obj.Text, "４") > 0 Then
                    work = obj.Text
                    Exit For
                End If
            Next
        End If


        _structure.Text = work
        ' Same matching as for the structure, applied to the partial-structure value and the _part
        ' items.
        work = _document.Overview.GetValue(DocumentObjects.DocumentOverviewKeys.一部)
        If InStr(work, "２") > 0 AndAlso InStr(work, "４") > 0 Then
            For Each obj As DataFixedKeyObjectItem(Of ConstructionDetailTypes, ConstructionDetailTypeKeys) In _part.Items
                If InStr(obj.Text, "２") > 0 AndAlso InStr(obj.Text, "４") > 0 Then
                    work = obj.Text
                    Exit For
                End If
            Next
        End If

        _part.Text = work

        '範囲
        For keyIndex As DocumentObjects.DocumentOverviewKeys = DocumentObjects.DocumentOverviewKeys.範囲_一戸建ての住宅 To DocumentObjects.DocumentOverviewKeys.範囲_その他階5
            ' Steps through every enum value from 範囲_一戸建ての住宅 to 範囲_その他階5 in declaration order; a
            ' key without a Case is read and ignored.
            Key = _document.Overview.GetValue(keyIndex)
            Select Case keyIndex
                Case DocumentObjects.DocumentOverviewKeys.範囲_一戸建ての住宅
                    ' The detached-house radio is checked and ConstructionMethod is set to 戸建て住宅
                    ' whenever this key is visited, without looking at Key. The other scope keys
                    ' only set their own controls from the stored flag.
                    _scopeIsDetached.Checked = True
                    '範囲で選択（一戸建ての住宅、共同住宅等の住棟、建築物全体、住戸）で内容を判断する
                    _document.Properties.ConstructionMethod = DocumentObjects.ConstructionMethodKeys.戸建て住宅
                Case DocumentObjects.DocumentOverviewKeys.範囲_共同住宅等の住棟
                    _scopeIsapartment.Checked = Key = "1"
                Case DocumentObjects.DocumentOverviewKeys.範囲_建築物全体
                    _scopeIsWholeConstruct.Checked = Key = "1"
                Case DocumentObjects.DocumentOverviewKeys.範囲_住戸
                    _scopeIsDwellingUnit.Checked = Key = "1"
                Case DocumentObjects.DocumentOverviewKeys.範囲_フロアによる
                    _dueToFloor.Checked = Key = "1"
                Case DocumentObjects.DocumentOverviewKeys.範囲_テナントによる
                    _dueToTenant.Checked = Key = "1"
                Case DocumentObjects.DocumentOverviewKeys.範囲_その他部分による
                    _dueToOthers.Checked = Key = "1"
            End Select
        Next

        ' Unit counts and floor texts are copied as stored strings, with no parsing or validation.
        _totalUnit.Text = _document.Overview.GetValue(DocumentObjects.DocumentOverviewKeys.範囲_建物全体)
        _targetUnit.Text = _document.Overview.GetValue(DocumentObjects.DocumentOverviewKeys.範囲_評価対象住戸)

        _floorFloor1.Text = _document.Overview.GetValue(DocumentObjects.DocumentOverviewKeys.範囲_フロア階1)
        _floorFloor2.Text = _document.Overview.GetValue(DocumentObjects.DocumentOverviewKeys.範囲_フロア階2)
        _floorFloor3.Text = _document.Overview.GetValue(DocumentObjects.DocumentOverviewKeys.範囲_フロア階3)
        _floorFloor4.Text = _document.Overview.GetValue(DocumentObjects.DocumentOverviewKeys.範囲_フロア階4)
        _floorFloor5.Text = _document.Overview.GetValue(DocumentObjects.DocumentOverviewKeys.範囲_フロア階5)

        _tenantFloor1.Text = _document.Overview.GetValue(DocumentObjects.DocumentOverviewKeys.範囲_テナント階1)
        _tenantFloor2.Text = _document.Overview.GetValue(DocumentObjects.DocumentOverviewKeys.範囲_テナント階2)
        _tenantFloor3.Text = _document.Overview.GetValue(DocumentObjects.DocumentOverviewKeys.範囲_テナント階3)
        _tenantFloor4.Text = _document.Overview.GetValue(DocumentObjects.DocumentOverviewKeys.範囲_テナント階4)
        _tenantFloor5.Text = _document.Overview.GetValue(DocumentObjects.DocumentOverviewKeys.範囲_テナント階5)

        _othersFloor1.Text = _document.Overview.GetValue(DocumentObjects.DocumentOverviewKeys.範囲_その他階1)
        _othersFloor2.Text = _document.Overview.GetValue(DocumentObjects.DocumentOverviewKeys.範囲_その他階2)
        _othersFloor3.Text = _document.Overview.GetValue(DocumentObjects.DocumentOverviewKeys.範囲_その他階3)
        _othersFloor4.Text = _document.Overview.GetValue(DocumentObjects.DocumentOverviewKeys.範囲_その他階4)
        _othersFloor5.Text = _document.Overview.GetValue(DocumentObjects.DocumentOverviewKeys.範囲_その他階5)

        ''ZEB関係
        For keyIndex As DocumentObjects.DocumentOverviewKeys = DocumentObjects.DocumentOverviewKeys.ZEB_ZEB To DocumentObjects.DocumentOverviewKeys.ZEB_記載しない
            ' ZEB_記載しない is the upper bound of this range, so _noBook is checked after the three
            ' ZEB flags are loaded, regardless of its own stored value.
            Key = _document.Overview.GetValue(keyIndex)
            Select Case keyIndex
                Case DocumentObjects.DocumentOverviewKeys.ZEB_ZEB
                    _ZEB.Checked = Key = "1"
                Case DocumentObjects.DocumentOverviewKeys.ZEB_Neary
                    _NearlyZEB.Checked = Key = "1"
                Case DocumentObjects.DocumentOverviewKeys.ZEB_Ready
                    _ZEBReady.Checked = Key = "1"
                Case DocumentObjects.DocumentOverviewKeys.ZEB_記載しない
                    _noBook.Checked = True
            End Select
        Next

        '既存データでチェック無し、テンプレートならテンプレートを参照
        If _document.Overview.GetValue(DocumentObjects.DocumentOverviewKeys.プレート_希望する).Length = 0 AndAlso _Plate.Checked = True Then
        ElseIf _document.Overview.GetValue(DocumentObjects.DocumentOverviewKeys.プレート_希望しない).Length = 0 AndAlso _NoPlate.Checked = True Then
        Else
            ' Reached only when neither skip condition above holds. For example, if 希望する is empty
            ' and _Plate is already checked, the first branch does nothing, the stored flags are
            ' not read and the controls keep their state.
            For keyIndex As DocumentObjects.DocumentOverviewKeys = DocumentObjects.DocumentOverviewKeys.プレート_希望する To DocumentObjects.DocumentOverviewKeys.プレート_希望しない
                Key = _document.Overview.GetValue(keyIndex)
                Select Case keyIndex
                    Case DocumentObjects.DocumentOverviewKeys.プレート_希望する
                        _Plate.Checked = Key = "1"
                    Case DocumentObjects.DocumentOverviewKeys.プレート_希望しない
                        _NoPlate.Checked = Key = "1"
                End Select
            Next

            '未チェック、テンプレートにチェックがあればテンプレート反映
            If _Plate.Checked = False AndAlso _NoPlate.Checked = False Then
                ' Select Case True takes the first case that is True, so when the template sets
                ' both flags, 希望しない wins and _Plate stays unchecked.
                Select Case True
                    Case _document.TemplateDesign.GetBoolValue(DocumentDesignKeys.申込書_プレート希望しない) = True
                        _NoPlate.Checked = True
                    Case _document.TemplateDesign.GetBoolValue(DocumentDesignKeys.申込書_プレート希望する) = True
                        _Plate.Checked = True
                End Select
            End If
        End If

        ''ゼロエネ関係
        If _document.Overview.GetValue(DocumentObjects.DocumentOverviewKeys.ゼロエネ_記載する).Length = 0 AndAlso _zeroEneBook.Checked = True Then
        ElseIf _document.Overview.GetValue(DocumentObjects.DocumentOverviewKeys.ゼロエネ_記載しない).Length = 0 AndAlso _zeroEneNoBook.Checked = True Then
        Else
            ' Uses the same skip rule as the plate section. The range runs from ゼロエネ_記載する to
            ' 一次エネ国土交通大臣_方法 in enum order, so it also covers the ZEH, 性能基準 and 一次エネ keys handled
            ' below; any key in between without a Case is ignored.
            For keyIndex As DocumentObjects.DocumentOverviewKeys = DocumentObjects.DocumentOverviewKeys.ゼロエネ_記載する To DocumentObjects.DocumentOverviewKeys.一次エネ国土交通大臣_方法
                Key = _document.Overview.GetValue(keyIndex)
                Select Case keyIndex
                    Case DocumentObjects.DocumentOverviewKeys.ゼロエネ_記載する
                        _zeroEneBook.Checked = Key = "1"
                    Case DocumentObjects.DocumentOverviewKeys.ゼロエネ_記載しない
                        _zeroEneNoBook.Checked = Key = "1"
                    Case DocumentObjects.DocumentOverviewKeys.ゼロエネ_H25基準コジェネ無
                        _zeroEneH25CogenNone.Checked = Key = "1"
                    Case DocumentObjects.DocumentOverviewKeys.ゼロエネ_H25基準コジェネ有
                        _zeroEneH25Cogen.Checked = Key = "1"
                    Case DocumentObjects.DocumentOverviewKeys.ゼロエネ_H28基準
                        _zeroEneH28.Checked = Key = "1"
                    Case DocumentObjects.DocumentOverviewKeys.ゼロエネ_H28V26基準
                        _zeroEneH28V26.Checked = Key = "1"
                    Case DocumentObjects.DocumentOverviewKeys.ゼロエネ_H28V33基準
                        _zeroEneH28V33.Checked = Key = "1"
                    Case DocumentObjects.DocumentOverviewKeys.性能基準
                        _chkSeinou.Checked = Key = "1"
                    Case DocumentObjects.DocumentOverviewKeys.仕様基準
                        _chkSiyou.Checked = Key = "1"
                    Case DocumentObjects.DocumentOverviewKeys.誘導仕様基準
                        _chkYudo.Checked = Key = "1"
                    Case DocumentObjects.DocumentOverviewKeys.国土交通大臣
                        _chkOther.Checked = Key = "1"
                    Case DocumentObjects.DocumentOverviewKeys.国土交通大臣_方法
                        ' Method keys are copied as raw text into the text boxes, not compared
                        ' with "1".
                        txtHyouka.Text = Key
                    Case DocumentObjects.DocumentOverviewKeys.ZEH_ZEH
                        _chkZeh.Checked = Key = "1"
                    Case DocumentObjects.DocumentOverviewKeys.ZEH_Neary
                        _chkNearlyZeh.Checked = Key = "1"
                    Case DocumentObjects.DocumentOverviewKeys.ZEH_Oriented
                        _chkZehOriented.Checked = Key = "1"
                    Case DocumentObjects.DocumentOverviewKeys.ZEH_ゼロエネ相当
                        _chkZeroene.Checked = Key = "1"
                    Case DocumentObjects.DocumentOverviewKeys.ゼロエネ_全量売電
                        _chkBaiden.Checked = Key = "1"
                    Case DocumentObjects.DocumentOverviewKeys.ZEHOriented_都市部狭小地
                        'H25改正対応
                        Select Case _root.ActiveDocument.Properties.ApplicationDtStyle
                            ' The same stored flag feeds _chkZehOriented1 under 旧基準 and
                            ' _chkZehOriented3 under any other style; the checkbox not chosen
                            ' keeps its previous state. The 多雪地域 key below does the same with 2
                            ' and 4.
                            Case ApplicationDtStyle.旧基準
                                _chkZehOriented1.Checked = Key = "1"
                            Case Else
                                _chkZehOriented3.Checked = Key = "1"
                        End Select
                    Case DocumentObjects.DocumentOverviewKeys.ZEHOriented_多雪地域
                        Select Case _root.ActiveDocument.Properties.ApplicationDtStyle
                            Case ApplicationDtStyle.旧基準
                                _chkZehOriented2.Checked = Key = "1"
                            Case Else
                                _chkZehOriented4.Checked = Key = "1"
                        End Select
                    Case DocumentObjects.DocumentOverviewKeys.一次エネ性能基準
                        _chkSeinou2.Checked = Key = "1"
                    Case DocumentObjects.DocumentOverviewKeys.一次エネ仕様基準
                        _chkSiyou2.Checked = Key = "1"
                    Case DocumentObjects.DocumentOverviewKeys.一次エネ誘導仕様基準
                        _chkYudo2.Checked = Key = "1"
                    Case DocumentObjects.DocumentOverviewKeys.一次エネ国土交通大臣
                        _chkOther2.Checked = Key = "1"
                    Case DocumentObjects.DocumentOverviewKeys.一次エネ国土交通大臣_方法
                        txtHyouka2.Text = Key
                End Select
            Next

            ''ゼロエネ記載関係
            'ゼロエネ記載しない
            Key = _document.Overview.GetValue(DocumentObjects.DocumentOverviewKeys.ゼロエネ_記載する)
            ' After the loop, 記載する is read again and _chkBaiden is reloaded only when it is set;
            ' otherwise _chkBaiden keeps the value the loop gave it.
            _zeroEneBook.Checked = Key = "1"
            If _zeroEneBook.Checked = True Then
                ''全量売電使用を加味するか否か
                Key = _document.Overview.GetValue(DocumentObjects.DocumentOverviewKeys.ゼロエネ_全量売電)
                _chkBaiden.Checked = Key = "1"
            End If
        End If

        ''交付番号
        Dim kouhuNO As String = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_評価書交付番号)
        ' An empty summary number falls back to the alteration record only for files with
        ' OldFileFLG set; otherwise the text box is given the empty string.
        If kouhuNO.Length = 0 Then
            '旧ファイルの場合修正した交付番号を読み込む.
            If _root.ActiveDocument.Properties.OldFileFLG Then
                '新規に読み込まれたファイルはテンプレートから来るので存在することは無い
                kouhuNO = _document.Alteration.GetValue(DocumentAlterationKeys.BELS_評価書交付番号)
                ' Drops the first four characters of the alteration value, so a stored value
                ' ABCD123 shows as 123; an empty value stays empty.
                kouhuNO = If(kouhuNO.Length > 0, kouhuNO.Substring(4), "")
            End If
        End If

        txtKoufuNO.Text = kouhuNO

        '交付年月日
        kouhuNO = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_交付年月日YYYY) & "/" & _
                  _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_交付年月日MM) & "/" & _
                  _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_交付年月日DD)

        ' "//" means all three date parts were empty. If only some parts are empty, the string is
        ' not "//" and is skipped below unless it parses as a date.
        If kouhuNO = "//" Then
            '読み込みテンプレートの値を適用する
            If _root.ActiveDocument.Properties.OldFileFLG Then kouhuNO = _document.TemplateDesign.GetValue(DocumentDesignKeys.変更第一面一名_交付年月日)
        End If
        ' A value other than "//", including a template value, reaches CDate only if it parses as
        ' a date under the current culture. Otherwise the picker's Checked and Value are left as
        ' they were.
        If kouhuNO <> "//" AndAlso IsDate(kouhuNO) Then
            ' Checked is set to True before Value is assigned, so a parsed date always leaves the
            ' picker checked; nothing in this method ever unchecks it.
            dtpKOUFU_DT.Checked = True
            dtpKOUFU_DT.Value = CDate(kouhuNO)
        End If

    End Sub
End Class
End Namespace
