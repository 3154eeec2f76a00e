' Holds a document's design-evaluation detail values under their own XML element and offers typed
' get and set calls keyed by DocumentDesignKeys, all backed by the SimpleDocumentBase storage.
' SyncDesignRealtime is the entry point for an edited cell. It chooses a handler from the key's
' numeric group, checks and normalizes the raw cell value, and writes the result through SetValue
' (sometimes to companion keys as well) or into the document's properties. It returns a flag to
' the caller. Handlers read back values stored by earlier syncs through the getters, so some
' outcomes depend on what was synced before, such as the renovation-date day handling.
Imports Microsoft.VisualBasic.CompilerServices

Imports WELDATIA
Imports Belsara.Utilitys

Namespace DocumentObjects
Partial Public Class DocumentTemplateWorkPageDesign
    Inherits SimpleDocumentBase

#Region "定数"

    ''' <summary>
    ''' Raw element name; outside code sees it only after it passes through CheckXmlElementNameText
    ''' in XmlElementName.
    ''' </summary>
    Private Const _xmlElementName As String = "詳細情報_設計評価"

#End Region

#Region "コンストラクタ"

    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    ''' <param name="document">ドキュメント</param>
    Public Sub New(ByVal document As Document)
        ' The document goes straight to the base constructor; nothing else is set up here.
        MyBase.New(document)

    End Sub

#End Region


#Region "作業シート作成定義"

#Region "XMLエレメント"

    Public Overrides ReadOnly Property XmlElementName() As String
        Get
            ' Returns the constant as filtered by CheckXmlElementNameText rather than returning it
            ' unchanged.
            Return WELDATIAConstants.CheckXmlElementNameText(_xmlElementName)
        End Get
    End Property

#End Region

#End Region


#Region "取得処理"

#Region "GetValue"
    ''' <summary>
    ''' 値取得
    ''' </summary>
    Public Function GetValue(ByVal key As DocumentDesignKeys) As String
        ' Each getter forwards the enum key to the matching base lookup, and the typed variants
        ' leave the conversion to the base class.
        Return MyBase.BaseGetValue(key)
    End Function
#End Region
#Region "GetIntValue"

    ''' <summary>
    ''' (int)で取得
    ''' </summary>
    Public Function GetIntValue(ByVal key As DocumentDesignKeys) As Integer
        Return MyBase.BaseGetIntValue(key)
    End Function
#End Region
#Region "GetBoolValue"

    Public Function GetBoolValue(ByVal key As DocumentDesignKeys) As Boolean
        Return MyBase.BaseGetBoolValue(key)
    End Function
#End Region
#Region "GetDecimalValue"

    Public Function GetDecimalValue(ByVal key As DocumentDesignKeys) As Decimal
        Dim value As String = MyBase.BaseGetValue(key)
        ' The stored text is converted by ConvertValue.ToDecimal, so the result for empty or
        ' non-numeric text depends on that helper.
        Return ConvertValue.ToDecimal(value)
    End Function
#End Region

#End Region

#Region "設定処理"

#Region "SetValue"
    ''' <summary>
    ''' 値設定
    ''' </summary>
    Public Sub SetValue(ByVal key As DocumentDesignKeys, ByVal value As String)
        ' Values are stored as text. SyncDesignRealtime also passes Booleans here, and because
        ' this file relies on loose typing they arrive as "True" or "False".
        MyBase.BaseSetValue(key, value)
    End Sub
#End Region

#End Region


#Region "編集後処理"

#Region "AfterEdit"
    ''' <summary>
    ''' 編集後処理
    ''' </summary>
    ''' <param name="workPageKey">対象の作業シートキー</param>
    Public Sub AfterEdit(ByVal workPageKey As WorkPageKeys)

    End Sub
#End Region


#End Region

#Region "セルの値の変更を編集中の管理情報に適用"

