' Validates the application data held by the given root, running one fixed sequence of checks over
' values read from the active document's TemplateDesign by their DocumentDesignKeys keys.
' ChkDataValues keeps the root in _root and appends a message for each failed check, so later
' checks still run after an earlier one fails. It also rewrites Properties.ApplyDateDesign from
' the first-page application date. An exception from any read or conversion skips the remaining
' checks and adds its own message. One message box then shows everything collected, and the result
' is True only when nothing was collected.
Imports System.Xml.Serialization
Imports System.Windows.Forms.VisualStyles.VisualStyleElement

Imports WELDATIA
Imports DocumentObjects
Imports Belsara.Utilitys

Public Class clsValueCheck
    ''' <summary>
    ''' Set from the argument on each call to ChkDataValues and read by every check in it; it still
    ''' holds the last root passed after the call returns.
    ''' </summary>
    Private _root As Root
    '********************************************************************************
    ' 機能     : 申請データファイルに読込んだデータの妥当性をチェックする
    '********************************************************************************

    Public Function ChkDataValues(ByVal root As WELDATIA.Root) As Boolean
        ' Stays False unless every check finishes without adding a message; the Catch path also
        ' leaves it False.
        Dim bRes As Boolean = False

        ' Collects every failure message. Each append adds vbCrLf only between messages, so the
        ' text never begins or ends with a line break.
        Dim strMsg As String = String.Empty
        Dim stCalDate As String
        Try
            'ルートの設定
            _root = root
            Dim wCheck As String = String.Empty
            ' Picks which application date to check: the 第一面一名 key when IsModifiedBELS is False,
            ' the 変更第一面一名 key otherwise. Both branches apply the same cut-off and message, and
            ' wCheck keeps the chosen date for the formatting step below.
            If _root.ActiveDocument.Properties.IsModifiedBELS = False Then
                wCheck = _root.ActiveDocument.TemplateDesign.GetValue(DocumentDesignKeys.第一面一名_申請日)
                If wCheck.Length > 0 Then
                    ' CDate throws on text that is not a date, which jumps to the Catch and
                    ' returns False with the exception's message before any later check runs.
                    If CDate(wCheck) < CDate("2024/04/01") Then
                        ' Assigned rather than appended because no earlier check can have added a
                        ' message; a check moved above this one would need the append form used
                        ' further down.
                        strMsg = "・申請書第一面　申請日が2024年4月1日より前の日付になっています。申請日を確認してください"
                    End If
                End If
            Else
                wCheck = _root.ActiveDocument.TemplateDesign.GetValue(DocumentDesignKeys.変更第一面一名_申請日)
                If wCheck.Length > 0 Then
                    If CDate(wCheck) < CDate("2024/04/01") Then
                        strMsg = "・申請書第一面　申請日が2024年4月1日より前の日付になっています。申請日を確認してください"
                    End If
                End If
            End If

            '第一面申請日フォーマット対応
            If wCheck.Length > 0 AndAlso IsDate(wCheck) Then
                stCalDate = ""
                ' The inner Try keeps a formatting failure from aborting validation; in that case
                ' ApplyDateDesign is set to an empty string.
                Try
                    stCalDate = Format(CDate(wCheck), WELDATIAConstants.CalenderFormatString(_root.ActiveDocument.Properties.IsWarekiDate))
                Catch ex As Exception
                    stCalDate = ""
                End Try
                _root.ActiveDocument.Properties.ApplyDateDesign = stCalDate
            End If


            '******************************************
            '不動産ID
            '******************************************
            wCheck = _root.ActiveDocument.TemplateDesign.GetValue(DocumentDesignKeys.第三面_不動産ID不動産番号13桁)
            ' The two parts are joined with the hyphen before measuring, so the hyphen is measured
            ' along with both parts.
            wCheck &= "-"
            wCheck &= _root.ActiveDocument.TemplateDesign.GetValue(DocumentDesignKeys.第三面_不動産ID特定コード4桁)
            If WELDATIAConstants.LenB(wCheck) > 18 Then
                strMsg = If(strMsg.Length > 0, strMsg & vbCrLf, strMsg) & "・申請書第三面　不動産IDの記載が異常です。確認してください(最大18文字) 不動産ID =「不動産番号(13桁)-特定コード(4桁)」"
            End If

            wCheck = _root.ActiveDocument.TemplateDesign.GetValue(DocumentDesignKeys.第三面_新築竣工時期_年)
            ' Only the length is checked, so the new-construction year is required. Empty or
            ' shorter text fails, while any text of four or more characters passes, digits or not.
            If wCheck.Length < 4 Then
                strMsg = If(strMsg.Length > 0, strMsg & vbCrLf, strMsg) & "・申請書第三面　9.新築竣工時期(年)の記載が異常です。確認してください(西暦4桁)"
            End If

            wCheck = _root.ActiveDocument.TemplateDesign.GetValue(DocumentDesignKeys.第三面_新築竣工時期_月)
            ' The new-construction month is required: empty text fails at the Else. CInt turns
            ' "03" into 3, which passes, and "13" fails. Text that is not a number, or is too
            ' large for Integer, throws and ends all remaining checks through the Catch.
            If wCheck.Length > 0 Then
                Dim intNum As Integer = CInt(wCheck)
                If intNum < 1 OrElse intNum > 12 Then
                    strMsg = If(strMsg.Length > 0, strMsg & vbCrLf, strMsg) & "・申請書第三面　9.新築竣工時期(月)の記載が異常です。確認してください(01～12月)"
                End If
            Else
                strMsg = If(strMsg.Length > 0, strMsg & vbCrLf, strMsg) & "・申請書第三面　9.新築竣工時期(月)の記載が異常です。確認してください(01～12月)"
            End If

            wCheck = _root.ActiveDocument.TemplateDesign.GetValue(DocumentDesignKeys.第三面_新築竣工時期_期間)
            ' An empty period fails; the same value then decides whether a day is needed.
            If wCheck = "" Then
                strMsg = If(strMsg.Length > 0, strMsg & vbCrLf, strMsg) & "・申請書第三面　9.建築物の新築の竣工時期_期間(日,上旬,中旬,下旬)は必ず選択してください"
            End If

            ' Only the period "日" requires a day; the other periods need none. The day is checked
            ' for presence only, not for the 1 to 31 range its message names.
            If wCheck = "日" Then
                wCheck = _root.ActiveDocument.TemplateDesign.GetValue(DocumentDesignKeys.第三面_新築竣工時期_日)
                If wCheck.Length = 0 Then
                    strMsg = If(strMsg.Length > 0, strMsg & vbCrLf, strMsg) & "・申請書第三面　9.新築竣工時期(日)の記載が異常です。確認してください(1日～31日)"
                End If
            End If

            wCheck = _root.ActiveDocument.TemplateDesign.GetValue(DocumentDesignKeys.第三面_改修竣工時期_年)
            ' Unlike the new-construction fields, the renovation year and month are optional and
            ' are checked only when filled in. The month uses the same CInt conversion and throws
            ' the same way on non-numeric text.
            If wCheck.Length > 0 Then
                If wCheck.Length < 4 Then
                    strMsg = If(strMsg.Length > 0, strMsg & vbCrLf, strMsg) & "・申請書第三面　10.改修竣工時期(年)の記載が異常です。確認してください(西暦4桁)"
                End If
            End If

            wCheck = _root.ActiveDocument.TemplateDesign.GetValue(DocumentDesignKeys.第三面_改修竣工時期_月)
            If wCheck.Length > 0 Then
                Dim intNum As Integer = CInt(wCheck)
                If intNum < 1 OrElse intNum > 12 Then
                    strMsg = If(strMsg.Length > 0, strMsg & vbCrLf, strMsg) & "・申請書第三面　10.改修竣工時期(月)の記載が異常です。確認してください(01～12月)"
                End If
            End If

            wCheck = _root.ActiveDocument.TemplateDesign.GetValue(DocumentDesignKeys.第三面_改修竣工時期_期間)
            ' With period "日", a day is required only when the renovation year or month is filled
            ' in, because joining them gives non-empty text if either has a value. Period "日" with
            ' both empty needs no day.
            If wCheck = "日" Then
                wCheck = _root.ActiveDocument.TemplateDesign.GetValue(DocumentDesignKeys.第三面_改修竣工時期_年)
                wCheck &= _root.ActiveDocument.TemplateDesign.GetValue(DocumentDesignKeys.第三面_改修竣工時期_月)
                If wCheck.Length > 0 Then
                    wCheck = _root.ActiveDocument.TemplateDesign.GetValue(DocumentDesignKeys.第三面_改修竣工時期_日)
                    If wCheck.Length = 0 Then
                        strMsg = If(strMsg.Length > 0, strMsg & vbCrLf, strMsg) & "・申請書第三面　10.改修竣工時期(日)の記載が異常です。確認してください(1日～31日)"
                    End If
                End If
            End If

            '****************************************************************************************
            '第3面

            '行きを組み立て
            wCheck = _root.ActiveDocument.TemplateDesign.GetValue(DocumentDesignKeys.第三面_備考1行目)
            ' The three remark lines are joined with commas, dropping only leading empty lines.
            ' "", "A", "B" gives "A,B", while "A", "", "B" gives "A,,B" and "A", "", "" gives
            ' "A,,". The commas count toward the 400 limit.
            If wCheck.Length = 0 Then
                wCheck = _root.ActiveDocument.TemplateDesign.GetValue(DocumentDesignKeys.第三面_備考2行目)
            Else
                wCheck &= "," & _root.ActiveDocument.TemplateDesign.GetValue(DocumentDesignKeys.第三面_備考2行目)
            End If
            If wCheck.Length = 0 Then
                wCheck = _root.ActiveDocument.TemplateDesign.GetValue(DocumentDesignKeys.第三面_備考3行目)
            Else
                wCheck &= "," & _root.ActiveDocument.TemplateDesign.GetValue(DocumentDesignKeys.第三面_備考3行目)
            End If

            If WELDATIAConstants.LenB(wCheck) > 400 Then
                strMsg = If(strMsg.Length > 0, strMsg & vbCrLf, strMsg) & "・申請書第三面　12.備考の記載が異常です。確認してください(最大400バイト)"
            End If

            '****************************************************************************************
            '第4面

            '再エネ設備の有無：必須チェック
            Select Case True
                ' Select Case True runs the first Case whose expression is True. The empty Cases
                ' mean a choice was made, and only Case Else reports. Ticking both boxes also
                ' passes, since nothing checks that they exclude each other.
                Case _root.ActiveDocument.TemplateDesign.GetBoolValue(DocumentDesignKeys.第四面_再エネ設備の有無_有) = True
                Case _root.ActiveDocument.TemplateDesign.GetBoolValue(DocumentDesignKeys.第四面_再エネ設備の有無_無) = True
                Case Else
                    strMsg = If(strMsg.Length > 0, strMsg & vbCrLf, strMsg) & "・申請書第四面　再エネ設備の有無は、「有」「無」どちらかのチェックが必須となります"
            End Select

            '再エネ設備の有無「有」の場合
            If _root.ActiveDocument.TemplateDesign.GetBoolValue(DocumentDesignKeys.第四面_再エネ設備の有無_有) Then
                '再エネ設備の種類：必須チェック
                Select Case True
                    ' Reached only when 有 is ticked. At least one of the four types must be
                    ' ticked, and several may be.
                    Case _root.ActiveDocument.TemplateDesign.GetBoolValue(DocumentDesignKeys.第四面_再エネ設備の種類_太陽光発電設備) = True
                    Case _root.ActiveDocument.TemplateDesign.GetBoolValue(DocumentDesignKeys.第四面_再エネ設備の種類_太陽熱利用設備) = True
                    Case _root.ActiveDocument.TemplateDesign.GetBoolValue(DocumentDesignKeys.第四面_再エネ設備の種類_その他) = True
                    Case _root.ActiveDocument.TemplateDesign.GetBoolValue(DocumentDesignKeys.第四面_再エネ設備の種類_木質燃料ストーブ) = True
                    Case Else
                        strMsg = If(strMsg.Length > 0, strMsg & vbCrLf, strMsg) & "・申請書第四面　再エネ設備の有無「有」の場合、「太陽光発電設備」「太陽熱利用設備」「木質燃料ストーブ」「その他」いずれかのチェックが必須となります"
                End Select

                '再エネ設備の種類：その他の文字数
                wCheck = _root.ActiveDocument.TemplateDesign.GetValue(DocumentDesignKeys.第四面_再エネ設備の種類_その他_入力)
                ' Len counts characters, unlike the LenB measure used for the ID and remarks. The
                ' other-type text is limited even when その他 is not ticked.
                If Len(wCheck) > 18 Then
                    strMsg = If(strMsg.Length > 0, strMsg & vbCrLf, strMsg) & "・申請書第四面　再エネ設備の種類：その他の値が異常です。確認してください(最大18文字)"
                End If

                '再エネ設備の容量の表示：必須チェック
                Select Case True
                    Case _root.ActiveDocument.TemplateDesign.GetBoolValue(DocumentDesignKeys.第四面_再エネ設備の容量の表示_Yes) = True
                    Case _root.ActiveDocument.TemplateDesign.GetBoolValue(DocumentDesignKeys.第四面_再エネ設備の容量の表示_No) = True
                    Case Else
                        strMsg = If(strMsg.Length > 0, strMsg & vbCrLf, strMsg) & "・申請書第四面　再エネ設備の有無「有」の場合、「再エネ設備の容量の表示」は、「希望する」「希望しない」どちらかのチェックが必須となります"
                End Select

                '再エネ設備の容量の表示を希望する場合
                If _root.ActiveDocument.TemplateDesign.GetBoolValue(DocumentDesignKeys.第四面_再エネ設備の容量の表示_Yes) Then
                    ' Empty and over-19 are separate Ifs but cannot both apply, so at most one
                    ' capacity message is added.
                    wCheck = _root.ActiveDocument.TemplateDesign.GetValue(DocumentDesignKeys.第四面_再エネ設備の容量)

                    ' 必須チェック
                    If Len(wCheck) = 0 Then
                        strMsg = If(strMsg.Length > 0, strMsg & vbCrLf, strMsg) & "・申請書第四面　再エネ設備の容量の表示を希望する場合は、再エネ設備の容量の値は必須です。確認してください"
                    End If

                    ' 文字数
                    If Len(wCheck) > 19 Then
                        strMsg = If(strMsg.Length > 0, strMsg & vbCrLf, strMsg) & "・申請書第四面　再エネ設備の容量の値が異常です。確認してください(最大19文字)"
                    End If
                End If
            End If

            'エネルギー消費性能の多段階表示：必須チェック
            Select Case True
                Case _root.ActiveDocument.TemplateDesign.GetBoolValue(DocumentDesignKeys.第四面_エネルギー消費性能の多段階表示_4段階) = True
                Case _root.ActiveDocument.TemplateDesign.GetBoolValue(DocumentDesignKeys.第四面_エネルギー消費性能の多段階表示_6段階) = True
                Case Else
                    strMsg = If(strMsg.Length > 0, strMsg & vbCrLf, strMsg) & "・申請書第四面　エネルギー消費性能の多段階表示は、「4段階表示」「6段階表示」どちらかのチェックが必須となります"
            End Select

            '二次エネルギー消費量等に関する項目以外の情報：必須チェック
            Select Case True
                Case _root.ActiveDocument.TemplateDesign.GetBoolValue(DocumentDesignKeys.第四面_二次エネルギー消費量等に関する項目以外の情報_記載しない) = True
                Case _root.ActiveDocument.TemplateDesign.GetBoolValue(DocumentDesignKeys.第四面_二次エネルギー消費量等に関する項目以外の情報_別紙による) = True
                Case Else
                    strMsg = If(strMsg.Length > 0, strMsg & vbCrLf, strMsg) & "・申請書第四面　二次エネルギー消費量等に関する項目以外の情報は、「記載しない」「別紙による」どちらかのチェックが必須となります"
            End Select

            '目安光熱費の表示：必須チェック
            '目安光熱費の表示を希望する場合
            Select Case True
                ' Cases are tried in order, so with both 希望する and 希望しない ticked the 希望する branch
                ' runs. The stove box is read here regardless of the 有/無 choice. When it is ticked
                ' the display request is refused and the gas choice is not checked; otherwise a
                ' gas choice is required.
                Case _root.ActiveDocument.TemplateDesign.GetBoolValue(DocumentDesignKeys.第四面_目安光熱費の表示_希望する) = True
                    If _root.ActiveDocument.TemplateDesign.GetBoolValue(DocumentDesignKeys.第四面_再エネ設備の種類_木質燃料ストーブ) Then
                        strMsg = If(strMsg.Length > 0, strMsg & vbCrLf, strMsg) & "・再エネ利用設備で木質燃料ストーブが選択されている場合は、目安光熱費が表示できないため、目安光熱費の表示を「希望しない」にチェックしてください。"
                    Else
                        'ガス設備: 必須チェック
                        Select Case True
                            Case _root.ActiveDocument.TemplateDesign.GetBoolValue(DocumentDesignKeys.第四面_ガス設備の選択_都市ガス) = True
                            Case _root.ActiveDocument.TemplateDesign.GetBoolValue(DocumentDesignKeys.第四面_ガス設備の選択_LPガス) = True
                            Case Else
                                strMsg = If(strMsg.Length > 0, strMsg & vbCrLf, strMsg) & "・申請書第四面　ガス設備の選択は、「都市ガス」「液化石油ガス（LPガス）」どちらかのチェックが必須となります"
                        End Select
                    End If
                Case _root.ActiveDocument.TemplateDesign.GetBoolValue(DocumentDesignKeys.第四面_目安光熱費の表示_希望しない) = True
                Case Else
                    strMsg = If(strMsg.Length > 0, strMsg & vbCrLf, strMsg) & "・申請書第四面　目安光熱費の表示は、「希望する」「希望しない」どちらかのチェックが必須となります"
            End Select

            '-----------------------------------------------------
            '　申込書：申請日必須チェック（併願）
            '-----------------------------------------------------
            Dim strMes As String = ""
            ' Each ticked 併願 box requires its own application date; only presence is checked, not
            ' the date's value.
            If _root.ActiveDocument.TemplateDesign.GetBoolValue(DocumentDesignKeys.申込書_併願_省エネ適判) = "1" Then
                If _root.ActiveDocument.TemplateDesign.GetValue(DocumentDesignKeys.申込書_併願_省エネ適判申請日).Length = 0 Then
                    strMsg = If(strMsg.Length > 0, strMsg & vbCrLf, strMsg) & "・申込書　省エネ適判の併願のチェックがありますが申請日が入力されていません"
                End If
            End If
            If _root.ActiveDocument.TemplateDesign.GetBoolValue(DocumentDesignKeys.申込書_併願_住宅性能評価) = "1" Then
                If _root.ActiveDocument.TemplateDesign.GetValue(DocumentDesignKeys.申込書_併願_住宅性能評価申請日).Length = 0 Then
                    strMsg = If(strMsg.Length > 0, strMsg & vbCrLf, strMsg) & "・申込書　住宅性能評価の併願のチェックがありますが申請日が入力されていません"
                End If
            End If
            If _root.ActiveDocument.TemplateDesign.GetBoolValue(DocumentDesignKeys.申込書_併願_低炭素) = "1" Then
                If _root.ActiveDocument.TemplateDesign.GetValue(DocumentDesignKeys.申込書_併願_低炭素申請日).Length = 0 Then
                    strMsg = If(strMsg.Length > 0, strMsg & vbCrLf, strMsg) & "・申込書　低炭素の併願のチェックがありますが申請日が入力されていません"
                End If
            End If
            If _root.ActiveDocument.TemplateDesign.GetBoolValue(DocumentDesignKeys.申込書_併願_性能向上) = "1" Then
                If _root.ActiveDocument.TemplateDesign.GetValue(DocumentDesignKeys.申込書_併願_性能向上申請日).Length = 0 Then
                    strMsg = If(strMsg.Length > 0, strMsg & vbCrLf, strMsg) & "・申込書　性能向上の併願のチェックがありますが申請日が入力されていません"
                End If
            End If
            If _root.ActiveDocument.TemplateDesign.GetBoolValue(DocumentDesignKeys.申込書_併願_長期) = "1" Then
                If _root.ActiveDocument.TemplateDesign.GetValue(DocumentDesignKeys.申込書_併願_長期申請日).Length = 0 Then
                    strMsg = If(strMsg.Length > 0, strMsg & vbCrLf, strMsg) & "・申込書　長期単願の併願のチェックがありますが申請日が入力されていません"
                End If
            End If

            '-----------------------------------------------------
            '　掲載承諾書：必須チェック
            '-----------------------------------------------------
            '建築物の名称：必須チェック
            Select Case True
                Case _root.ActiveDocument.TemplateDesign.GetBoolValue(DocumentDesignKeys.掲載承諾書第二面_建築物名称_公開) = True
                Case _root.ActiveDocument.TemplateDesign.GetBoolValue(DocumentDesignKeys.掲載承諾書第二面_建築物名称_非公開) = True
                Case Else
                    strMsg = If(strMsg.Length > 0, strMsg & vbCrLf, strMsg) & "・掲載承諾書第二面　建築物の名称は、「公開」「非公開」どちらかのチェックが必須となります"
            End Select
            '申請者名：必須チェック
            Select Case True
                Case _root.ActiveDocument.TemplateDesign.GetBoolValue(DocumentDesignKeys.掲載承諾書第二面_申請者名_公開_氏名と名称) = True
                Case _root.ActiveDocument.TemplateDesign.GetBoolValue(DocumentDesignKeys.掲載承諾書第二面_申請者名_公開_氏名のみ) = True
                Case _root.ActiveDocument.TemplateDesign.GetBoolValue(DocumentDesignKeys.掲載承諾書第二面_申請者名_公開_名称のみ) = True
                    ' Only the 名称のみ choice requires the name to publish; the other public options
                    ' and 非公開 need no text.
                    wCheck = _root.ActiveDocument.TemplateDesign.GetValue(DocumentDesignKeys.掲載承諾書第二面_申請者名_公開する名称)
                    If wCheck.Length = 0 Then
                        strMsg = If(strMsg.Length > 0, strMsg & vbCrLf, strMsg) & "・掲載承諾書第二面　申請者名「公開（名称）」を選択している場合、公開する名称は入力必須となります"
                    End If
                Case _root.ActiveDocument.TemplateDesign.GetBoolValue(DocumentDesignKeys.掲載承諾書第二面_申請者名_非公開) = True
                Case Else
                    strMsg = If(strMsg.Length > 0, strMsg & vbCrLf, strMsg) & "・掲載承諾書第二面　申請者名は、「公開（氏名と名称）」「公開（氏名）」「公開（名称）」「非公開」いずれかのチェックが必須となります"
            End Select
            '設計者名：必須チェック
            Select Case True
                Case _root.ActiveDocument.TemplateDesign.GetBoolValue(DocumentDesignKeys.掲載承諾書第二面_設計者名_公開_氏名と名称) = True
                Case _root.ActiveDocument.TemplateDesign.GetBoolValue(DocumentDesignKeys.掲載承諾書第二面_設計者名_公開_氏名のみ) = True
                Case _root.ActiveDocument.TemplateDesign.GetBoolValue(DocumentDesignKeys.掲載承諾書第二面_設計者名_公開_名称のみ) = True
                    ' Same rule as for the applicant, applied to the designer's public-name field.
                    wCheck = _root.ActiveDocument.TemplateDesign.GetValue(DocumentDesignKeys.掲載承諾書第二面_設計者名_公開する名称)
                    If wCheck.Length = 0 Then
                        strMsg = If(strMsg.Length > 0, strMsg & vbCrLf, strMsg) & "・掲載承諾書第二面　設計者名「公開（名称）」を選択している場合、公開する名称は入力必須となります"
                    End If
                Case _root.ActiveDocument.TemplateDesign.GetBoolValue(DocumentDesignKeys.掲載承諾書第二面_設計者名_非公開) = True
                Case Else
                    strMsg = If(strMsg.Length > 0, strMsg & vbCrLf, strMsg) & "・掲載承諾書第二面　設計者名は、「公開（氏名と名称）」「公開（氏名）」「公開（名称）」「非公開」いずれかのチェックが必須となります"
            End Select
            'アピールポイントの公開希望：必須チェック（アピールポイント記入欄）
            If _root.ActiveDocument.TemplateDesign.GetBoolValue(DocumentDesignKeys.掲載承諾書第二面_アピールポイント_公開) And _root.ActiveDocument.TemplateDesign.GetValue(DocumentDesignKeys.掲載承諾書第二面_アピールポイント記入欄).Length = 0 Then
                ' Both operands of And are evaluated. With 公開 ticked, an empty field gets this
                ' message and text over 200 characters gets the one below; the two cannot both
                ' apply. Without 公開 the field is not checked at all.
                strMsg = If(strMsg.Length > 0, strMsg & vbCrLf, strMsg) & "・掲載承諾書第二面　アピールポイント「公開」を選択している場合、アピールポイント記入欄は入力必須となります"
            End If

            ' アピールポイントの公開希望：文字数（アピールポイント記入欄）
            If _root.ActiveDocument.TemplateDesign.GetBoolValue(DocumentDesignKeys.掲載承諾書第二面_アピールポイント_公開) And _root.ActiveDocument.TemplateDesign.GetValue(DocumentDesignKeys.掲載承諾書第二面_アピールポイント記入欄).Length > 200 Then
                strMsg = If(strMsg.Length > 0, strMsg & vbCrLf, strMsg) & "・掲載承諾書第二面 アピールポイント記入欄は200文字以下での入力としてください。"
            End If


            ' True only when every check ran and none added a message.
            bRes = If(strMsg.Length = 0, True, False)

        Catch ex As Exception
            ' The exception's message is added to those collected before it, and the Finally
            ' block shows them all.
            strMsg = If(strMsg.Length > 0, strMsg & vbCrLf, strMsg) & ex.Message
            bRes = False
        Finally
            If strMsg.Length > 0 Then
                ' The warning is shown only when there is at least one message.
                MessageBox.Show(strMsg, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End Try
        ' Returned only after any message box has been closed, so the caller gets the result once
        ' the user has seen the messages.
        Return (bRes)
    End Function


End Class
