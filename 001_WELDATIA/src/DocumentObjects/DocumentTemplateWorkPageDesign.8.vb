' Copies overview (概要書) flags and document properties into the design-sheet keys of the
' application report's fourth face and the application-form sheets, deriving dependent checkbox
' states as it goes. SyncBelsApplicationReport4 reads the zero-energy flags and the per-type
' results of the selected standard, makes sure a conforming ZEH type is the one checked, and then
' sets the Oriented remarks, envelope and primary-energy flags according to ApplicationDtStyle.
' The form methods write SubjectName into each sheet's building-name key and turn overview "1"
' flags into paired hope/not-hope checkboxes. SyncBelsApplicationForm1 reads 申込書_建築物名称, which
' SyncBelsApplicationForm fills, and copies quantities to the plate sheet only while the plate
' sheet's name is still empty.
Namespace DocumentObjects
Partial Public Class DocumentTemplateWorkPageDesign
    Inherits SimpleDocumentBase

#Region " ExecSyncDesign Method (Groupe)"

#Region " SyncDesign for Belsの1部 Method"

    ''' <summary>
    ''' 申請書_第四面のシート同期処理
    ''' </summary>
    Private Sub SyncBelsApplicationReport4()
        ' Scratch variable reused for several reads; near the end of the method it holds
        ' design-sheet remark values, not overview values.
        Dim OverviewVal As String = ""          '概要書入力項目参照用

        '用途「住宅」をチェックする
        Call SetValue(DocumentDesignKeys.第四面_用途_住宅, True)

        '2015/08/05
        '「ゼロエネルギー住宅の要件」のチェックマークを取得する
        OverviewVal = _document.Overview.GetValue(DocumentOverviewKeys.ゼロエネ_記載する)
        ' Written as the string "True" or "", not as a Boolean; only an overview value of exactly
        ' "1" produces "True", and any other value, including empty, clears the key.
        Call SetValue(DocumentDesignKeys.第四面_ゼロエネ_記載する, If(OverviewVal = "1", "True", ""))

        ' Assigned only after the If block, from the stored checkbox, so it reflects whatever
        ' reconciliation the branches below have done.
        Dim isZEHOriented As Boolean

        'ZEH_Orientedの付与の要件
        If OverviewVal.Equals("1") Then 'ゼロエネルギー住宅の要件 記載する時

            ' Each string holds the selected standard's result for one ZEH type, where "適合" means
            ' conforming; if no standard flag is "1" all four stay empty, every Equals("適合") test
            ' below is False, and the reconciliation falls to Case Else.
            Dim bz_H28 As String = String.Empty
            Dim nz_H28 As String = String.Empty
            Dim sz_H28 As String = String.Empty
            Dim zz_H28 As String = String.Empty

            ' Select Case compares the literal "1" with each standard flag in order and runs only
            ' the first match, so if both H28 and H28V26 are "1" the H28 results are used.
            Select Case "1"

                Case _document.Overview.GetValue(DocumentOverviewKeys.ゼロエネ_H28基準)

                    bz_H28 = GetValue(DocumentDesignKeys.ゼロエネH28_ＺＥＨ)
                    nz_H28 = GetValue(DocumentDesignKeys.ゼロエネH28_Nearly_ZEH)
                    sz_H28 = GetValue(DocumentDesignKeys.ゼロエネH28_ゼロエネ相当)
                    zz_H28 = GetValue(DocumentDesignKeys.ゼロエネH28_ZEH_Oriented)

                Case _document.Overview.GetValue(DocumentOverviewKeys.ゼロエネ_H28V26基準) '2020/10/30 add
                    bz_H28 = GetValue(DocumentDesignKeys.ゼロエネH28V26_ＺＥＨ)
                    nz_H28 = GetValue(DocumentDesignKeys.ゼロエネH28V26_Nearly_ZEH)
                    sz_H28 = GetValue(DocumentDesignKeys.ゼロエネH28V26_ゼロエネ相当)
                    zz_H28 = GetValue(DocumentDesignKeys.ゼロエネH28V26_ZEH_Oriented)

                Case _document.Overview.GetValue(DocumentOverviewKeys.ゼロエネ_H28V33基準)
                    ' For the V33 standard the results come from overview flags rather than design
                    ' keys: "1" becomes "適合" and any other value becomes empty.
                    bz_H28 = If(_document.Overview.GetValue(DocumentOverviewKeys.ZEH_ZEH) = "1", "適合", "")
                    nz_H28 = If(_document.Overview.GetValue(DocumentOverviewKeys.ZEH_Neary) = "1", "適合", "")
                    sz_H28 = If(_document.Overview.GetValue(DocumentOverviewKeys.ZEH_ゼロエネ相当) = "1", "適合", "")
                    zz_H28 = If(_document.Overview.GetValue(DocumentOverviewKeys.ZEH_Oriented) = "1", "適合", "")
            End Select

            ' Current fourth-face type checkboxes; 第四面_ゼロエネ_記載する was written just above from the
            ' same overview flag that led into this branch.
            Dim ZEH As Boolean = GetBoolValue(DocumentDesignKeys.第四面_ゼロエネ_ZEH)
            Dim Nearly_ZEH As Boolean = GetBoolValue(DocumentDesignKeys.第四面_ゼロエネ_ZEH_Nearly)
            Dim sentence As Boolean = GetBoolValue(DocumentDesignKeys.第四面_ゼロエネ_記載する)
            Dim ZEH_Oriented As Boolean = GetBoolValue(DocumentDesignKeys.第四面_ゼロエネ_ZEH_Oriented)

            ' Stays True unless some checked type also conforms; for example, ZEH checked with
            ' bz_H28 = "適合" sets it False and the existing selection is left untouched.
            Dim nochecked As Boolean = True 'ゼロエネ要件に「ZEHマークの種類」のチェックがない場合フラグ

            'ZEHマークの種類のチェックがある場合はフラグ変更
            If ZEH = True Then
                If bz_H28.Equals("適合") Then
                    nochecked = False
                End If
            End If
            If Nearly_ZEH = True Then
                If nz_H28.Equals("適合") Then
                    nochecked = False
                End If
            End If
            If sentence = True Then
                If sz_H28.Equals("適合") Then
                    nochecked = False
                End If
            End If
            If ZEH_Oriented = True Then
                If zz_H28.Equals("適合") Then
                    nochecked = False
                End If
            End If

            ' The selection is rewritten only when no checked type conforms; the first conforming
            ' type in the order ZEH, Nearly ZEH, ゼロエネ相当, ZEH Oriented decides the new selection.
            If nochecked = True Then

                ' Select Case True runs the first Case whose expression evaluates to True, which
                ' gives the priority order above.
                Select Case True

                    Case bz_H28.Equals("適合")
                        '「ZEH」が「適合」して、ZEHマークの種類のチェックがない場合

                        If Nearly_ZEH = True Then
                            ' Every checked type in this branch is already known not to conform,
                            ' so each checked one is cleared here and its variable re-read from
                            ' the stored value for the test below.
                            If nz_H28.Equals("適合") = False Then
                                Call SetValue(DocumentDesignKeys.第四面_ゼロエネ_ZEH_Nearly, False)       '「Nearly_ZEH」をチェックオフ
                                Nearly_ZEH = GetBoolValue(DocumentDesignKeys.第四面_ゼロエネ_ZEH_Nearly)
                            End If
                        End If

                        If sentence = True Then
                            If sz_H28.Equals("適合") = False Then
                                Call SetValue(DocumentDesignKeys.第四面_ゼロエネ_記載する, False)          '「記載する」をチェックオフ
                                sentence = GetBoolValue(DocumentDesignKeys.第四面_ゼロエネ_記載する)
                            End If
                        End If

                        If ZEH_Oriented = True Then
                            If zz_H28.Equals("適合") = False Then
                                Call SetValue(DocumentDesignKeys.第四面_ゼロエネ_ZEH_Oriented, False)     '「ZEH_Oriented」をチェックオフ
                                ZEH_Oriented = GetBoolValue(DocumentDesignKeys.第四面_ゼロエネ_ZEH_Oriented)
                            End If
                        End If

                        ' ZEH itself is False in this branch, because a checked ZEH with a
                        ' conforming result would have cleared nochecked; once no type is left
                        ' checked, ZEH becomes the only type and the mark section is set to ZEH
                        ' alone.
                        If ZEH = False AndAlso Nearly_ZEH = False AndAlso sentence = False AndAlso ZEH_Oriented = False Then '「ZEHマークの種類」にチェックがない場合チェックは「ZEH」のみ
                            Call SetValue(DocumentDesignKeys.第四面_ゼロエネ_ZEH, True)               '「ZEH」をチェックオン
                            Call SetValue(DocumentDesignKeys.第四面_ZEHマークに関する事項_ZEH_Oriented, False)      '第四面「ZEHマークに関する事項」はチェックオフ
                            Call SetValue(DocumentDesignKeys.第四面_ZEHマークに関する事項_記載しない, False)
                            Call SetValue(DocumentDesignKeys.第四面_ZEHマークに関する事項_ZEH, True)          '第四面「ZEHマークに関する事項」はチェックオン
                            Call SetValue(DocumentDesignKeys.第四面_ZEHマークに関する事項_Nearly_ZEH, False)       '第四面「ZEHマークに関する事項」はチェックオフ
                            Call SetValue(DocumentDesignKeys.第四面_ZEH_Orientedの要件に適合する, False)        '第四面「ZEH_Oriented」の要件に適合するはチェックオフ
                        End If

                    ' Nearly ZEH conforms but ZEH does not; the block makes Nearly ZEH the only
                    ' checked type and the mark section Nearly ZEH alone.
                    Case nz_H28.Equals("適合")
                        '「Nearly_ZEH」が「適合」して、ZEHマークの種類のチェックがない場合

                        If Nearly_ZEH = False Then
                            Call SetValue(DocumentDesignKeys.第四面_ゼロエネ_ZEH_Nearly, True)        '「Nearly_ZEH」をチェックオン
                            Call SetValue(DocumentDesignKeys.第四面_ゼロエネ_記載する, False)          '「記載する」をチェックオフ
                            Call SetValue(DocumentDesignKeys.第四面_ゼロエネ_ZEH, False)              '「ZEH」をチェックオフ
                            Call SetValue(DocumentDesignKeys.第四面_ゼロエネ_ZEH_Oriented, False)     '「ZEH_Oriented」をチェックオフ
                            Call SetValue(DocumentDesignKeys.第四面_ZEHマークに関する事項_ZEH_Oriented, False)      '第四面「ZEHマークに関する事項」はチェックオフ
                            Call SetValue(DocumentDesignKeys.第四面_ZEHマークに関する事項_記載しない, False)       '第四面「ZEHマークに関する事項」はチェックオフ
                            Call SetValue(DocumentDesignKeys.第四面_ZEHマークに関する事項_ZEH, False)          '第四面「ZEHマークに関する事項」はチェックオフ
                            Call SetValue(DocumentDesignKeys.第四面_ZEHマークに関する事項_Nearly_ZEH, True)       '第四面「ZEHマークに関する事項」はチェックオン
                            Call SetValue(DocumentDesignKeys.第四面_ZEH_Orientedの要件に適合する, False)        '第四面「ZEH_Oriented」の要件に適合するはチェックオフ
                        End If

                    ' Here only 記載する is checked, and every mark-section entry, 記載しない included, is
                    ' cleared.
                    Case sz_H28.Equals("適合")
                        '「ゼロエネ相当」が「適合」して、ZEHマークの種類のチェックがない場合

                        If sentence = False Then
                            Call SetValue(DocumentDesignKeys.第四面_ゼロエネ_記載する, True)          '「記載する」をチェックオン
                            Call SetValue(DocumentDesignKeys.第四面_ゼロエネ_ZEH, False)              '「ZEH」をチェックオフ
                            Call SetValue(DocumentDesignKeys.第四面_ゼロエネ_ZEH_Nearly, False)       '「Nearly_ZEH」をチェックオフ
                            Call SetValue(DocumentDesignKeys.第四面_ゼロエネ_ZEH_Oriented, False)     '「ZEH_Oriented」をチェックオフ
                            Call SetValue(DocumentDesignKeys.第四面_ZEHマークに関する事項_ZEH_Oriented, False)      '第四面「ZEHマークに関する事項」はチェックオフ
                            Call SetValue(DocumentDesignKeys.第四面_ZEHマークに関する事項_記載しない, False)       '第四面「ZEHマークに関する事項」はチェックオフ
                            Call SetValue(DocumentDesignKeys.第四面_ZEHマークに関する事項_ZEH, False)          '第四面「ZEHマークに関する事項」はチェックオフ
                            Call SetValue(DocumentDesignKeys.第四面_ZEHマークに関する事項_Nearly_ZEH, False)       '第四面「ZEHマークに関する事項」はチェックオフ
                            Call SetValue(DocumentDesignKeys.第四面_ZEH_Orientedの要件に適合する, False)        '第四面「ZEH_Oriented」の要件に適合するはチェックオフ
                        End If

                    ' ZEH Oriented conforms and no earlier type does; besides the type box, the
                    ' mark-section Oriented entry and 第四面_ZEH_Orientedの要件に適合する are checked.
                    Case zz_H28.Equals("適合")
                        '「ZEH_Oriented」が「適合」して、ZEHマークの種類のチェックがない場合

                        If ZEH_Oriented = False Then
                            Call SetValue(DocumentDesignKeys.第四面_ゼロエネ_ZEH_Oriented, True)      '「ZEH_Oriented」をチェックオン
                            Call SetValue(DocumentDesignKeys.第四面_ゼロエネ_記載する, False)          '「記載する」をチェックオフ
                            Call SetValue(DocumentDesignKeys.第四面_ゼロエネ_ZEH, False)              '「ZEH」をチェックオフ
                            Call SetValue(DocumentDesignKeys.第四面_ゼロエネ_ZEH_Nearly, False)       '「Nearly_ZEH」をチェックオフ
                            Call SetValue(DocumentDesignKeys.第四面_ZEHマークに関する事項_ZEH_Oriented, True)       '第四面「ZEHマークに関する事項」はチェックオン
                            Call SetValue(DocumentDesignKeys.第四面_ZEHマークに関する事項_記載しない, False)       '第四面「ZEHマークに関する事項」はチェックオフ
                            Call SetValue(DocumentDesignKeys.第四面_ZEHマークに関する事項_ZEH, False)          '第四面「ZEHマークに関する事項」はチェックオフ
                            Call SetValue(DocumentDesignKeys.第四面_ZEHマークに関する事項_Nearly_ZEH, False)       '第四面「ZEHマークに関する事項」はチェックオフ
                            Call SetValue(DocumentDesignKeys.第四面_ZEH_Orientedの要件に適合する, True)         '第四面「ZEH_Oriented」の要件に適合するはチェックオン
                        End If
                    ' No type conforms, which includes the case where no standard flag was "1";
                    ' all type boxes and the Oriented requirement box are cleared, while the other
                    ' mark-section entries keep their previous values.
                    Case Else
                        Call SetValue(DocumentDesignKeys.第四面_ゼロエネ_記載する, False)          '「記載する」をチェックオフ
                        Call SetValue(DocumentDesignKeys.第四面_ゼロエネ_ZEH, False)              '「ZEH」をチェックオフ
                        Call SetValue(DocumentDesignKeys.第四面_ゼロエネ_ZEH_Nearly, False)       '「Nearly ZEH-M」をチェックオフ
                        Call SetValue(DocumentDesignKeys.第四面_ゼロエネ_ZEH_Oriented, False)     '「ZEH_Oriented」をチェックオフ
                        Call SetValue(DocumentDesignKeys.第四面_ZEH_Orientedの要件に適合する, False)        '第四面「ZEH_Oriented」の要件に適合するはチェックオフ
                End Select

                ' Every rewrite clears 仕様基準; for styles other than 旧基準 it is written again further
                ' down in this method from the overview.
                Call SetValue(DocumentDesignKeys.第四面_外皮性能住宅_仕様基準, False)
            End If

        Else 'ゼロエネルギー住宅の要請 記載しない時

            '第四面ゼロエネルギー住宅の要件の全てチェックがなし
            Call SetValue(DocumentDesignKeys.第四面_ゼロエネ_記載する, False)          '「記載する」をチェックオフ
            ' The overview does not ask for the zero-energy section, so every type box is cleared
            ' and the mark section is set to 記載しない alone.
            Call SetValue(DocumentDesignKeys.第四面_ゼロエネ_ZEH, False)              '「ZEH」をチェックオフ
            Call SetValue(DocumentDesignKeys.第四面_ゼロエネ_ZEH_Nearly, False)       '「Nearly_ZEH」をチェックオフ
            Call SetValue(DocumentDesignKeys.第四面_ゼロエネ_ZEH_Oriented, False)     '「ZEH_Oriented」をチェックオフ
            Call SetValue(DocumentDesignKeys.第四面_ZEHマークに関する事項_ZEH_Oriented, False)      '第四面「ZEHマークに関する事項」はチェックオフ
            Call SetValue(DocumentDesignKeys.第四面_ZEHマークに関する事項_記載しない, True)       '第四面「ZEHマークに関する事項」はチェックオン
            Call SetValue(DocumentDesignKeys.第四面_ZEHマークに関する事項_ZEH, False)          '第四面「ZEHマークに関する事項」はチェックオフ
            Call SetValue(DocumentDesignKeys.第四面_ZEHマークに関する事項_Nearly_ZEH, False)       '第四面「ZEHマークに関する事項」はチェックオフ
            Call SetValue(DocumentDesignKeys.第四面_ZEH_Orientedの要件に適合する, False)        '第四面「ZEH_Oriented」の要件に適合するはチェックオフ

        End If
        ' Re-read from storage after reconciliation; for example, the ZEH Oriented branch has just
        ' set it True, which enables the region brackets below.
        isZEHOriented = GetBoolValue(DocumentDesignKeys.第四面_ゼロエネ_ZEH_Oriented)

        '都市部狭小地の括弧（　）
        Call SetValue(DocumentDesignKeys.第四面_Orientedの要件に適合する留意事項_都市部狭小地括弧, (isZEHOriented AndAlso (_document.Overview.GetValue(DocumentOverviewKeys.ZEHOriented_都市部狭小地) = "1")))

        '多雪地域の括弧（　）
        Call SetValue(DocumentDesignKeys.第四面_Orientedの要件に適合する留意事項_多雪地域括弧, (isZEHOriented AndAlso (_document.Overview.GetValue(DocumentOverviewKeys.ZEHOriented_多雪地域) = "1")))

        '戸建　都市部狭小地
        Call SetValue(DocumentDesignKeys.第四面_戸建_都市部狭小地, (isZEHOriented AndAlso (_document.Overview.GetValue(DocumentOverviewKeys.ZEHOriented_都市部狭小地) = "1")))
        '戸建　多雪地域
        Call SetValue(DocumentDesignKeys.第四面_戸建_多雪地域, (isZEHOriented AndAlso (_document.Overview.GetValue(DocumentOverviewKeys.ZEHOriented_多雪地域) = "1")))

        'ZEH Oriented	戸建	ZEH Oriented
        If _document.Overview.GetValue(DocumentOverviewKeys.ゼロエネ_H28V33基準) = "1" Then
            ' Under V33, the detached-house Oriented box is True only when Oriented is checked and
            ' at least one region box is set; for example, Oriented checked with neither region
            ' flag "1" gives False.
            If isZEHOriented = True Then
                ' The empty Then branch keeps isZEHOriented True when either region box is set.
                If (GetBoolValue(DocumentDesignKeys.第四面_戸建_都市部狭小地) OrElse _
                    GetBoolValue(DocumentDesignKeys.第四面_戸建_多雪地域)) = True Then
                Else
                    isZEHOriented = False
                End If
            End If
            ' Written only under the V33 standard; for other standards this key keeps its previous
            ' value.
            Call SetValue(DocumentDesignKeys.第四面_戸建_ZEH_Oriented, isZEHOriented)          '戸建	ZEH Oriented	
        End If

        ' The whole block is skipped for 旧基準, so the envelope, primary-energy and cost-display
        ' keys keep their earlier values in that style.
        If _document.Properties.ApplicationDtStyle.Equals(ApplicationDtStyle.旧基準) = False Then 'ApplicationDtStyleが2018基準か2020基準
            ' The comparison yields True only for an overview value of exactly "1"; empty or any
            ' other value gives False.
            Call SetValue(DocumentDesignKeys.第四面_外皮性能住宅_性能基準, CBool(_document.Overview.GetValue(DocumentOverviewKeys.性能基準) = "1"))
            '2020/11/02 add  -------------------------------------------
            Call SetValue(DocumentDesignKeys.第四面_外皮性能住宅_仕様基準, CBool(_document.Overview.GetValue(DocumentOverviewKeys.仕様基準) = "1"))  '2020/11/02 Add
            ' The companion free-text method is copied verbatim on the next line, whatever the
            ' state of this checkbox.
            Call SetValue(DocumentDesignKeys.第四面_外皮性能住宅_国土交通大臣, CBool(_document.Overview.GetValue(DocumentOverviewKeys.国土交通大臣) = "1")) '2020/11/02 
            Call SetValue(DocumentDesignKeys.第四面_外皮性能住宅_上記以外_入力, _document.Overview.GetValue(DocumentOverviewKeys.国土交通大臣_方法))
            '-----------------------------------------------------------

            Call SetValue(DocumentDesignKeys.第四面_一次エネルギー消費量_性能基準, CBool(_document.Overview.GetValue(DocumentOverviewKeys.一次エネ性能基準) = "1"))

            '2020/11/02 add -------------------------------------------------------
            Call SetValue(DocumentDesignKeys.第四面_一次エネルギー消費量_仕様基準, CBool(_document.Overview.GetValue(DocumentOverviewKeys.一次エネ仕様基準) = "1"))
            ' Same "1"-to-True rule as the envelope flags above, applied to the primary-energy
            ' items.
            Call SetValue(DocumentDesignKeys.第四面_一次エネルギー消費量_国土交通大臣, CBool(_document.Overview.GetValue(DocumentOverviewKeys.一次エネ国土交通大臣) = "1"))
            Call SetValue(DocumentDesignKeys.第四面_一次エネルギー消費量_上記以外_入力, _document.Overview.GetValue(DocumentOverviewKeys.一次エネ国土交通大臣_方法))
            '----------------------------------------------------------------------

            If _document.Properties.ApplicationDtStyle.Equals(ApplicationDtStyle.新基準1) Then
                ' This clears the value in the overview itself, not only on the design sheet, so
                ' the 誘導仕様基準 line below writes False for 新基準1.
                _document.Overview.SetValue(DocumentOverviewKeys.誘導仕様基準, "")
            End If
            '2021.9.29 chg  旧基準以外では使っていないけど??否が空で入ってくる事がなぜかあるらしい
            Call SetValue(DocumentDesignKeys.第四面_外皮性能住宅_誘導仕様基準, CBool(_document.Overview.GetValue(DocumentOverviewKeys.誘導仕様基準) = "1"))
            ' Written after the 新基準1 clearing step, though that step touches only the envelope key
            ' and not this primary-energy key.
            Call SetValue(DocumentDesignKeys.第四面_一次エネルギー消費量_誘導仕様基準, CBool(_document.Overview.GetValue(DocumentOverviewKeys.一次エネ誘導仕様基準) = "1"))


            ' VB's Or evaluates both reads; when primary energy uses either spec-based route, the
            ' multi-level display and the cost display are switched off, and otherwise the
            ' cost-display box is forced on.
            If _document.Overview.GetValue(DocumentOverviewKeys.一次エネ仕様基準) = "1" Or _document.Overview.GetValue(DocumentOverviewKeys.一次エネ誘導仕様基準) = "1" Then
                _document.TemplateDesign.SetValue(DocumentDesignKeys.第四面_エネルギー消費性能の多段階表示_6段階, False)
                _document.TemplateDesign.SetValue(DocumentDesignKeys.第四面_目安光熱費の表示Chk, False)
                _document.TemplateDesign.SetValue(DocumentDesignKeys.第四面_目安光熱費の表示_希望する, False)
            Else
                _document.TemplateDesign.SetValue(DocumentDesignKeys.第四面_目安光熱費の表示Chk, True)
            End If

            If _document.TemplateDesign.GetValue(DocumentDesignKeys.第四面_エネルギー消費性能の多段階表示_6段階) <> "True" Then
            End If

            ' Compares the stored string with "True"; when the cost display is off, for example
            ' after the spec branch above, 希望しない is checked and both gas choices are cleared.
            If _document.TemplateDesign.GetValue(DocumentDesignKeys.第四面_目安光熱費の表示Chk) <> "True" Then
                _document.TemplateDesign.SetValue(DocumentDesignKeys.第四面_目安光熱費の表示_希望しない, True)
                _document.TemplateDesign.SetValue(DocumentDesignKeys.第四面_ガス設備の選択_都市ガス, False)
                _document.TemplateDesign.SetValue(DocumentDesignKeys.第四面_ガス設備の選択_LPガス, False)
            End If

        End If

        '2019/01/23
        '「ZEHマークに関する事項」を取得する

        '概要書ゼロエネルギー住宅の要件 記載しないの値
        OverviewVal = _document.Overview.GetValue(DocumentOverviewKeys.ゼロエネ_記載しない)
        ' Same "True"/"" mapping as 記載する at the top of the method, applied to the overview's 記載しない
        ' flag.
        Call SetValue(DocumentDesignKeys.第四面_ゼロエネ_記載しない, If(OverviewVal = "1", "True", ""))

        '2019/04/18
        '備考１行目・２行目
        OverviewVal = GetValue(DocumentDesignKeys.第四面_備考1行目2)
        ' The second copy of each remark row is filled from the first only while it is empty, so
        ' later edits to the second copy survive repeated syncs.
        If OverviewVal.Length = 0 Then
            OverviewVal = GetValue(DocumentDesignKeys.第四面_備考1行目)
            Call SetValue(DocumentDesignKeys.第四面_備考1行目2, OverviewVal)
        End If
        ' Same one-time fill for the second remark row.
        OverviewVal = GetValue(DocumentDesignKeys.第四面_備考2行目2)
        If OverviewVal.Length = 0 Then
            OverviewVal = GetValue(DocumentDesignKeys.第四面_備考2行目)
            Call SetValue(DocumentDesignKeys.第四面_備考2行目2, OverviewVal)
        End If
        '2019/04/18 End
    End Sub

    Private Sub SyncBelsApplicationReport5()

    End Sub

#End Region

#Region " SyncDesign for Belsの申請書_第六面 Method"

    ''' <summary>
    ''' 2015/05/22
    ''' 申請書Formのシート同期処理
    ''' </summary>
    Private Sub SyncBelsApplicationForm()
        ' Holds a value read from the properties, not a key.
        Dim DesignKey As String = ""

        '建築物名称
        DesignKey = _document.Properties.SubjectName
        ' Overwritten from SubjectName on every call; SyncBelsApplicationForm1 later reads this
        ' key to decide whether the plate sheet still needs its initial copy.
        Call SetValue(DocumentDesignKeys.申込書_建築物名称, DesignKey)

        'プレート希望する
        If _document.Overview.GetValue(DocumentOverviewKeys.プレート_希望する) = "1" Then
            ' The pair is always written as opposites, so exactly one box is checked; any overview
            ' value other than "1", including empty, selects 希望しない.
            Call SetValue(DocumentDesignKeys.申込書_プレート希望する, True)
            Call SetValue(DocumentDesignKeys.申込書_プレート希望しない, False)
        Else
            Call SetValue(DocumentDesignKeys.申込書_プレート希望する, False)
            Call SetValue(DocumentDesignKeys.申込書_プレート希望しない, True)
        End If
        '燃費通信簿希望する
        If _document.Overview.GetValue(DocumentOverviewKeys.燃費通信簿_希望する) = "1" Then
            ' Same paired-opposites rule for the fuel-cost report choice.
            Call SetValue(DocumentDesignKeys.申込書_燃費通信簿_希望する, True)
            Call SetValue(DocumentDesignKeys.申込書_燃費通信簿_希望しない, False)
        Else
            Call SetValue(DocumentDesignKeys.申込書_燃費通信簿_希望する, False)
            Call SetValue(DocumentDesignKeys.申込書_燃費通信簿_希望しない, True)
        End If

        'チェックのための文字列を入れる
        Call SetValue(DocumentDesignKeys.申込書_2_1チェック文字, True)

        ' Both check-character keys are set True on every call, regardless of any input.
        Call SetValue(DocumentDesignKeys.申込書_2_2チェック文字, True)

    End Sub

    ''' <summary>
    ''' 2016/4/11　ステッカー　各種数量とプレート送付先を申込書からプレートシートへコピー
    ''' 各種資料数量　最初はプレートシートに申込書の値がコピーされる
    ''' その後は別々に変更ができる。
    ''' </summary>
    Private Sub SyncBelsApplicationForm1()

        ' Filled by SyncBelsApplicationForm from SubjectName, so an empty SubjectName leaves it
        ' empty and no copy takes place.
        Dim ValApplication As String = GetValue(DocumentDesignKeys.申込書_建築物名称)
        ' An empty plate-sheet name marks the plate sheet as not yet initialised.
        Dim ValPlate As String = GetValue(DocumentDesignKeys.申込書プレート_建築物名称)

        'プレートシートの名称が空の時かつ、申込書に名称入っている時
        If (ValPlate.Length = 0) AndAlso (ValApplication.Length > 0) Then

            ' Under 新制度2404 the stainless quantities are not copied, and the plate sheet keeps
            ' whatever it already holds for them.
            If Me._document.Properties.ApplicationDtStyle.Equals(ApplicationDtStyle.新制度2404) = False Then
                ValApplication = Me.GetValue(DocumentDesignKeys.申込書_室内用ステンレスＡ６_数量)
                Call Me.SetValue(DocumentDesignKeys.申込書プレート_室内用ステンレスＡ６_数量, ValApplication)

                ValApplication = Me.GetValue(DocumentDesignKeys.申込書_室内用ステンレスＢ６_数量)
                Call Me.SetValue(DocumentDesignKeys.申込書プレート_室内用ステンレスＢ６_数量, ValApplication)

                ValApplication = Me.GetValue(DocumentDesignKeys.申込書_室内用ステンレスＢ５_数量)
                Call Me.SetValue(DocumentDesignKeys.申込書プレート_室内用ステンレスＢ５_数量, ValApplication)
            End If

            ' Each pair copies one quantity value unchanged from the application sheet to the
            ' plate sheet, as a string, with no validation.
            ValApplication = Me.GetValue(DocumentDesignKeys.申込書_室内用アクリルＡ６表_数量)
            Call Me.SetValue(DocumentDesignKeys.申込書プレート_室内用アクリルＡ６表_数量, ValApplication)

            ValApplication = Me.GetValue(DocumentDesignKeys.申込書_室内用アクリルＡ６立_数量)
            Call Me.SetValue(DocumentDesignKeys.申込書プレート_室内用アクリルＡ６立_数量, ValApplication)

            ValApplication = Me.GetValue(DocumentDesignKeys.申込書_室内用アクリルＢ６表_数量)
            Call Me.SetValue(DocumentDesignKeys.申込書プレート_室内用アクリルＢ６表_数量, ValApplication)

            ValApplication = Me.GetValue(DocumentDesignKeys.申込書_室内用アクリルＢ６立_数量)
            Call Me.SetValue(DocumentDesignKeys.申込書プレート_室内用アクリルＢ６立_数量, ValApplication)

            ValApplication = Me.GetValue(DocumentDesignKeys.申込書_室内用アクリルＢ５表_数量)
            Call Me.SetValue(DocumentDesignKeys.申込書プレート_室内用アクリルＢ５表_数量, ValApplication)

            ValApplication = Me.GetValue(DocumentDesignKeys.申込書_室内用アクリルＢ５立_数量)
            Call Me.SetValue(DocumentDesignKeys.申込書プレート_室内用アクリルＢ５立_数量, ValApplication)

            ValApplication = Me.GetValue(DocumentDesignKeys.申込書_屋内用アクリルＡ４表_数量)
            Call Me.SetValue(DocumentDesignKeys.申込書プレート_屋内用アクリルＡ４表_数量, ValApplication)

            ValApplication = Me.GetValue(DocumentDesignKeys.申込書_屋内用アクリルＡ４立_数量)
            Call Me.SetValue(DocumentDesignKeys.申込書プレート_屋内用アクリルＡ４立_数量, ValApplication)

            ValApplication = Me.GetValue(DocumentDesignKeys.申込書_屋内用アクリルＡ３表_数量)
            Call Me.SetValue(DocumentDesignKeys.申込書プレート_屋内用アクリルＡ３表_数量, ValApplication)

            ValApplication = Me.GetValue(DocumentDesignKeys.申込書_屋内用アクリルＡ３立_数量)
            Call Me.SetValue(DocumentDesignKeys.申込書プレート_屋内用アクリルＡ３立_数量, ValApplication)

            ValApplication = Me.GetValue(DocumentDesignKeys.申込書_屋外対応シルバーＡ４_数量)
            Call Me.SetValue(DocumentDesignKeys.申込書プレート_屋外対応シルバーＡ４_数量, ValApplication)

            ValApplication = Me.GetValue(DocumentDesignKeys.申込書_屋外対応シルバーＡ３_数量)
            Call Me.SetValue(DocumentDesignKeys.申込書プレート_屋外対応シルバーＡ３_数量, ValApplication)

            ValApplication = Me.GetValue(DocumentDesignKeys.申込書_屋外対応ホワイトＡ４_数量)
            Call Me.SetValue(DocumentDesignKeys.申込書プレート_屋外対応ホワイトＡ４_数量, ValApplication)

            ValApplication = Me.GetValue(DocumentDesignKeys.申込書_屋外対応ホワイトＡ３_数量)
            Call Me.SetValue(DocumentDesignKeys.申込書プレート_屋外対応ホワイトＡ３_数量, ValApplication)

            ValApplication = Me.GetValue(DocumentDesignKeys.申込書_ステッカーＡ６_数量)
            Call Me.SetValue(DocumentDesignKeys.申込書プレート_ステッカーＡ６_数量, ValApplication)

            ValApplication = Me.GetValue(DocumentDesignKeys.申込書_ステッカーＢ６_数量)
            Call Me.SetValue(DocumentDesignKeys.申込書プレート_ステッカーＢ６_数量, ValApplication)

            ValApplication = Me.GetValue(DocumentDesignKeys.申込書_ステッカーＢ５_数量)
            Call Me.SetValue(DocumentDesignKeys.申込書プレート_ステッカーＢ５_数量, ValApplication)

            ValApplication = Me.GetValue(DocumentDesignKeys.申込書_ステッカー省略版縦長_数量)
            Call Me.SetValue(DocumentDesignKeys.申込書プレート_ステッカー省略版縦長_数量, ValApplication)

            ValApplication = Me.GetValue(DocumentDesignKeys.申込書_ステッカー省略版四角_数量)
            Call Me.SetValue(DocumentDesignKeys.申込書プレート_ステッカー省略版四角_数量, ValApplication)

            ValApplication = Me.GetValue(DocumentDesignKeys.申込書_ステッカー省エネ性能_数量)
            Call Me.SetValue(DocumentDesignKeys.申込書プレート_ステッカー省エネ性能_数量, ValApplication)

            ' Destination choices and the free-text destination are copied in the same way, so the
            ' plate sheet starts with the application's destination.
            ValApplication = Me.GetValue(DocumentDesignKeys.申込書_プレート送付先_申請者)
            Call Me.SetValue(DocumentDesignKeys.申込書プレート_送付先_申請者, ValApplication)

            ValApplication = Me.GetValue(DocumentDesignKeys.申込書_プレート送付先_代理者)
            Call Me.SetValue(DocumentDesignKeys.申込書プレート_送付先_代理者, ValApplication)

            ValApplication = Me.GetValue(DocumentDesignKeys.申込書_プレート送付先_その他)
            Call Me.SetValue(DocumentDesignKeys.申込書プレート_送付先_その他, ValApplication)

            ValApplication = Me.GetValue(DocumentDesignKeys.申込書_プレート送付先_その他直接入力)
            Call Me.SetValue(DocumentDesignKeys.申込書プレート_送付先_その他直接入力, ValApplication)

        End If

        '建築物名称
        ' プレートシートの名称空に戻してしまうかもしれないから
        ValApplication = _document.Properties.SubjectName
        ' The name is written after the copy, so the next call sees a non-empty plate name and
        ' skips the quantity copy; the name itself is refreshed on every call.
        Call SetValue(DocumentDesignKeys.申込書プレート_建築物名称, ValApplication)

    End Sub

    ''' <summary>
    ''' 2016/04/12
    ''' </summary>
    Private Sub SyncBelsApplicationForm2()

        '建築物名称
        Dim DesignKey As String = _document.Properties.SubjectName
        ' Overwritten from SubjectName on every call.
        Call SetValue(DocumentDesignKeys.申込書通信簿_建築物名称, DesignKey)

        '全住戸・特定住戸チェック
        Call SetValue(DocumentDesignKeys.申込書通信簿_全住戸, True)
        ' All-units is always selected and specific-units cleared, replacing any earlier choice on
        ' this sheet.
        Call SetValue(DocumentDesignKeys.申込書通信簿_特定住戸, False)

    End Sub

    ''' <summary>
    ''' 申込書＿参考情報
    ''' </summary>
    Private Sub SyncBelsApplicationForm_Separate()
        ' Holds a value read from the properties, not a key.
        Dim DesignKey As String = ""
        '物件名
        DesignKey = _document.Properties.SubjectName
        ' The reference-information property name is overwritten from SubjectName on every call.
        Call SetValue(DocumentDesignKeys.第四面参考情報_物件名, DesignKey)


    End Sub
#End Region


#End Region

End Class
End Namespace