#Region "SyncDesignRealtime"
    ''' <summary>
    ''' Designシート(詳細情報)データ同期
    ''' </summary>
    Public Function SyncDesignRealtime(ByVal dataKey As DocumentDesignKeys, ByVal cellValue As Object) As Boolean
        ' Stays False unless a handler sets it. Group-70 keys always set it, quantity keys set it
        ' only when the cell text differs from the normalized text, and the ZEH key sets it only
        ' when it stores a value.
        Dim ret As Boolean
        ret = False
        ' The key's enum value divided by 100000 selects the group, and CInt rounds to the nearest
        ' whole number rather than truncating. For example, 7000123 gives 70.00123, which becomes
        ' 70, while 7060000 gives 70.6, which becomes 71.
        Select Case (CInt(dataKey / 100000))
            Case 10, 200    '第一面(一名)
                Select Case dataKey
                    Case DocumentDesignKeys.第一面一名_申請日, DocumentDesignKeys.変更第一面一名_申請日
                        ' Only non-empty text that parses as a date is used. An empty cell leaves
                        ' the stored application date as it was.
                        If cellValue.length > 0 AndAlso IsDate(cellValue) Then
                            Dim wk_str As String = ""
                            Try
                                ' The format string depends on whether the document uses
                                ' Japanese-era dates. If the conversion or formatting throws, an
                                ' empty string is stored instead.
                                wk_str = Format(CDate(cellValue), WELDATIAConstants.CalenderFormatString(_document.Properties.IsWarekiDate))
                            Catch ex As Exception
                                wk_str = ""
                            End Try
                            ' The date goes into the document properties rather than this object's
                            ' key storage, and ret stays False.
                            _document.Properties.ApplyDateDesign = wk_str
                        End If
                    Case DocumentDesignKeys.変更第一面一名_交付年月日
                        If cellValue.length > 0 AndAlso IsDate(cellValue) Then
                            Dim wk_str As String = ""
                            Try
                                wk_str = Format(CDate(cellValue), WELDATIAConstants.CalenderFormatString(_document.Properties.IsWarekiDate))
                            Catch ex As Exception
                                wk_str = ""
                            End Try
                            _document.Properties.DeliveryDate = wk_str
                        End If

                End Select
            ' Groups with no body accept the edit without storing anything and return False. Keys
            ' whose group matches no case behave the same way.
            Case 30, 31 '第一面（二名）／第二面（一名）
            Case 40 '第二面（二名）
            Case 50 '第三面（一名／二名）
            Case 60 '第四面（一名）
            Case 70 '第三面（一名／二名）
                Select Case dataKey
                    Case DocumentDesignKeys.第三面_新築竣工時期_年
                        ' A year must be numeric and at most 4 characters long. "2024" is kept,
                        ' while "20245" or "abc" stores an empty string.
                        If Versioned.IsNumeric(cellValue) AndAlso Len(cellValue) < 5 Then
                            SetValue(dataKey, CStr(cellValue))
                        Else
                            SetValue(dataKey, "")
                        End If
                        ret = True
                    Case DocumentDesignKeys.第三面_新築竣工時期_月
                        ' Month and day allow at most 2 characters, so "12" is kept and "123" is
                        ' cleared.
                        If Versioned.IsNumeric(cellValue) AndAlso Len(cellValue) < 3 Then
                            SetValue(dataKey, CStr(cellValue))
                        Else
                            SetValue(dataKey, "")
                        End If
                        ret = True
                    Case DocumentDesignKeys.第三面_新築竣工時期_日
                        If Versioned.IsNumeric(cellValue) AndAlso Len(cellValue) < 3 Then
                            SetValue(dataKey, CStr(cellValue))
                        Else
                            SetValue(dataKey, "")
                        End If
                        ret = True
                    Case DocumentDesignKeys.第三面_新築竣工時期_期間
                        'テキストではなくチェックなので、文字は保存できない
                        If cellValue.Equals("日") Then
                            ' Choosing "日" as the period turns the day check on. Any other period
                            ' turns it off and clears the day, so a stale day never remains next
                            ' to a non-day period.
                            SetValue(DocumentDesignKeys.第三面_新築竣工時期_日Chk, True)
                        Else
                            SetValue(DocumentDesignKeys.第三面_新築竣工時期_日Chk, False)
                            SetValue(DocumentDesignKeys.第三面_新築竣工時期_日, "")
                        End If
                        SetValue(dataKey, CStr(cellValue))
                        ret = True
                    Case DocumentDesignKeys.第三面_不動産ID不動産番号13桁
                        ' The 13-digit ID allows up to 13 characters and the 4-digit code up to 4.
                        ' Both checks cap length only, so shorter numeric text is also accepted.
                        If Versioned.IsNumeric(cellValue) AndAlso Len(cellValue) < 14 Then
                            SetValue(dataKey, CStr(cellValue))
                        Else
                            SetValue(dataKey, "")
                        End If
                        ret = True
                    Case DocumentDesignKeys.第三面_不動産ID特定コード4桁
                        If Versioned.IsNumeric(cellValue) AndAlso Len(cellValue) < 5 Then
                            SetValue(dataKey, CStr(cellValue))
                        Else
                            SetValue(dataKey, "")
                        End If
                        ret = True
                    Case DocumentDesignKeys.第三面_改修竣工時期_年
                        ' The renovation year and month follow the same 4- and 2-character limits
                        ' as the new-build date.
                        If Versioned.IsNumeric(cellValue) AndAlso Len(cellValue) < 5 Then
                            SetValue(dataKey, CStr(cellValue))
                        Else
                            SetValue(dataKey, "")
                        End If
                        ret = True
                    Case DocumentDesignKeys.第三面_改修竣工時期_月
                        If Versioned.IsNumeric(cellValue) AndAlso Len(cellValue) < 3 Then
                            SetValue(dataKey, CStr(cellValue))
                        Else
                            SetValue(dataKey, "")
                        End If
                        ret = True
                    Case DocumentDesignKeys.第三面_改修竣工時期_日
                        If Versioned.IsNumeric(cellValue) AndAlso Len(cellValue) < 3 Then
                            SetValue(dataKey, CStr(cellValue))

                        Else
                            ' For an invalid day, the stored year and month are joined with the
                            ' cell text to test whether the whole date is blank.
                            Dim DateStr As String = GetValue(DocumentDesignKeys.第三面_改修竣工時期_年) & GetValue(DocumentDesignKeys.第三面_改修竣工時期_月) & cellValue

                            ' When year, month and cell are all empty, the day check and period
                            ' are reset along with the day. If only the year is "2023", for
                            ' example, just the day is cleared.
                            If DateStr.Length = 0 Then
                                SetValue(DocumentDesignKeys.第三面_改修竣工時期_日Chk, False)
                                SetValue(DocumentDesignKeys.第三面_改修竣工時期_期間, "")
                                SetValue(dataKey, "")
                            Else
                                SetValue(dataKey, "")
                            End If
                        End If
                        ret = True
                    Case DocumentDesignKeys.第三面_改修竣工時期_期間
                        ' Same period rule as for the new-build date: "日" turns the day check on,
                        ' and anything else clears the day.
                        If cellValue.Equals("日") Then
                            SetValue(DocumentDesignKeys.第三面_改修竣工時期_日Chk, True)
                        Else
                            SetValue(DocumentDesignKeys.第三面_改修竣工時期_日Chk, False)
                            SetValue(DocumentDesignKeys.第三面_改修竣工時期_日, "")
                        End If
                        SetValue(dataKey, CStr(cellValue))
                        ret = True
                End Select
            Case 71 '第四面(一名)
            Case 80 '第四面(二名)
                Select Case dataKey
                    Case DocumentDesignKeys.第四面_ZEH_Orientedの要件に適合する
                        ' Reads the ZEH_Oriented flag stored under the ZEH mark section to decide
                        ' whether to record compliance.
                        Dim chk As Boolean = GetBoolValue(DocumentDesignKeys.第四面_ZEHマークに関する事項_ZEH_Oriented)

                        ' Compliance is stored as "True" only when the cell is ticked and the mark
                        ' flag is off. In every other case nothing is written and ret stays False.
                        If CBool(cellValue) = True AndAlso chk = False Then
                            SetValue(DocumentDesignKeys.第四面_ZEH_Orientedの要件に適合する, CStr(CBool(True)))
                            ret = True
                        End If

                    Case DocumentDesignKeys.第四面_再エネ設備の有無_無
                        ' The cell value for "no renewable equipment" is copied into the 4-level
                        ' energy display key, not under its own key.
                        SetValue(DocumentDesignKeys.第四面_エネルギー消費性能の多段階表示_4段階, CStr(cellValue))
                    Case DocumentDesignKeys.第四面_再エネ設備の種類_太陽光発電設備
                        ' Unticking solar power forces the 4-level display on. Ticking it leaves
                        ' that key unchanged.
                        If cellValue = False Then
                            SetValue(DocumentDesignKeys.第四面_エネルギー消費性能の多段階表示_4段階, CStr(CBool(True)))
                        End If
                    Case DocumentDesignKeys.第四面_二次エネルギー消費量等に関する項目以外の情報_別紙による
                        ' Stored under its own key with no checks.
                        SetValue(DocumentDesignKeys.第四面_二次エネルギー消費量等に関する項目以外の情報_別紙による, CStr(cellValue))
                End Select
            Case 82
            Case 81, 90 '第四面(二名)
            Case 91 '第五面(一名)
            Case 100, 101
            Case 110
                ' The older form list includes the three stainless quantity keys. Under 新制度2404
                ' those keys match no case, so they are not stored and return False.
                If _document.Properties.ApplicationDtStyle.Equals(ApplicationDtStyle.新制度2404) = False Then
                    Select Case dataKey
                        Case DocumentDesignKeys.申込書_室内用ステンレスＡ６_数量,
                             DocumentDesignKeys.申込書_室内用ステンレスＢ６_数量,
                             DocumentDesignKeys.申込書_室内用ステンレスＢ５_数量,
                             DocumentDesignKeys.申込書_室内用アクリルＡ６表_数量,
                             DocumentDesignKeys.申込書_室内用アクリルＡ６立_数量,
                             DocumentDesignKeys.申込書_室内用アクリルＢ６表_数量,
                             DocumentDesignKeys.申込書_室内用アクリルＢ６立_数量,
                             DocumentDesignKeys.申込書_室内用アクリルＢ５表_数量,
                             DocumentDesignKeys.申込書_室内用アクリルＢ５立_数量,
                             DocumentDesignKeys.申込書_屋内用アクリルＡ４表_数量,
                             DocumentDesignKeys.申込書_屋内用アクリルＡ４立_数量,
                             DocumentDesignKeys.申込書_屋内用アクリルＡ３表_数量,
                             DocumentDesignKeys.申込書_屋内用アクリルＡ３立_数量,
                             DocumentDesignKeys.申込書_屋外対応シルバーＡ４_数量,
                             DocumentDesignKeys.申込書_屋外対応シルバーＡ３_数量,
                             DocumentDesignKeys.申込書_屋外対応ホワイトＡ４_数量,
                             DocumentDesignKeys.申込書_屋外対応ホワイトＡ３_数量,
                             DocumentDesignKeys.申込書_ステッカーＡ６_数量,
                             DocumentDesignKeys.申込書_ステッカーＢ６_数量,
                             DocumentDesignKeys.申込書_ステッカーＢ５_数量,
                             DocumentDesignKeys.申込書_ステッカー省略版縦長_数量,
                             DocumentDesignKeys.申込書_ステッカー省略版四角_数量,
                             DocumentDesignKeys.申込書_ステッカー省エネ性能_数量
                            ' Holds the normalized text that the raw cell is compared against, to
                            ' decide whether the caller sees a change.
                            Dim IsNotEqual As String = String.Empty

                            If Versioned.IsNumeric(cellValue) Then
                                Dim wkValue As Decimal = ConvertValue.ToDecimal(CStr(cellValue))
                                ' Numeric input is rounded down to a whole number. A cell of "3.7"
                                ' becomes 3.
                                wkValue = ConvertValue.RoundDown(wkValue, 0)
                                IsNotEqual = wkValue.ToString
                                ' Only positive quantities are kept, and zero or negative input
                                ' stores an empty string. Because wkValue is already positive
                                ' here, the IIf always yields wkValue.
                                If Decimal.Compare(wkValue, 0D) > 0 Then
                                    SetValue(dataKey, CStr(IIf(Decimal.Compare(wkValue, 0D) = 0, "", wkValue)))
                                Else
                                    IsNotEqual = ""
                                    SetValue(dataKey, "")
                                End If
                            Else
                                IsNotEqual = ""
                                SetValue(dataKey, "")
                            End If

                            ' Equals compares by type as well as by content, so a non-string cell
                            ' never matches. For example, "3.7" stores "3" and gives True, "0"
                            ' stores "" and gives True, and an empty cell stores "" and gives
                            ' False.
                            If cellValue.Equals(IsNotEqual) = False Then
                                ret = True
                            End If
                    End Select
                Else
                    ' Same quantity normalization as above, minus the stainless keys.
                    Select Case dataKey
                        Case DocumentDesignKeys.申込書_室内用アクリルＡ６表_数量,
                             DocumentDesignKeys.申込書_室内用アクリルＡ６立_数量,
                             DocumentDesignKeys.申込書_室内用アクリルＢ６表_数量,
                             DocumentDesignKeys.申込書_室内用アクリルＢ６立_数量,
                             DocumentDesignKeys.申込書_室内用アクリルＢ５表_数量,
                             DocumentDesignKeys.申込書_室内用アクリルＢ５立_数量,
                             DocumentDesignKeys.申込書_屋内用アクリルＡ４表_数量,
                             DocumentDesignKeys.申込書_屋内用アクリルＡ４立_数量,
                             DocumentDesignKeys.申込書_屋内用アクリルＡ３表_数量,
                             DocumentDesignKeys.申込書_屋内用アクリルＡ３立_数量,
                             DocumentDesignKeys.申込書_屋外対応シルバーＡ４_数量,
                             DocumentDesignKeys.申込書_屋外対応シルバーＡ３_数量,
                             DocumentDesignKeys.申込書_屋外対応ホワイトＡ４_数量,
                             DocumentDesignKeys.申込書_屋外対応ホワイトＡ３_数量,
                             DocumentDesignKeys.申込書_ステッカーＡ６_数量,
                             DocumentDesignKeys.申込書_ステッカーＢ６_数量,
                             DocumentDesignKeys.申込書_ステッカーＢ５_数量,
                             DocumentDesignKeys.申込書_ステッカー省略版縦長_数量,
                             DocumentDesignKeys.申込書_ステッカー省略版四角_数量,
                             DocumentDesignKeys.申込書_ステッカー省エネ性能_数量
                            Dim IsNotEqual As String = String.Empty

                            If Versioned.IsNumeric(cellValue) Then
                                Dim wkValue As Decimal = ConvertValue.ToDecimal(CStr(cellValue))
                                wkValue = ConvertValue.RoundDown(wkValue, 0)
                                IsNotEqual = wkValue.ToString
                                If Decimal.Compare(wkValue, 0D) > 0 Then
                                    SetValue(dataKey, CStr(IIf(Decimal.Compare(wkValue, 0D) = 0, "", wkValue)))
                                Else
                                    IsNotEqual = ""
                                    SetValue(dataKey, "")
                                End If
                            Else
                                IsNotEqual = ""
                                SetValue(dataKey, "")
                            End If

                            If cellValue.Equals(IsNotEqual) = False Then
                                ret = True
                            End If
                    End Select
                End If
            Case 111
            Case 130 '第二面 計算結果
            Case 140 '第二面 ファイル
            Case 150 '第二面 仕様基準

            Case 210 '第一面 (一名)

            Case 300 '設計内容 委任状
            Case 310

                Select Case dataKey
                    Case DocumentDesignKeys.設計内容第二面_計算結果等_計算結果の記入 '計測結果の記入
                        ' Unticking "enter calculation results" clears both energy figures and BEI
                        ' so that no stale results stay behind. This case never sets ret.
                        If cellValue = False Then
                            SetValue(DocumentDesignKeys.設計内容第二面_計算結果等_設計一次エネルギー消費量, "")
                            SetValue(DocumentDesignKeys.設計内容第二面_計算結果等_基準一次エネルギー消費量, "")
                            SetValue(DocumentDesignKeys.設計内容第二面_計算結果等_ＢＥＩ, "")
                        End If

                    Case DocumentDesignKeys.設計内容第二面_計算結果等_設計一次エネルギー消費量, DocumentDesignKeys.設計内容第二面_計算結果等_基準一次エネルギー消費量
                        If Versioned.IsNumeric(cellValue) Then
                            Dim wkValue As Decimal = ConvertValue.ToDecimal(CStr(cellValue))
                            ' Energy figures are rounded down to one decimal and stored with a
                            ' fixed format. "123.45" becomes "123.4".
                            wkValue = ConvertValue.RoundDown(wkValue, 1)
                            SetValue(dataKey, Format(wkValue, "0.0"))
                        Else
                            SetValue(dataKey, "")
                        End If
                    Case DocumentDesignKeys.設計内容第二面_計算結果等_ＢＥＩ
                        If Versioned.IsNumeric(cellValue) Then
                            Dim wkValue As Decimal = ConvertValue.ToDecimal(CStr(cellValue))
                            ' BEI keeps two decimals, so "0.876" becomes "0.87". Non-numeric input
                            ' stores an empty string.
                            wkValue = ConvertValue.RoundDown(wkValue, 2)
                            SetValue(dataKey, Format(wkValue, "0.00"))

                        Else
                            SetValue(dataKey, "")
                        End If
                    Case DocumentDesignKeys.設計内容第二面_性能基準_外皮平均熱貫流率_設計値
                        If Versioned.IsNumeric(cellValue) Then
                            Dim wkValue As Decimal = ConvertValue.ToDecimal(CStr(cellValue))
                            wkValue = ConvertValue.RoundDown(wkValue, 2)
                            ' cellValue is overwritten with the formatted text so that the same
                            ' string feeds both writes below.
                            cellValue = Format(wkValue, "0.00")
                        Else
                            cellValue = ""
                        End If
                        SetValue(dataKey, CStr(cellValue))
                        ' The UA value is mirrored into the H28 zero-energy key. Reassigning the
                        ' ByVal parameters affects only this call.
                        dataKey = DocumentDesignKeys.ゼロエネH28_UA値_設計値 'H28基準の要素追加
                        SetValue(dataKey, CStr(cellValue))
                    Case DocumentDesignKeys.設計内容第二面_性能基準_平均日射熱取得率_設計値
                        If Versioned.IsNumeric(cellValue) Then
                            Dim wkValue As Decimal = ConvertValue.ToDecimal(CStr(cellValue))
                            ' The ηAC value keeps one decimal, so "2.86" becomes "2.8", and it is
                            ' then mirrored into the H28 zero-energy key.
                            wkValue = ConvertValue.RoundDown(wkValue, 1)
                            cellValue = Format(wkValue, "0.0")
                        Else
                            cellValue = ""
                        End If
                        SetValue(dataKey, CStr(cellValue))
                        dataKey = DocumentDesignKeys.ゼロエネH28_ηAC値_設計値 'H28基準の要素追加
                        SetValue(dataKey, CStr(cellValue))
                End Select

            Case 320 '第一面(一名) プルダウン項目
            Case 330 '第一面(二名) プルダウン項目
            Case 340 '第一面(三名) プルダウン項目

            Case 500
                ' Zero-energy groups are handed to their own sync methods, whose result becomes
                ' this method's return value.
                ret = syncZeroEnergyWithOutCoGene(dataKey, cellValue)
            Case 510
                ret = syncZeroEnergyWithCoGene(dataKey, cellValue)
            Case 520
                ret = syncZeroEnergyH28(dataKey, cellValue)
            Case 530
                ret = syncZeroEnergyH28V26(dataKey, cellValue)
        End Select

        ' True only where a handler above set it. Every other path returns False, including keys
        ' that did store a value.
        Return ret

    End Function
#End Region

#End Region


End Class

End Namespace
