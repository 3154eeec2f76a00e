' Recalculates the ゼロエネH28V26 fields of the design work page each time one of their cells is
' edited. The edited value is first normalised and stored. Then the envelope judgement, the energy
' totals, the reduction amounts and rates, and the ZEH-type compliance flags are rebuilt from
' stored values through GetValue and SetValue. syncZeroEnergyH28V26 normalises the value for each
' key and runs the shared recalculation block only for keys that can affect it. ZeroeneSet2
' supplies the area-dependent UA ceiling for ZEH_P. Each step reads back what earlier steps wrote,
' so the order of the blocks matters, and SyncDesignAll calls SyncDesign for four BELS screens.
Imports WELDATIA.WorkPageKeys

Namespace DocumentObjects
Partial Public Class DocumentTemplateWorkPageDesign
    Inherits SimpleDocumentBase

    ''' <summary>
    ''' Returns True when dataKey is one of the keys handled here, including over-long input, which
    ''' is rejected before anything is stored. Returns False for any other key. Only the cases that
    ''' set flg reach the shared recalculation at the end; the base-value and BEI cases can return
    ''' early.
    ''' </summary>
    Private Function syncZeroEnergyH28V26(ByVal dataKey As DocumentDesignKeys, ByVal cellValue As Object) As Boolean

        'フィールドの桁数チェック
        Dim flg As Boolean = False


        Select Case dataKey

            Case DocumentDesignKeys.ゼロエネH28V26_UA値_設計値, _
                 DocumentDesignKeys.ゼロエネH28V26_ηAC値_設計値

                '-----------------------------
                '入力チェック：11桁まで
                If Len(cellValue) > 11 Then
                    ' The 11-character limit applies to the raw text, commas included, so
                    ' "1,234,567,890" (13 characters) is rejected although it has only ten digits;
                    ' the cell is then left untouched.
                    Return True
                End If
                ' Thousands separators are stripped so IsNumeric and the conversions see a plain
                ' number; the formats used when storing put them back.
                cellValue = cellValue.Replace(",", "")

                'BEI1-26　★
                Dim uaValue As String = String.Empty
                ' A "-" in a reference value means there is no reference, and it is handled the
                ' same as a blank.
                Dim kijun1_26 As String = GetValue(DocumentDesignKeys.ゼロエネH28V26_UA値_基準値)
                If kijun1_26.Equals("-") Then kijun1_26 = String.Empty
                Dim kyoka1_26 As String = GetValue(DocumentDesignKeys.ゼロエネH28V26_UA値_強化基準値)
                If kyoka1_26.Equals("-") Then kyoka1_26 = String.Empty
                Dim handan1_26 As String = String.Empty
                Dim kyoka_handan1_26 As String = String.Empty
                ' Only the edited key is normalised and judged. For the other key the stored
                ' design value and stored judgements are read back, so editing ηAC does not
                ' re-judge UA.
                If dataKey = DocumentDesignKeys.ゼロエネH28V26_UA値_設計値 Then

                    '表示桁数調整　小数点２桁表示とする
                    Dim s As String = String.Empty
                    If IsNumeric(cellValue) Then
                        Dim d As Decimal = ConvertValue.ToDecimal(cellValue)
                        ' The value goes through ConvertValue.RoundDown at two digits and is
                        ' stored with exactly two decimals; non-numeric text leaves s empty, so
                        ' the cell is cleared.
                        d = ConvertValue.RoundDown(d, 2)
                        s = Strings.Format(d, "0.00")
                    End If
                    SetValue(dataKey, s)

                    '設計値の値から判定する
                    uaValue = cellValue
                    handan1_26 = ZeroEneHantei(uaValue, kijun1_26)
                    kyoka_handan1_26 = ZeroEneHantei(uaValue, kyoka1_26)

                    SetValue(DocumentDesignKeys.ゼロエネH28V26_UA値_基準値_判定, handan1_26)
                    SetValue(DocumentDesignKeys.ゼロエネH28V26_UA値_強化基準値_判定, kyoka_handan1_26)
                Else
                    uaValue = GetValue(DocumentDesignKeys.ゼロエネH28V26_UA値_設計値)
                    handan1_26 = GetValue(DocumentDesignKeys.ゼロエネH28V26_UA値_基準値_判定)
                    kyoka_handan1_26 = GetValue(DocumentDesignKeys.ゼロエネH28V26_UA値_強化基準値_判定)
                End If

                '基準値に対して設計値から判定された値は以下の処理を行う
                If kijun1_26.Trim.Length = 0 Then
                    '基準がなければ、判定は「適」になる
                    If uaValue.Trim.Length > 0 Then
                        ' This override changes only the local judgement used for the envelope
                        ' result; the stored 基準値_判定 field keeps whatever ZeroEneHantei returned.
                        handan1_26 = "適"
                    End If
                End If

                'BEI3_26
                Dim etaValue As String = String.Empty
                Dim kijun3_26 As String = GetValue(DocumentDesignKeys.ゼロエネH28V26_ηAC値_基準値)
                If kijun3_26.Equals("-") Then kijun3_26 = String.Empty
                Dim handan3_26 As String = String.Empty
                If dataKey = DocumentDesignKeys.ゼロエネH28V26_ηAC値_設計値 Then

                    '表示桁数調整　小数点１桁表示とする
                    Dim s As String = String.Empty
                    If IsNumeric(cellValue) Then
                        Dim d As Decimal = ConvertValue.ToDecimal(cellValue)
                        d = ConvertValue.RoundDown(d, 1)
                        s = Strings.Format(d, "0.0")
                    End If
                    SetValue(dataKey, s)

                    '設計値の値から判定する
                    etaValue = cellValue
                    handan3_26 = ZeroEneHantei(etaValue, kijun3_26)
                    SetValue(DocumentDesignKeys.ゼロエネH28V26_ηAC値_基準値_判定, handan3_26)

                Else
                    etaValue = GetValue(DocumentDesignKeys.ゼロエネH28V26_ηAC値_設計値)
                    handan3_26 = GetValue(DocumentDesignKeys.ゼロエネH28V26_ηAC値_基準値_判定)
                End If

                '基準値に対して設計値から判定された値は以下の処理を行う
                If kijun3_26.Trim.Length = 0 Then
                    '基準がなければ、判定は「適」になる
                    If etaValue.Trim.Length > 0 Then
                        handan3_26 = "適"
                    End If
                End If

                '-------------------
                '外皮性能の省エネ基準への適合(型式認定書）
                Dim result1_結果 As String = "―"
                ' The envelope result is "適" only when both the UA and ηAC judgements are "適"; any
                ' other pair, including a blank judgement, stores "―".
                If handan1_26.Equals("適") AndAlso handan3_26.Equals("適") Then
                    result1_結果 = "適"
                End If
                SetValue(DocumentDesignKeys.ゼロエネH28V26_外皮性能の省エネ基準への適合, result1_結果)

                flg = True

            ' Design-side energy items, the deduction and the two cogeneration figures: each edit
            ' is stored as a whole number, and the design total excluding renewables is rebuilt
            ' from all eight stored values.
            Case DocumentDesignKeys.ゼロエネH28V26_暖房_設計, _
                 DocumentDesignKeys.ゼロエネH28V26_冷房_設計, _
                 DocumentDesignKeys.ゼロエネH28V26_換気_設計, _
                 DocumentDesignKeys.ゼロエネH28V26_給湯_設計, _
                 DocumentDesignKeys.ゼロエネH28V26_照明_設計, _
                 DocumentDesignKeys.ゼロエネH28V26_控除量, _
                 DocumentDesignKeys.ゼロエネH28V26_発電量_コジェネ, _
                 DocumentDesignKeys.ゼロエネH28V26_売電量_コジェネ

                '-----------------------------
                '入力チェック：11桁まで
                If Len(cellValue) > 11 Then
                    Return True
                End If
                cellValue = cellValue.Replace(",", "")

                Dim d As Decimal
                If IsNumeric(cellValue) Then
                    d = CDec(ConvertValue.ToDouble(cellValue))
                    ' The value is reduced with ConvertValue.RoundDown at zero digits and stored
                    ' with thousands separators; non-numeric text clears the cell.
                    d = ConvertValue.RoundDown(d, 0)
                    SetValue(dataKey, d.ToString("n0"))  '0で表示します
                Else
                    SetValue(dataKey, "")
                End If


                '一次エネルギー消費量計算(再生エネルギー除く)　設計
                Dim ene_暖房 As String = GetValue(DocumentDesignKeys.ゼロエネH28V26_暖房_設計)
                Dim ene_冷房 As String = GetValue(DocumentDesignKeys.ゼロエネH28V26_冷房_設計)
                Dim ene_換気 As String = GetValue(DocumentDesignKeys.ゼロエネH28V26_換気_設計)
                Dim ene_給湯 As String = GetValue(DocumentDesignKeys.ゼロエネH28V26_給湯_設計)
                Dim ene_照明 As String = GetValue(DocumentDesignKeys.ゼロエネH28V26_照明_設計)
                Dim ene_控除 As String = GetValue(DocumentDesignKeys.ゼロエネH28V26_控除量)
                Dim loadB_Cogeneration As String = GetValue(DocumentDesignKeys.ゼロエネH28V26_発電量_コジェネ)
                Dim loadC_Cogeneration As String = GetValue(DocumentDesignKeys.ゼロエネH28V26_売電量_コジェネ)

                Dim homeEnergyConsumption1_設計 As String = ""
                Dim homeEnergyConsumption1_設計GJ As String = ""
                If ene_暖房.Trim.Length > 0 AndAlso _
                    ene_冷房.Trim.Length > 0 AndAlso _
                    ene_換気.Trim.Length > 0 AndAlso _
                    ene_給湯.Trim.Length > 0 AndAlso _
                    ene_照明.Trim.Length > 0 AndAlso _
                    ene_控除.Trim.Length > 0 AndAlso _
                    loadB_Cogeneration.Trim.Length > 0 AndAlso _
                    loadC_Cogeneration.Trim.Length > 0 Then

                    ' The total is heating + cooling + ventilation + hot water + lighting + ene_控除
                    ' − (cogeneration generated − cogeneration sold). For example, 30,000 + 5,000
                    ' + 4,000 + 25,000 + 12,000 + (−3,000) − (6,000 − 1,000) = 68,000 MJ. ene_控除
                    ' is added exactly as stored.
                    Dim homeEnergyConsumption1_設計Value As Double = _
                              ConvertValue.ToDouble(ene_暖房) _
                            + ConvertValue.ToDouble(ene_冷房) _
                        + ConvertValue.ToDouble(ene_換気) _
                        + ConvertValue.ToDouble(ene_給湯) _
                        + ConvertValue.ToDouble(ene_照明) _
                        + ConvertValue.ToDouble(ene_控除) _
                        - (ConvertValue.ToDouble(loadB_Cogeneration) - ConvertValue.ToDouble(loadC_Cogeneration))

                    ' The MJ text is formatted from the unrounded sum, and the n0 format does its
                    ' own rounding. The GJ figure comes from the value after RoundUp, so the two
                    ' can differ by that rounding step.
                    homeEnergyConsumption1_設計 = homeEnergyConsumption1_設計Value.ToString("n0")
                    ' RoundUp is applied to the magnitude and the sign is then restored, so
                    ' negative totals are handled in the same way as positive ones.
                    If (homeEnergyConsumption1_設計Value < 0) Then
                        homeEnergyConsumption1_設計Value = ConvertValue.RoundUp(homeEnergyConsumption1_設計Value * -1, 0) * -1
                    Else
                        homeEnergyConsumption1_設計Value = ConvertValue.RoundUp(homeEnergyConsumption1_設計Value, 0)
                    End If

                    '一次エネルギー消費量
                    Dim gj As Double = ConvertValue.RoundUp(homeEnergyConsumption1_設計Value / 1000, 1)
                    homeEnergyConsumption1_設計GJ = Strings.Format(gj, "#,0.0")
                    flg = True
                Else
                    ' If any of the eight inputs is blank, the stored MJ/GJ totals are cleared
                    ' and the derived values are recalculated.
                    flg = True
                End If

                SetValue(DocumentDesignKeys.ゼロエネH28V26_一次エネ消費量_再生エネ除_設計MJ, homeEnergyConsumption1_設計)
                SetValue(DocumentDesignKeys.ゼロエネH28V26_一次エネ消費量_再生エネ除_設計GJ, homeEnergyConsumption1_設計GJ)


            ' Reference-side energy items, self-consumed generation and PV generation are stored
            ' as whole numbers. Only PV generation feeds the recalculation below; the other keys
            ' return True right after being stored, so editing them recomputes nothing here.
            Case DocumentDesignKeys.ゼロエネH28V26_暖房_基準, _
                DocumentDesignKeys.ゼロエネH28V26_冷房_基準, _
                DocumentDesignKeys.ゼロエネH28V26_換気_基準, _
                DocumentDesignKeys.ゼロエネH28V26_給湯_基準, _
                DocumentDesignKeys.ゼロエネH28V26_照明_基準, _
                DocumentDesignKeys.ゼロエネH28V26_自家消費分_発電量, _
                DocumentDesignKeys.ゼロエネH28V26_発電量_太陽光発電


                '-----------------------------
                '入力チェック：11桁まで
                If Len(cellValue) > 11 Then
                    Return True
                End If
                cellValue = cellValue.Replace(",", "")

                Dim d As Decimal
                If IsNumeric(cellValue) Then
                    d = CDec(ConvertValue.ToDouble(cellValue))
                    d = ConvertValue.RoundDown(d, 0)
                    SetValue(dataKey, d.ToString("n0"))  '0で表示します
                Else
                    SetValue(dataKey, "")
                End If

                If dataKey.Equals(DocumentDesignKeys.ゼロエネH28V26_発電量_太陽光発電) Then
                    flg = True
                Else
                    Return True
                End If


            ' Renewable-including totals entered directly in GJ are stored at one decimal via
            ' RoundDown and then recalculated. The reference GJ is the divisor for both reduction
            ' rates.
            Case DocumentDesignKeys.ゼロエネH28V26_一次エネ消費量_再生エネ含_設計GJ, _
                 DocumentDesignKeys.ゼロエネH28V26_一次エネ消費量_再生エネ含_基準GJ

                '-----------------------------
                '入力チェック：11桁まで
                If Len(cellValue) > 11 Then
                    Return True
                End If
                cellValue = cellValue.Replace(",", "")


                If IsNumeric(cellValue) Then
                    Dim d As Decimal = CDec(ConvertValue.ToDouble(cellValue))
                    d = ConvertValue.RoundDown(d, 1)
                    SetValue(dataKey, d.ToString("#,0.0"))

                Else
                    SetValue(dataKey, "")
                End If

                flg = True


            ' BEI has no length check. It is shown with two decimals through Strings.Format and
            ' rated by the first threshold it satisfies: 0.87 passes 0.8 and 0.85 and gets three
            ' stars. A value above 1.1, or non-numeric text, keeps "評価外". The case returns without
            ' recalculating.
            Case DocumentDesignKeys.ゼロエネH28V26_BEI

                Dim result As String = "評価外"
                If IsNumeric(cellValue) Then
                    Dim d As Decimal = CDec(ConvertValue.ToDouble(cellValue))
                    SetValue(dataKey, Strings.Format(d, "0.00"))

                    Select Case d
                        Case Is <= 0.8D
                            result = "☆☆☆☆☆"
                        Case Is <= 0.85D
                            result = "☆☆☆☆"
                        Case Is <= 0.9D
                            result = "☆☆☆"
                        Case Is <= 1D
                            result = "☆☆"
                        Case Is <= 1.1D
                            result = "無星"
                    End Select

                Else
                    SetValue(dataKey, "")
                End If

                SetValue(DocumentDesignKeys.ゼロエネH28V26_BEI判定, result)
                Return True

        End Select

        ' In the shared recalculation, each amount and rate stays an empty string when the stored
        ' strings it depends on are empty, and that empty value is written back, clearing the
        ' field.
        If flg = True Then
            '数値計算

            '再生可能値を除いた一次エネルギー消費量
            Dim home_homeEnergyConsumption1_設計GJ As String = GetValue(DocumentDesignKeys.ゼロエネH28V26_一次エネ消費量_再生エネ除_設計GJ)
            ' The design total excluding renewables is copied unchanged into this display field.
            SetValue(DocumentDesignKeys.ゼロエネH28V26_再生可能除いた一次エネ消費量, home_homeEnergyConsumption1_設計GJ)

            Dim d_基準 As String = GetValue(DocumentDesignKeys.ゼロエネH28V26_一次エネ消費量_再生エネ含_基準GJ)
            Dim ichi_kijun As Double = ConvertValue.ToDouble(d_基準)

            '一次エネ太陽光除く削減量(GJ/年)
            Dim home_homeEnergy_Sakugenryo As String = ""
            If home_homeEnergyConsumption1_設計GJ.Length > 0 _
                        AndAlso d_基準.Length > 0 Then
                ' The PV-excluded reduction is reference GJ − design GJ, with RoundUp at one
                ' decimal applied to its magnitude. For example, 100.0 − 78.5 = 21.5.
                Dim d As Decimal = ichi_kijun - ConvertValue.ToDouble(home_homeEnergyConsumption1_設計GJ)
                If d < 0 Then
                    d = ConvertValue.RoundUp(d * -1, 1) * -1
                Else
                    d = ConvertValue.RoundUp(d, 1)
                End If
                home_homeEnergy_Sakugenryo = Strings.Format(d, "#,0.0")
            End If
            SetValue(DocumentDesignKeys.ゼロエネH28V26_一次エネ太陽光除く削減量, home_homeEnergy_Sakugenryo)

            Dim home_homeEnergy_Sakugenryo_num As Double = ConvertValue.ToDouble(home_homeEnergy_Sakugenryo)

            '一次エネ太陽光除く削減率(GJ/年)
            Dim home_homeEnergy_SakugenRate As String = ""
            If home_homeEnergy_Sakugenryo.Length > 0 _
                        AndAlso d_基準.Length > 0 _
                        AndAlso ichi_kijun > 0 Then
                ' The rate is reduction ÷ reference × 100, and ichi_kijun > 0 guards against
                ' dividing by zero. The result is truncated toward zero, as the file's own note on
                ' the overall rate states: 21.5 ÷ 100.0 × 100 = 21.5 becomes 21.
                Dim d As Decimal = home_homeEnergy_Sakugenryo_num / ichi_kijun * 100
                If d < 0 Then
                    d = ConvertValue.RoundDown(d * -1, 0) * -1
                Else
                    d = ConvertValue.RoundDown(d, 0)
                End If
                home_homeEnergy_SakugenRate = d.ToString("n0")
            End If
            SetValue(DocumentDesignKeys.ゼロエネH28V26_一次エネ太陽光除く削減率, home_homeEnergy_SakugenRate)

            Dim home_homeEnergy_SakugenRate_num As Double = ConvertValue.ToDouble(home_homeEnergy_SakugenRate)

            '-----------------------------------
            '太陽光加えた一次エネルギー消費量(再生エネ含む)
            '【単位】GJ／年


            Dim homeEnergyConsumption2 As String = ""
            Dim ene_暖房 As String = GetValue(DocumentDesignKeys.ゼロエネH28V26_暖房_設計)
            Dim ene_冷房 As String = GetValue(DocumentDesignKeys.ゼロエネH28V26_冷房_設計)
            Dim ene_換気 As String = GetValue(DocumentDesignKeys.ゼロエネH28V26_換気_設計)
            Dim ene_給湯 As String = GetValue(DocumentDesignKeys.ゼロエネH28V26_給湯_設計)
            Dim ene_照明 As String = GetValue(DocumentDesignKeys.ゼロエネH28V26_照明_設計)
            Dim loadB_Cogeneration As String = GetValue(DocumentDesignKeys.ゼロエネH28V26_発電量_コジェネ)
            Dim loadB_taiyou As String = GetValue(DocumentDesignKeys.ゼロエネH28V26_発電量_太陽光発電)

            If ene_暖房.Trim.Length > 0 AndAlso
                ene_冷房.Trim.Length > 0 AndAlso
                ene_換気.Trim.Length > 0 AndAlso
                ene_給湯.Trim.Length > 0 AndAlso
                ene_照明.Trim.Length > 0 AndAlso
                loadB_Cogeneration.Trim.Length > 0 AndAlso
                loadB_taiyou.Trim.Length > 0 Then

                ' Unlike the first total, this one leaves out ene_控除 and cogeneration sold, and
                ' subtracts both cogeneration and PV generation. For example, 76,000 − 6,000 −
                ' 40,000 = 30,000 MJ, which gives 30.0 GJ.
                Dim homeEnergyConsumption2Value As Double =
                    ConvertValue.ToDouble(ene_暖房) _
                    + ConvertValue.ToDouble(ene_冷房) _
                    + ConvertValue.ToDouble(ene_換気) _
                    + ConvertValue.ToDouble(ene_給湯) _
                    + ConvertValue.ToDouble(ene_照明) _
                    - ConvertValue.ToDouble(loadB_Cogeneration) _
                    - ConvertValue.ToDouble(loadB_taiyou)
                Dim homeEnergyConsumption2_num As Decimal = CDec(homeEnergyConsumption2Value)

                homeEnergyConsumption2Value /= 1000
                ' Positive values go through RoundUp at one decimal, while negative values
                ' (generation exceeding use) go through RoundDown on their magnitude.
                If (homeEnergyConsumption2Value < 0) Then
                    homeEnergyConsumption2Value = ConvertValue.RoundDown(homeEnergyConsumption2Value * -1, 1) * -1
                Else
                    homeEnergyConsumption2Value = ConvertValue.RoundUp(homeEnergyConsumption2Value, 1)
                End If
                homeEnergyConsumption2 = Strings.Format(homeEnergyConsumption2Value, "#,0.0")
            End If
            SetValue(DocumentDesignKeys.ゼロエネH28V26_再生可能加えた一次エネ消費量, homeEnergyConsumption2)


            '-----------------------------------
            '一次エネルギー全体削減量
            '【単位】GJ／年
            '【計算式】一次エネルギー消費量_再生エネ含_基準 ー 10-26加えた_一次エネ消費量
            Dim homeEnergy_all As String = ""
            If d_基準.Length > 0 AndAlso homeEnergyConsumption2.Length > 0 Then
                ' The overall reduction is reference GJ − renewable-including consumption. With a
                ' reference of 100.0 and consumption of −2.0 this is 102.0, which becomes an
                ' overall rate of 102.
                Dim d As Decimal = ichi_kijun - ConvertValue.ToDouble(homeEnergyConsumption2)
                If d < 0 Then
                    d = ConvertValue.RoundUp(d * -1, 1) * -1
                Else
                    d = ConvertValue.RoundUp(d, 1)
                End If
                homeEnergy_all = Strings.Format(d, "#,0.0")
            End If
            SetValue(DocumentDesignKeys.ゼロエネH28V26_一次エネ全体削減量, homeEnergy_all)

            '一次エネルギー全体削減率
            '【単位】％（小数点第１切り捨て）
            '【計算式】一次エネルギー全体削減量 ÷ 基準_一次エネルギー消費量_再生エネ含 × 100
            Dim homeEnergy_all_SakugenRate As String = ""
            ' Same division guard and truncation as the PV-excluded rate. The rate reaches 100
            ' only when the reduction is at least the whole reference consumption.
            If d_基準.Length > 0 AndAlso homeEnergy_all.Length > 0 AndAlso ichi_kijun > 0 Then

                Dim d As Decimal = (ConvertValue.ToDouble(homeEnergy_all) / ichi_kijun * 100)
                If d < 0 Then
                    d = ConvertValue.RoundDown(d * -1, 0) * -1
                Else
                    d = ConvertValue.RoundDown(d, 0)
                End If
                homeEnergy_all_SakugenRate = d.ToString("n0")
            End If
            SetValue(DocumentDesignKeys.ゼロエネH28V26_一次エネ全体削減率, homeEnergy_all_SakugenRate)

            Dim homeEnergy_all_SakugenRate_num As Double = ConvertValue.ToDouble(homeEnergy_all_SakugenRate)

            '---------------------------------------------------------------------
            'ゼロエネ相当
            '【判定および条件】
            '・一次エネ太陽光除く削減率≧20%　　(C2)
            Dim result As String = String.Empty


            ' The envelope result stored by the UA/ηAC case is reused by every rating below.
            Dim st_頭数_havefloor9_10_1 As String = GetValue(DocumentDesignKeys.ゼロエネH28V26_外皮性能の省エネ基準への適合)

            result = ""
            ' ゼロエネ相当 needs all three conditions: PV-excluded rate ≥ 20, overall rate ≥ 100 and
            ' envelope "適". For example, rates of 21 and 102 with "適" give "適合".
            If (home_homeEnergy_SakugenRate_num >= 20) _
                AndAlso homeEnergy_all_SakugenRate_num >= 100 _
                AndAlso st_頭数_havefloor9_10_1 = "適" Then

                result = "適合"
            Else
                result = "－"
            End If
            SetValue(DocumentDesignKeys.ゼロエネH28V26_ゼロエネ相当, result)


            '------------
            'ZEH

            'Uａ値の判定基準を変える
            Dim st_頭数_havefloor9_10_2 As String = GetValue(DocumentDesignKeys.ゼロエネH28V26_UA値_強化基準値_判定)
            Dim assessmentArea_5 As String = _document.Overview.GetValue(DocumentOverviewKeys.温熱環境地域区分)
            ' In 8地域 the enhanced UA judgement is replaced by the envelope result, so ZEH there
            ' reduces to the ゼロエネ相当 conditions.
            If assessmentArea_5.Equals("8地域") Then
                st_頭数_havefloor9_10_2 = st_頭数_havefloor9_10_1
            End If

            'ZEH　再生可能エネルギー10-26含めないで判定
            result = ""
            ' ZEH adds the enhanced UA judgement to the ゼロエネ相当 conditions. Nearly ZEH below is
            ' identical except that the overall rate must be at least 75 and below 100: 80
            ' qualifies, 100 does not.
            If (home_homeEnergy_SakugenRate_num >= 20) _
                AndAlso homeEnergy_all_SakugenRate_num >= 100 _
                AndAlso st_頭数_havefloor9_10_1 = "適" _
                AndAlso st_頭数_havefloor9_10_2 = "適" Then

                result = "適合"
            Else
                result = "－"
            End If
            SetValue(DocumentDesignKeys.ゼロエネH28V26_ＺＥＨ, result)


            result = ""
            If (home_homeEnergy_SakugenRate_num >= 20) _
                AndAlso (homeEnergy_all_SakugenRate_num >= 75 AndAlso homeEnergy_all_SakugenRate_num < 100) _
                AndAlso st_頭数_havefloor9_10_1 = "適" _
                AndAlso st_頭数_havefloor9_10_2 = "適" Then

                result = "適合"
            Else
                result = "－"
            End If
            SetValue(DocumentDesignKeys.ゼロエネH28V26_Nearly_ZEH, result)


            '新築は「－」後でもう一度判定
            '注文住宅の場合
            result = ""
            '※1〜7　強化基準値（7.7／8.7／9.7／11.6／13.2／15.0／18.7　W／㎡K）、8地域は基準値（5.7W／㎡K）　(K2)
            '※8地域
            '・一次エネ太陽光除く削減率≧20%　　(C2)
            '・Uｓ値≦強化基準8W/㎡K(C3)
            '・H28年省エネ基準適合


            If (home_homeEnergy_SakugenRate_num >= 20) _
        AndAlso st_頭数_havefloor9_10_1 = "適" _
        AndAlso st_頭数_havefloor9_10_2 = "適" Then

                result = "適合"
            Else
                result = "－"
            End If

            ' ZEH Oriented does not check the overall rate. A candidate that passes the rate and
            ' both UA conditions is kept only if the overview has a 多雪地域 entry, or, when 地上 is
            ' greater than 1, a 都市部狭小地 entry; otherwise it becomes "－".
            If result.Equals("適合") Then

                '地上階数
                Dim ukaisu As Integer = _document.Overview.GetIntValue(DocumentOverviewKeys.地上)

                'ZEH_Oriented_多雪地域
                Dim ZEHOriented_多雪地域 As String = _document.Overview.GetValue(DocumentOverviewKeys.ZEHOriented_多雪地域)
                If ukaisu > 1 AndAlso
                        ZEHOriented_多雪地域.Length = 0 Then

                    'ZEH_Oriented_都市部狭小地
                    ZEHOriented_多雪地域 = _document.Overview.GetValue(DocumentOverviewKeys.ZEHOriented_都市部狭小地)
                End If

                If ZEHOriented_多雪地域.Length = 0 Then
                    result = "－"
                End If
            End If

            SetValue(DocumentDesignKeys.ゼロエネH28V26_ZEH_Oriented, result)


            '----------------
            'ZEHプラス	UAKKK	（kk測定時、ZEHプラスを選択した場合）
            'ZEH_P


            Dim sUa値 As String = GetValue(DocumentDesignKeys.ゼロエネH28V26_UA値_設計値)
            ' The stored UA design value, already reduced to two decimals, is compared with the
            ' area ceiling outside 8地域.
            Dim dUaValue As Double = ConvertValue.ToDouble(sUa値)

            ' In 8地域, ZEH_P and Nearly ZEH_P need a PV-excluded rate ≥ 25, the matching
            ' overall-rate band and envelope "適", with no UA ceiling.
            If assessmentArea_5.Equals("8地域") Then
                'ZEH_P	(ユーザー設定無し)
                result = ""
                If (home_homeEnergy_SakugenRate_num >= 25) _
                    AndAlso homeEnergy_all_SakugenRate_num >= 100 _
                    AndAlso st_頭数_havefloor9_10_1 = "適" Then

                    result = "適合"
                Else
                    result = "－"
                End If
                SetValue(DocumentDesignKeys.ゼロエネH28V26_ZEH_P, result)

                'Nearly ZEH_P	(ユーザー設定無し)
                result = ""
                If (home_homeEnergy_SakugenRate_num >= 25) _
                AndAlso (homeEnergy_all_SakugenRate_num >= 75 AndAlso homeEnergy_all_SakugenRate_num < 100) _
                AndAlso st_頭数_havefloor9_10_1 = "適" Then

                    result = "適合"
                Else
                    result = "－"
                End If
                SetValue(DocumentDesignKeys.ゼロエネH28V26_Nearly_ZEH_P, result)
            Else

                Dim dUaKKK As Double = 0
                ' dUaKKK starts at 0 and keeps that value for any area label ZeroeneSet2 does not
                ' list, in which case only a UA of 0 or less passes.
                ZeroeneSet2(assessmentArea_5, dUaKKK)

                'ZEH_P	K2≧“一次エネ削減率”≧25　　　	ZEHプラスK2≧“一次エネ削減率”≧25(kk測定時、ユーザーがZEHプラスを選択した場合) 
                '1,2地域は0.3, 
                '3地域は0.4, 
                '4,5,6,7地域は0.5
                'ZEH		ZEH_P	(ユーザー設定無し)
                result = ""
                ' Outside 8地域 the UA ceiling takes the place of the enhanced judgement. For
                ' example, in 3地域 a UA of 0.40 passes and 0.41 fails, provided the rates are ≥ 25
                ' and ≥ 100 and the envelope is "適".
                If (home_homeEnergy_SakugenRate_num >= 25) AndAlso
                        homeEnergy_all_SakugenRate_num >= 100 AndAlso
                        dUaValue <= dUaKKK AndAlso
                        st_頭数_havefloor9_10_1 = "適" Then

                    result = "適合"
                Else
                    result = "－"
                End If
                SetValue(DocumentDesignKeys.ゼロエネH28V26_ZEH_P, result)

                'Nearly ZEH_P	(ユーザー設定無し)
                result = ""
                If (home_homeEnergy_SakugenRate_num >= 25) _
                AndAlso (homeEnergy_all_SakugenRate_num >= 75 AndAlso homeEnergy_all_SakugenRate_num < 100) _
                AndAlso dUaValue <= dUaKKK AndAlso
                        st_頭数_havefloor9_10_1 = "適" Then

                    result = "適合"
                Else
                    result = "－"
                End If
                SetValue(DocumentDesignKeys.ゼロエネH28V26_Nearly_ZEH_P, result)

            End If

        End If

        ' Every case that reaches this point set flg to True, so False here means dataKey matched
        ' none of the cases.
        Return flg
    End Function

    ''' <summary>
    ''' Sets the ceiling through the ByRef argument by exact match on the area label. A label
    ''' outside the four Case lists leaves the caller's initial value in place.
    ''' </summary>
    Private Sub ZeroeneSet2(sArea As String, ByRef dUaKKK As Double)


        Select Case sArea
            Case "1地域", "2地域"
                dUaKKK = 0.3
            Case "3地域"
                dUaKKK = 0.4
            Case "4地域", "5地域", "6地域", "7地域"
                dUaKKK = 0.5
            Case "8地域"
                dUaKKK = 0
        End Select

    End Sub

    ''' <summary>
    ''' 全ての画面の同期
    ''' </summary>
    Public Sub SyncDesignAll()

        ' Calls SyncDesign for each of the four BELS screens one after another; what each call
        ' updates is decided inside SyncDesign.
        SyncDesign(BELS_申請書)

        SyncDesign(BELS_設計内容説明書)

        SyncDesign(BELS_掲載承諾書)

        SyncDesign(BELS_ゼロエネ相当計算書)

    End Sub

End Class
End Namespace
