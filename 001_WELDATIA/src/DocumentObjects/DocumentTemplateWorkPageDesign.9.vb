' Fills the first and second "design content" pages (設計内容第一面/第二面) by writing string values into
' this document's design keys. The values come from document properties, the application summary,
' overview flags and other design keys (mostly 第四面 entries). Page one always describes a detached
' house, with every other use and category switched off. Page two clears sections according to
' reference flags and copies zero-energy figures from one of four calculation sets. It then maps
' envelope and primary-energy standard choices, with extra steps for 新制度2404. Steps that write the
' same key run in order, so later writes override earlier ones.
Imports System.Windows

Namespace DocumentObjects
    Partial Public Class DocumentTemplateWorkPageDesign
        Inherits SimpleDocumentBase

        '同期設計内容第一面
        Private Sub SyncBelsConstructionReport1()
            ' Scratch holder reused for each copied value; the initial empty string is always
            ' overwritten before it is read.
            Dim value As String = ""

            '建築物の名称
            value = _document.Properties.SubjectName
            SetValue(DocumentDesignKeys.設計内容第一面_建築物の名称, value)
            '設計者
            value = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_設計者_氏名)
            SetValue(DocumentDesignKeys.設計内容第一面_設計者氏名, value)
            '建築物の用途
            SetValue(DocumentDesignKeys.設計内容第一面_建築物の用途_非住宅建築物, Boolean.FalseString)
            SetValue(DocumentDesignKeys.設計内容第一面_建築物の用途_住宅, Boolean.TrueString)
            SetValue(DocumentDesignKeys.設計内容第一面_建築物の用途_複合建築物, Boolean.FalseString)
            '住宅部分
            SetValue(DocumentDesignKeys.設計内容第一面_住宅部分_共同住宅, Boolean.FalseString)
            SetValue(DocumentDesignKeys.設計内容第一面_住宅部分_一戸建ての住宅, Boolean.TrueString)
            '非住宅部分
            SetValue(DocumentDesignKeys.設計内容第一面_非住宅部分_事務所等, Boolean.FalseString)
            SetValue(DocumentDesignKeys.設計内容第一面_非住宅部分_事務所モデル, Boolean.FalseString)
            SetValue(DocumentDesignKeys.設計内容第一面_非住宅部分_ホテル等, Boolean.FalseString)
            SetValue(DocumentDesignKeys.設計内容第一面_非住宅部分_ビジネスホテルモデル, Boolean.FalseString)
            SetValue(DocumentDesignKeys.設計内容第一面_非住宅部分_シティホテルモデル, Boolean.FalseString)
            SetValue(DocumentDesignKeys.設計内容第一面_非住宅部分_病院等, Boolean.FalseString)
            SetValue(DocumentDesignKeys.設計内容第一面_非住宅部分_総合病院モデル, Boolean.FalseString)
            SetValue(DocumentDesignKeys.設計内容第一面_非住宅部分_福祉施設モデル, Boolean.FalseString)
            SetValue(DocumentDesignKeys.設計内容第一面_非住宅部分_クリニックモデル, Boolean.FalseString)
            SetValue(DocumentDesignKeys.設計内容第一面_非住宅部分_百貨店等, Boolean.FalseString)
            SetValue(DocumentDesignKeys.設計内容第一面_非住宅部分_大規模物販モデル, Boolean.FalseString)
            SetValue(DocumentDesignKeys.設計内容第一面_非住宅部分_小規模物販モデル, Boolean.FalseString)
            SetValue(DocumentDesignKeys.設計内容第一面_非住宅部分_学校等, Boolean.FalseString)
            SetValue(DocumentDesignKeys.設計内容第一面_非住宅部分_学校モデル, Boolean.FalseString)
            SetValue(DocumentDesignKeys.設計内容第一面_非住宅部分_大学モデル, Boolean.FalseString)
            SetValue(DocumentDesignKeys.設計内容第一面_非住宅部分_講堂モデル, Boolean.FalseString)
            SetValue(DocumentDesignKeys.設計内容第一面_非住宅部分_飲食店等, Boolean.FalseString)
            SetValue(DocumentDesignKeys.設計内容第一面_非住宅部分_飲食店モデル, Boolean.FalseString)
            SetValue(DocumentDesignKeys.設計内容第一面_非住宅部分_集会所等, Boolean.FalseString)
            SetValue(DocumentDesignKeys.設計内容第一面_非住宅部分_集会所モデル, Boolean.FalseString)
            SetValue(DocumentDesignKeys.設計内容第一面_非住宅部分_工場等, Boolean.FalseString)
            SetValue(DocumentDesignKeys.設計内容第一面_非住宅部分_工場モデル, Boolean.FalseString)
            '評価の範囲
            SetValue(DocumentDesignKeys.設計内容第一面_評価の範囲_一戸建ての住宅, Boolean.TrueString)
            SetValue(DocumentDesignKeys.設計内容第一面_評価の範囲_共同住宅の住戸, Boolean.FalseString)
            SetValue(DocumentDesignKeys.設計内容第一面_評価の範囲_非住宅建築物全体, Boolean.FalseString)
            SetValue(DocumentDesignKeys.設計内容第一面_フロアテナントによる, Boolean.FalseString)
            SetValue(DocumentDesignKeys.設計内容第一面_共同住宅の住棟, Boolean.FalseString)

            '共同住宅計算
            SetValue(DocumentDesignKeys.設計内容第一面_共同住宅の住棟, Boolean.FalseString)
        End Sub

        '同期設計内容第二面
        Private Sub SyncBelsConstructionReport2()
            Dim value As String = ""

            ' The target floor area is copied as stored text from 第四面_対象面積, with no parsing, so
            ' its formatting carries over unchanged.
            value = GetValue(DocumentDesignKeys.第四面_対象面積)
            SetValue(DocumentDesignKeys.設計内容第二面_計算対象床面積, value)
            ' The page-two housing part mirrors page one: only the detached-house box is "True".
            SetValue(DocumentDesignKeys.設計内容第二面_住宅部分_一戸建ての住宅, Boolean.TrueString)
            SetValue(DocumentDesignKeys.設計内容第二面_住宅部分_共同住宅の住戸, Boolean.FalseString)
            SetValue(DocumentDesignKeys.設計内容第二面_住宅部分_別紙による, Boolean.FalseString)

            '仕様基準
            If GetBoolValue(DocumentDesignKeys.フラグ参照_性能基準) = True Then
                ' Runs when フラグ参照_性能基準 is true and blanks every 仕様基準 field with an empty string
                ' rather than "False".
                SetValue(DocumentDesignKeys.設計内容第二面_仕様基準_熱貫流率の基準に適合, "")
                SetValue(DocumentDesignKeys.設計内容第二面_仕様基準_断熱材の熱抵抗値の基準に適合, "")
                SetValue(DocumentDesignKeys.設計内容第二面_仕様基準_開口部比率, "")
                SetValue(DocumentDesignKeys.設計内容第二面_仕様基準_開口部比率選択, "")
                SetValue(DocumentDesignKeys.設計内容第二面_仕様基準_緩和措置あり, "")
                SetValue(DocumentDesignKeys.設計内容第二面_仕様基準_窓の断熱_2_緩和, "")
                SetValue(DocumentDesignKeys.設計内容第二面_仕様基準_窓の日射_4_緩和, "")
            End If

            '性能基準
            If GetBoolValue(DocumentDesignKeys.フラグ参照_仕様基準) = True Then
                ' The four 性能基準 values are blanked only when フラグ参照_仕様基準 and フラグ参照_ゼロエネ相当記載しない are
                ' both true. With フラグ参照_仕様基準 alone they keep their previous values.
                If GetBoolValue(DocumentDesignKeys.フラグ参照_ゼロエネ相当記載しない) = True Then
                    SetValue(DocumentDesignKeys.設計内容第二面_性能基準_外皮平均熱貫流率_設計値, "")
                    SetValue(DocumentDesignKeys.設計内容第二面_性能基準_外皮平均熱貫流率_基準値, "")
                    SetValue(DocumentDesignKeys.設計内容第二面_性能基準_平均日射熱取得率_設計値, "")
                    SetValue(DocumentDesignKeys.設計内容第二面_性能基準_平均日射熱取得率_基準値, "")
                End If
            End If

            'ゼロエネ相当
            If GetBoolValue(DocumentDesignKeys.フラグ参照_ゼロエネ相当記載する) = True Then
                ' Select Case True runs the first Case whose comparison is true, so the order is
                ' H25 without cogeneration, H25 with it, H28, then H28V26. If several are "1",
                ' only the first counts. If none is, nothing is copied and the previous page-two
                ' figures stay.
                Select Case True
                    ' Each match is a plain string comparison with "1", so values such as "True"
                    ' or "01" select nothing.
                    Case _document.Overview.GetValue(DocumentOverviewKeys.ゼロエネ_H25基準コジェネ無) = "1"
                        value = GetValue(DocumentDesignKeys.ゼロエネコジェネ無_再生可能除いた一次エネ消費量)
                        SetValue(DocumentDesignKeys.設計内容第二面_再生可能エネルギーを除いた消費量, value)
                        value = GetValue(DocumentDesignKeys.ゼロエネコジェネ無_一次エネ太陽光除く削減量)
                        SetValue(DocumentDesignKeys.設計内容第二面_再生可能エネルギーを除いた消費削減量, value)
                        value = GetValue(DocumentDesignKeys.ゼロエネコジェネ無_一次エネ太陽光除く削減率)
                        SetValue(DocumentDesignKeys.設計内容第二面_再生可能エネルギーを除いた削減率, value)
                        value = GetValue(DocumentDesignKeys.ゼロエネコジェネ無_再生可能加えた一次エネ消費量)
                        SetValue(DocumentDesignKeys.設計内容第二面_再生可能エネルギーを加えた消費量, value)
                        value = GetValue(DocumentDesignKeys.ゼロエネコジェネ無_一次エネ全体削減量)
                        SetValue(DocumentDesignKeys.設計内容第二面_再生可能エネルギーを加えた消費削減量, value)
                        value = GetValue(DocumentDesignKeys.ゼロエネコジェネ無_一次エネ全体削減率)
                        SetValue(DocumentDesignKeys.設計内容第二面_再生可能エネルギーを加えた削減率, value)
                    Case _document.Overview.GetValue(DocumentOverviewKeys.ゼロエネ_H25基準コジェネ有) = "1"
                        value = GetValue(DocumentDesignKeys.ゼロエネコジェネ有_再生可能除いた一次エネ消費量)
                        SetValue(DocumentDesignKeys.設計内容第二面_再生可能エネルギーを除いた消費量, value)
                        value = GetValue(DocumentDesignKeys.ゼロエネコジェネ有_一次エネ太陽光除く削減量)
                        SetValue(DocumentDesignKeys.設計内容第二面_再生可能エネルギーを除いた消費削減量, value)
                        value = GetValue(DocumentDesignKeys.ゼロエネコジェネ有_一次エネ太陽光除く削減率)
                        SetValue(DocumentDesignKeys.設計内容第二面_再生可能エネルギーを除いた削減率, value)
                        value = GetValue(DocumentDesignKeys.ゼロエネコジェネ有_再生可能加えた一次エネ消費量)
                        SetValue(DocumentDesignKeys.設計内容第二面_再生可能エネルギーを加えた消費量, value)
                        value = GetValue(DocumentDesignKeys.ゼロエネコジェネ有_一次エネ全体削減量)
                        SetValue(DocumentDesignKeys.設計内容第二面_再生可能エネルギーを加えた消費削減量, value)
                        value = GetValue(DocumentDesignKeys.ゼロエネコジェネ有_一次エネ全体削減率)
                        SetValue(DocumentDesignKeys.設計内容第二面_再生可能エネルギーを加えた削減率, value)
                    Case _document.Overview.GetValue(DocumentOverviewKeys.ゼロエネ_H28基準) = "1"
                        value = GetValue(DocumentDesignKeys.ゼロエネH28_再生可能除いた一次エネ消費量)
                        SetValue(DocumentDesignKeys.設計内容第二面_再生可能エネルギーを除いた消費量, value)
                        value = GetValue(DocumentDesignKeys.ゼロエネH28_一次エネ太陽光除く削減量)
                        SetValue(DocumentDesignKeys.設計内容第二面_再生可能エネルギーを除いた消費削減量, value)
                        value = GetValue(DocumentDesignKeys.ゼロエネH28_一次エネ太陽光除く削減率)
                        SetValue(DocumentDesignKeys.設計内容第二面_再生可能エネルギーを除いた削減率, value)
                        value = GetValue(DocumentDesignKeys.ゼロエネH28_再生可能加えた一次エネ消費量)
                        SetValue(DocumentDesignKeys.設計内容第二面_再生可能エネルギーを加えた消費量, value)
                        value = GetValue(DocumentDesignKeys.ゼロエネH28_一次エネ全体削減量)
                        SetValue(DocumentDesignKeys.設計内容第二面_再生可能エネルギーを加えた消費削減量, value)
                        value = GetValue(DocumentDesignKeys.ゼロエネH28_一次エネ全体削減率)
                        SetValue(DocumentDesignKeys.設計内容第二面_再生可能エネルギーを加えた削減率, value)
                        ' Only the two H28 sets also copy UA and ηAC design values and the
                        ' reinforced reference value. These writes replace anything blanked a few
                        ' steps earlier by the フラグ参照_ゼロエネ相当記載しない branch.
                        value = GetValue(DocumentDesignKeys.ゼロエネH28_UA値_設計値)
                        SetValue(DocumentDesignKeys.設計内容第二面_性能基準_外皮平均熱貫流率_設計値, value)
                        value = GetValue(DocumentDesignKeys.ゼロエネH28_ηAC値_設計値)
                        SetValue(DocumentDesignKeys.設計内容第二面_性能基準_平均日射熱取得率_設計値, value)
                        value = GetValue(DocumentDesignKeys.ゼロエネH28_UA値_強化基準値)
                        SetValue(DocumentDesignKeys.設計内容第二面_強化基準値, value)
                    Case _document.Overview.GetValue(DocumentOverviewKeys.ゼロエネ_H28V26基準) = "1"
                        value = GetValue(DocumentDesignKeys.ゼロエネH28V26_再生可能除いた一次エネ消費量)
                        SetValue(DocumentDesignKeys.設計内容第二面_再生可能エネルギーを除いた消費量, value)
                        value = GetValue(DocumentDesignKeys.ゼロエネH28V26_一次エネ太陽光除く削減量)
                        SetValue(DocumentDesignKeys.設計内容第二面_再生可能エネルギーを除いた消費削減量, value)
                        value = GetValue(DocumentDesignKeys.ゼロエネH28V26_一次エネ太陽光除く削減率)
                        SetValue(DocumentDesignKeys.設計内容第二面_再生可能エネルギーを除いた削減率, value)
                        value = GetValue(DocumentDesignKeys.ゼロエネH28V26_再生可能加えた一次エネ消費量)
                        SetValue(DocumentDesignKeys.設計内容第二面_再生可能エネルギーを加えた消費量, value)
                        value = GetValue(DocumentDesignKeys.ゼロエネH28V26_一次エネ全体削減量)
                        SetValue(DocumentDesignKeys.設計内容第二面_再生可能エネルギーを加えた消費削減量, value)
                        value = GetValue(DocumentDesignKeys.ゼロエネH28V26_一次エネ全体削減率)
                        SetValue(DocumentDesignKeys.設計内容第二面_再生可能エネルギーを加えた削減率, value)
                        value = GetValue(DocumentDesignKeys.ゼロエネH28V26_UA値_設計値)
                        SetValue(DocumentDesignKeys.設計内容第二面_性能基準_外皮平均熱貫流率_設計値, value)
                        value = GetValue(DocumentDesignKeys.ゼロエネH28V26_ηAC値_設計値)
                        SetValue(DocumentDesignKeys.設計内容第二面_性能基準_平均日射熱取得率_設計値, value)
                        value = GetValue(DocumentDesignKeys.ゼロエネH28V26_UA値_強化基準値)
                        SetValue(DocumentDesignKeys.設計内容第二面_強化基準値, value)
                End Select

            End If

            ' Runs after the copy above. If both 記載する and 記載しない flags are true, the copied
            ' consumption figures end up blank. The UA and ηAC design values written by the H28
            ' branches are not cleared here.
            If GetBoolValue(DocumentDesignKeys.フラグ参照_ゼロエネ相当記載しない) = True Then
                SetValue(DocumentDesignKeys.設計内容第二面_再生可能エネルギーを除いた消費量, "")
                SetValue(DocumentDesignKeys.設計内容第二面_再生可能エネルギーを除いた消費削減量, "")
                SetValue(DocumentDesignKeys.設計内容第二面_再生可能エネルギーを除いた削減率, "")
                SetValue(DocumentDesignKeys.設計内容第二面_再生可能エネルギーを加えた消費量, "")
                SetValue(DocumentDesignKeys.設計内容第二面_再生可能エネルギーを加えた消費削減量, "")
                SetValue(DocumentDesignKeys.設計内容第二面_再生可能エネルギーを加えた削減率, "")
                SetValue(DocumentDesignKeys.設計内容第二面_ゼロエネ相当_記載図書_計算書, "")
                SetValue(DocumentDesignKeys.設計内容第二面_ゼロエネ相当_記載図書_上記以外_チェック, "")
                SetValue(DocumentDesignKeys.設計内容第二面_ゼロエネ相当_記載図書_上記以外入力, "")
                SetValue(DocumentDesignKeys.設計内容第二面_強化基準値, "")
            End If

            ' The 旧基準 style only sets the two calculation-sheet boxes. Every other style runs the
            ' detailed standard mapping below.
            Select Case _document.Properties.ApplicationDtStyle

                Case ApplicationDtStyle.旧基準

                    value = ""
                    ' The first true 第四面 zero-energy flag picks a code ("1", "2", "3" or "5"), but
                    ' only whether the code is empty is used afterwards. For example, with only
                    ' ZEH_Nearly true the code is "3", so both fields below become "True". With
                    ' none true, both become "False".
                    Select Case True

                        Case GetBoolValue(DocumentDesignKeys.第四面_ゼロエネ_記載する) = True
                            value = "1"
                        Case GetBoolValue(DocumentDesignKeys.第四面_ゼロエネ_ZEH) = True
                            value = "2"
                        Case GetBoolValue(DocumentDesignKeys.第四面_ゼロエネ_ZEH_Nearly) = True
                            value = "3"
                        Case GetBoolValue(DocumentDesignKeys.第四面_ゼロエネ_ZEH_Oriented) = True
                            value = "5"
                    End Select

                    SetValue(DocumentDesignKeys.設計内容第二面_計算書による, If(value = "", False.ToString, True.ToString))
                    SetValue(DocumentDesignKeys.設計内容第二面_ゼロエネ相当_記載図書_計算書, If(value = "", False.ToString, True.ToString))

                Case Else

                    ' Envelope standard precedence: 性能基準 wins if set; otherwise 仕様基準 or 誘導仕様基準
                    ' selects the specification box. With no flag set it falls back to 性能基準. Each
                    ' branch writes both boxes, so exactly one holds "True" and the other is
                    ' emptied.
                    Select Case True
                        Case GetBoolValue(DocumentDesignKeys.第四面_外皮性能住宅_性能基準) = True
                            SetValue(DocumentDesignKeys.設計内容第二面_性能基準Chk, True.ToString)
                            SetValue(DocumentDesignKeys.設計内容第二面_仕様基準Chk, "")
                        Case GetBoolValue(DocumentDesignKeys.第四面_外皮性能住宅_仕様基準) = True, _
                            GetBoolValue(DocumentDesignKeys.第四面_外皮性能住宅_誘導仕様基準) = True
                            SetValue(DocumentDesignKeys.設計内容第二面_仕様基準Chk, True.ToString)
                            SetValue(DocumentDesignKeys.設計内容第二面_性能基準Chk, "")
                        Case Else
                            SetValue(DocumentDesignKeys.設計内容第二面_性能基準Chk, True.ToString)
                            SetValue(DocumentDesignKeys.設計内容第二面_仕様基準Chk, "")
                    End Select

                    ' Primary-energy standard uses the same precedence. The 性能基準 branch and the
                    ' fallback set the same "出力票による" boxes to "True".
                    Select Case True
                        Case GetBoolValue(DocumentDesignKeys.第四面_一次エネルギー消費量_性能基準) = True
                            SetValue(DocumentDesignKeys.設計内容第二面_一次エネ性能基準Chk, True.ToString)
                            SetValue(DocumentDesignKeys.設計内容第二面_一次エネ仕様基準Chk, "")
                            SetValue(DocumentDesignKeys.設計内容第二面_計算対象床面積_出力票による, True.ToString)
                            SetValue(DocumentDesignKeys.設計内容第二面_計算結果等_出力票による, True.ToString)
                            SetValue(DocumentDesignKeys.設計内容第二面_暖房方式_出力票による, True.ToString)
                            SetValue(DocumentDesignKeys.設計内容第二面_冷房方式_出力票による, True.ToString)
                            SetValue(DocumentDesignKeys.設計内容第二面_換気設備方式_出力票による, True.ToString)
                            SetValue(DocumentDesignKeys.設計内容第二面_給湯設備_出力票による, True.ToString)
                            SetValue(DocumentDesignKeys.設計内容第二面_照明設備_出力票による, True.ToString)
                            SetValue(DocumentDesignKeys.設計内容第二面_太陽光発電の使用について_出力票による, True.ToString)
                            SetValue(DocumentDesignKeys.設計内容第二面_ｺｰｼﾞｪﾈﾚｰｼｮﾝの使用について_出力票による, True.ToString)
                        ' A comma-separated Case matches when either expression is true.
                        Case GetBoolValue(DocumentDesignKeys.第四面_一次エネルギー消費量_仕様基準) = True, _
                            GetBoolValue(DocumentDesignKeys.第四面_一次エネルギー消費量_誘導仕様基準) = True
                            SetValue(DocumentDesignKeys.設計内容第二面_一次エネ仕様基準Chk, True.ToString)
                            SetValue(DocumentDesignKeys.設計内容第二面_一次エネ性能基準Chk, "")
                            ' These two boxes reflect which specification flag is actually set, so
                            ' both can read "True" when both 第四面 flags are on. The "出力票による" boxes
                            ' are not written in this branch, so any earlier values stay.
                            SetValue(DocumentDesignKeys.設計内容第二面_計算結果等_仕様基準, GetBoolValue(DocumentDesignKeys.第四面_一次エネルギー消費量_仕様基準).ToString)
                            SetValue(DocumentDesignKeys.設計内容第二面_計算結果等_誘導仕様基準, GetBoolValue(DocumentDesignKeys.第四面_一次エネルギー消費量_誘導仕様基準).ToString)
                            SetValue(DocumentDesignKeys.設計内容第二面_暖房方式_上記以外_仕様基準, True.ToString)
                            SetValue(DocumentDesignKeys.設計内容第二面_冷房方式_上記以外_仕様基準, True.ToString)
                            SetValue(DocumentDesignKeys.設計内容第二面_換気設備方式_上記以外_仕様基準, True.ToString)
                            SetValue(DocumentDesignKeys.設計内容第二面_給湯設備_上記以外_仕様基準, True.ToString)
                            SetValue(DocumentDesignKeys.設計内容第二面_照明設備_上記以外_仕様基準, True.ToString)
                        Case Else
                            SetValue(DocumentDesignKeys.設計内容第二面_一次エネ性能基準Chk, True.ToString)
                            SetValue(DocumentDesignKeys.設計内容第二面_一次エネ仕様基準Chk, "")
                            SetValue(DocumentDesignKeys.設計内容第二面_計算対象床面積_出力票による, True.ToString)
                            SetValue(DocumentDesignKeys.設計内容第二面_計算結果等_出力票による, True.ToString)
                            SetValue(DocumentDesignKeys.設計内容第二面_暖房方式_出力票による, True.ToString)
                            SetValue(DocumentDesignKeys.設計内容第二面_冷房方式_出力票による, True.ToString)
                            SetValue(DocumentDesignKeys.設計内容第二面_換気設備方式_出力票による, True.ToString)
                            SetValue(DocumentDesignKeys.設計内容第二面_給湯設備_出力票による, True.ToString)
                            SetValue(DocumentDesignKeys.設計内容第二面_照明設備_出力票による, True.ToString)
                            SetValue(DocumentDesignKeys.設計内容第二面_太陽光発電の使用について_出力票による, True.ToString)
                            SetValue(DocumentDesignKeys.設計内容第二面_ｺｰｼﾞｪﾈﾚｰｼｮﾝの使用について_出力票による, True.ToString)
                            ' In this fallback the 第四面 primary-energy flags are all false, so the
                            ' selection writes a few lines below also produce "False" for these
                            ' keys.
                            SetValue(DocumentDesignKeys.設計内容第二面_基準の選択_一次エネ仕様基準, False.ToString)
                            SetValue(DocumentDesignKeys.設計内容第二面_基準の選択_一次エネ誘導仕様基準, False.ToString)
                    End Select

                    ' The selection boxes copy the three 第四面 envelope flags directly, independent
                    ' of the precedence above. For example, if 性能 and 仕様 are both true, both
                    ' selection boxes are "True" while only 性能基準Chk is set.
                    SetValue(DocumentDesignKeys.設計内容第二面_基準の選択_性能基準, GetBoolValue(DocumentDesignKeys.第四面_外皮性能住宅_性能基準).ToString)
                    SetValue(DocumentDesignKeys.設計内容第二面_基準の選択_仕様基準, GetBoolValue(DocumentDesignKeys.第四面_外皮性能住宅_仕様基準).ToString)
                    SetValue(DocumentDesignKeys.設計内容第二面_基準の選択_誘導仕様基準, GetBoolValue(DocumentDesignKeys.第四面_外皮性能住宅_誘導仕様基準).ToString)


                    SetValue(DocumentDesignKeys.設計内容第二面_基準の選択_一次エネ性能基準, GetBoolValue(DocumentDesignKeys.第四面_一次エネルギー消費量_性能基準).ToString)
                    SetValue(DocumentDesignKeys.設計内容第二面_基準の選択_一次エネ仕様基準, GetBoolValue(DocumentDesignKeys.第四面_一次エネルギー消費量_仕様基準).ToString)
                    SetValue(DocumentDesignKeys.設計内容第二面_基準の選択_一次エネ誘導仕様基準, GetBoolValue(DocumentDesignKeys.第四面_一次エネルギー消費量_誘導仕様基準).ToString)


                    ' A Boolean is passed here instead of a string. It is True only when the
                    ' overview 全量売電 value equals "1".
                    SetValue(DocumentDesignKeys.設計内容第二面_全量売電, If(_document.Overview.GetValue(DocumentOverviewKeys.ゼロエネ_全量売電) = "1", True, False))
                    ' 計算書による becomes true only when primary energy is 性能基準 or 上記以外 and the
                    ' overview H28V33 flag is "1". Any other combination writes "False".
                    Dim falgCalculationBook As Boolean = False
                    If GetBoolValue(DocumentDesignKeys.第四面_一次エネルギー消費量_性能基準) = True OrElse GetBoolValue(DocumentDesignKeys.第四面_一次エネルギー消費量_上記以外) Then
                        falgCalculationBook = If(_document.Overview.GetValue(DocumentOverviewKeys.ゼロエネ_H28V33基準) = "1", True, False)
                    Else
                        falgCalculationBook = False
                    End If
                    SetValue(DocumentDesignKeys.設計内容第二面_計算書による, falgCalculationBook.ToString)

                    ' The extra steps run only for 新制度2404 and can overwrite 計算書による set just
                    ' above.
                    If _document.Properties.ApplicationDtStyle = ApplicationDtStyle.新制度2404 Then
                        '温熱環境区分
                        value = _document.Overview.GetValue(DocumentOverviewKeys.温熱環境地域区分)
                        ' Keeps only the first character of the region classification. The empty
                        ' check avoids Substring(0, 1) throwing on an empty string. A Nothing
                        ' value also compares equal to "" in Visual Basic, so it yields "".
                        value = If(value <> "", value.Substring(0, 1), "")
                        SetValue(DocumentDesignKeys.設計内容第二面_地域区分_地域, value)

                        'チェック
                        falgCalculationBook = False
                        ' falgCalculationBook is reset and reused as the 誘導仕様基準 flag. It becomes
                        ' true only when primary energy is 誘導仕様基準 and ZEH_Oriented is set. That
                        ' case also forces 計算書による to "False", replacing the earlier result.
                        If GetBoolValue(DocumentDesignKeys.第四面_一次エネルギー消費量_誘導仕様基準) = True AndAlso GetBoolValue(DocumentDesignKeys.第四面_ゼロエネ_ZEH_Oriented) = True Then
                            falgCalculationBook = True
                            SetValue(DocumentDesignKeys.設計内容第二面_計算書による, False.ToString)
                        End If
                        SetValue(DocumentDesignKeys.設計内容第二面_誘導仕様基準, falgCalculationBook.ToString)

                        ' And does not short-circuit, so both overview values are always read.
                        ' Each box is True only when both compared values equal "1".
                        SetValue(DocumentDesignKeys.設計内容第二面_一次エネ外皮基準_性能基準, If(_document.Overview.GetValue(DocumentOverviewKeys.一次エネ性能基準) = "1" And _document.Overview.GetValue(DocumentOverviewKeys.性能基準) = "1", True, False))
                        SetValue(DocumentDesignKeys.設計内容第二面_一次エネ外皮基準_誘導仕様基準, If(_document.Overview.GetValue(DocumentOverviewKeys.一次エネ性能基準) = "1" And _document.Overview.GetValue(DocumentOverviewKeys.誘導仕様基準) = "1", True, False))

                    End If
            End Select

        End Sub
    End Class
End Namespace
