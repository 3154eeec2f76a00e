' Runs the event handlers for a building information page, and each handler writes into the shared
' _document, _root or other controls. When the thermal region changes, the reference values are
' worked out again through TemplateDesign.ZeroeneSet and copied into several design keys. The
' application-period radio buttons set a main-window label and the document's application style,
' and they show or enable the evaluation and zero-energy options. Two groups of evaluation-method
' check boxes each act as a single choice. The first group decides which boxes in the second group
' are enabled, and both handlers end with the same check, which forces _zeroEneNoBook when no
' method pair is chosen. Other handlers open links or a PDF and check the length of the building
' name.
Imports FENLANIX.FENLANIXDocument.DocumentOverview
Imports WELDATIA.Flags
Imports FENLANIX.FENLANIXDocument

Namespace WELDATIA
Partial Public Class AboutBuildingWorkPage
    Inherits WorkPageFormBase

    ''' <summary>温熱環境地域区分が手動で変更された場合</summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub _thermalRegion_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _thermalRegion.SelectedIndexChanged
        ' The stored region is read before anything is written, so the comparison below sees the
        ' value from before this change.
        Dim oldValue As String = _document.Overview.GetValue(DocumentObjects.DocumentOverviewKeys.温熱環境地域区分)

        ' The values are worked out again when the text differs from the stored region, and also
        ' every time the stored region is "8地域", even if it is selected again unchanged.
        If oldValue.Equals(_thermalRegion.Text) = False OrElse oldValue.Equals("8地域") = True Then
            ' These three strings start empty, are passed to ZeroeneSet, and are then written to
            ' the design keys as they stand after that call.
            Dim Ua = String.Empty
            Dim KyoukaUa = String.Empty
            Dim nAc = String.Empty

            ' Val takes the leading number of the text, so "6地域" gives 6. A text with no leading
            ' digits gives 0.
            _document.TemplateDesign.ZeroeneSet(Val(_thermalRegion.Text), Ua, KyoukaUa, nAc)

            ' The one Ua value goes to the H28, H28V26 and second-page performance keys. KyoukaUa
            ' goes to the enhanced keys and to 外皮基準, and nAc goes to the ηAC and solar-gain keys.
            _document.TemplateDesign.SetValue(DocumentObjects.DocumentDesignKeys.ゼロエネH28_UA値_基準値, Ua)
            _document.TemplateDesign.SetValue(DocumentObjects.DocumentDesignKeys.ゼロエネH28_UA値_強化基準値, KyoukaUa)
            _document.TemplateDesign.SetValue(DocumentObjects.DocumentDesignKeys.ゼロエネH28_ηAC値_基準値, nAc)

            _document.TemplateDesign.SetValue(DocumentObjects.DocumentDesignKeys.ゼロエネH28V26_UA値_基準値, Ua)
            _document.TemplateDesign.SetValue(DocumentObjects.DocumentDesignKeys.ゼロエネH28V26_UA値_強化基準値, KyoukaUa)
            _document.TemplateDesign.SetValue(DocumentObjects.DocumentDesignKeys.ゼロエネH28V26_ηAC値_基準値, nAc)

            _document.TemplateDesign.SetValue(DocumentObjects.DocumentDesignKeys.設計内容第二面_性能基準_外皮平均熱貫流率_基準値, Ua)
            _document.TemplateDesign.SetValue(DocumentObjects.DocumentDesignKeys.設計内容第二面_性能基準_平均日射熱取得率_基準値, nAc)

            _document.TemplateDesign.SetValue(DocumentObjects.DocumentDesignKeys.設計内容第二面_外皮基準_基準値, KyoukaUa)

            '温熱環境地域区分を書き換え
            _document.Overview.SetValue(DocumentObjects.DocumentOverviewKeys.温熱環境地域区分, _thermalRegion.Text)
            ' The current key and the previous key both get the new text, so the next change is
            ' compared against this selection.
            _document.Overview.SetValue(DocumentObjects.DocumentOverviewKeys.温熱環境地域区分前, _thermalRegion.Text)
        End If
    End Sub

    ''' <summary>
    ''' リンクラベルのクリック処理
    ''' </summary>
    ''' <param name="sender">LinkLabel</param>
    ''' <param name="e"></param>
    Private Sub lnkUrl_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkUrl.LinkClicked, lnkUrl2.LinkClicked, lnkUrl3.LinkClicked

        ' The DirectCast only works because all three handled controls are LinkLabels.
        Dim ll As System.Windows.Forms.LinkLabel = DirectCast(sender, System.Windows.Forms.LinkLabel)

        ' The target is the label's visible text, so the text must be a full URL or path that the
        ' shell can open.
        Dim targetUrl As String = ll.Text
        Try
            ' Any exception from Process.Start, such as having no program for the target, is
            ' caught and reported below instead of being raised.
            System.Diagnostics.Process.Start(targetUrl)

        Catch ex As Exception
            ' The message shows the target and then, after a blank line, the exception text.
            Dim msg As String = "'" & targetUrl & "' を開くことができませんでした。" & System.Environment.NewLine & System.Environment.NewLine & ex.Message
            MessageBox.Show(msg, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

        End Try

    End Sub

    ''' <summary>
    ''' All four application-period radio buttons share this handler.
    ''' </summary>
    Private Sub _rdoNinDt1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _rdoNinDt1.CheckedChanged, _rdoNinDt2.CheckedChanged, _rdoNinDt3.CheckedChanged, _rdoNinDt4.CheckedChanged
        Dim rdo As RadioButton = DirectCast(sender, RadioButton)

        ' A change of choice raises CheckedChanged twice, once for the button losing its check and
        ' once for the button gaining it. Returning on the unchecked event means only the newly
        ' checked button is handled.
        If rdo.Checked = False Then Return
        If rdo.Name.Length = 0 Then Return
        ' ZeroenceFlag stays True for periods 2 to 4 and becomes False only for period 1.
        Dim ZeroenceFlag As Boolean = True

        ' Select Case True takes the first checked button. Only periods 3 and 4 set
        ' ApplicationDtStyle, and periods 1 and 2 leave the style as it was.
        Select Case True
            Case _rdoNinDt1.Checked
                ZeroenceFlag = False
                _root.MainWindow.Label8.Text = "2022年9月30日以前"
            Case _rdoNinDt2.Checked
                _root.MainWindow.Label8.Text = "2022年10月1日以降"
            Case _rdoNinDt3.Checked
                _root.MainWindow.Label8.Text = "2024年3月末までに申請"
                _root.ActiveDocument.Properties.ApplicationDtStyle = DocumentObjects.ApplicationDtStyle.新基準2
            Case _rdoNinDt4.Checked
                _root.MainWindow.Label8.Text = "2024年4月以降に申請"
                _root.ActiveDocument.Properties.ApplicationDtStyle = DocumentObjects.ApplicationDtStyle.新制度2404
        End Select

        '申請時期が2022年9月30日以前の場合、評価手法欄を表示しない
        pnlHyouka.Visible = Not _rdoNinDt1.Checked
        '評価手法欄のその他選択チェックときにテキスト選択可能とする
        txtHyouka.Enabled = _chkOther.Checked

        If _rdoNinDt3.Checked Or _rdoNinDt4.Checked Then
            lblpnlHyouka.Text = "評価手法【外皮】："
        Else
            lblpnlHyouka.Text = "評価手法（一次エネルギー消費量の計算に用いた方法）："
        End If

        '申請時期が2024年4月以降の場合、評価手法欄『一次エネルギー消費量の計算に用いた方法』を非表示
        If _rdoNinDt4.Checked Then
            ' Period 4 hides Panel2 and _chkZeroene, and every other period shows them again.
            Panel2.Visible = False
            _chkZeroene.Visible = False
        Else
            Panel2.Visible = True
            _chkZeroene.Visible = True
        End If

        ' This runs only when _zeroEneBook is checked. In periods 2 to 4, H28V33 is checked and it
        ' is the only option enabled. In period 1, an H28V33 choice moves to H28V26, and only H28
        ' and H28V26 are enabled.
        If _zeroEneBook.Checked = True Then
            If ZeroenceFlag Then
                _zeroEneH28V33.Checked = True
            Else
                If _zeroEneH28V33.Checked = True Then
                    _zeroEneH28V33.Checked = False
                    _zeroEneH28V26.Checked = True
                End If
            End If
            _zeroEneH28.Enabled = Not ZeroenceFlag
            _zeroEneH28V26.Enabled = Not ZeroenceFlag
            _zeroEneH28V33.Enabled = ZeroenceFlag
        End If

    End Sub

    ''' <summary>評価手法の選択時に他の選択を全てfalseにする</summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub _chkSeinou_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _chkSiyou.CheckedChanged, _chkSeinou.CheckedChanged, _chkYudo.CheckedChanged, _chkOther.CheckedChanged
        ' The four first-group evaluation-method boxes share this handler.
        Dim chk As CheckBox = DirectCast(sender, CheckBox)
        ' Checking one box unchecks the others. Each uncheck raises this handler again for that
        ' box with Checked False, which skips this block but runs the Select Case below for that
        ' box before this call goes on.
        If chk.Checked = True Then
            Select Case chk.Name
                Case _chkSeinou.Name
                    _chkSiyou.Checked = False
                    _chkYudo.Checked = False
                    _chkOther.Checked = False
                Case _chkSiyou.Name
                    _chkSeinou.Checked = False
                    _chkYudo.Checked = False
                    _chkOther.Checked = False
                Case _chkYudo.Name
                    _chkSeinou.Checked = False
                    _chkSiyou.Checked = False
                    _chkOther.Checked = False
                Case _chkOther.Name
                    _chkSeinou.Checked = False
                    _chkSiyou.Checked = False
                    _chkYudo.Checked = False
                Case Else
            End Select
        End If

        ' This part runs both when a box is checked and when it is unchecked.
        Select Case chk.Name
            Case _chkSeinou.Name
                ' _chkSiyou2 can be used only with Seinou or Siyou, and _chkYudo2 only with Seinou
                ' or Yudo. Disabling a box also clears it, so no hidden choice is left behind.
                If _chkSeinou.Checked = True OrElse _chkSiyou.Checked = True Then
                    _chkSiyou2.Enabled = True
                Else
                    _chkSiyou2.Enabled = False
                    If _chkSiyou2.Checked = True Then _chkSiyou2.Checked = False
                End If
                If _chkSeinou.Checked = True OrElse _chkYudo.Checked = True Then
                    _chkYudo2.Enabled = True
                Else
                    _chkYudo2.Enabled = False
                    If _chkYudo2.Checked = True Then _chkYudo2.Checked = False
                End If
                ' _zeroEneBook stays disabled while _chkSiyou2 is checked.
                _zeroEneBook.Enabled = Not _chkSiyou2.Checked
            Case _chkSiyou.Name
                _zeroEneBook.Enabled = Not _chkSiyou2.Checked
                If _chkSeinou.Checked = True OrElse _chkSiyou.Checked = True Then
                    _chkSiyou2.Enabled = True
                Else
                    _chkSiyou2.Enabled = False
                    If _chkSiyou2.Checked = True Then _chkSiyou2.Checked = False
                End If
                ' Any change to Siyou always disables and clears _chkYudo2.
                _chkYudo2.Enabled = False
                If _chkYudo2.Checked = True Then _chkYudo2.Checked = False

                ' This applies when the second group holds Seinou2 or Other2. Checking Siyou then
                ' disables _zeroEneBook and the ZEH boxes and checks _zeroEneNoBook. Unchecking
                ' Siyou enables them again and clears _zeroEneNoBook.
                If _chkSeinou2.Checked = True OrElse _chkOther2.Checked = True Then
                    _zeroEneBook.Enabled = Not _chkSiyou.Checked
                    _zeroEneNoBook.Checked = _chkSiyou.Checked
                    _chkZeh.Enabled = Not _chkSiyou.Checked
                    _chkNearlyZeh.Enabled = Not _chkSiyou.Checked
                    _chkZehOriented.Enabled = Not _chkSiyou.Checked
                End If

            ' Any change to Yudo always disables and clears _chkSiyou2.
            Case _chkYudo.Name
                _chkSiyou2.Enabled = False
                If _chkSiyou2.Checked = True Then _chkSiyou2.Checked = False
                If _chkSeinou.Checked = True OrElse _chkYudo.Checked = True Then
                    _chkYudo2.Enabled = True
                Else
                    _chkYudo2.Enabled = False
                    If _chkYudo2.Checked = True Then _chkYudo2.Checked = False
                End If

            Case _chkOther.Name
                '評価手法欄のその他選択チェックときにテキスト選択可能とする
                txtHyouka.Enabled = _chkOther.Checked

                ' Checking Other fills txtHyouka with a default text, and unchecking it clears the
                ' text.
                If _chkOther.Checked = False Then
                    txtHyouka.Text = String.Empty
                Else
                    txtHyouka.Text = "外皮面積を用いない計算"
                End If

                ' Other allows no second-group Siyou2 or Yudo2, so both are disabled and cleared.
                _chkSiyou2.Enabled = False
                _chkYudo2.Enabled = False
                If _chkSiyou2.Checked = True Then _chkSiyou2.Checked = False
                If _chkYudo2.Checked = True Then _chkYudo2.Checked = False
        End Select


        ' The final check applies only when one of the two zero-energy options is checked.
        If _zeroEneBook.Checked = False And _zeroEneNoBook.Checked = False Then
            'ゼロエネ基準への適合両方チェックがなし場合何もしない
        Else

            '選択されているかチェック
            Dim chkFlag1 As Boolean = False
            Dim chkFlag2 As Boolean = False
            ' chkFlag1 is True if any first-group box is checked, and chkFlag2 is worked out only
            ' then. So chkFlag2 is False whenever either group is empty.
            Select Case True
                Case _chkSeinou.Checked = True
                    chkFlag1 = True
                Case _chkSiyou.Checked = True
                    chkFlag1 = True
                Case _chkYudo.Checked = True
                    chkFlag1 = True
                Case _chkOther.Checked = True
                    chkFlag1 = True
            End Select

            'Falseの場合は次のifは調べない
            If chkFlag1 = True Then
                Select Case True
                    Case _chkSeinou2.Checked = True
                        chkFlag2 = True
                    Case _chkSiyou2.Checked = True
                        chkFlag2 = True
                    Case _chkYudo2.Checked = True
                        chkFlag2 = True
                    Case _chkOther2.Checked = True
                        chkFlag2 = True
                End Select
            End If
            '両方ともチェックがついていない場合 ゼロエネ基準への適合を「適合基準に適合していない」にする
            If chkFlag2 = False Then
                ' This forces "not compliant" and hides _zeroEnePanel. Neither handler in this
                ' class shows the panel again.
                _zeroEneNoBook.Checked = True
                _zeroEnePanel.Visible = False
            End If

        End If

    End Sub

    ''' <summary>評価手法2の選択時に他の選択を全てfalseにする</summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub _chkHYOUKA2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _chkSeinou2.CheckedChanged, _chkSiyou2.CheckedChanged, _chkYudo2.CheckedChanged, _chkOther2.CheckedChanged
        ' The second-group boxes share this handler. It uses the same single-choice unchecking and
        ' the same re-entry as the first-group handler.
        Dim chk As CheckBox = DirectCast(sender, CheckBox)
        If chk.Checked = True Then
            Select Case chk.Name
                Case _chkSeinou2.Name
                    _chkSiyou2.Checked = False
                    _chkYudo2.Checked = False
                    _chkOther2.Checked = False
                    ' When Siyou is checked in the first group, choosing Seinou2 clears the three
                    ' ZEH boxes.
                    If _chkSiyou.Checked Then
                        _chkZeh.Checked = False
                        _chkNearlyZeh.Checked = False
                        _chkZehOriented.Checked = False
                    End If
                Case _chkSiyou2.Name
                    _chkSeinou2.Checked = False
                    _chkYudo2.Checked = False
                    _chkOther2.Checked = False
                    '外皮の温熱に関わる性能を仕様基準 → 部位ごとの外皮性能の基準（全て満たす）、断熱材の施工基準（共通仕様書を満たす）　を自動的に選択
                    _zeroEneNoBook.Checked = True
                Case _chkYudo2.Name
                    _chkSeinou2.Checked = False
                    _chkSiyou2.Checked = False
                    _chkOther2.Checked = False
                    ' Yudo2 clears Zeh, NearlyZeh and Zeroene, but it does not clear ZehOriented.
                    _chkZeh.Checked = False
                    _chkNearlyZeh.Checked = False
                    _chkZeroene.Checked = False
                Case _chkOther2.Name
                    _chkSeinou2.Checked = False
                    _chkSiyou2.Checked = False
                    _chkYudo2.Checked = False
                Case Else
            End Select
        End If

        Select Case chk.Name
            Case _chkSeinou2.Name
                '計算方法の選択が仕様基準で　外皮の基準の計算方法が性能基準の場合、　自動的にゼロエネ基準は国税庁が定める適合基準を選択　、　ゼロエネ基準への適合は選択不可
                If _chkSiyou.Checked Then
                    _zeroEneBook.Enabled = Not _chkSiyou.Checked
                    _zeroEneNoBook.Checked = _chkSiyou.Checked
                    _chkZeh.Enabled = Not _chkSeinou2.Checked
                    _chkNearlyZeh.Enabled = Not _chkSeinou2.Checked
                    _chkZehOriented.Enabled = Not _chkSeinou2.Checked
                End If
            Case _chkOther2.Name
                txtHyouka2.Enabled = _chkOther2.Checked
                ' Unchecking Other2 only clears txtHyouka2 and leaves the ZEH boxes enabled or
                ' disabled as they were.
                If _chkOther2.Checked = False Then
                    txtHyouka2.Text = String.Empty
                Else
                    If _chkSiyou.Checked Then
                        '自動的にゼロエネ基準は国税庁が定める適合基準を選択、　ゼロエネ基準への適合は選択不可
                        _zeroEneBook.Enabled = Not _chkSiyou.Checked
                        _zeroEneNoBook.Checked = _chkSiyou.Checked
                        _chkZeh.Enabled = Not _chkOther2.Checked
                        _chkNearlyZeh.Enabled = Not _chkOther2.Checked
                        _chkZehOriented.Enabled = Not _chkOther2.Checked
                    Else
                        ' Without Siyou, checking Other2 enables all four ZEH-related boxes,
                        ' because Checked is True on this path.
                        _chkZeh.Enabled = _chkOther2.Checked
                        _chkNearlyZeh.Enabled = _chkOther2.Checked
                        _chkZehOriented.Enabled = _chkOther2.Checked
                        _chkZeroene.Enabled = _chkOther2.Checked
                    End If
                End If

            Case _chkSiyou2.Name
                '外皮の温熱に関わる性能を仕様基準→部位ごとの外皮性能の基準（全て満たす）、断熱材の施工基準（共通仕様書を満たす）　にした場合
                '未入力を「適合」に自動変更　以降は連動しないため、数字入力で自動$で「非適合」にする
                If _chkSiyou2.Checked Then
                    ' Checking Siyou2 checks _NenpiNoBook, and unchecking Siyou2 leaves
                    ' _NenpiNoBook as it is.
                    _NenpiNoBook.Checked = True
                End If
                _zeroEneBook.Enabled = Not _chkSiyou2.Checked
            Case _chkYudo2.Name
                '　外皮の温熱に関わる性能を誘導仕様基準にした場合
                '未入力を「適合」に自動変更　以後、連動しないため、数字入力で非適合になる
                If _chkYudo2.Checked Then
                    _NenpiNoBook.Checked = True
                End If
                ' Yudo2 disables Zeh, NearlyZeh and Zeroene while it is checked and enables them
                ' again when it is unchecked.
                _chkZeh.Enabled = Not _chkYudo2.Checked
                _chkNearlyZeh.Enabled = Not _chkYudo2.Checked
                _chkZeroene.Enabled = Not _chkYudo2.Checked
        End Select


        ' This is the same final check as in the first-group handler, and it can again force
        ' _zeroEneNoBook and hide the panel.
        If _zeroEneBook.Checked = False And _zeroEneNoBook.Checked = False Then
            'ゼロエネ基準への適合両方チェックがなし場合何もしない
        Else

            '選択されているかチェック
            Dim chkFlag1 As Boolean = False
            Dim chkFlag2 As Boolean = False
            Select Case True
                Case _chkSeinou.Checked = True
                    chkFlag1 = True
                Case _chkSiyou.Checked = True
                    chkFlag1 = True
                Case _chkYudo.Checked = True
                    chkFlag1 = True
                Case _chkOther.Checked = True
                    chkFlag1 = True
            End Select

            'Falseの場合は次のifは調べない
            If chkFlag1 = True Then
                Select Case True
                    Case _chkSeinou2.Checked = True
                        chkFlag2 = True
                    Case _chkSiyou2.Checked = True
                        chkFlag2 = True
                    Case _chkYudo2.Checked = True
                        chkFlag2 = True
                    Case _chkOther2.Checked = True
                        chkFlag2 = True
                End Select
            End If
            '両方ともチェックがついていない場合 ゼロエネ基準への適合を「適合基準に適合していない」にする
            If chkFlag2 = False Then
                _zeroEneNoBook.Checked = True
                _zeroEnePanel.Visible = False
            End If

        End If


    End Sub

    Private Sub btnShinseiQu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShinseiQu.Click
        Try
            Dim targetUrl As String = "申請ツール　申請時期の文書.pdf"
            ' The PDF name is joined to the program's startup folder, so the file is expected to
            ' sit beside the executable.
            targetUrl = System.IO.Path.Combine(Application.StartupPath, targetUrl)
            Try
                System.Diagnostics.Process.Start(targetUrl)

            Catch ex As Exception
                ' The active form's cursor is reset before the message is shown. It is reset again
                ' after the inner Try, so both the success and failure paths end with the default
                ' cursor.
                If Form.ActiveForm IsNot Nothing Then Form.ActiveForm.Cursor = Cursors.Default
                Dim msg As String = "'" & targetUrl & "' を開くことができませんでした。" & System.Environment.NewLine & System.Environment.NewLine & ex.Message
                MessageBox.Show(msg, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            End Try
            If Form.ActiveForm IsNot Nothing Then Form.ActiveForm.Cursor = Cursors.Default
        Catch ex As Exception
            ' The outer Catch reports any other exception, such as one from Path.Combine, as a
            ' system error.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "システムエラー")
        End Try
    End Sub

    ''' <summary>
    ''' sender.text is a late-bound call on the sender. A value from LenB above 100 shows a warning
    ''' and sends the user back to the field.
    ''' </summary>
    Private Sub _projectName_Validated(sender As Object, e As System.EventArgs) Handles _projectName.Validated
        '条件　全角半角１００バイト
        If WELDATIAConstants.LenB(sender.text) > 100 Then
            MsgBox("建築物名称が長すぎます。確認してください(最大100バイト)", MsgBoxStyle.Exclamation, "建築物名称")
            ' Validated cannot cancel the change, so the text is kept as typed, and only the focus
            ' is moved back to _projectName.
            Me.ActiveControl = _projectName
        End If
    End Sub
End Class
End Namespace
