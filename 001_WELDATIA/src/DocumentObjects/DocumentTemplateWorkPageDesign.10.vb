' Fills the fields of a BELS inspection design document from other parts of the same document. The
' consent-to-publish form and the zero-energy application forms copy the building name, the
' applicant details and the evaluation organisation into design keys through SetValue. The H28 and
' H28V26 zero-energy forms also read the thermal region from the overview and look up UA and ηAC
' reference values with ZeroeneSet. They then judge the entered design values against those
' references with ZeroEneHantei and combine both judgements into one envelope-compliance result.
' Applicant fields are filled only while blank, whereas the organisation name and building name
' are rewritten on each call.
Option Strict Off
Option Explicit On 
Imports Microsoft.VisualBasic
Imports System.Type
Imports Belsara.Utilitys
Imports Belsara.BaseCollections

Namespace DocumentObjects
'
'   ベルス検査資料作成
'
Partial Public Class DocumentTemplateWorkPageDesign
    Inherits SimpleDocumentBase

#Region "変数定数宣言"

    ''' <summary>
    ''' Holds one applicant's company, contact person, postal code, two address lines and telephone,
    ''' each defaulting to an empty string, so a new instance gives empty strings rather than
    ''' Nothing.
    ''' </summary>
    Private Class ApplicantStructureClass
        Public Property CompanyKana As String = ""
        Public Property CompanyName As String = ""
        Public Property PersonKana As String = ""
        Public Property PersonName As String = ""
        Public Property ZipCode As String = ""      ' 郵便番号
        Public Property Address1 As String = ""      ' 住所１
        Public Property Address2 As String = ""      ' 住所２
        Public Property Telephone As String = ""      ' 電話番号
    End Class

#End Region

#Region "開始・終了処理"

#End Region

#Region "ファイル操作"

#End Region

#Region "データ操作"

#Region "振り分け"

#End Region

#Region "掲載承諾書"

    ''' <summary>
    ''' 掲載承諾書 第一面
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SyncBelsDetailConsent1()

        Dim val As String = ""

        '1-----------------------------------------------------

        '評価機関名 (評価機関名の末尾に"殿"をつける)
        val = _document.Root.AppConfig.EvaluationOrganizationName & "　殿"
        ' The organisation name from the application configuration gets a full-width space and the
        ' honorific, and is overwritten on every sync, so an edited value here does not survive
        ' the next call.
        SetValue(DocumentDesignKeys.掲載承諾書第一面_評価機関名, val)

        '申請住所又は所在地
        If GetValue(DocumentDesignKeys.掲載承諾書第一面_住所又は所在地).Length = 0 Then
            val = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者_都道府県)
            val &= _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者_市区郡)
            val &= _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者_区町村)
            val &= _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者_番地)
            ' Written only when the field was empty, so a value typed by the user is kept; the
            ' prefecture, city, town and street parts of the design applicant are joined with no
            ' separator.
            SetValue(DocumentDesignKeys.掲載承諾書第一面_住所又は所在地, val)
        End If

        '氏名又は名称1
        If GetValue(DocumentDesignKeys.掲載承諾書第一面_氏名又は名称_1行目).Length = 0 Then
            '=会社名
            val = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者_会社名)
            ' As with the address, the two name lines are filled only while blank: the first takes
            ' the applicant's company name, the second the applicant's personal name.
            SetValue(DocumentDesignKeys.掲載承諾書第一面_氏名又は名称_1行目, val)
        End If
        '氏名又は名称2
        If GetValue(DocumentDesignKeys.掲載承諾書第一面_氏名又は名称_2行目).Length = 0 Then
            '=担当者氏名
            val = _document.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者_氏名)
            SetValue(DocumentDesignKeys.掲載承諾書第一面_氏名又は名称_2行目, val)
        End If
        '建物名称即ち物件名称
        val = _document.Properties.SubjectName
        ' The building name always comes from the document properties' subject name and replaces
        ' any existing value.
        SetValue(DocumentDesignKeys.掲載承諾書第一面_建築物の名称, val)

    End Sub
    ''' <summary>
    ''' 掲載承諾書 第二面以降
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SyncBelsDetailConsent2()

    End Sub

#End Region

#Region "ゼロエネ申請書"

    ''' <summary>
    ''' ゼロエネ申請書(コジェネ無)
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SyncBelsDetailZeroEnergy_notCHP()

        Dim val As String = ""


        '1-----------------------------------------------------

        '邸名 (物件情報) 
        val = _document.Properties.SubjectName
        ' Each zero-energy form variant stores the subject name under its own key; the forms with
        ' and without cogeneration set nothing else.
        SetValue(DocumentDesignKeys.ゼロエネコジェネ無_邸名, val)

    End Sub
    ''' <summary>
    ''' ゼロエネ申請書(コジェネ有)
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SyncBelsDetailZeroEnergy_thereCHP()

        Dim val As String = ""


        '1-----------------------------------------------------

        '邸名 (物件情報) 
        val = _document.Properties.SubjectName
        SetValue(DocumentDesignKeys.ゼロエネコジェネ有_邸名, val)

    End Sub
    ''' <summary>
    ''' ゼロエネ申請書(H28)
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SyncBelsDetailZeroEnergy_H28()

        Dim val As String = ""

        '1-----------------------------------------------------

        '邸名 (物件情報) 
        val = _document.Properties.SubjectName
        SetValue(DocumentDesignKeys.ゼロエネH28_邸名, val)

        '----------------------------------------------------------------------
        '2　UA値

        Dim masterVal As String = ""

        ' 地域区分
        val = _document.Overview.GetValue(DocumentOverviewKeys.温熱環境地域区分)
        ' The region value is cut to its first character so ZeroeneSet can match it against the
        ' single-character cases; an entry beginning with "6" becomes "6".
        If val.Trim.Length > 0 Then
            val = val.Substring(0, 1)
        End If
        If val.Length > 0 Then
            ' The region change is the only trigger: if the region is blank or equals the stored
            ' one, the method returns, so reference values, judgements and the combined result
            ' stay as last computed even if the design UA or ηAC values changed since.
            If Not val.Equals(GetValue(DocumentDesignKeys.ゼロエネH28_地域区分)) Then
                SetValue(DocumentDesignKeys.ゼロエネH28_地域区分, val)
            Else
                Return
            End If
        Else
            Return
        End If

        ' マスタ値
        ' 2-6　UA値
        Dim keijyoUa1 As String = String.Empty              ' 基準値
        Dim keijyoUa2 As String = String.Empty              ' 強化基準値
        Dim keijyoSaC As String = String.Empty              ' ηAC値基準値
        ' For a region outside the handled codes ZeroeneSet leaves the three ByRef strings
        ' untouched, so they stay empty and are written to the form as blanks.
        ZeroeneSet(val, keijyoUa1, keijyoUa2, keijyoSaC)
        SetValue(DocumentDesignKeys.ゼロエネH28_UA値_基準値, keijyoUa1)
        SetValue(DocumentDesignKeys.ゼロエネH28_UA値_強化基準値, keijyoUa2)
        SetValue(DocumentDesignKeys.ゼロエネH28_ηAC値_基準値, keijyoSaC)


        ' UA値（設計値）
        Dim valDesignUA As String = GetValue(DocumentDesignKeys.ゼロエネH28_UA値_設計値)

        ' (1)基準値適合
        val = ZeroEneHantei(valDesignUA, keijyoUa1)
        SetValue(DocumentDesignKeys.ゼロエネH28_UA値_基準値_判定, val)

        ' (3)外皮性能の省エネ基準
        masterVal = "―"
        ' The combined envelope result starts as "―". With no UA reference any entered design UA
        ' counts as "適"; otherwise a non-empty UA judgement is taken, while an empty one (blank
        ' design value, or region 8 whose reference is "-") leaves "―".
        If keijyoUa1.Length = 0 Then
            If valDesignUA.Trim.Length > 0 Then
                masterVal = "適"
            End If
        Else
            If val.Length > 0 Then
                masterVal = val
            End If
        End If

        ' UA値 強化基準値適合
        val = ZeroEneHantei(valDesignUA, keijyoUa2)
        SetValue(DocumentDesignKeys.ゼロエネH28_UA値_強化基準値_判定, val)

        '-----------
        ' 3-2 ηAC値（設計値）
        valDesignUA = GetValue(DocumentDesignKeys.ゼロエネH28_ηAC値_設計値)

        '  (2)基準値適合
        val = ZeroEneHantei(valDesignUA, keijyoSaC)
        SetValue(DocumentDesignKeys.ゼロエネH28_ηAC値_基準値_判定, val)

        '  (3)外皮性能の省エネ基準
        If masterVal.Equals("適") Then
            If keijyoSaC.Length = 0 Then
                If valDesignUA.Trim.Length = 0 Then
                    masterVal = "―"
                End If
            Else
                If val.Length > 0 Then
                    masterVal = val
                End If
            End If
        End If
        SetValue(DocumentDesignKeys.ゼロエネH28_外皮性能の省エネ基準への適合, masterVal)

    End Sub
    ''' <summary>
    ''' ゼロエネ申請書(H28V26)
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SyncBelsDetailZeroEnergy_H28V26()

        Dim val As String = ""

        '1-----------------------------------------------------

        '邸名 (物件情報) 
        val = _document.Properties.SubjectName
        ' Mirrors the H28 method step by step, reading and writing its own set of H28V26 keys.
        SetValue(DocumentDesignKeys.ゼロエネH28V26_邸名, val)

        '----------------------------------------------------------------------
        '2　UA値

        Dim masterVal As String = ""

        ' 地域区分
        val = _document.Overview.GetValue(DocumentOverviewKeys.温熱環境地域区分)
        If val.Trim.Length > 0 Then
            val = val.Substring(0, 1)
        End If
        If val.Length > 0 Then
            If Not val.Equals(GetValue(DocumentDesignKeys.ゼロエネH28V26_地域区分)) Then
                SetValue(DocumentDesignKeys.ゼロエネH28V26_地域区分, val)
            Else
                Return
            End If
        Else
            Return
        End If

        ' マスタ値
        ' 2-6　UA値
        Dim keijyoUa1 As String = String.Empty              ' 基準値
        Dim keijyoUa2 As String = String.Empty              ' 強化基準値
        Dim keijyoSaC As String = String.Empty              ' ηAC値基準値
        ZeroeneSet(val, keijyoUa1, keijyoUa2, keijyoSaC)
        SetValue(DocumentDesignKeys.ゼロエネH28V26_UA値_基準値, keijyoUa1)
        SetValue(DocumentDesignKeys.ゼロエネH28V26_UA値_強化基準値, keijyoUa2)
        SetValue(DocumentDesignKeys.ゼロエネH28V26_ηAC値_基準値, keijyoSaC)


        ' UA値（設計値）
        Dim valDesignUA As String = GetValue(DocumentDesignKeys.ゼロエネH28V26_UA値_設計値)

        ' (1)基準値適合
        val = ZeroEneHantei(valDesignUA, keijyoUa1)
        SetValue(DocumentDesignKeys.ゼロエネH28V26_UA値_基準値_判定, val)

        ' (3)外皮性能の省エネ基準
        masterVal = "―"
        If keijyoUa1.Length = 0 Then
            If valDesignUA.Trim.Length > 0 Then
                masterVal = "適"
            End If
        Else
            If val.Length > 0 Then
                masterVal = val
            End If
        End If

        ' UA値 強化基準値適合
        val = ZeroEneHantei(valDesignUA, keijyoUa2)
        SetValue(DocumentDesignKeys.ゼロエネH28V26_UA値_強化基準値_判定, val)

        '-----------
        ' 3-2 ηAC値（設計値）
        valDesignUA = GetValue(DocumentDesignKeys.ゼロエネH28V26_ηAC値_設計値)

        '  (2)基準値適合
        val = ZeroEneHantei(valDesignUA, keijyoSaC)
        SetValue(DocumentDesignKeys.ゼロエネH28V26_ηAC値_基準値_判定, val)

        '  (3)外皮性能の省エネ基準
        If masterVal.Equals("適") Then
            If keijyoSaC.Length = 0 Then
                If valDesignUA.Trim.Length = 0 Then
                    masterVal = "―"
                End If
            Else
                If val.Length > 0 Then
                    masterVal = val
                End If
            End If
        End If
        SetValue(DocumentDesignKeys.ゼロエネH28V26_外皮性能の省エネ基準への適合, masterVal)

    End Sub
    ''' <summary>
    ''' 基準値取得
    ''' </summary>
    ''' <param name="sArea"></param>
    ''' <param name="txtUaK"></param>
    ''' <param name="txtUaKK"></param>
    ''' <param name="txtHacK"></param>
    ''' <remarks></remarks>
    Public Sub ZeroeneSet(ByVal sArea As String, ByRef txtUaK As String, ByRef txtUaKK As String, ByRef txtHacK As String)

        Dim hanteiUaKeijyo As String
        Dim hanteiUaKKeijyo As String
        Dim hanteiEtaKeijyo As String

        ' Each region code maps to three fixed strings: the UA reference, the stricter UA
        ' reference and the ηAC reference; "-" marks a value that ZeroEneHantei does not judge, as
        ' in regions 1 to 4 for ηAC and region 8 for both UA values.
        Select Case sArea
            Case "1", "2"
                hanteiUaKeijyo = "0.46"
                hanteiUaKKeijyo = "0.40"
                hanteiEtaKeijyo = "-"
            Case "3"
                hanteiUaKeijyo = "0.56"
                hanteiUaKKeijyo = "0.50"
                hanteiEtaKeijyo = "-"
            Case "4"
                hanteiUaKeijyo = "0.75"
                hanteiUaKKeijyo = "0.60"
                hanteiEtaKeijyo = "-"
            Case "5"
                hanteiUaKeijyo = "0.87"
                hanteiUaKKeijyo = "0.60"
                hanteiEtaKeijyo = "3.0"
            Case "6"
                hanteiUaKeijyo = "0.87"
                hanteiUaKKeijyo = "0.60"
                hanteiEtaKeijyo = "2.8"
            Case "7"
                hanteiUaKeijyo = "0.87"
                hanteiUaKKeijyo = "0.60"
                hanteiEtaKeijyo = "2.7"
            Case "8"
                hanteiUaKeijyo = "-"
                hanteiUaKKeijyo = "-"
                hanteiEtaKeijyo = "6.7"
            Case Else
                ' Any other code, including an empty string, exits before the assignments, so the
                ' caller's variables keep whatever they held on entry.
                Exit Sub
        End Select
        'テキストボックスにデータセット
        txtUaK = hanteiUaKeijyo
        txtUaKK = hanteiUaKKeijyo
        txtHacK = hanteiEtaKeijyo
    End Sub

    ''' <summary>
    ''' 適合状況の判定関数
    ''' </summary>
    ''' <param name="val1">値１（設計値）</param>
    ''' <param name="val2">値２（マスタ値)</param>
    ''' <remarks></remarks>
    Private Function ZeroEneHantei(ByVal val1 As String, ByVal val2 As String) As Object

        Dim val As Object = String.Empty

        ' If the design value is blank, or the reference is blank or "-", the result is an empty
        ' string rather than "―", so callers can tell "not judged" from "fails".
        If val1.Trim.Length = 0 OrElse val2.Trim.Length = 0 OrElse val2.Trim = "-" Then
            Return val  ' 空文字を戻します
        End If

        ' A design value equal to the reference passes. For example, in region 6 a UA of 0.87
        ' gives "適" and 0.88 gives "―". A reference of "-" never reaches this numeric
        ' comparison.
        If Belsara.Utilitys.ConvertValue.ToDouble(val1) <= Belsara.Utilitys.ConvertValue.ToDouble(val2) Then
            Return "適"
        Else
            Return "―"
        End If
    End Function

#End Region

    ''' <summary>
    ''' 郵便番号の整理
    ''' </summary>
    ''' <param name="postalCode">郵便番号</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function reformPostalCode(ByVal postalCode As String) As String

        ' Returns the input unchanged except when, after trimming, it is a single hyphen, which
        ' becomes an empty string; " - " gives "" while "123-4567" is returned as is.
        reformPostalCode = postalCode
        If reformPostalCode.Trim.Length = 1 Then
            If reformPostalCode.Trim = "-" Then
                reformPostalCode = String.Empty
            End If
        End If
    End Function

#End Region

End Class
End Namespace
