' Copies values entered elsewhere in the document (overview check flags, the application summary
' of persons, the alteration record) into the design-input items of each BELS work page, so the
' forms stay in line with those sources. SyncDesign is the single entry point: it picks the work
' page and calls that page's Sync routines in a fixed order. The report routines below read
' through _document and write through this class's SetValue. On the design-explanation page the
' flag-reference items are set first because later steps on the same page read them back. Several
' items are filled only while blank, so user edits survive a later sync.
Imports WELDATIA

Namespace DocumentObjects
  Partial Public Class DocumentTemplateWorkPageDesign
    Inherits SimpleDocumentBase


#Region " 設計者入力項目同期 "

    ''' <summary> 設計者入力項目の同期 </summary>
    ''' <param name="workPageKey">対象の作業ページキー</param>
    Public Sub SyncDesign(ByVal workPageKey As WorkPageKeys)
      ' Each work page has its own set of steps; a key not listed here falls through and changes
      ' nothing.
      Select Case workPageKey
        Case WorkPageKeys.BELS_申請書

          'フラグ参照項目の設定
          SetValue(DocumentDesignKeys.フラグ参照_ゼロエネ相当記載する, (_document.Overview.GetValue(DocumentOverviewKeys.ゼロエネ_記載する) = "1"))
          SetValue(DocumentDesignKeys.フラグ参照_ゼロエネ相当記載しない, (_document.Overview.GetValue(DocumentOverviewKeys.ゼロエネ_記載しない) = "1"))
          SetValue(DocumentDesignKeys.フラグ参照_ゼロエネH28, (_document.Overview.GetValue(DocumentOverviewKeys.ゼロエネ_H28基準) = "1"))
          SetValue(DocumentDesignKeys.フラグ参照_ゼロエネH28V26, (_document.Overview.GetValue(DocumentOverviewKeys.ゼロエネ_H28V26基準) = "1"))

          '以下編集
          If _document.Properties.IsModifiedBELS Then SyncBelsApplicationReport1_Modify() Else SyncBelsApplicationReport1() '交付申請書(１面1名)

          If _document.Properties.IsModifiedBELS Then SyncBelsApplicationReport2_Modify() Else SyncBelsApplicationReport2() '交付申請書(２面)

          ' Extra sheets for non-representative persons are synced only when the summary counts at
          ' least one such person; with a count of zero their items are left as they are.
          If _document.ApplicationSummary(PersonPages.代表以外の申請者) > 0 Then SyncDesignApplicationReport2_Separate1() '代表以外の申請者
          If _document.ApplicationSummary(PersonPages.代表以外の建築主) > 0 Then SyncDesignApplicationReport2_Separate3() '代表以外の建築主
          If _document.ApplicationSummary(PersonPages.代表以外の設計者) > 0 Then SyncDesignApplicationReport2_Separate4() '代表以外の設計者
          ' Under the 新制度2404 application style the non-representative contractor sheet is never
          ' synced, whatever the count.
          If Not _document.Properties.ApplicationDtStyle.Equals(ApplicationDtStyle.新制度2404) Then
            If _document.ApplicationSummary(PersonPages.代表以外の工事施工者) > 0 Then SyncDesignApplicationReport2_Separate5() '代表以外の工事施工者
          End If

          SyncBelsApplicationReport3_1() '交付申請書(３面1-1)
          SyncBelsApplicationReport4() '交付申請書(４面)
          ' BELS 押印廃止対応 2020.01.14
          SyncBelsApplicationForm() '交付申込書(1ページ目)

          ' Pages 2 and 3 of the application form depend on independent overview options, so
          ' either, both or neither may be refreshed; page 1 and the separate form are always
          ' refreshed.
          If _document.Overview.GetValue(DocumentOverviewKeys.プレート_希望する) = "1" Then '任意選択「プレート」-「希望する」
            SyncBelsApplicationForm1() '交付申込書(2ページ目)
          End If
          If _document.Overview.GetValue(DocumentOverviewKeys.燃費通信簿_希望する) = "1" Then '任意選択「燃費通信簿」-「希望する」
            SyncBelsApplicationForm2() '交付申込書(3ページ目)
          End If

          SyncBelsApplicationForm_Separate()

        ' Only two of the four zero-energy flags are refreshed here; the H28 and H28V26 choices
        ' below read the overview directly instead.
        Case WorkPageKeys.BELS_設計内容説明書
          'フラグ参照項目の設定
          SetValue(DocumentDesignKeys.フラグ参照_ゼロエネ相当記載する, (_document.Overview.GetValue(DocumentOverviewKeys.ゼロエネ_記載する) = "1"))
          SetValue(DocumentDesignKeys.フラグ参照_ゼロエネ相当記載しない, (_document.Overview.GetValue(DocumentOverviewKeys.ゼロエネ_記載しない) = "1"))
          '#2155 2020/06/26 Add BEGIN
          '設計内容(2面 性能基準)をクリックの場合「True」をセットする
          If GetBoolValue(DocumentDesignKeys.第四面_外皮性能住宅_性能基準) OrElse GetBoolValue(DocumentDesignKeys.第四面_外皮性能住宅_上記以外) Then
            SetValue(DocumentDesignKeys.フラグ参照_性能基準, "True")
          Else
            SetValue(DocumentDesignKeys.フラグ参照_性能基準, "False")
          End If
          '設計内容(2面 仕様基準)の選択状態をセットする
          SetValue(DocumentDesignKeys.フラグ参照_仕様基準, GetValue(DocumentDesignKeys.第四面_外皮性能住宅_仕様基準))
          '#2155 2020/06/26 Add END

          '以下「設計内容説明書」の編集を実施
          Select Case True
            ' Select Case True runs the first case whose test is True; only detached houses (flag
            ' "1") get the two explanation pages synced, and other building types skip them.
            Case _document.Overview.GetValue(DocumentOverviewKeys.範囲_一戸建ての住宅) = "1" '一戸建ての住宅の場合
              SyncBelsConstructionReport1() '設計内容説明書(1ページ目)
              SyncBelsConstructionReport2() '設計内容説明書(2ページ目)
          End Select

          '温熱環境地域の更新 ※１ページ目１面と３面が親子であるため相互に制御 (2018.03.05)
          '設計内容(1面 性能基準)=誘導以外の仕様基準で、選択内容が変更された場合
          '2020.02.14 修正開始
          '旧基準の場合、UA値非表示
          If _document.Properties.ApplicationDtStyle.Equals(ApplicationDtStyle.旧基準) AndAlso GetBoolValue(DocumentDesignKeys.第四面_外皮性能住宅_仕様基準) Then
            SetValue(DocumentDesignKeys.設計内容第二面_性能基準_外皮平均熱貫流率_基準値, "")
            SetValue(DocumentDesignKeys.設計内容第二面_性能基準_平均日射熱取得率_基準値, "")
            SetValue(DocumentDesignKeys.設計内容第二面_外皮基準_基準値, "")
          Else
            '2020.02.14 修正終了
            '温熱環境地域区分
            Dim Conditions As String = _document.Overview.GetValue(DocumentOverviewKeys.温熱環境地域区分)
            ' The previous region is the one recorded at the last recalculation; comparing against
            ' it tells whether the user has since changed the region.
            Dim Conditions_Zengo As String = _document.Overview.GetValue(DocumentOverviewKeys.温熱環境地域区分前)
            '熱貫流、平均日射熱取得率、基準値を取得
            Dim HeatFlowValue As String = _document.TemplateDesign.GetValue(DocumentDesignKeys.設計内容第二面_性能基準_外皮平均熱貫流率_基準値)
            Dim SolarValue As String = _document.TemplateDesign.GetValue(DocumentDesignKeys.設計内容第二面_性能基準_平均日射熱取得率_基準値)
            Dim StandardValue As String = _document.TemplateDesign.GetValue(DocumentDesignKeys.設計内容第二面_外皮基準_基準値)
            ' Recalculate when the region differs from the recorded one, when both heat-flow and
            ' solar values are empty, or when the envelope reference value is empty. Example:
            ' region "6", recorded "5" recalculates; region "6", recorded "6", heat-flow and
            ' envelope value both filled skips, keeping any hand-entered values.
            If Not (Conditions.Equals(Conditions_Zengo) AndAlso (HeatFlowValue.Length <> 0 OrElse SolarValue.Length <> 0)) OrElse StandardValue.Length = 0 Then
              '地域区分に紐づく値を設定
              ZeroeneSet(Val(Conditions), HeatFlowValue, StandardValue, SolarValue)
              SetValue(DocumentDesignKeys.設計内容第二面_性能基準_外皮平均熱貫流率_基準値, HeatFlowValue)
              SetValue(DocumentDesignKeys.設計内容第二面_性能基準_平均日射熱取得率_基準値, SolarValue)
              SetValue(DocumentDesignKeys.設計内容第二面_外皮基準_基準値, StandardValue)
              ' Recording the region here makes the next sync skip recalculation until the region
              ' changes again.
              _document.Overview.SetValue(DocumentOverviewKeys.温熱環境地域区分前, Conditions) '変更前地域区分の更新
            End If
            '設計内容(2面 性能基準)をクリック または 設計内容(2面 仕様基準)が選択された場合
            If GetBoolValue(DocumentDesignKeys.設計内容第二面_基準の選択_性能基準) Or GetBoolValue(DocumentDesignKeys.第四面_外皮性能住宅_誘導仕様基準) Or GetBoolValue(DocumentDesignKeys.第四面_外皮性能住宅_上記以外) Then
              SetValue(DocumentDesignKeys.設計内容第二面_外皮基準_基準値, StandardValue)
            Else
              SetValue(DocumentDesignKeys.設計内容第二面_外皮基準_基準値, "")
            End If
          End If

          'ゼロエネ相当
          If GetBoolValue(DocumentDesignKeys.フラグ参照_ゼロエネ相当記載する) Then
            SetValue(DocumentDesignKeys.設計内容第二面_計算結果等_計算結果の記入, "True")
            ' H28 is tested before H28V26, so if both overview flags are "1" the H28 figures win;
            ' if neither is set, only the "entered" check is written and the three figures keep
            ' their old values.
            Select Case True
              Case _document.Overview.GetValue(DocumentOverviewKeys.ゼロエネ_H28基準) = "1"
                SetValue(DocumentDesignKeys.設計内容第二面_計算結果等_設計一次エネルギー消費量, _
                         GetValue(DocumentDesignKeys.ゼロエネH28_一次エネ消費量_再生エネ含_設計GJ))
                SetValue(DocumentDesignKeys.設計内容第二面_計算結果等_基準一次エネルギー消費量, _
                         GetValue(DocumentDesignKeys.ゼロエネH28_一次エネ消費量_再生エネ含_基準GJ))
                SetValue(DocumentDesignKeys.設計内容第二面_計算結果等_ＢＥＩ, _
                         GetValue(DocumentDesignKeys.ゼロエネH28_BEI))
              Case _document.Overview.GetValue(DocumentOverviewKeys.ゼロエネ_H28V26基準) = "1"
                SetValue(DocumentDesignKeys.設計内容第二面_計算結果等_設計一次エネルギー消費量, _
                         GetValue(DocumentDesignKeys.ゼロエネH28V26_一次エネ消費量_再生エネ含_設計GJ))
                SetValue(DocumentDesignKeys.設計内容第二面_計算結果等_基準一次エネルギー消費量, _
                         GetValue(DocumentDesignKeys.ゼロエネH28V26_一次エネ消費量_再生エネ含_基準GJ))
                SetValue(DocumentDesignKeys.設計内容第二面_計算結果等_ＢＥＩ, _
                         GetValue(DocumentDesignKeys.ゼロエネH28V26_BEI))
            End Select
          End If

        ' Both consent pages are refreshed every time, with no conditions.
        Case WorkPageKeys.BELS_掲載承諾書
          SyncBelsDetailConsent1() '掲載承諾書(1ページ目)
          SyncBelsDetailConsent2() '掲載承諾書(2ページ目)
        ' Both calculation pages, with and without cogeneration, are refreshed every time; only
        ' the third page depends on the chosen standard.
        Case WorkPageKeys.BELS_ゼロエネ相当計算書
          SyncBelsDetailZeroEnergy_notCHP() 'ゼロエネ相当計算書(１ページ目：コージェネレーションシステムがないとき)
          SyncBelsDetailZeroEnergy_thereCHP() 'ゼロエネ相当計算書(２ページ目：コージェネレーションシステムがあるとき)
          '2020.02.14 修正開始
          Select Case True
            ' As above, H28 takes precedence over H28V26; when neither flag is "1", no third page
            ' is synced.
            Case _document.Overview.GetValue(DocumentOverviewKeys.ゼロエネ_H28基準) = "1" 'H28
              SyncBelsDetailZeroEnergy_H28() 'ゼロエネ相当計算書(３ページ目：H28)
              ' The current UA design value is read and handed, with its own key, to the
              ' standard-specific helper, since the value is shared between pages.
              Dim Ua As String = _document.TemplateDesign.GetValue(DocumentDesignKeys.ゼロエネH28_UA値_設計値) '共用値
              syncZeroEnergyH28(DocumentDesignKeys.ゼロエネH28_UA値_設計値, Ua)
            Case _document.Overview.GetValue(DocumentOverviewKeys.ゼロエネ_H28V26基準) = "1" 'H28V26
              SyncBelsDetailZeroEnergy_H28V26() 'ゼロエネ相当計算書(３ページ目：H28V26)
              Dim Ua As String = _document.TemplateDesign.GetValue(DocumentDesignKeys.ゼロエネH28V26_UA値_設計値) '共用値
              syncZeroEnergyH28V26(DocumentDesignKeys.ゼロエネH28V26_UA値_設計値, Ua)
          End Select
          '2020.02.14 修正終了
        Case WorkPageKeys.BELS_申込書
          ' BELS 押印廃止対応 2020.01.14 変更開始
          SyncBelsApplicationForm() '交付申込書(1ページ目)

          ' Unlike the application page, this page refreshes only form pages 1 and 2; the
          ' fuel-economy page and the separate form are not touched here.
          If _document.Overview.GetValue(DocumentOverviewKeys.プレート_希望する) = "1" Then '任意選択「プレート」-「希望する」
            SyncBelsApplicationForm1() '交付申込書(2ページ目)
          End If
          ' BELS 押印廃止対応 2020.01.14 変更終了
      End Select
    End Sub
