' Partial form page that moves building-overview input into the shared document and keeps the
' zero-energy and ZEH options consistent while the user edits. StorePage is the single point where
' every control is copied into _document.Overview, Properties and ApplicationSummary: check states
' become "1" or "", and free-text boxes are trimmed. The CheckedChanged handlers chain into one
' another by setting Checked on other controls. They enforce mutual exclusion, show and hide
' panels, and write some zero-energy keys into Overview immediately. StorePage then rewrites all
' of those keys from the final control state, so the stored result depends only on the controls at
' save time.
Imports Belsara.BaseCollections
Imports Belsara.Utilitys
Imports Belsara.FixedDataObjects

Namespace WELDATIA
Partial Public Class AboutBuildingWorkPage
    Inherits WELDATIA.WorkPageFormBase

    ''' <summary>
    ''' Runs the base store first, then overwrites each key from the current controls. A key is
    ''' never left out, so a cleared control always stores "" rather than keeping an older value.
    ''' </summary>
    Public Overrides Sub StorePage()
        MyBase.StorePage()
        Dim k As String = ""
        '概要ヘッダー
        _document.Properties.SubjectName = _projectName.Text
        ' Prefecture text is stored untrimmed. The LostFocus handler below snaps typed text to a
        ' list item, so it normally already matches an item's text.
        _document.Overview.SetValue(DocumentObjects.DocumentOverviewKeys.地名都道府県, _addressPref.Text) '所在地(都道府県)
        _document.Overview.SetValue(DocumentObjects.DocumentOverviewKeys.地名市区郡, _addressCity.Text.Trim) '所在地(市区町村)
        _document.Overview.SetValue(DocumentObjects.DocumentOverviewKeys.地名区町村, _addressTown.Text.Trim) '所在地(町名丁目)
        _document.Overview.SetValue(DocumentObjects.DocumentOverviewKeys.地名番地, _addressNumber.Text.Trim) '所在地(番地号)
        _document.Overview.SetValue(DocumentObjects.DocumentOverviewKeys.温熱環境地域区分, _thermalRegion.Text) '温熱環境地域区分
        _document.Overview.SetValue(DocumentObjects.DocumentOverviewKeys.延べ面積, _totalArea.Text.Trim) '延べ面積
        _document.Overview.SetValue(DocumentObjects.DocumentOverviewKeys.地上, _upperFloor.Text.Trim) '地上
        _document.Overview.SetValue(DocumentObjects.DocumentOverviewKeys.地下, _lowerFloor.Text.Trim) '地下
        _document.Overview.SetValue(DocumentObjects.DocumentOverviewKeys.構造, _structure.Text) '構造
        _document.Overview.SetValue(DocumentObjects.DocumentOverviewKeys.一部, _part.Text) '一部
        '範囲
        _document.Overview.SetValue(DocumentObjects.DocumentOverviewKeys.範囲_一戸建ての住宅, If(_scopeIsDetached.Checked, "1", "")) '１戸建ての住宅
        _document.Overview.SetValue(DocumentObjects.DocumentOverviewKeys.範囲_共同住宅等の住棟, If(_scopeIsapartment.Checked, "1", "")) '共同住宅等の住棟
        _document.Overview.SetValue(DocumentObjects.DocumentOverviewKeys.範囲_建築物全体, If(_scopeIsWholeConstruct.Checked, "1", "")) '建築物全体
        _document.Overview.SetValue(DocumentObjects.DocumentOverviewKeys.範囲_住戸, If(_scopeIsDwellingUnit.Checked, "1", "")) '住戸
        _document.Overview.SetValue(DocumentObjects.DocumentOverviewKeys.範囲_建物全体, _totalUnit.Text.Trim) '建物全体
        _document.Overview.SetValue(DocumentObjects.DocumentOverviewKeys.範囲_評価対象住戸, _targetUnit.Text.Trim) '評価対象住戸
        '低層     
        _document.Overview.SetValue(DocumentObjects.DocumentOverviewKeys.範囲_フロアによる, If(_dueToFloor.Checked, "1", "")) 'フロアによる
        _document.Overview.SetValue(DocumentObjects.DocumentOverviewKeys.範囲_テナントによる, If(_dueToTenant.Checked, "1", "")) 'テナントによる
        _document.Overview.SetValue(DocumentObjects.DocumentOverviewKeys.範囲_その他部分による, If(_dueToOthers.Checked, "1", "")) 'その他部分による
        _document.Overview.SetValue(DocumentObjects.DocumentOverviewKeys.範囲_フロア階1, _floorFloor1.Text.Trim) 'フロア階1
        _document.Overview.SetValue(DocumentObjects.DocumentOverviewKeys.範囲_フロア階2, _floorFloor2.Text.Trim) 'フロア階2
        _document.Overview.SetValue(DocumentObjects.DocumentOverviewKeys.範囲_フロア階3, _floorFloor3.Text.Trim) 'フロア階3
        _document.Overview.SetValue(DocumentObjects.DocumentOverviewKeys.範囲_フロア階4, _floorFloor4.Text.Trim) 'フロア階4
        _document.Overview.SetValue(DocumentObjects.DocumentOverviewKeys.範囲_フロア階5, _floorFloor5.Text.Trim) 'フロア階5
        _document.Overview.SetValue(DocumentObjects.DocumentOverviewKeys.範囲_テナント階1, _tenantFloor1.Text.Trim) 'テナント階1
        _document.Overview.SetValue(DocumentObjects.DocumentOverviewKeys.範囲_テナント階2, _tenantFloor2.Text.Trim) 'テナント階2
        _document.Overview.SetValue(DocumentObjects.DocumentOverviewKeys.範囲_テナント階3, _tenantFloor3.Text.Trim) 'テナント階3
        _document.Overview.SetValue(DocumentObjects.DocumentOverviewKeys.範囲_テナント階4, _tenantFloor4.Text.Trim) 'テナント階4
        _document.Overview.SetValue(DocumentObjects.DocumentOverviewKeys.範囲_テナント階5, _tenantFloor5.Text.Trim) 'テナント階5
        _document.Overview.SetValue(DocumentObjects.DocumentOverviewKeys.範囲_その他階1, _othersFloor1.Text.Trim) 'その他階1
        _document.Overview.SetValue(DocumentObjects.DocumentOverviewKeys.範囲_その他階2, _othersFloor2.Text.Trim) 'その他階2
        _document.Overview.SetValue(DocumentObjects.DocumentOverviewKeys.範囲_その他階3, _othersFloor3.Text.Trim) 'その他階3
        _document.Overview.SetValue(DocumentObjects.DocumentOverviewKeys.範囲_その他階4, _othersFloor4.Text.Trim) 'その他階4
        _document.Overview.SetValue(DocumentObjects.DocumentOverviewKeys.範囲_その他階5, _othersFloor5.Text.Trim) 'その他階5 
        'ZEB
        _document.Overview.SetValue(DocumentObjects.DocumentOverviewKeys.ZEB_ZEB, If(_ZEB.Checked, "1", "")) 'ZEB
        _document.Overview.SetValue(DocumentObjects.DocumentOverviewKeys.ZEB_Neary, If(_NearlyZEB.Checked, "1", "")) 'Nearly ZEB
        _document.Overview.SetValue(DocumentObjects.DocumentOverviewKeys.ZEB_Ready, If(_ZEBReady.Checked, "1", "")) 'ZEB Ready
        _document.Overview.SetValue(DocumentObjects.DocumentOverviewKeys.ZEB_記載しない, If(_noBook.Checked, "1", "")) '記載しない
        'プレート
        _document.Overview.SetValue(DocumentObjects.DocumentOverviewKeys.プレート_希望する, If(_Plate.Checked, "1", "")) 'プレート
        _document.Overview.SetValue(DocumentObjects.DocumentOverviewKeys.プレート_希望しない, If(_NoPlate.Checked, "1", "")) 'プレート  
        'ZEH_Oriented
        Select Case Me._root.ActiveDocument.Properties.ApplicationDtStyle
            Case DocumentObjects.ApplicationDtStyle.旧基準
                ' For the old-standard style, each ZEH Oriented flag is "1" only when all of these
                ' hold: "no entry" is not selected, H28V26 is selected, and the matching
                ' sub-checkbox is checked. Example: H28V26 selected with _chkZehOriented1 checked
                ' stores "1" for the first key, and "" for the second unless _chkZehOriented2 is
                ' also checked.
                _document.Overview.SetValue(DocumentObjects.DocumentOverviewKeys.ZEHOriented_都市部狭小地, If(_zeroEneNoBook.Checked = True OrElse _zeroEneH28V26.Checked = False OrElse _chkZehOriented1.Checked = False, "", "1")) 'ZehOriented都市部狭小地
                _document.Overview.SetValue(DocumentObjects.DocumentOverviewKeys.ZEHOriented_多雪地域, If(_zeroEneNoBook.Checked = True OrElse _zeroEneH28V26.Checked = False OrElse _chkZehOriented2.Checked = False, "", "1")) 'Zeh Oriented 多雪地域
            ' Every other style requires "entry" selected, H28V33 selected, the main
            ' _chkZehOriented checked and the matching sub-checkbox 3 or 4. This is a different
            ' set of controls from the old-standard branch.
            Case Else
                _document.Overview.SetValue(DocumentObjects.DocumentOverviewKeys.ZEHOriented_都市部狭小地, If(_zeroEneBook.Checked = False OrElse _zeroEneH28V33.Checked = False OrElse _chkZehOriented.Checked = False OrElse _chkZehOriented3.Checked = False, "", "1")) 'ZehOriented都市部狭小地
                _document.Overview.SetValue(DocumentObjects.DocumentOverviewKeys.ZEHOriented_多雪地域, If(_zeroEneBook.Checked = False OrElse _zeroEneH28V33.Checked = False OrElse _chkZehOriented.Checked = False OrElse _chkZehOriented4.Checked = False, "", "1")) 'Zeh Oriented 多雪地域
        End Select
        'ゼロエネ
        _document.Overview.SetValue(DocumentObjects.DocumentOverviewKeys.ゼロエネ_記載する, If(_zeroEneBook.Checked, "1", "")) 'ゼロエネ
        _document.Overview.SetValue(DocumentObjects.DocumentOverviewKeys.ゼロエネ_記載しない, If(_zeroEneNoBook.Checked, "1", "")) 'ゼロエネ
        ' These four keys are gated on "no entry" not being checked, while the H28V33 key below is
        ' gated on "entry" being checked. If neither radio is checked, these four can still store
        ' "1" and H28V33 cannot.
        _document.Overview.SetValue(DocumentObjects.DocumentOverviewKeys.ゼロエネ_H25基準コジェネ無, If(_zeroEneNoBook.Checked OrElse _zeroEneH25CogenNone.Checked = False, "", "1")) 'ゼロエネ_H25基準コジェネ無
        _document.Overview.SetValue(DocumentObjects.DocumentOverviewKeys.ゼロエネ_H25基準コジェネ有, If(_zeroEneNoBook.Checked OrElse _zeroEneH25Cogen.Checked = False, "", "1")) 'ゼロエネ_H25基準コジェネ有
        _document.Overview.SetValue(DocumentObjects.DocumentOverviewKeys.ゼロエネ_H28基準, If(_zeroEneNoBook.Checked OrElse _zeroEneH28.Checked = False, "", "1")) 'ゼロエネ_H28基準
        _document.Overview.SetValue(DocumentObjects.DocumentOverviewKeys.ゼロエネ_H28V26基準, If(_zeroEneNoBook.Checked OrElse _zeroEneH28V26.Checked = False, "", "1")) 'ゼロエネ_H28V26基準
        _document.Overview.SetValue(DocumentObjects.DocumentOverviewKeys.ゼロエネ_H28V33基準, If(_zeroEneBook.Checked = False OrElse _zeroEneH28V33.Checked = False, "", "1")) 'ゼロエネ_H28V33基準
        'ZEH
        _document.Overview.SetValue(DocumentObjects.DocumentOverviewKeys.ZEH_ZEH, If(_zeroEneBook.Checked = False OrElse _zeroEneH28V33.Checked = False OrElse _chkZeh.Checked = False, "", "1")) 'ZEH
        _document.Overview.SetValue(DocumentObjects.DocumentOverviewKeys.ZEH_Neary, If(_zeroEneBook.Checked = False OrElse _zeroEneH28V33.Checked = False OrElse _chkNearlyZeh.Checked = False, "", "1")) 'Nearly ZEH
        _document.Overview.SetValue(DocumentObjects.DocumentOverviewKeys.ZEH_Oriented, If(_zeroEneBook.Checked = False OrElse _zeroEneH28V33.Checked = False OrElse _chkZehOriented.Checked = False, "", "1")) 'ZEH Oriented
        _document.Overview.SetValue(DocumentObjects.DocumentOverviewKeys.ZEH_ゼロエネ相当, If(_zeroEneBook.Checked = False OrElse _zeroEneH28V33.Checked = False OrElse _chkZeroene.Checked = False, "", "1")) 'ZEHゼロエネ相当
        'メリットシステム
        _document.Overview.SetValue(DocumentObjects.DocumentOverviewKeys.ゼロエネ_全量売電, If(_zeroEneBook.Checked = False OrElse _zeroEneH28V33.Checked = False OrElse _chkZehOriented.Checked = True OrElse _chkBaiden.Checked = False, "", "1")) '認定用太陽光発電システム等における全量売電の設定
        '一次性能（予備）
        _document.Overview.SetValue(DocumentObjects.DocumentOverviewKeys.性能基準, If(_chkSeinou.Checked, "1", "")) '性能基準
        _document.Overview.SetValue(DocumentObjects.DocumentOverviewKeys.仕様基準, If(_chkSiyou.Checked, "1", "")) '仕様基準
        _document.Overview.SetValue(DocumentObjects.DocumentOverviewKeys.誘導仕様基準, If(_chkYudo.Checked, "1", "")) '誘導仕様基準
        _document.Overview.SetValue(DocumentObjects.DocumentOverviewKeys.国土交通大臣, If(_chkOther.Checked, "1", "")) '国土交通大臣
        _document.Overview.SetValue(DocumentObjects.DocumentOverviewKeys.国土交通大臣_方法, txtHyouka.Text.Trim) '国土交通大臣_方法
        '二次性能（予備）
        _document.Overview.SetValue(DocumentObjects.DocumentOverviewKeys.一次エネ性能基準, If(_chkSeinou2.Checked, "1", "")) '性能基準
        _document.Overview.SetValue(DocumentObjects.DocumentOverviewKeys.一次エネ仕様基準, If(_chkSiyou2.Checked, "1", "")) '仕様基準
        _document.Overview.SetValue(DocumentObjects.DocumentOverviewKeys.一次エネ誘導仕様基準, If(_chkYudo2.Checked, "1", "")) '誘導仕様基準
        _document.Overview.SetValue(DocumentObjects.DocumentOverviewKeys.一次エネ国土交通大臣, If(_chkOther2.Checked, "1", "")) '国土交通大臣
        _document.Overview.SetValue(DocumentObjects.DocumentOverviewKeys.一次エネ国土交通大臣_方法, txtHyouka2.Text.Trim) '国土交通大臣_方法

        ' A number box that still shows only its separator pattern counts as empty, so an
        ' untouched field stores "" instead of the bare dashes.
        Dim strtemp As String = If(txtKoufuNO.Text = "  -    -", "", txtKoufuNO.Text) '設計評価書交付番号
        _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_評価書交付番号, If(strtemp.Length > 0, strtemp, ""))
        '年月日_YYYY
        If dtpKOUFU_DT.Checked Then
            _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_交付年月日YYYY, dtpKOUFU_DT.Value.ToString("yyyy"))
            _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_交付年月日MM, dtpKOUFU_DT.Value.ToString("MM"))
            _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_交付年月日DD, dtpKOUFU_DT.Value.ToString("dd"))
        Else
            _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_交付年月日YYYY, "")
            _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_交付年月日MM, "")
            _document.ApplicationSummary.SetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_交付年月日DD, "")
        End If
    End Sub

    ''' <summary>
    ''' Typed prefecture text is matched exactly, after trimming, against each item's Text. The
    ''' first match sets the selection from that item's IndexOf, and text with no match leaves the
    ''' current selection unchanged.
    ''' </summary>
    Private Sub _addressPref_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _addressPref.LostFocus

        Dim str1 As String = _addressPref.Text.Trim

        For Each item As DataFixedKeyObjectItem(Of PrefectureTypes, PrefectureTypeKeys) In _addressPref.Items
            If item.Text = str1 Then
                _addressPref.SelectedIndex = item.IndexOf
                Exit For
            End If
        Next
    End Sub

    Private Sub _regionButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _regionButton.Click
        ' Index 0 is treated as "no prefecture chosen", so the dialog only opens for a real
        ' selection; otherwise a prompt is shown.
        If _addressPref.SelectedIndex > 0 Then
            Dim dialog As New DialogObjects.RegionDialog(_addressPref.Text, _addressCity.Text.Trim)

            ' An existing region choice is passed into the dialog so it opens on that region.
            ' SetStartPositionReset is only called in this case.
            If _thermalRegion.SelectedIndex >= 0 Then
                dialog.CurrentRegion = CInt(_thermalRegion.SelectedItem.Key)
                dialog.SetStartPositionReset()
            End If

            If dialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                Dim n As Integer = 0
                ' Walks the region items while counting their position, and stops at the first key
                ' equal to the dialog's result. It stops early on a larger key, so it relies on
                ' the items being in ascending key order. Example: with keys 1 to 8 and result 5,
                ' n reaches 4. A result not in the list leaves the selection as it was.
                For Each item In _thermalRegion.Items

                    If item.Key = dialog.CurrentRegion Then
                        _thermalRegion.SelectedIndex = n
                        Exit For
                    ElseIf item.Key > dialog.CurrentRegion Then
                        Exit For
                    End If
                    n += 1
                Next
            End If
            ' The dialog is disposed whether or not the user pressed OK.
            dialog.Dispose()
        Else
            Dim s As String = "都道府県を選択してください。"
            MessageBox.Show(s, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
        End If
    End Sub

    Private Sub _totalArea_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _totalArea.KeyPress
        ' Keystroke filtering is delegated to TextBoxEx.InputDec with the limits 9 and 2. The
        ' LostFocus handler then checks and normalises the final text.
        TextBoxEx.InputDec(e, _totalArea, 9, 2)
    End Sub

    Private Sub _totalArea_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _totalArea.LostFocus
        TextBoxEx.DecChk(_totalArea)
        'フォーマット
        If _totalArea.Text.Length > 0 Then
            _totalArea.Text = Format$(ConvertValue.ToDecimal(_totalArea.Text), "0.00")
        End If
    End Sub

    Private Sub _upperFloor_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _upperFloor.KeyPress
        TextBoxEx.InputNumeric(e, _upperFloor, 3)
    End Sub

    Private Sub _upperFloor_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _upperFloor.LostFocus
        Call TextBoxEx.ZeroSuppress(_upperFloor)
    End Sub
    Private Sub _upperFloor_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _upperFloor.TextChanged
        ' TextChanged fires on every keystroke, so the test sees partial input. Typing "12" passes
        ' through "1", which unchecks boxes 1 and 3; re-enabling them afterwards does not re-check
        ' them.
        If _upperFloor.Text = "1" Then '地上階数=1の場合
            _chkZehOriented1.Checked = False
            _chkZehOriented1.Enabled = False
            _chkZehOriented3.Checked = False
            _chkZehOriented3.Enabled = False
        Else
            _chkZehOriented1.Enabled = True
            _chkZehOriented3.Enabled = True
        End If

    End Sub
    Private Sub _lowerFloor_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _lowerFloor.KeyPress
        TextBoxEx.InputNumeric(e, _lowerFloor, 2)
    End Sub

    Private Sub _lowerFloor_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _lowerFloor.LostFocus
        Call TextBoxEx.ZeroSuppress(_lowerFloor)
    End Sub

    Private Sub _scopeIsDetached_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _scopeIsDetached.CheckedChanged

        ' Keeps this option permanently checked. Unchecking re-checks it at once, and the
        ' re-raised event then finds Checked True and does nothing.
        If _scopeIsDetached.Checked = False Then
            _scopeIsDetached.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Shared by both entry radios, so it runs for the button being cleared and for the one being
    ''' set. The panel move only depends on "entry", so it happens on both calls.
    ''' </summary>
    Private Sub _zeroEneBook_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _zeroEneBook.CheckedChanged, _zeroEneNoBook.CheckedChanged
        If _zeroEneBook.Checked Then
            Me.pnlOldBELS.Location = New Point(12, 824)
        Else
            Me.pnlOldBELS.Location = New Point(12, 579)
        End If

        '旧ＢＥＬＳの設定に応じて 1．評価の与条件←選択するためのコントロール
        Dim chk As Boolean = False
        Dim chk2 As Boolean = False
        '旧ＢＥＬＳにチェックがあるかどうか

        Select Case True
            Case _chkSeinou.Checked
                chk = True
            Case _chkSiyou.Checked
                chk = True
            Case _chkYudo.Checked
                chk = True
            Case _chkOther.Checked
                chk = True
        End Select
        'あった場合
        If chk Then
            '1．評価の与条件にチェックがあるかどうか
            Select Case True
                Case _chkSeinou2.Checked
                    chk2 = True
                Case _chkSiyou2.Checked
                    chk2 = True
                Case _chkYudo2.Checked
                    chk2 = True
                Case _chkOther2.Checked
                    chk2 = True
            End Select
        End If
        'どちらもなかった場合 チェックが無い方が押される
        If Not chk2 Then
            _zeroEneNoBook.Checked = True
            _zeroEnePanel.Visible = False
            Exit Sub
        End If

        Dim rdo As RadioButton = DirectCast(sender, RadioButton)
        ' Only the radio becoming checked goes on, so the settings below apply once per switch
        ' rather than twice.
        If rdo.Checked Then
            Dim chk3 As Boolean = False
            Select Case rdo.Name
                Case _zeroEneBook.Name
                    chk3 = True
                Case _zeroEneNoBook.Name
                    ' Choosing "no entry" clears the four grade checkboxes. Their own handler then
                    ' hides the dependent panels.
                    _chkZeh.Checked = False
                    _chkNearlyZeh.Checked = False
                    _chkZehOriented.Checked = False
                    _chkZeroene.Checked = False
            End Select

            If Not _zeroEnePanel.Visible.Equals(chk3) Then
                _zeroEnePanel.Visible = chk3
            End If

            If chk3 Then
                ' _rdoNinDt1 selects which standards are offered. When it is checked, H28 and
                ' H28V26 are enabled and H28V26 is preselected; otherwise only H28V33 is enabled
                ' and preselected. Setting these radios raises _zeroEne_CheckedChanged, which
                ' updates the dependent panels.
                Dim ninntei As Boolean = True
                If _rdoNinDt1.Checked Then
                    ninntei = False
                End If

                _zeroEneH28.Enabled = Not ninntei
                _zeroEneH28V26.Enabled = Not ninntei
                _zeroEneH28V33.Enabled = ninntei

                _zeroEneH28V26.Checked = Not ninntei
                _zeroEneH28V33.Checked = ninntei
            Else
                _zeroEneH28.Checked = False
                _zeroEneH28V26.Checked = False
                _zeroEneH28V33.Checked = False
            End If
            ' Written immediately so Overview reflects the switch before StorePage runs; StorePage
            ' overwrites the same keys.
            _document.Overview.SetValue(DocumentObjects.DocumentOverviewKeys.ゼロエネ_記載する, If(_zeroEneBook.Checked, "1", "")) 'ゼロエネ
            _document.Overview.SetValue(DocumentObjects.DocumentOverviewKeys.ゼロエネ_記載しない, If(_zeroEneNoBook.Checked, "1", "")) 'ゼロエネ
        End If

    End Sub

    ''' <summary>
    ''' Handles all five standard radios. The keys and panels inside the If are only updated by the
    ''' radio that became checked.
    ''' </summary>
    Private Sub _zeroEne_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _zeroEneH28V26.CheckedChanged, _zeroEneH28V33.CheckedChanged, _zeroEneH28.CheckedChanged, _zeroEneH25Cogen.CheckedChanged, _zeroEneH25CogenNone.CheckedChanged
        Dim rdo As RadioButton = DirectCast(sender, RadioButton)
        If rdo.Checked Then
            _document.Overview.SetValue(DocumentObjects.DocumentOverviewKeys.ゼロエネ_H25基準コジェネ無, If(_zeroEneNoBook.Checked OrElse _zeroEneH25CogenNone.Checked = False, "", "1")) 'ゼロエネ_H25基準コジェネ無
            _document.Overview.SetValue(DocumentObjects.DocumentOverviewKeys.ゼロエネ_H25基準コジェネ有, If(_zeroEneNoBook.Checked OrElse _zeroEneH25Cogen.Checked = False, "", "1")) 'ゼロエネ_H25基準コジェネ有
            _document.Overview.SetValue(DocumentObjects.DocumentOverviewKeys.ゼロエネ_H28基準, If(_zeroEneNoBook.Checked OrElse _zeroEneH28.Checked = False, "", "1")) 'ゼロエネ_H28基準
            _document.Overview.SetValue(DocumentObjects.DocumentOverviewKeys.ゼロエネ_H28V26基準, If(_zeroEneNoBook.Checked OrElse _zeroEneH28V26.Checked = False, "", "1")) 'ゼロエネ_H28V26基準
            pnlZehOriented.Visible = _zeroEneH28V26.Checked '「ZEH Oriented」の選択表示
            pnlH26V33.Visible = _zeroEneH28V33.Checked
            If _zeroEneH28V33.Checked = True Then
                ' When H28V33 is active, the second-group 誘導仕様基準 box disables the ZEH, Nearly ZEH
                ' and zero-energy grade boxes.
                _chkZeh.Enabled = Not _chkYudo2.Checked
                _chkNearlyZeh.Enabled = Not _chkYudo2.Checked
                _chkZeroene.Enabled = Not _chkYudo2.Checked
                '条件：一次エネ基準　仕様基準　かつ　国交大臣が選択されている
                If _chkSiyou.Checked And _chkSeinou2.Checked OrElse _chkSiyou.Checked And _chkOther2.Checked Then
                    _chkZeh.Enabled = False
                    _chkNearlyZeh.Enabled = False
                    _chkZeroene.Enabled = True
                    _chkZehOriented.Enabled = False
                End If

            End If

            ' The third zero-energy panel and the H28V33 panel are always shown opposite to each
            ' other.
            _zeroEnePanel3.Visible = Not pnlH26V33.Visible
            ' This key is gated on "no entry" here but on "entry" in StorePage. StorePage's value
            ' is the one kept.
            _document.Overview.SetValue(DocumentObjects.DocumentOverviewKeys.ゼロエネ_H28V33基準, If(_zeroEneNoBook.Checked OrElse _zeroEneH28V33.Checked = False, "", "1")) 'ゼロエネ_H28V33基準
        End If


        ' Runs for the cleared radio as well, so leaving H28V33 always hides the link panel and
        ' unchecks the three grades.
        pnlLink.Visible = _zeroEneH28V33.Checked
        If _zeroEneH28V33.Checked = False Then
            _chkZeh.Checked = False
            _chkNearlyZeh.Checked = False
            _chkZeroene.Checked = False
        End If
    End Sub

    Private Sub _chkZehOriented_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _chkZehOriented2.CheckedChanged, _chkZehOriented4.CheckedChanged, _chkZehOriented3.CheckedChanged, _chkZehOriented1.CheckedChanged
        'ZehOrientedの排他処理
        Dim chk As CheckBox = DirectCast(sender, CheckBox)
        ' Pairs 1 with 2 and 3 with 4 so that checking one unchecks its partner, while unchecking
        ' changes nothing. Matching is by Name string, so renaming a control silently disables its
        ' pair rule.
        If chk.Checked Then
            Select Case chk.Name
                Case "_chkZehOriented1"
                    _chkZehOriented2.Checked = False
                Case "_chkZehOriented2"
                    _chkZehOriented1.Checked = False
                Case "_chkZehOriented3"
                    _chkZehOriented4.Checked = False
                Case "_chkZehOriented4"
                    _chkZehOriented3.Checked = False
            End Select
        End If
    End Sub
    Private Sub _chkZeh_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _chkZeroene.CheckedChanged, _chkZehOriented.CheckedChanged, _chkNearlyZeh.CheckedChanged, _chkZeh.CheckedChanged
        Dim chk As CheckBox = DirectCast(sender, CheckBox)
        Dim CN As Boolean = False
        Dim CZ As Boolean = False
        ' Makes the four grade boxes mutually exclusive. CN marks the grades that allow the
        ' full-sale option, and CZ marks ZEH Oriented.
        If chk.Checked Then

            ' Clearing the other boxes re-enters this handler for each of them with Checked False.
            ' Those nested calls hide both panels and clear sub-boxes 3 and 4. The outer call then
            ' sets the final visibility below, so the checked box decides the end state.
            Select Case chk.Name
                Case "_chkZeh"
                    _chkNearlyZeh.Checked = False
                    _chkZehOriented.Checked = False
                    _chkZeroene.Checked = False
                    CN = True
                Case "_chkNearlyZeh"
                    _chkZeh.Checked = False
                    _chkZehOriented.Checked = False
                    _chkZeroene.Checked = False
                    CN = True
                Case "_chkZehOriented"
                    _chkZeh.Checked = False
                    _chkNearlyZeh.Checked = False
                    _chkZeroene.Checked = False
                    CZ = True
                Case "_chkZeroene"
                    _chkZeh.Checked = False
                    _chkNearlyZeh.Checked = False
                    _chkZehOriented.Checked = False
                    CN = True
            End Select

            If CN = False Then _chkBaiden.Checked = False
        End If
        ' This also runs when a box is unchecked, so unchecking the last grade hides the full-sale
        ' panel. Unchecking ZEH Oriented hides its sub-panel and clears sub-boxes 3 and 4.
        Panel4.Visible = CN
        If _zeroEneNoBook.Checked Then _chkBaiden.Checked = False
        pnlChkOri.Visible = CZ
        If CZ = False Then
            _chkZehOriented3.Checked = False
            _chkZehOriented4.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Re-enables the main window's save button and its Save and Save As menu items each time this
    ''' page becomes active.
    ''' </summary>
    Private Sub AboutBuildingWorkPage_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        _root.MainWindow._saveToolStripButton.Enabled = True
        _root.MainWindow._saveToolStripMenuItem.Enabled = True
        _root.MainWindow._saveAsToolStripMenuItem.Enabled = True
    End Sub
End Class
End Namespace
