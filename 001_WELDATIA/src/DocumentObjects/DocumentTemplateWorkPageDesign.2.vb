' Computes the zero-energy figures of a work-page design document in two variants, one without and
' one with cogeneration. Each sync function takes one edited cell, checks and stores it in the
' document's key store through SetValue, and rebuilds the total of the edited column group. It
' then reads the related keys back with GetValue and recomputes the downstream figures:
' thousand-scale primary energy, reduction amounts and rates, BEI and the star rating. Everything
' downstream is rebuilt from stored strings on each matching call, so cells may be entered in any
' order. Missing or rejected inputs are stored as empty strings, and any figure that depends on an
' empty input is left empty too.
Option Explicit On

Imports Belsara.Utilitys
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports iTextSharp.text.html

Namespace DocumentObjects

    Partial Public Class DocumentTemplateWorkPageDesign
        Inherits SimpleDocumentBase

#Region "ゼロエネコジェネ無"
        ''' <summary>
        ''' Handles the keys of the section without cogeneration and returns False, writing nothing,
        ''' for any other key. The five 基準 keys and the five 設計 keys each feed a column total, while
        ''' 評価量 and 総発電量 are only stored. After any handled key, the block guarded by result
        ''' recomputes the reductions, BEI and rating from the stored values.
        ''' </summary>
        Private Function syncZeroEnergyWithOutCoGene(ByVal dataKey As DocumentDesignKeys, ByVal cellValue As Object) As Boolean
            Dim result As Boolean = False
            Select Case dataKey
                Case DocumentDesignKeys.ゼロエネコジェネ無_暖房_基準, _
                    DocumentDesignKeys.ゼロエネコジェネ無_冷房_基準, _
                    DocumentDesignKeys.ゼロエネコジェネ無_換気_基準, _
                    DocumentDesignKeys.ゼロエネコジェネ無_給湯_基準, _
                    DocumentDesignKeys.ゼロエネコジェネ無_照明_基準
                    Dim convValue As Decimal
                    If IsNumeric(cellValue) Then
                        convValue = CType(Belsara.Utilitys.ConvertValue.ToDouble(cellValue), Decimal)
                        convValue = ConvertValue.RoundDown(convValue, 0)
                        ' The range test is applied to the rounded value, so at most five digits
                        ' and a sign are stored. Wider values are stored as an empty string, like
                        ' non-numeric input, and that blank then empties the totals below.
                        ' Accepted values are stored in the n0 format, so 12345 becomes 12,345
                        ' where the culture groups digits with commas.
                        If convValue > 99999 OrElse convValue < -99999 Then
                            SetValue(dataKey, "")
                        Else
                            SetValue(dataKey, convValue.ToString("n0"))
                        End If
                    Else
                        SetValue(dataKey, "")
                    End If
                    ' The edited cell has already been stored, so reading all five keys back gives
                    ' the current column including the new value. This read-back is what allows
                    ' the cells to be filled in any order.
                    Dim HeatBase As String = GetValue(DocumentDesignKeys.ゼロエネコジェネ無_暖房_基準)
                    Dim ColdBase As String = GetValue(DocumentDesignKeys.ゼロエネコジェネ無_冷房_基準)
                    Dim HeatVenBase As String = GetValue(DocumentDesignKeys.ゼロエネコジェネ無_換気_基準)
                    Dim LitBase As String = GetValue(DocumentDesignKeys.ゼロエネコジェネ無_給湯_基準)
                    Dim DwLitBase As String = GetValue(DocumentDesignKeys.ゼロエネコジェネ無_照明_基準)
                    Dim TotalHouse As String = ""
                    Dim TotalPrimaryEne As String = ""
                    ' The Then branch is empty. When any of the five cells is blank, both totals
                    ' stay empty, and those empty strings are still written below, which clears
                    ' totals left over from an earlier complete column.
                    If HeatBase.Trim.Length = 0 _
                    OrElse ColdBase.Trim.Length = 0 _
                    OrElse HeatVenBase.Trim.Length = 0 _
                    OrElse LitBase.Trim.Length = 0 _
                    OrElse DwLitBase.Trim.Length = 0 Then
                    Else
                        ' The five stored strings are parsed back and added. Each was cut to a
                        ' whole number when it was stored, so TotalHouse holds the plain sum. For
                        ' example, 30,000 + 5,000 + 2,000 + 20,000 + 8,000 gives 65,000.
                        Dim total As Double = ConvertValue.ToDouble(HeatBase) _
                                            + ConvertValue.ToDouble(ColdBase) _
                                            + ConvertValue.ToDouble(HeatVenBase) _
                                            + ConvertValue.ToDouble(LitBase) _
                                            + ConvertValue.ToDouble(DwLitBase)
                        TotalHouse = total.ToString("n0")
                        ' The total is divided by 1000 and RoundUp with one decimal is applied to
                        ' the magnitude, with the sign restored afterwards, so negative totals are
                        ' handled symmetrically to positive ones. A total of 65,432 hands 65.432
                        ' to RoundUp.
                        If total < 0 Then
                            total = ConvertValue.RoundUp(total * -1 / 1000, 1) * -1
                        Else
                            total = ConvertValue.RoundUp(total / 1000, 1)
                        End If
                        ' The 0.0 format always shows one decimal, so a whole result such as 65 is
                        ' stored as 65.0.
                        TotalPrimaryEne = Format(total, "0.0")
                    End If
                    ' Both totals are written on every pass through this case, empty or not, but
                    ' only for the group that was edited; the 設計 totals are left as they were.
                    SetValue(DocumentDesignKeys.ゼロエネコジェネ無_合計_基準, TotalHouse)
                    SetValue(DocumentDesignKeys.ゼロエネコジェネ無_合計_一次エネ_基準, TotalPrimaryEne)
                    result = True
                ' Same steps as the 基準 group, applied to the 設計 column and its two totals.
                Case DocumentDesignKeys.ゼロエネコジェネ無_暖房_設計, _
                    DocumentDesignKeys.ゼロエネコジェネ無_冷房_設計, _
                    DocumentDesignKeys.ゼロエネコジェネ無_換気_設計, _
                    DocumentDesignKeys.ゼロエネコジェネ無_給湯_設計, _
                    DocumentDesignKeys.ゼロエネコジェネ無_照明_設計
                    Dim convValue As Decimal
                    If IsNumeric(cellValue) Then
                        convValue = CType(Belsara.Utilitys.ConvertValue.ToDouble(cellValue), Decimal)
                        convValue = ConvertValue.RoundDown(convValue, 0)
                        If convValue > 99999 OrElse convValue < -99999 Then
                            SetValue(dataKey, "")
                        Else
                            SetValue(dataKey, convValue.ToString("n0"))
                        End If
                    Else
                        SetValue(dataKey, "")
                    End If
                    Dim HeatDesign As String = GetValue(DocumentDesignKeys.ゼロエネコジェネ無_暖房_設計)
                    Dim ColdDesign As String = GetValue(DocumentDesignKeys.ゼロエネコジェネ無_冷房_設計)
                    Dim HeatVenDesign As String = GetValue(DocumentDesignKeys.ゼロエネコジェネ無_換気_設計)
                    Dim LitDesign As String = GetValue(DocumentDesignKeys.ゼロエネコジェネ無_給湯_設計)
                    Dim DwLitDesign As String = GetValue(DocumentDesignKeys.ゼロエネコジェネ無_照明_設計)
                    Dim TotalHouse As String = ""
                    Dim TotalPrimaryEne As String = ""
                    If HeatDesign.Trim.Length = 0 _
                    OrElse ColdDesign.Trim.Length = 0 _
                    OrElse HeatVenDesign.Trim.Length = 0 _
                    OrElse LitDesign.Trim.Length = 0 _
                    OrElse DwLitDesign.Trim.Length = 0 Then
                    Else
                        Dim total As Double = ConvertValue.ToDouble(HeatDesign) _
                                            + ConvertValue.ToDouble(ColdDesign) _
                                            + ConvertValue.ToDouble(HeatVenDesign) _
                                            + ConvertValue.ToDouble(LitDesign) _
                                            + ConvertValue.ToDouble(DwLitDesign)
                        TotalHouse = total.ToString("n0")
                        If total < 0 Then
                            total = ConvertValue.RoundUp(total * -1 / 1000, 1) * -1
                        Else
                            total = ConvertValue.RoundUp(total / 1000, 1)
                        End If
                        TotalPrimaryEne = Format(total, "0.0")
                    End If
                    SetValue(DocumentDesignKeys.ゼロエネコジェネ無_合計_設計, TotalHouse)
                    SetValue(DocumentDesignKeys.ゼロエネコジェネ無_合計_一次エネ_設計, TotalPrimaryEne)
                    result = True
                ' 評価量 and 総発電量 are only checked and stored here, with a wider six-digit limit.
                ' They feed no column total and are used only in the shared recomputation below.
                Case DocumentDesignKeys.ゼロエネコジェネ無_評価量, _
                    DocumentDesignKeys.ゼロエネコジェネ無_総発電量
                    Dim convValue As Decimal
                    If IsNumeric(cellValue) Then
                        convValue = CType(Belsara.Utilitys.ConvertValue.ToDouble(cellValue), Decimal)
                        convValue = ConvertValue.RoundDown(convValue, 0)
                        If convValue > 999999 OrElse convValue < -999999 Then
                            SetValue(dataKey, "")
                        Else
                            SetValue(dataKey, convValue.ToString("n0"))
                        End If
                    Else
                        SetValue(dataKey, "")
                    End If
                    result = True
            End Select
            '----------
            If result Then
                ' Runs after any handled key, so a change to one column or to either stand-alone
                ' amount refreshes every figure from here to the rating. All inputs are read back
                ' as stored strings, and an empty string marks a figure that cannot be computed.
                Dim TotalHouse_基準 As String = GetValue(DocumentDesignKeys.ゼロエネコジェネ無_合計_基準)
                Dim TotalHouse_設計 As String = GetValue(DocumentDesignKeys.ゼロエネコジェネ無_合計_設計)
                Dim EvalAmount As String = GetValue(DocumentDesignKeys.ゼロエネコジェネ無_総発電量)
                '計算用（表示されない）
                Dim TotalPrimaryEne_基準 As String = GetValue(DocumentDesignKeys.ゼロエネコジェネ無_合計_一次エネ_基準)
                Dim TotalPrimaryEne_設計 As String = GetValue(DocumentDesignKeys.ゼロエネコジェネ無_合計_一次エネ_設計)
                '再生可能を除いた一次エネ消費量
                Dim PrimaryEne_設計 As String = If(TotalPrimaryEne_設計.Length > 0, TotalPrimaryEne_設計, "")
                '一次エネ太陽光除く削減量
                Dim EneTaiyo_削減量 As String = ""
                If PrimaryEne_設計.Length > 0 _
                AndAlso TotalPrimaryEne_基準.Length > 0 Then
                    ' The difference is computed in Double and formatted to one decimal, and
                    ' Format hides the binary noise of the subtraction. For example, 100.0 - 78.7
                    ' is shown as 21.3.
                    EneTaiyo_削減量 = Format(ConvertValue.ToDouble(TotalPrimaryEne_基準) - ConvertValue.ToDouble(PrimaryEne_設計), "0.0")
                End If
                '一次エネ太陽光除く削減率
                Dim EneTaiyo_削減率 As String = ""
                ' The guard on a zero base prevents division by zero. When the guard fails, the
                ' rate stays empty, and so does the zero-energy decision that depends on it.
                If EneTaiyo_削減量.Length > 0 _
                AndAlso TotalPrimaryEne_基準.Length > 0 _
                AndAlso Not ConvertValue.ToDouble(TotalPrimaryEne_基準) = 0D Then
                    ' The rate is recomputed from the two primary energy figures rather than from
                    ' the formatted amount. It is cut to whole percent on the magnitude and the
                    ' sign is restored. A base of 100.0 and a design of 78.5 give 21.5 before
                    ' RoundDown with zero digits; a negative rate means the design exceeds the
                    ' base.
                    Dim retValue As Decimal = (ConvertValue.ToDouble(TotalPrimaryEne_基準) - ConvertValue.ToDouble(PrimaryEne_設計)) / ConvertValue.ToDouble(TotalPrimaryEne_基準) * 100
                    If retValue < 0 Then
                        retValue = ConvertValue.RoundDown(retValue * -1, 0) * -1
                    Else
                        retValue = ConvertValue.RoundDown(retValue, 0)
                    End If
                    EneTaiyo_削減率 = retValue.ToString
                End If
                '再生可能加えた一次エネ消費量
                Dim Ene_設計 As String = ""
                ' Subtracts 総発電量 from the unscaled design column total and only then divides by
                ' 1000, so both values are in the units of the column cells. A design total of
                ' 70,000 and 総発電量 of 72,000 give -2.0.
                If TotalHouse_設計.Length > 0 _
                AndAlso EvalAmount.Length > 0 Then
                    Dim retValue As Decimal = (ConvertValue.ToDouble(TotalHouse_設計) - ConvertValue.ToDouble(EvalAmount)) / 1000
                    ' Positive results go through RoundUp at one decimal. Zero and negative
                    ' results go through RoundDown on the magnitude with the sign restored, so the
                    ' rounding function used depends on whether 総発電量 exceeds the design total.
                    If retValue > 0 Then
                        If retValue < 0 Then
                            retValue = ConvertValue.RoundUp(retValue * -1, 1) * -1
                        Else
                            retValue = ConvertValue.RoundUp(retValue, 1)
                        End If
                    Else
                        If retValue < 0 Then
                            retValue = ConvertValue.RoundDown(retValue * -1, 1) * -1
                        Else
                            retValue = ConvertValue.RoundDown(retValue, 1)
                        End If
                    End If
                    Ene_設計 = Format(retValue, "0.0")
                End If
                '一次エネ全体削減量
                Dim EneTotal_削減量 As String = ""
                ' The overall reduction is the base primary energy minus the design energy after
                ' 総発電量. It stays empty unless both the design column and 総発電量 are present.
                If TotalPrimaryEne_基準.Length > 0 _
                AndAlso Ene_設計.Length > 0 Then
                    EneTotal_削減量 = Format(ConvertValue.ToDouble(TotalPrimaryEne_基準) - ConvertValue.ToDouble(Ene_設計), "0.0")
                End If
                '一次エネ全体削減率
                Dim EneTotal_削減率 As String = ""
                If TotalPrimaryEne_基準.Length > 0 _
                AndAlso EneTotal_削減量.Length > 0 _
                AndAlso Not ConvertValue.ToDouble(TotalPrimaryEne_基準) = 0D Then
                    ' A rate of 100 or more means the design after 総発電量 is at or below zero. A
                    ' base of 100.0 and Ene_設計 of 0.0 give exactly 100, and a negative Ene_設計
                    ' gives more than 100.
                    Dim retValue As Decimal = (ConvertValue.ToDouble(TotalPrimaryEne_基準) - ConvertValue.ToDouble(Ene_設計)) / ConvertValue.ToDouble(TotalPrimaryEne_基準) * 100
                    If retValue < 0 Then
                        retValue = ConvertValue.RoundDown(retValue * -1, 0) * -1
                    Else
                        retValue = ConvertValue.RoundDown(retValue, 0)
                    End If
                    EneTotal_削減率 = retValue.ToString
                End If
                'ゼロエネ相当
                Dim ZeroEne_Dicision As String = ""
                ' The decision needs the rate without generation. If no overall rate exists,
                ' because 総発電量 or the design total is missing, only the 20 percent test applies;
                ' otherwise 20 percent without generation and 100 percent overall are both
                ' required. Rates of 25 and 90 give －, and rates of 25 and 105 give 適合.
                If EneTaiyo_削減率.Length > 0 Then
                    If EneTotal_削減率.Length = 0 Then
                        ZeroEne_Dicision = If(ConvertValue.ToDouble(EneTaiyo_削減率) >= 20, "適合", "－")
                    ElseIf ConvertValue.ToDouble(EneTaiyo_削減率) >= 20 AndAlso ConvertValue.ToDouble(EneTotal_削減率) >= 100 Then
                        ZeroEne_Dicision = "適合"
                    Else
                        ZeroEne_Dicision = "－"
                    End If
                End If
                ' All seven derived values are written even when they are empty, so removing an
                ' input clears the figures that an earlier complete set had produced.
                SetValue(DocumentDesignKeys.ゼロエネコジェネ無_再生可能除いた一次エネ消費量, PrimaryEne_設計)
                SetValue(DocumentDesignKeys.ゼロエネコジェネ無_一次エネ太陽光除く削減量, EneTaiyo_削減量)
                SetValue(DocumentDesignKeys.ゼロエネコジェネ無_一次エネ太陽光除く削減率, EneTaiyo_削減率)
                SetValue(DocumentDesignKeys.ゼロエネコジェネ無_再生可能加えた一次エネ消費量, Ene_設計)
                SetValue(DocumentDesignKeys.ゼロエネコジェネ無_一次エネ全体削減量, EneTotal_削減量)
                SetValue(DocumentDesignKeys.ゼロエネコジェネ無_一次エネ全体削減率, EneTotal_削減率)
                SetValue(DocumentDesignKeys.ゼロエネコジェネ無_ゼロエネ相当, ZeroEne_Dicision)
                '一次エネ消費量
                Dim EvalAmountPrimaryEneAdd As String = GetValue(DocumentDesignKeys.ゼロエネコジェネ無_評価量)
                Dim PrimaryEne As String = ""
                If TotalHouse_設計.Length > 0 _
                AndAlso EvalAmountPrimaryEneAdd.Length > 0 Then
                    Dim retValue As Decimal = (ConvertValue.ToDouble(TotalHouse_設計) - ConvertValue.ToDouble(EvalAmountPrimaryEneAdd)) / 1000
                    If retValue < 0 Then
                        retValue = ConvertValue.RoundUp(retValue * -1, 1) * -1
                    Else
                        retValue = ConvertValue.RoundUp(retValue, 1)
                    End If
                    PrimaryEne = Format(retValue, "0.0")
                End If
                ' BEI
                Dim BEI As String = ""
                ' BEI is the design primary energy divided by the base primary energy, kept to two
                ' decimals through RoundUp on the magnitude. The base figure was already rounded
                ' to one decimal when it was stored, so BEI is a ratio of two rounded values.
                ' PrimaryEne of 85.0 over a base of 100.0 gives 0.85.
                If TotalPrimaryEne_基準.Length > 0 _
                AndAlso PrimaryEne.Length > 0 _
                AndAlso Not ConvertValue.ToDouble(TotalPrimaryEne_基準) = 0D Then
                    Dim retValue As Decimal = ConvertValue.ToDouble(PrimaryEne) / ConvertValue.ToDouble(TotalPrimaryEne_基準)
                    If retValue < 0 Then
                        retValue = ConvertValue.RoundUp(retValue * -1, 2) * -1
                    Else
                        retValue = ConvertValue.RoundUp(retValue, 2)
                    End If
                    BEI = Format(retValue, "0.00")
                End If
                SetValue(DocumentDesignKeys.ゼロエネコジェネ無_一次エネ消費量, PrimaryEne)
                SetValue(DocumentDesignKeys.ゼロエネコジェネ無_BEI, BEI)
                '========================
                Dim decision As String = ""
                ' Select Case takes the first matching branch, so each threshold is an inclusive
                ' upper bound. 0.80 gives ☆☆☆☆☆, 0.85 gives ☆☆☆☆, 0.86 gives ☆☆☆, 1.00 gives ☆☆,
                ' 1.05 gives 無星, and anything above 1.1 gives 評価外. An empty BEI leaves the rating
                ' empty.
                If BEI.Length > 0 Then
                    Select Case ConvertValue.ToDouble(BEI)
                        Case Is <= 0.8
                            decision = "☆☆☆☆☆"
                        Case Is <= 0.85
                            decision = "☆☆☆☆"
                        Case Is <= 0.9
                            decision = "☆☆☆"
                        Case Is <= 1.0
                            decision = "☆☆"
                        Case Is <= 1.1
                            decision = "無星"
                        Case Else
                            decision = "評価外"
                    End Select
                End If
                SetValue(DocumentDesignKeys.ゼロエネコジェネ無_BEI判定, decision)
            End If
            ' False means the key was not part of this section, and in that case no value was
            ' written.
            Return result
        End Function