#End Region

#Region " 交付申請書1面 "

    ''' <summary> 交付申請書(第一面)：１名 の更新 </summary>
    Private Sub SyncBelsApplicationReport1()
      ' Fills the first sheet from the representative applicant in the application summary; each
      ' item is overwritten on every sync except the evaluation body name.
      Dim st As String = ""

      '評価機関名
      st = GetValue(DocumentDesignKeys.第一面一名_評価機関名)
      ' Trim makes a whitespace-only name count as blank; only then is the configured organisation
      ' name used, with a full-width space and honorific appended.
      If st.Trim.Length = 0 Then
        st = _document.Root.AppConfig.EvaluationOrganizationName & "　殿"
        SetValue(DocumentDesignKeys.第一面一名_評価機関名, st)
      End If
      SetValue(DocumentDesignKeys.第一面一名_評価機関名, st)

      '対象建設物の所在地（都道府県から番地まで）
      st = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者_都道府県)
      ' Prefecture, city, ward and lot number are joined with no separator, so an empty part
      ' simply drops out.
      st &= _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者_市区郡)
      st &= _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者_区町村)
      st &= _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者_番地)
      SetValue(DocumentDesignKeys.第一面一名_所在地, st)

      '申請者(上段)
      st = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者_会社名)
      ' The company name goes on the first line and the person's name on the second; either may be
      ' empty.
      SetValue(DocumentDesignKeys.第一面一名_申請者1行目, st)

      '申請者(下段)
      st = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者_氏名)
      SetValue(DocumentDesignKeys.第一面一名_申請者2行目, st)

    End Sub

    ''' <summary> 交付申請書(第一面)：１名 の更新 </summary>
    Private Sub SyncBelsApplicationReport1_Modify()
      Dim st As String = ""
      ' Same as the first-sheet routine but writing the alteration keys, and it also carries the
      ' issue number, issuer and change summary from the alteration record.
      st = GetValue(DocumentDesignKeys.変更第一面一名_評価機関名)
      If st.Trim.Length = 0 Then
        st = _document.Root.AppConfig.EvaluationOrganizationName & "　殿"
        SetValue(DocumentDesignKeys.変更第一面一名_評価機関名, st)
      End If

      '対象建設物の所在地（都道府県から番地まで）
      st = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者_都道府県)
      st &= _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者_市区郡)
      st &= _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者_区町村)
      st &= _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者_番地)
      SetValue(DocumentDesignKeys.変更第一面一名_所在地, st)

      '申請者(上段)
      st = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者_会社名)
      SetValue(DocumentDesignKeys.変更第一面一名_申請者_上段, st)

      '申請者(下段)
      st = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者_氏名)
      SetValue(DocumentDesignKeys.変更第一面一名_申請者_下段, st)

      '交付番号
      st = GetValue(DocumentDesignKeys.変更第一面一名_交付番号)
      ' The design value takes precedence; the alteration record is only a fallback when the
      ' design value is blank.
      If st.Trim.Length = 0 Then
        st = _document.Alteration.GetValue(DocumentAlterationKeys.BELS_評価書交付番号)
      End If
      SetValue(DocumentDesignKeys.変更第一面一名_交付番号, st)
      ' Writing the number back makes the alteration record match the sheet, so later syncs and
      ' other pages see the same number.
      _document.Alteration.SetValue(DocumentAlterationKeys.BELS_評価書交付番号, st)

      '交付者
      st = _document.Alteration.GetValue(DocumentAlterationKeys.BELS_評価書交付者)
      ' Here precedence is reversed: the alteration record wins and the design value is kept only
      ' when the record is blank; the record itself is not updated.
      If st.Trim.Length = 0 Then
        st = GetValue(DocumentDesignKeys.変更第一面一名_交付者)
      End If
      SetValue(DocumentDesignKeys.変更第一面一名_交付者, st)

      '変更の概要,変更前の項目が変更されたら
      st = GetValue(DocumentDesignKeys.変更第一面一名_変更の概要)
      ' The summary is built only while the design item is blank, so once filled it is not rebuilt
      ' from later alteration entries.
      If st.Trim.Length = 0 Then
        Dim st2 As String = ""
        st = _document.Alteration.GetValue(DocumentAlterationKeys.BELS_変更の概要1)
        st2 = _document.Alteration.GetValue(DocumentAlterationKeys.BELS_変更の概要2)
        ' Summary 1 is always taken; entries 2 to 5 are appended on new lines only when non-empty.
        ' Example: 1 "A", 2 "", 3 "C" gives "A", CRLF, "C". If 1 is empty and 2 is "B", the text
        ' starts with a line break.
        If st2.Length > 0 Then st &= vbCrLf & st2
        st2 = _document.Alteration.GetValue(DocumentAlterationKeys.BELS_変更の概要3)
        If st2.Length > 0 Then st &= vbCrLf & st2
        st2 = _document.Alteration.GetValue(DocumentAlterationKeys.BELS_変更の概要4)
        If st2.Length > 0 Then st &= vbCrLf & st2
        st2 = _document.Alteration.GetValue(DocumentAlterationKeys.BELS_変更の概要5)
        If st2.Length > 0 Then st &= vbCrLf & st2
      End If
      SetValue(DocumentDesignKeys.変更第一面一名_変更の概要, st)
    End Sub
