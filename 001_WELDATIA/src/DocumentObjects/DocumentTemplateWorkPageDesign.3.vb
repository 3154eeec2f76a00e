' Recalculates the H28 zero-energy section of the work page design whenever one of its input cells
' is written. The input is normalised by stripping commas, rounding down and reformatting, then
' stored, and the dependent judgments and totals are rebuilt through GetValue/SetValue on the same
' document. Envelope entries produce the UA and ηAC judgments and a combined envelope result.
' Energy-use entries produce the design primary energy in MJ and GJ, and BEI produces a star
' rating. Entries that affect primary energy then fall through to a shared block that derives
' reduction amounts and rates and sets the ZEH, Nearly ZEH, ZEH Oriented, ZEH+ and Nearly ZEH+
' flags.
Imports Belsara.Utilitys

Namespace DocumentObjects
Partial Public Class DocumentTemplateWorkPageDesign
    Inherits SimpleDocumentBase

    ''' <summary>
    ''' ゼロエネH28関連項目を計算する
    ''' </summary>
    ''' <remarks> WriteCell編集処理で入力されたデータを整理する。</remarks>
    Private Function syncZeroEnergyH28(ByVal dataKey As DocumentDesignKeys, ByVal cellValue As Object) As Boolean
        ' rsp starts False, so a key matched by no Case returns False and skips the recalculation
        ' block. Cases that set it to True instead of returning run that block at the end.
        Dim rsp As Boolean = False
        Select Case dataKey
            Case DocumentDesignKeys.ゼロエネH28_UA値_設計値, DocumentDesignKeys.ゼロエネH28_ηAC値_設計値
                ' An entry longer than 11 characters returns True at once, before anything is
                ' stored or recalculated.
                If Len(cellValue) > 11 Then
                    Return True
                End If
                '','を除去する
                cellValue = cellValue.Replace(",", "")
                Dim エネルギー設計 As String = String.Empty
                ' A "-" standard value is blanked so that the emptiness checks further down treat
                ' it as absent.
                Dim strKijyunti = GetValue(DocumentDesignKeys.ゼロエネH28_UA値_基準値)
                If strKijyunti.Equals("-") Then
                    strKijyunti = String.Empty
                End If
                Dim strKyouka As String = GetValue(DocumentDesignKeys.ゼロエネH28_UA値_強化基準値)
                If strKyouka.Equals("-") Then
                    strKyouka = String.Empty
                End If
                Dim strSyouene_Kina As String = String.Empty
                Dim strKyoukaHantei As String = String.Empty
                Dim strKijyunti_Hantei As String
                Dim strKyouka_Hantei As String
                Dim strHantei As String
                ' Entering UA stores the design value and judges it against both standards.
                ' Entering ηAC instead reads back the stored UA value and its judgments, so the
                ' combined result can be rebuilt from either cell.
                If dataKey = DocumentDesignKeys.ゼロエネH28_UA値_設計値 Then
                    Dim tmp As String = String.Empty
                    ''　　・小数点第2位で切り捨て
                    ''　　・値の数字のみ使用
                    If IsNumeric(cellValue) Then
                        ' The value is rounded down to two decimals, so "0.876" becomes 0.87 and
                        ' is stored as "0.87". A non-numeric entry is stored as an empty string.
                        Dim dec As Decimal = ConvertValue.ToDecimal(cellValue)
                        dec = ConvertValue.RoundDown(dec, 2)
                        tmp = Format(dec, "0.00")
                    End If
                    SetValue(dataKey, tmp)
                    エネルギー設計 = cellValue
                    strSyouene_Kina = ZeroEneHantei(エネルギー設計, strKijyunti)
                    strKyoukaHantei = ZeroEneHantei(エネルギー設計, strKyouka)
                    SetValue(DocumentDesignKeys.ゼロエネH28_UA値_基準値_判定, strSyouene_Kina)
                    SetValue(DocumentDesignKeys.ゼロエネH28_UA値_強化基準値_判定, strKyoukaHantei)
                Else
                    エネルギー設計 = GetValue(DocumentDesignKeys.ゼロエネH28_UA値_設計値)
                    strSyouene_Kina = GetValue(DocumentDesignKeys.ゼロエネH28_UA値_基準値_判定)
                    strKyoukaHantei = GetValue(DocumentDesignKeys.ゼロエネH28_UA値_強化基準値_判定)
                End If
                ' With no UA standard (blank or "-"), any non-empty design value counts as "適".
                ' This override changes only the local result used for the combined judgment, not
                ' the stored UA judgment.
                If strKijyunti.Trim.Length = 0 Then
                    If エネルギー設計.Trim.Length > 0 Then
                        strSyouene_Kina = "適"
                    End If
                End If
                strKijyunti_Hantei = String.Empty
                Dim エネルギー設計Ｈ = GetValue(DocumentDesignKeys.ゼロエネH28_ηAC値_基準値)
                If エネルギー設計Ｈ.Equals("-") Then
                    エネルギー設計Ｈ = String.Empty
                End If
                strKyouka_Hantei = String.Empty
                If dataKey = DocumentDesignKeys.ゼロエネH28_ηAC値_設計値 Then
                    Dim tmp As String = String.Empty
                    ''　　・小数点第1位で切り捨て
                    ''　　・値の数字のみ使用
                    If IsNumeric(cellValue) Then
                        Dim dec As Decimal = ConvertValue.ToDecimal(cellValue)
                        ' ηAC is cut to one decimal, so "2.86" is stored as "2.8".
                        dec = ConvertValue.RoundDown(dec, 1)
                        tmp = Format(dec, "0.0")
                    End If
                    SetValue(dataKey, tmp)
                    strKijyunti_Hantei = cellValue
                    ' strKijyunti_Hantei holds the ηAC design value and strKyouka_Hantei holds its
                    ' judgment against the ηAC standard; only the latter is stored.
                    strKyouka_Hantei = ZeroEneHantei(strKijyunti_Hantei, エネルギー設計Ｈ)
                    SetValue(DocumentDesignKeys.ゼロエネH28_ηAC値_基準値_判定, strKyouka_Hantei)
                Else
                    strKijyunti_Hantei = GetValue(DocumentDesignKeys.ゼロエネH28_ηAC値_設計値)
                    strKyouka_Hantei = GetValue(DocumentDesignKeys.ゼロエネH28_ηAC値_基準値_判定)
                End If

                ' As with UA, a blank ηAC standard makes any non-empty design value count as "適"
                ' for the combined result only.
                If エネルギー設計Ｈ.Trim.Length = 0 Then
                    If strKijyunti_Hantei.Trim.Length > 0 Then
                        strKyouka_Hantei = "適"
                    End If
                End If

                ' The combined envelope result is "適" only when both the UA-vs-standard and the
                ' ηAC judgments are "適", and "―" otherwise. The strengthened-standard UA judgment
                ' plays no part here; it is used later for the ZEH flags.
                strHantei = "―"
                If strSyouene_Kina.Equals("適") AndAlso strKyouka_Hantei.Equals("適") Then
                    strHantei = "適"
                End If
                SetValue(DocumentDesignKeys.ゼロエネH28_外皮性能の省エネ基準への適合, strHantei)
                rsp = True
            ' Each energy-use input is normalised to a whole number, and then the design primary
            ' energy excluding renewables is rebuilt from all the stored values.
            Case DocumentDesignKeys.ゼロエネH28_暖房_設計, DocumentDesignKeys.ゼロエネH28_冷房_設計, DocumentDesignKeys.ゼロエネH28_換気_設計,
            DocumentDesignKeys.ゼロエネH28_給湯_設計, DocumentDesignKeys.ゼロエネH28_照明_設計, DocumentDesignKeys.ゼロエネH28_太陽光_発電量, DocumentDesignKeys.ゼロエネH28_発電量_コジェネ
                If Len(cellValue) > 11 Then
                    Return True
                End If
                '','を除去する
                cellValue = cellValue.Replace(",", "")
                If IsNumeric(cellValue) Then
                    ''　　・値に「,」を使用
                    ''　　・値の数字のみ使用
                    Dim dec As Decimal = ConvertValue.ToDouble(cellValue)
                    dec = ConvertValue.RoundDown(dec, 0)
                    SetValue(dataKey, dec.ToString("n0"))
                Else
                    SetValue(dataKey, "")
                End If
                Dim strNuanbou_design As String = GetValue(DocumentDesignKeys.ゼロエネH28_暖房_設計)
                Dim strReikyaku_design As String = GetValue(DocumentDesignKeys.ゼロエネH28_冷房_設計)
                Dim strKanki_design As String = GetValue(DocumentDesignKeys.ゼロエネH28_換気_設計)
                Dim strKyutou_design As String = GetValue(DocumentDesignKeys.ゼロエネH28_給湯_設計)
                Dim strIcho_design As String = GetValue(DocumentDesignKeys.ゼロエネH28_照明_設計)
                Dim strSolar_Denryoku As String = GetValue(DocumentDesignKeys.ゼロエネH28_太陽光_発電量)
                Dim strCogene_Hatsudenryo As String = GetValue(DocumentDesignKeys.ゼロエネH28_発電量_コジェネ)
                Dim strSumMJ As String = ""
                Dim strSumGJ As String = ""
                Dim strSumMJSolar As String = ""
                Dim strSumGJSolar As String = ""
                ' MJ and GJ stay empty unless all five use values are present. They are still
                ' written below, so clearing any input also clears both totals.
                If strNuanbou_design.Trim.Length = 0 OrElse strReikyaku_design.Trim.Length = 0 OrElse strKanki_design.Trim.Length = 0 OrElse strKyutou_design.Trim.Length = 0 OrElse strIcho_design.Trim.Length = 0 Then

                Else
                    Dim dblToatalMJ As Double
                    dblToatalMJ = ConvertValue.ToDouble(strNuanbou_design) + ConvertValue.ToDouble(strReikyaku_design) + ConvertValue.ToDouble(strKanki_design) + ConvertValue.ToDouble(strKyutou_design) + ConvertValue.ToDouble(strIcho_design)
                    If strSolar_Denryoku.Trim.Length = 0 Then

                    Else
                        Dim sum As Decimal = dblToatalMJ + ConvertValue.ToDouble(strSolar_Denryoku)
                        strSumMJSolar = sum.ToString("n0")
                        Dim sumGJ As Decimal
                        If sum < 0 Then
                            sumGJ = ConvertValue.RoundUp(sum * (-1) / 1000, 1) * -1
                        Else
                            sumGJ = ConvertValue.RoundUp(sum / 1000, 1)

                        End If
                        strSumGJSolar = Format(sumGJ, "#,0.0")
                    End If
                    ' The excluding-renewables total is produced only when the cogeneration value
                    ' is present; it is the sum of the uses minus the cogeneration generation. For
                    ' example, uses totalling 90,000 MJ with 4,700 MJ of cogeneration give
                    ' "85,300".
                    If strCogene_Hatsudenryo.Trim.Length = 0 Then
                    Else
                        strSumMJ = (dblToatalMJ - ConvertValue.ToDouble(strCogene_Hatsudenryo)).ToString("n0")
                        Dim sumGJCogene As Double = 0
                        ' GJ is MJ/1000 rounded up at one decimal on its magnitude, with the sign
                        ' restored, so negatives round away from zero just as positives do. For
                        ' example, 85,300 gives 85.3 and -1,250 gives -1.3.
                        If CDbl(strSumMJ) < 0 Then
                            sumGJCogene = ConvertValue.RoundUp(ConvertValue.ToDouble(strSumMJ) * -1 / 1000, 1) * -1 '1未満 を 1に繰り上げる
                        Else
                            sumGJCogene = ConvertValue.RoundUp(ConvertValue.ToDouble(strSumMJ) / 1000, 1)
                        End If
                        strSumGJ = Format(ConvertValue.ToDouble(CType(sumGJCogene, String)), "#,0.0")
                    End If
                End If

                SetValue(DocumentDesignKeys.ゼロエネH28_一次エネ消費量_再生エネ除_設計MJ, strSumMJ)
                SetValue(DocumentDesignKeys.ゼロエネH28_一次エネ消費量_再生エネ除_設計GJ, strSumGJ)
                rsp = True
            ' Standard-side use values are only normalised and stored. Returning here skips the
            ' shared recalculation.
            Case DocumentDesignKeys.ゼロエネH28_暖房_基準, DocumentDesignKeys.ゼロエネH28_冷房_基準, DocumentDesignKeys.ゼロエネH28_換気_基準, DocumentDesignKeys.ゼロエネH28_給湯_基準, DocumentDesignKeys.ゼロエネH28_照明_基準
                If Len(cellValue) > 11 Then
                    Return True
                End If
                '','を除去する
                cellValue = cellValue.Replace(",", "")
                If IsNumeric(cellValue) Then
                    ''　　・値に「,」を使用
                    ''　　・値の数字のみ使用
                    Dim dec As Decimal = ConvertValue.ToDouble(cellValue)
                    dec = ConvertValue.RoundDown(dec, 0)
                    SetValue(dataKey, dec.ToString("n0"))
                Else
                    SetValue(dataKey, "")
                End If
                Return True
            ' Solar generation is normalised like the use values and then falls through to the
            ' shared block, where it is subtracted from the MJ total.
            Case DocumentDesignKeys.ゼロエネH28_発電量_太陽光発電
                If Len(cellValue) > 11 Then
                    Return True
                End If
                '','を除去する
                cellValue = cellValue.Replace(",", "")
                If IsNumeric(cellValue) Then
                    ''　　・値に「,」を使用
                    ''　　・値の数字のみ使用
                    Dim dec As Decimal = ConvertValue.ToDouble(cellValue)
                    dec = ConvertValue.RoundDown(dec, 0)
                    SetValue(dataKey, dec.ToString("n0"))
                Else
                    SetValue(dataKey, "")
                End If
                rsp = True
            ' Totals including renewables are cut to one decimal with grouping, so "1,234.56"
            ' becomes "1,234.5".
            Case DocumentDesignKeys.ゼロエネH28_一次エネ消費量_再生エネ含_設計GJ, DocumentDesignKeys.ゼロエネH28_一次エネ消費量_再生エネ含_基準GJ
                If Len(cellValue) > 11 Then
                    Return True
                End If
                '','を除去する
                cellValue = cellValue.Replace(",", "")
                If IsNumeric(cellValue) Then
                    ''　　・小数点第2位で切り捨て
                    ''　　・値に「,」を使用
                    ''　　・値の数字のみ使用
                    Dim dec As Decimal = ConvertValue.ToDouble(cellValue)
                    dec = ConvertValue.RoundDown(dec, 1)
                    SetValue(dataKey, dec.ToString("#,0.0"))
                Else
                    SetValue(dataKey, "")
                End If
                rsp = True
            ' BEI has no length guard. A numeric value is stored to two decimals by Format and
            ' graded on the unrounded number; for example, 0.87 falls in the ≤0.9 band and gets
            ' three stars. A value above 1.1 or a non-numeric input leaves "評価外". The Case returns
            ' without running the shared block.
            Case DocumentDesignKeys.ゼロエネH28_BEI
                Dim strHantei As String = "評価外"
                If IsNumeric(cellValue) Then
                    Dim dec As Decimal = ConvertValue.ToDouble(cellValue)
                    Me.SetValue(dataKey, Format(dec, "0.00"))
                    Select Case dec
                        Case Is <= 0.8D
                            strHantei = "☆☆☆☆☆"
                        Case Is <= 0.85D
                            strHantei = "☆☆☆☆"
                        Case Is <= 0.9D
                            strHantei = "☆☆☆"
                        Case Is <= 1
                            strHantei = "☆☆"
                        Case Is <= 1.1D
                            strHantei = "無星"
                    End Select
                Else
                    SetValue(dataKey, "")
                End If
                SetValue(DocumentDesignKeys.ゼロエネH28_BEI判定, strHantei)
                Return True
        End Select

        ' Every value in the shared block is recomputed from stored cells, not from cellValue, so
        ' whichever handled key triggered it, the same results follow from the same stored data.
        If rsp Then
            Dim str設計一次消費除5 As String = GetValue(DocumentDesignKeys.ゼロエネH28_一次エネ消費量_再生エネ除_設計MJ)
            Dim str設計一次消費除6 As String = GetValue(DocumentDesignKeys.ゼロエネH28_一次エネ消費量_再生エネ除_設計GJ)
            Dim str設計一次消費Ｅ = GetValue(DocumentDesignKeys.ゼロエネH28_発電量_太陽光発電)
            Dim str設計一次消費7 As String = GetValue(DocumentDesignKeys.ゼロエネH28_一次エネ消費量_再生エネ含_基準GJ)
            Dim str一次削減Ｆ As String = ""
            ' The reduction excluding solar is the standard GJ including renewables minus the
            ' design GJ excluding renewables, rounded up at one decimal on its magnitude. For
            ' example, 100.0 − 85.3 gives "14.7".
            If str設計一次消費7.Length > 0 AndAlso str設計一次消費除6.Length > 0 Then
                Dim dbl太陽光除く一次削減量a As Decimal = (ConvertValue.ToDouble(str設計一次消費7)) - (ConvertValue.ToDouble(str設計一次消費除6))
                If dbl太陽光除く一次削減量a < 0 Then
                    dbl太陽光除く一次削減量a = ConvertValue.RoundUp(dbl太陽光除く一次削減量a * (-1), 1) * -1 '1未満小数点第2位 を 第1位に繰り上げる
                Else
                    dbl太陽光除く一次削減量a = ConvertValue.RoundUp(dbl太陽光除く一次削減量a, 1)
                End If
                str一次削減Ｆ = Format(dbl太陽光除く一次削減量a, "#,0.0")
            End If
            Dim str太陽光除く一次削減率a As String = ""
            If str一次削減Ｆ.Length > 0 AndAlso str設計一次消費7.Length > 0 Then
                ' A zero standard leaves the rate empty rather than dividing by it.
                If (ConvertValue.ToDouble(str設計一次消費7)) = 0 Then

                Else
                    ' The rate is reduction / standard × 100, truncated toward zero. For example,
                    ' 14.7 / 100.0 gives 14.7, which is stored as "14".
                    Dim dbl太陽光除く一次削減率a As Decimal = ((ConvertValue.ToDouble(str一次削減Ｆ)) / (ConvertValue.ToDouble(str設計一次消費7))) * 100
                    If dbl太陽光除く一次削減率a < 0 Then
                        dbl太陽光除く一次削減率a = ConvertValue.RoundDown(dbl太陽光除く一次削減率a * (-1), 0) * -1 '小数点第1位で切り捨て。
                    Else
                        dbl太陽光除く一次削減率a = ConvertValue.RoundDown(dbl太陽光除く一次削減率a, 0) '小数点第1位で切り捨て。
                    End If
                    str太陽光除く一次削減率a = dbl太陽光除く一次削減率a.ToString("n0")
                End If

            End If
            Dim str一次エネ消費量再生エネルギー後G3 As String = ""
            ' The energy after renewables is (MJ excluding renewables − solar) / 1000. Positive
            ' results are rounded up at one decimal, and zero or negative results are rounded down
            ' on the magnitude, toward zero. For example, 85,300 − 90,000 = −4,700 gives "-4.7".
            If str設計一次消費除5.Length > 0 AndAlso str設計一次消費Ｅ.Length > 0 Then
                Dim str201 As Double = ConvertValue.ToDouble(str設計一次消費除5) - ConvertValue.ToDouble(str設計一次消費Ｅ)
                Dim str13 As Decimal = (ConvertValue.ToDouble(str設計一次消費除5) - ConvertValue.ToDouble(str設計一次消費Ｅ)) / 1000
                If str201 > 0 Then
                    If str13 < 0 Then
                        str13 = ConvertValue.RoundUp(str13 * (-1), 1) * -1
                    Else
                        str13 = ConvertValue.RoundUp(str13, 1)
                    End If
                Else
                    If str13 < 0 Then
                        str13 = ConvertValue.RoundDown(str13 * (-1), 1) * -1
                    Else
                        str13 = ConvertValue.RoundDown(str13, 1)
                    End If
                End If


                str一次エネ消費量再生エネルギー後G3 = Format(str13, "#,0.0")

            End If
            Dim str一次エネ消費量再生エネルギー後H4 As String = ""
            If str一次エネ消費量再生エネルギー後G3.Length > 0 Then
                ' The overall reduction is the standard GJ minus the energy after renewables,
                ' rounded up on its magnitude. For example, 100.0 − (−4.7) gives "104.7".
                Dim de As Decimal = ConvertValue.ToDouble(str設計一次消費7) - CDbl(str一次エネ消費量再生エネルギー後G3)
                If de < 0 Then
                    de = ConvertValue.RoundUp(de * (-1), 1) * -1 '小数点第１位未満 〇.x
                Else
                    de = ConvertValue.RoundUp(de, 1) '小数点第１位未満 〇.x
                End If
                str一次エネ消費量再生エネルギー後H4 = Format(de, "#,0.0")

            End If
            Dim str現在削減率H5 As String = ""
            ' The overall rate is truncated like the first rate, so 104.7 / 100.0 × 100 gives
            ' "104". It stays empty when the standard is blank or zero.
            If str設計一次消費7.Length > 0 AndAlso str一次エネ消費量再生エネルギー後H4.Length > 0 AndAlso ConvertValue.ToDouble(str設計一次消費7) <> 0 Then
                Dim percent As Decimal = ConvertValue.ToDouble(str一次エネ消費量再生エネルギー後H4) / ConvertValue.ToDouble(str設計一次消費7) * (100)
                If percent < 0 Then
                    percent = ConvertValue.RoundDown(percent * -1, 0) * -1
                Else
                    percent = ConvertValue.RoundDown(percent, 0)
                End If
                str現在削減率H5 = percent.ToString("n0")
            End If
            SetValue(DocumentDesignKeys.ゼロエネH28_再生可能除いた一次エネ消費量, str設計一次消費除6)
            SetValue(DocumentDesignKeys.ゼロエネH28_一次エネ太陽光除く削減量, str一次削減Ｆ)
            SetValue(DocumentDesignKeys.ゼロエネH28_一次エネ太陽光除く削減率, str太陽光除く一次削減率a)
            SetValue(DocumentDesignKeys.ゼロエネH28_再生可能加えた一次エネ消費量, str一次エネ消費量再生エネルギー後G3)
            SetValue(DocumentDesignKeys.ゼロエネH28_一次エネ全体削減量, str一次エネ消費量再生エネルギー後H4)
            SetValue(DocumentDesignKeys.ゼロエネH28_一次エネ全体削減率, str現在削減率H5)

            ' ゼロエネ相当 stays empty when the overall rate is empty. Otherwise it is "適合" only when
            ' the excluding-solar rate is at least 20 and the overall rate is at least 100, so the
            ' example's rate of 14 gives "－".
            Dim strZero As String = ""
            If str現在削減率H5.Length > 0 Then
                If ConvertValue.ToDouble(str太陽光除く一次削減率a) >= 20 AndAlso ConvertValue.ToDouble(str現在削減率H5) >= 100 Then
                    strZero = "適合"
                Else
                    strZero = "－"
                End If
            End If
            SetValue(DocumentDesignKeys.ゼロエネH28_ゼロエネ相当, strZero)

            ' The ZEH flags depend on the strengthened-standard UA judgment. If none is stored,
            ' SyncBelsDetailZeroEnergy_H28 is called and the stored value is read again.
            Dim strHantei As String = GetValue(DocumentDesignKeys.ゼロエネH28_UA値_強化基準値_判定)
            Dim strYuiki As String = _document.Overview.GetValue(DocumentOverviewKeys.温熱環境地域区分)
            If strHantei.Length = 0 Then
                Me.SyncBelsDetailZeroEnergy_H28()
                If strHantei.Length = 0 Then
                    strHantei = GetValue(DocumentDesignKeys.ゼロエネH28_UA値_強化基準値_判定)
                End If
            End If
            Dim str設計一次消費Ｂ = GetValue(DocumentDesignKeys.ゼロエネH28_UA値_設計値)
            ' In region "8地域", any non-empty UA design value counts as "適". This affects only the
            ' local judgment used by the flags below.
            If strYuiki.Equals("8地域") Then
                If str設計一次消費Ｂ.Trim.Length > 0 Then
                    strHantei = "適"
                End If
            End If
            ' ZEH copies the ゼロエネ相当 result but downgrades "適合" to "－" unless the judgment is "適".
            ' An empty result stays empty.
            If strZero = "適合" Then
                If strHantei.Equals("適") Then
                Else
                    strZero = "－"
                End If
            End If


            SetValue(DocumentDesignKeys.ゼロエネH28_ＺＥＨ, strZero)
            strZero = String.Empty
            ' Nearly ZEH requires an excluding-solar rate of at least 20, an overall rate from 75
            ' up to but not including 100, and the judgment "適". An overall rate of 80 passes,
            ' while 104 is turned back to "－" by the second check.
            If str現在削減率H5.Length > 0 Then
                If ConvertValue.ToDouble(str太陽光除く一次削減率a) >= 20 AndAlso ConvertValue.ToDouble(str現在削減率H5) >= 75 AndAlso strHantei.Equals("適") Then
                    strZero = "適合"
                Else
                    strZero = "－"
                End If

            End If
            If strZero = "適合" Then
                If ConvertValue.ToDouble(str現在削減率H5) < 100 Then
                    strZero = "適合"
                Else
                    strZero = "－"
                End If
            End If

            SetValue(DocumentDesignKeys.ゼロエネH28_Nearly_ZEH, strZero)
            strZero = String.Empty
            ' ZEH Oriented is keyed on the excluding-solar rate being present. It requires an
            ' overall rate from 20 up to but not including 75, the judgment "適", and more than one
            ' above-ground floor from the Overview 地上 value. A single-storey building gets "－".
            If str太陽光除く一次削減率a.Length > 0 Then
                If ConvertValue.ToDouble(str太陽光除く一次削減率a) >= 20 AndAlso ConvertValue.ToDouble(str現在削減率H5) >= 20 AndAlso ConvertValue.ToDouble(str現在削減率H5) < 75 AndAlso strHantei.Equals("適") Then
                    strZero = "適合"
                Else
                    strZero = "－"
                End If
            End If
            If strZero = "適合" Then
                Dim 建物層数 As Integer = ConvertValue.ToInt(_document.Overview.GetValue(DocumentOverviewKeys.地上))
                If 建物層数 > 1 Then
                    strZero = "適合"
                Else
                    strZero = "－"
                End If

            End If
            SetValue(DocumentDesignKeys.ゼロエネH28_ZEH_Oriented, strZero)

            ' strKijun78 starts at 0 and is passed with the region to ZeroeneSet2 before the UA
            ' design value is compared with it below.
            Dim strKijun78 As Double = 0
            Me.ZeroeneSet2(strYuiki, strKijun78)

            strZero = String.Empty
            ' ZEH+ requires an excluding-solar rate of at least 25 and an overall rate of at least
            ' 100. In region "8地域" only the judgment is checked; elsewhere the UA design value
            ' must also be no more than strKijun78. When the first thresholds are missed, the flag
            ' is left empty rather than "－".
            If str現在削減率H5.Length > 0 Then
                If ConvertValue.ToDouble(str太陽光除く一次削減率a) >= 25 AndAlso ConvertValue.ToDouble(str現在削減率H5) >= 100 Then
                    If strYuiki.Equals("8地域") Then
                        If strHantei.Equals("適") AndAlso strHantei.Equals("適") Then
                            strZero = "適合"
                        Else
                            strZero = "－"
                        End If

                    Else
                        If ConvertValue.ToDouble(str設計一次消費Ｂ) <= strKijun78 AndAlso strHantei.Equals("適") Then
                            strZero = "適合"
                        Else
                            strZero = "－"
                        End If
                    End If

                End If
            End If


            SetValue(DocumentDesignKeys.ゼロエネH28_ZEH_P, strZero)
            strZero = String.Empty
            ' Nearly ZEH+ follows the same region rules for an overall rate from 75 up to but not
            ' including 100. It is likewise left empty when the rate thresholds are missed.
            If str太陽光除く一次削減率a.Length > 0 Then
                If ConvertValue.ToDouble(str太陽光除く一次削減率a) >= 25 AndAlso ConvertValue.ToDouble(str現在削減率H5) >= 75 AndAlso ConvertValue.ToDouble(str現在削減率H5) < 100 Then
                    If strYuiki.Equals("8地域") Then
                        If strHantei.Equals("適") Then
                            strZero = "適合"
                        Else
                            strZero = "－"
                        End If
                    Else
                        If ConvertValue.ToDouble(str設計一次消費Ｂ) <= strKijun78 AndAlso strHantei.Equals("適") Then
                            strZero = "適合"
                        Else
                            strZero = "－"
                        End If
                    End If
                End If
            End If

            SetValue(DocumentDesignKeys.ゼロエネH28_Nearly_ZEH_P, strZero)
        End If

        ' True here means the key was handled and the shared block ran; False means no Case
        ' matched and nothing was changed.
        Return rsp
    End Function

End Class
End Namespace