#End Region

#Region "ゼロエネコジェネ有"
        ''' <summary>
        ''' Handles the section with cogeneration in the same way as syncZeroEnergyWithOutCoGene,
        ''' with three differences. The 合計 keys are accepted as edits, a third stand-alone amount,
        ''' コジェネ_評価量, is stored, and that amount is subtracted from the design primary energy before
        ''' the reductions are computed. Keys outside the section return False and nothing is
        ''' written.
        ''' </summary>
        Private Function syncZeroEnergyWithCoGene(ByVal dataKey As DocumentDesignKeys, ByVal cellValue As Object) As Boolean
            Dim result As Boolean = False
            Select Case dataKey
                ' When the edited key is a 合計 key, its checked value is stored first, but the
                ' write after the sum then replaces it with the sum of the five cells, or with an
                ' empty string when any cell is blank.
                Case DocumentDesignKeys.ゼロエネコジェネ有_暖房_基準, _
                    DocumentDesignKeys.ゼロエネコジェネ有_冷房_基準, _
                    DocumentDesignKeys.ゼロエネコジェネ有_換気_基準, _
                    DocumentDesignKeys.ゼロエネコジェネ有_給湯_基準, _
                    DocumentDesignKeys.ゼロエネコジェネ有_照明_基準, _
                    DocumentDesignKeys.ゼロエネコジェネ有_合計_基準
                    Dim convValue As Decimal
                    If IsNumeric(cellValue) Then
                        convValue = CType(Belsara.Utilitys.ConvertValue.ToDouble(cellValue), Decimal)
                        convValue = ConvertValue.RoundDown(convValue, 0)
                        If convValue > 99999 OrElse convValue < -99999 Then
                            SetValue(dataKey, "")
                        Else
                            SetValue(dataKey, convValue.ToString("n0"))
                        End If
                    Else
                        SetValue(dataKey, "")
                    End If
                    Dim HeatBase As String = GetValue(DocumentDesignKeys.ゼロエネコジェネ有_暖房_基準)
                    Dim ColdBase As String = GetValue(DocumentDesignKeys.ゼロエネコジェネ有_冷房_基準)
                    Dim HeatVenBase As String = GetValue(DocumentDesignKeys.ゼロエネコジェネ有_換気_基準)
                    Dim LitBase As String = GetValue(DocumentDesignKeys.ゼロエネコジェネ有_給湯_基準)
                    Dim DwLitBase As String = GetValue(DocumentDesignKeys.ゼロエネコジェネ有_照明_基準)
                    Dim TotalHouse As String = ""
                    Dim TotalPrimaryEne As String = ""
                    If HeatBase.Trim.Length = 0 _
                    OrElse ColdBase.Trim.Length = 0 _
                    OrElse HeatVenBase.Trim.Length = 0 _
                    OrElse LitBase.Trim.Length = 0 _
                    OrElse DwLitBase.Trim.Length = 0 Then
                    Else
                        Dim total As Double = ConvertValue.ToDouble(HeatBase) _
                                            + ConvertValue.ToDouble(ColdBase) _
                                            + ConvertValue.ToDouble(HeatVenBase) _
                                            + ConvertValue.ToDouble(LitBase) _
                                            + ConvertValue.ToDouble(DwLitBase)
                        TotalHouse = total.ToString("n0")
                        If total < 0 Then
                            total = ConvertValue.RoundUp(total * -1 / 1000, 1) * -1
                        Else
                            total = ConvertValue.RoundUp(total / 1000, 1)
                        End If
                        TotalPrimaryEne = Format(total, "0.0")
                    End If
                    ' As in the other section, both totals of the edited group are rewritten, as
                    ' empty strings when a cell is missing.
                    SetValue(DocumentDesignKeys.ゼロエネコジェネ有_合計_基準, TotalHouse)
                    SetValue(DocumentDesignKeys.ゼロエネコジェネ有_合計_一次エネ_基準, TotalPrimaryEne)
                    result = True
                Case DocumentDesignKeys.ゼロエネコジェネ有_暖房_設計, _
                    DocumentDesignKeys.ゼロエネコジェネ有_冷房_設計, _
                    DocumentDesignKeys.ゼロエネコジェネ有_換気_設計, _
                    DocumentDesignKeys.ゼロエネコジェネ有_給湯_設計, _
                    DocumentDesignKeys.ゼロエネコジェネ有_照明_設計, _
                    DocumentDesignKeys.ゼロエネコジェネ有_合計_設計
                    Dim convValue As Decimal
                    If IsNumeric(cellValue) Then
                        convValue = CType(Belsara.Utilitys.ConvertValue.ToDouble(cellValue), Decimal)
                        convValue = ConvertValue.RoundDown(convValue, 0)
                        If convValue > 99999 OrElse convValue < -99999 Then
                            SetValue(dataKey, "")
                        Else
                            SetValue(dataKey, convValue.ToString("n0"))
                        End If
                    Else
                        SetValue(dataKey, "")
                    End If
                    Dim HeatDesign As String = GetValue(DocumentDesignKeys.ゼロエネコジェネ有_暖房_設計)
                    Dim ColdDesign As String = GetValue(DocumentDesignKeys.ゼロエネコジェネ有_冷房_設計)
                    Dim HeatVenDesign As String = GetValue(DocumentDesignKeys.ゼロエネコジェネ有_換気_設計)
                    Dim LitDesign As String = GetValue(DocumentDesignKeys.ゼロエネコジェネ有_給湯_設計)
                    Dim DwLitDesign As String = GetValue(DocumentDesignKeys.ゼロエネコジェネ有_照明_設計)
                    Dim TotalHouse As String = ""
                    Dim TotalPrimaryEne As String = ""
                    If HeatDesign.Trim.Length = 0 _
                    OrElse ColdDesign.Trim.Length = 0 _
                    OrElse HeatVenDesign.Trim.Length = 0 _
                    OrElse LitDesign.Trim.Length = 0 _
                    OrElse DwLitDesign.Trim.Length = 0 Then
                    Else
                        Dim total As Double = ConvertValue.ToDouble(HeatDesign) _
                                            + ConvertValue.ToDouble(ColdDesign) _
                                            + ConvertValue.ToDouble(HeatVenDesign) _
                                            + ConvertValue.ToDouble(LitDesign) _
                                            + ConvertValue.ToDouble(DwLitDesign)
                        TotalHouse = total.ToString("n0")
                        If total < 0 Then
                            total = ConvertValue.RoundUp(total * -1 / 1000, 1) * -1
                        Else
                            total = ConvertValue.RoundUp(total / 1000, 1)
                        End If
                        TotalPrimaryEne = Format(total, "0.0")
                    End If
                    SetValue(DocumentDesignKeys.ゼロエネコジェネ有_合計_設計, TotalHouse)
                    SetValue(DocumentDesignKeys.ゼロエネコジェネ有_合計_一次エネ_設計, TotalPrimaryEne)
                    result = True
                Case DocumentDesignKeys.ゼロエネコジェネ有_評価量, _
                    DocumentDesignKeys.ゼロエネコジェネ有_総発電量, _
                    DocumentDesignKeys.ゼロエネコジェネ有_コジェネ_評価量
                    Dim convValue As Decimal
                    If IsNumeric(cellValue) Then
                        convValue = CType(Belsara.Utilitys.ConvertValue.ToDouble(cellValue), Decimal)
                        convValue = ConvertValue.RoundDown(convValue, 0)
                        ' コジェネ_評価量 keeps the five-digit limit of the column cells, while 評価量 and
                        ' 総発電量 allow six digits. Values outside the limit are stored as empty
                        ' strings.
                        If dataKey = DocumentDesignKeys.ゼロエネコジェネ有_コジェネ_評価量 Then
                            If convValue > 99999 OrElse convValue < -99999 Then
                                SetValue(dataKey, "")
                            Else
                                SetValue(dataKey, convValue.ToString("n0"))
                            End If
                        Else
                            If convValue > 999999 OrElse convValue < -999999 Then
                                SetValue(dataKey, "")
                            Else
                                SetValue(dataKey, convValue.ToString("n0"))
                            End If
                        End If
                    Else
                        SetValue(dataKey, "")
                    End If
                    result = True
            End Select
            '----------
            If result Then
                Dim TotalHouse_設計 As String = GetValue(DocumentDesignKeys.ゼロエネコジェネ有_合計_設計)
                Dim EvalAmount As String = GetValue(DocumentDesignKeys.ゼロエネコジェネ有_総発電量)
                '計算用（表示されない）
                Dim CoGene As String = GetValue(DocumentDesignKeys.ゼロエネコジェネ有_コジェネ_評価量)
                Dim TotalPrimaryEne_基準 As String = GetValue(DocumentDesignKeys.ゼロエネコジェネ有_合計_一次エネ_基準)
                Dim TotalPrimaryEne_設計 As String = GetValue(DocumentDesignKeys.ゼロエネコジェネ有_合計_一次エネ_設計)
                '再生可能を除いた一次エネ消費量
                Dim PrimaryEne_設計 As String = ""
                If TotalPrimaryEne_設計.Length > 0 Then
                    Dim retValue As Decimal = ConvertValue.ToDouble(TotalPrimaryEne_設計) - ConvertValue.ToDouble(CoGene) / 1000
                    If retValue < 0 Then
                        retValue = ConvertValue.RoundUp(retValue * -1, 1) * -1
                    Else
                        retValue = ConvertValue.RoundUp(retValue, 1)
                    End If
                    PrimaryEne_設計 = Format(retValue, "0.0")
                End If
                '一次エネ太陽光除く削減量
                Dim EneTaiyo_削減量 As String = ""
                ' This reduction compares the base against the design figure adjusted for
                ' コジェネ_評価量, so that amount counts toward the reduction without generation and
                ' toward its rate.
                If PrimaryEne_設計.Length > 0 AndAlso TotalPrimaryEne_基準.Length > 0 Then
                    EneTaiyo_削減量 = Format(ConvertValue.ToDouble(TotalPrimaryEne_基準) - ConvertValue.ToDouble(PrimaryEne_設計), "0.0")
                End If
                '一次エネ太陽光除く削減率
                Dim EneTaiyo_削減率 As String = ""
                If EneTaiyo_削減量.Length > 0 _
                AndAlso TotalPrimaryEne_基準.Length > 0 _
                AndAlso Not ConvertValue.ToDouble(TotalPrimaryEne_基準) = 0D Then
                    Dim retValue As Decimal = (ConvertValue.ToDouble(TotalPrimaryEne_基準) - ConvertValue.ToDouble(PrimaryEne_設計)) / ConvertValue.ToDouble(TotalPrimaryEne_基準) * 100
                    If retValue < 0 Then
                        retValue = ConvertValue.RoundDown(retValue * -1, 0) * -1
                    Else
                        retValue = ConvertValue.RoundDown(retValue, 0)
                    End If
                    EneTaiyo_削減率 = retValue.ToString
                End If
                '再生可能加えた一次エネ消費量
                Dim Ene_設計 As String = ""
                If TotalHouse_設計.Length > 0 _
                AndAlso EvalAmount.Length > 0 Then
                    Dim retValue As Decimal = (ConvertValue.ToDouble(TotalHouse_設計) - ConvertValue.ToDouble(EvalAmount)) / 1000
                    ' The sign test repeats the subtraction in Double instead of testing retValue.
                    ' It picks RoundUp for a positive difference and RoundDown on the magnitude
                    ' otherwise, matching the variant without cogeneration.
                    If ConvertValue.ToDouble(TotalHouse_設計) - ConvertValue.ToDouble(EvalAmount) > 0 Then
                        If retValue < 0 Then
                            retValue = ConvertValue.RoundUp(retValue * -1, 1) * -1
                        Else
                            retValue = ConvertValue.RoundUp(retValue, 1)
                        End If
                    Else
                        If retValue < 0 Then
                            retValue = ConvertValue.RoundDown(retValue * -1, 1) * -1
                        Else
                            retValue = ConvertValue.RoundDown(retValue, 1)
                        End If
                    End If
                    Ene_設計 = Format(retValue, "0.0")
                End If
                '一次エネ全体削減量
                Dim EneTotal_削減量 As String = ""
                If Ene_設計.Length > 0 AndAlso TotalPrimaryEne_基準.Length > 0 Then
                    EneTotal_削減量 = Format(ConvertValue.ToDouble(TotalPrimaryEne_基準) - ConvertValue.ToDouble(Ene_設計), "0.0")
                End If
                '一次エネ全体削減率
                Dim EneTotal_削減率 As String = ""
                If EneTotal_削減量.Length > 0 _
                AndAlso TotalPrimaryEne_基準.Length > 0 _
                AndAlso Not ConvertValue.ToDouble(TotalPrimaryEne_基準) = 0D Then
                    Dim retValue As Decimal = (ConvertValue.ToDouble(TotalPrimaryEne_基準) - ConvertValue.ToDouble(Ene_設計)) / ConvertValue.ToDouble(TotalPrimaryEne_基準) * 100
                    If retValue < 0 Then
                        retValue = ConvertValue.RoundDown(retValue * -1, 0) * -1
                    Else
                        retValue = ConvertValue.RoundDown(retValue, 0)
                    End If
                    EneTotal_削減率 = retValue.ToString
                End If
                'ゼロエネ相当
                Dim ZeroEne_Dicision As String = ""
                ' Same rule as the other section: at least 20 percent without generation, plus at
                ' least 100 percent overall whenever an overall rate exists.
                If EneTaiyo_削減率.Length > 0 Then
                    If EneTotal_削減率.Length = 0 Then
                        ZeroEne_Dicision = If(ConvertValue.ToDouble(EneTaiyo_削減率) >= 20, "適合", "－")
                    ElseIf ConvertValue.ToDouble(EneTaiyo_削減率) >= 20 AndAlso ConvertValue.ToDouble(EneTotal_削減率) >= 100 Then
                        ZeroEne_Dicision = "適合"
                    Else
                        ZeroEne_Dicision = "－"
                    End If
                End If
                SetValue(DocumentDesignKeys.ゼロエネコジェネ有_再生可能除いた一次エネ消費量, PrimaryEne_設計)
                SetValue(DocumentDesignKeys.ゼロエネコジェネ有_一次エネ太陽光除く削減量, EneTaiyo_削減量)
                SetValue(DocumentDesignKeys.ゼロエネコジェネ有_一次エネ太陽光除く削減率, EneTaiyo_削減率)
                SetValue(DocumentDesignKeys.ゼロエネコジェネ有_再生可能加えた一次エネ消費量, Ene_設計)
                SetValue(DocumentDesignKeys.ゼロエネコジェネ有_一次エネ全体削減量, EneTotal_削減量)
                SetValue(DocumentDesignKeys.ゼロエネコジェネ有_一次エネ全体削減率, EneTotal_削減率)
                SetValue(DocumentDesignKeys.ゼロエネコジェネ有_ゼロエネ相当, ZeroEne_Dicision)
                '一次エネ消費量
                Dim EvalAmountPrimaryEneAdd As String = GetValue(DocumentDesignKeys.ゼロエネコジェネ有_評価量)
                Dim PrimaryEne As String = ""
                ' BEI
                Dim BEI As String = ""
                ' PrimaryEne deducts 評価量 from the unscaled design column total, not from the
                ' figure adjusted for コジェネ_評価量, so the BEI below does not depend on コジェネ_評価量.
                If TotalHouse_設計.Length > 0 _
                AndAlso EvalAmountPrimaryEneAdd.Length > 0 Then
                    Dim retValue As Decimal = (ConvertValue.ToDouble(TotalHouse_設計) - ConvertValue.ToDouble(EvalAmountPrimaryEneAdd)) / 1000
                    If retValue < 0 Then
                        retValue = ConvertValue.RoundUp(retValue * -1, 1) * -1
                    Else
                        retValue = ConvertValue.RoundUp(retValue, 1)
                    End If
                    PrimaryEne = Format(retValue, "0.0")
                End If
                If TotalPrimaryEne_基準.Length > 0 _
                AndAlso PrimaryEne.Length > 0 _
                AndAlso Not ConvertValue.ToDouble(TotalPrimaryEne_基準) = 0D Then
                    Dim retValue As Decimal = ConvertValue.ToDouble(PrimaryEne) / ConvertValue.ToDouble(TotalPrimaryEne_基準)
                    If retValue < 0 Then
                        retValue = ConvertValue.RoundUp(retValue * -1, 2) * -1
                    Else
                        retValue = ConvertValue.RoundUp(retValue, 2)
                    End If
                    BEI = Format(retValue, "0.00")
                End If
                SetValue(DocumentDesignKeys.ゼロエネコジェネ有_一次エネ消費量, PrimaryEne)
                SetValue(DocumentDesignKeys.ゼロエネコジェネ有_BEI, BEI)
                '========================
                Dim decision As String = ""
                ' Same inclusive thresholds as the section without cogeneration; for example, a
                ' BEI of 0.90 gives ☆☆☆.
                If BEI.Length > 0 Then
                    Select Case ConvertValue.ToDouble(BEI)
                        Case Is <= 0.8
                            decision = "☆☆☆☆☆"
                        Case Is <= 0.85
                            decision = "☆☆☆☆"
                        Case Is <= 0.9
                            decision = "☆☆☆"
                        Case Is <= 1.0
                            decision = "☆☆"
                        Case Is <= 1.1
                            decision = "無星"
                        Case Else
                            decision = "評価外"
                    End Select
                End If
                SetValue(DocumentDesignKeys.ゼロエネコジェネ有_BEI判定, decision)
            End If
            Return result
        End Function
#End Region

    End Class

End Namespace