#End Region

#Region " 交付申請書2面 "

    ''' <summary> 交付申請書(第二面)の更新 </summary>
    Private Sub SyncBelsApplicationReport2()
      ' Refreshes the second sheet from the application summary for five roles in turn (applicant,
      ' agent, building owner, designer, contractor); every item is overwritten on each sync.
      Dim st As String = ""

      '申請者_フリガナ(上段)
      st = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者_会社名カナ)
      SetValue(DocumentDesignKeys.第二面_申請者_氏名又は名称のフリガナ_上段, st)

      '申請者_フリガナ(下段)
      st = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者_氏名カナ)
      SetValue(DocumentDesignKeys.第二面_申請者_氏名又は名称のフリガナ_下段, st)

      '申請者_氏名又は名称(上段)
      st = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者_会社名)
      SetValue(DocumentDesignKeys.第二面_申請者_氏名又は名称_上段, st)

      '申請者_氏名又は名称(下段)
      st = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者_氏名)
      SetValue(DocumentDesignKeys.第二面_申請者_氏名又は名称_下段, st)

      '申請者_郵便番号
      st = reformPostalCode(_document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者_郵便番号))
      ' Postal codes pass through reformPostalCode before storing; the other contact fields are
      ' copied unchanged.
      SetValue(DocumentDesignKeys.第二面_申請者_郵便番号, st)

      '申請者_住所（市区郡まで）
      st = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者_都道府県)
      ' The upper address line holds prefecture, city and ward joined without separators; the lot
      ' number goes alone on the lower line.
      st &= _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者_市区郡)
      st &= _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者_区町村)
      SetValue(DocumentDesignKeys.第二面_申請者_住所_上段, st)

      '申請者_住所（番地まで）
      st = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者_番地)
      SetValue(DocumentDesignKeys.第二面_申請者_住所_下段, st)

      '申請者_電話番号
      st = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者_電話番号)
      SetValue(DocumentDesignKeys.第二面_申請者_電話番号, st)

      '代理者_フリガナ(上段)
      st = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_代理者_会社名カナ)
      SetValue(DocumentDesignKeys.第二面_代理者_氏名又は名称のフリガナ_上段, st)

      '代理者_フリガナ(下段)
      st = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_代理者_氏名カナ)
      SetValue(DocumentDesignKeys.第二面_代理者_氏名又は名称のフリガナ_下段, st)

      '代理者_氏名又は名称(上段)
      st = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_代理者_会社名)
      SetValue(DocumentDesignKeys.第二面_代理者_氏名又は名称_上段, st)

      '代理者_氏名又は名称(下段)
      st = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_代理者_氏名)
      SetValue(DocumentDesignKeys.第二面_代理者_氏名又は名称_下段, st)

      '代理者_郵便番号
      st = reformPostalCode(_document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_代理者_郵便番号))
      SetValue(DocumentDesignKeys.第二面_代理者_郵便番号, st)

      '代理者_住所（市区郡まで）
      st = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_代理者_都道府県)
      st &= _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_代理者_市区郡)
      st &= _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_代理者_区町村)
      SetValue(DocumentDesignKeys.第二面_代理者_住所_上段, st)

      '代理者_住所（番地まで）
      st = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_代理者_番地)
      SetValue(DocumentDesignKeys.第二面_代理者_住所_下段, st)

      '代理者_電話番号
      st = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_代理者_電話番号)
      SetValue(DocumentDesignKeys.第二面_代理者_電話番号, st)

      '建築主_フリガナ(上段)
      st = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_建築主_会社名カナ)
      SetValue(DocumentDesignKeys.第二面_建築主_氏名又は名称のフリガナ_上段, st)

      '建築主_フリガナ(下段)
      st = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_建築主_氏名カナ)
      SetValue(DocumentDesignKeys.第二面_建築主_氏名又は名称のフリガナ_下段, st)

      '建築主_氏名又は名称(上段)
      st = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_建築主_会社名)
      SetValue(DocumentDesignKeys.第二面_建築主_氏名又は名称_上段, st)

      '建築主_氏名又は名称(下段)
      st = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_建築主_氏名)
      SetValue(DocumentDesignKeys.第二面_建築主_氏名又は名称_下段, st)

      '建築主_郵便番号
      st = reformPostalCode(_document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_建築主_郵便番号))
      SetValue(DocumentDesignKeys.第二面_建築主_郵便番号, st)

      '建築主_住所（市区郡まで）
      st = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_建築主_都道府県)
      st &= _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_建築主_市区郡)
      st &= _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_建築主_区町村)
      SetValue(DocumentDesignKeys.第二面_建築主_住所_上段, st)

      '建築主_住所（番地まで）
      st = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_建築主_番地)
      SetValue(DocumentDesignKeys.第二面_建築主_住所_下段, st)

      '建築主_電話番号
      st = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_建築主_電話番号)
      SetValue(DocumentDesignKeys.第二面_建築主_電話番号, st)

      '利用関係
      st = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_建築主_利用関係)
      ' The stored code selects one of five check items; exactly one is True for "1" to "5", and
      ' all five are False for any other value, including empty.
      SetValue(DocumentDesignKeys.第二面_建築主_利用関係chk1, (st = "1"))
      SetValue(DocumentDesignKeys.第二面_建築主_利用関係chk2, (st = "2"))
      SetValue(DocumentDesignKeys.第二面_建築主_利用関係chk3, (st = "3"))
      SetValue(DocumentDesignKeys.第二面_建築主_利用関係chk4, (st = "4"))
      SetValue(DocumentDesignKeys.第二面_建築主_利用関係chk5, (st = "5"))

      '資格_建築士
      st = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_設計者_建築士資格)
      SetValue(DocumentDesignKeys.第二面_設計者_資格_建築士, st)

      '資格_登録
      st = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_設計者_建築士登録)
      SetValue(DocumentDesignKeys.第二面_設計者_資格_登録, st)

      '資格_号
      st = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_設計者_建築士登録番号)
      SetValue(DocumentDesignKeys.第二面_設計者_資格_号, st)

      '設計者_フリガナ(上段)
      st = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_設計者_会社名カナ)
      SetValue(DocumentDesignKeys.第二面_設計者_氏名又は名称のフリガナ_上段, st)

      '設計者_フリガナ(下段)
      st = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_設計者_氏名カナ)
      SetValue(DocumentDesignKeys.第二面_設計者_氏名又は名称のフリガナ_下段, st)

      '設計者_氏名又は名称(上段)
      st = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_設計者_会社名)
      SetValue(DocumentDesignKeys.第二面_設計者_氏名又は名称_上段, st)

      '設計者_氏名又は名称(下段)
      st = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_設計者_氏名)
      SetValue(DocumentDesignKeys.第二面_設計者_氏名又は名称_下段, st)

      '設計者_郵便番号
      st = reformPostalCode(_document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_設計者_郵便番号))
      SetValue(DocumentDesignKeys.第二面_設計者_郵便番号, st)

      '設計者_住所（市区郡まで）
      st = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_設計者_都道府県)
      st &= _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_設計者_市区郡)
      st &= _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_設計者_区町村)
      SetValue(DocumentDesignKeys.第二面_設計者_所在地_上段, st)

      '設計者_住所（番地まで）
      st = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_設計者_番地)
      SetValue(DocumentDesignKeys.第二面_設計者_所在地_下段, st)

      '設計者_電話番号
      st = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_設計者_電話番号)
      SetValue(DocumentDesignKeys.第二面_設計者_電話番号, st)

      '工事施工者_フリガナ(上段)
      st = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_工事施工者_会社名カナ)
      SetValue(DocumentDesignKeys.第二面_工事施工者_氏名又は名称のフリガナ_上段, st)

      '工事施工者_フリガナ(下段)
      st = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_工事施工者_氏名カナ)
      SetValue(DocumentDesignKeys.第二面_工事施工者_氏名又は名称のフリガナ_下段, st)

      '工事施工者_氏名又は名称(上段)
      st = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_工事施工者_会社名)
      SetValue(DocumentDesignKeys.第二面_工事施工者_氏名又は名称_上段, st)

      '工事施工者_氏名又は名称(下段)
      st = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_工事施工者_氏名)
      SetValue(DocumentDesignKeys.第二面_工事施工者_氏名又は名称_下段, st)

      '工事施工者_許可登録
      st = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_工事施工者_許可登録)
      SetValue(DocumentDesignKeys.第二面_工事施工者_建設業の許可, st)

      '工事施工者_許可登録番号
      st = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_工事施工者_許可登録番号)
      SetValue(DocumentDesignKeys.第二面_工事施工者_建設業の許可番号, st)

      '工事施工者_郵便番号
      st = reformPostalCode(_document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_工事施工者_郵便番号))
      SetValue(DocumentDesignKeys.第二面_工事施工者_郵便番号, st)

      '工事施工者_住所（市区郡まで）
      st = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_工事施工者_都道府県)
      st &= _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_工事施工者_市区郡)
      st &= _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_工事施工者_区町村)
      SetValue(DocumentDesignKeys.第二面_工事施工者_住所_上段, st)

      '工事施工者_住所（番地まで）
      st = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_工事施工者_番地)
      SetValue(DocumentDesignKeys.第二面_工事施工者_住所_下段, st)

      '工事施工者_電話番号
      st = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_工事施工者_電話番号)
      SetValue(DocumentDesignKeys.第二面_工事施工者_電話番号, st)

      '備考1
      st = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_備考1)
      SetValue(DocumentDesignKeys.第二面_備考1, st)

      '備考2
      st = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_備考2)
      SetValue(DocumentDesignKeys.第二面_備考2, st)

      '備考3
      st = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_備考3)
      SetValue(DocumentDesignKeys.第二面_備考3, st)

      '補助活用_有
      ' BELS 押印廃止対応 2020.01.14
      st = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_補助活用)
      ' Subsidy use is "1" for yes and "0" for no; any other value, such as empty, leaves both
      ' check items False.
      SetValue(DocumentDesignKeys.第二面_補助活用有, (st = "1"))

      '補助活用_無
      SetValue(DocumentDesignKeys.第二面_補助活用無, (st = "0"))

      '評価書交付番号
      st = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_評価書交付番号)
      ' The evaluation issue number is taken from the application summary here, not from the
      ' alteration record used by the alteration variant.
      SetValue(DocumentDesignKeys.第二面_評価書交付番号, st)

      '交付年月日_YYYY
      st = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_交付年月日YYYY)
      ' The issue date is kept as three separate strings for year, month and day, copied without
      ' validation or padding.
      SetValue(DocumentDesignKeys.第二面_評価書交付日_YYYY, st)

      '交付年月日_MM
      st = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_交付年月日MM)
      SetValue(DocumentDesignKeys.第二面_評価書交付日_MM, st)

      '交付年月日_DD
      st = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_交付年月日DD)
      SetValue(DocumentDesignKeys.第二面_評価書交付日_DD, st)

    End Sub

#End Region

  End Class

End Namespace
