' Reads the text of a ZEH / zero-energy calculation sheet that the user has copied to the
' clipboard, and writes the values it finds into the document's overview and design template. The
' click handler checks the form inputs and saves the floor counts. It then splits the clipboard
' text into lines, finds the UA label rows, asks for confirmation, and picks one of three parsers
' from the selected version option and any "Version: 3." line. Each parser finds rows by label
' with Array.FindIndex, splits them on single spaces, takes values at fixed token positions and
' passes each one to SetPdfData, which stores numeric text and clears anything else. The H28V25
' parser writes the ゼロエネH28_ keys; the V26 and V30 parsers share the ゼロエネH28V26_ keys and differ
' in the BEI row label, the dash placeholder test and the ηAC cleanup. All three also write
' 第四面_対象面積.
Option Explicit On

Imports DocumentObjects
Imports WELDATIA.WorkPageUtility

Namespace WELDATIA
Partial Public Class AboutBuildingWorkPage
    Inherits WorkPageFormBase

#Region "WebサイトPDFファイルからのデータ取り込み"

    ''' <summary>
    ''' Checks run in a fixed order: the version option, then 地上, then 地下. The first failure shows a
    ''' message and stops the handler, and for the floor boxes the empty box gets focus first.
    ''' </summary>
    Private Sub _pdfdatadFunction_Click(sender As Object, e As System.EventArgs) Handles _pdfdatadFunction.Click
        If _zeroEneH28.Checked = False AndAlso _zeroEneH28V26.Checked = False Then
            MessageBox.Show("「ＺＥＨ・ゼロエネ相当計算書」のバージョンを選択してください。",
                Me.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' Only an empty box is rejected; text made only of spaces passes this check and is then
        ' saved as "" after Trim.
        If _upperFloor.Text.Length = 0 Then
            _upperFloor.Focus()
            MessageBox.Show("地上階を入力してください。", Me.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If _lowerFloor.Text.Length = 0 Then
            _lowerFloor.Focus()
            MessageBox.Show("地下階を入力してください。", Me.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        '---------------------------------------
        _document.Overview.SetValue(DocumentOverviewKeys.地上, _upperFloor.Text.Trim)
        ' Both floor values are written before the clipboard is read, so they stay saved even when
        ' the paste is later rejected, cancelled or not text at all.
        _document.Overview.SetValue(DocumentOverviewKeys.地下, _lowerFloor.Text.Trim)

        '▼▼20170814
        'クリップボードからデータ取得
        Dim data As IDataObject = Clipboard.GetDataObject

        ' If the clipboard holds no text format, the handler ends here with no message and no
        ' template value written.
        If data.GetDataPresent(DataFormats.Text) Then
            '文字列型のデータの場合
            Dim sFind As String
            '   "UA値"がある行を探す
            Dim s As String = CStr(data.GetData(DataFormats.Text))
            ' Lines are split on CR only. With CR LF text, every line after the first keeps a
            ' leading LF, but the label searches still match because they use Contains anywhere in
            ' the line.
            Dim stArray As String() = s.Split(ControlChars.Cr)
            sFind = "UA値"
            ' FindIndex gives the first matching line or -1. This result and iRow2 below decide
            ' both whether parsing may go on and which layout the H28 parser reads.
            Dim iRow As Integer = Array.FindIndex(stArray, Function(sLine As String) sLine.Contains(sFind))

            '   "外皮平均熱貫流率"がある行を探す
            sFind = "外皮平均熱貫流率"
            Dim iRow2 As Integer = Array.FindIndex(stArray, Function(sLine As String) sLine.Contains(sFind))

            'UA値又は外皮平均熱貫流率のいずれかある時
            If iRow >= 0 OrElse iRow2 >= 0 Then
                ' SelectedIndex below 1 covers both no selection (-1) and the first list entry, so
                ' index 0 is treated as not chosen.
                If _thermalRegion.SelectedIndex < 1 Then
                    _thermalRegion.Focus()
                    MessageBox.Show("地域区分を選択してください。", Me.ProductName,
                                    MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If

                ' The region is copied into the overview only when the overview has none, so an
                ' existing value wins even if the combo box shows another one. This write happens
                ' before the confirmation, so it stays even if the user answers No.
                Dim strThermalRegion As String = _document.Overview.GetValue(DocumentOverviewKeys.温熱環境地域区分)
                If strThermalRegion.Length = 0 Then
                    _document.Overview.SetValue(DocumentOverviewKeys.温熱環境地域区分, _thermalRegion.Text)
                End If
                ' Answering No exits before any template value is written.
                If MessageBox.Show("データを反映してもよろしいですか？",
                                    Application.ProductName,
                                    MessageBoxButtons.YesNo, MessageBoxIcon.Information) = System.Windows.Forms.DialogResult.No Then
                    Exit Sub
                End If

            Else
                ' When neither UA label is present, the text is taken to be something other than a
                ' calculation sheet and nothing is parsed.
                MessageBox.Show("データの確認をしてください。", Me.ProductName,
                                MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If


            ' Select Case True runs the branch of the first checked option; the guard at the top
            ' ensures that at least one of them is checked.
            Select Case True
                Case _zeroEneH28.Checked
                    _pdfdataH28V25(stArray, iRow, iRow2)

                Case _zeroEneH28V26.Checked
                    '計算結果を特定（Ｖに関係なく）
                    Dim iRowT3 As Integer
                    ' Version detection first tries three exact version strings. Only if none
                    ' matches does it fall back to any line containing "Version: 3.".
                    sFind = "Version: 3.0.0"
                    iRowT3 = Array.FindIndex(stArray, Function(sLine As String) sLine.Contains(sFind))
                    If iRowT3 < 0 Then
                        sFind = "Version: 3.1.0"
                        iRowT3 = Array.FindIndex(stArray, Function(sLine As String) sLine.Contains(sFind))
                    End If
                    If iRowT3 < 0 Then
                        sFind = "Version: 3.1.1"
                        iRowT3 = Array.FindIndex(stArray, Function(sLine As String) sLine.Contains(sFind))
                    End If

                    If iRowT3 < 0 Then
                        sFind = "Version: 3."
                        iRowT3 = Array.FindIndex(stArray, Function(sLine As String) sLine.Contains(sFind))
                        ' The warning appears only when the generic "Version: 3." search finds a
                        ' line, that is, a version 3 sheet other than the three listed ones.
                        ' Parsing still goes on with the V30 parser after the warning.
                        If iRowT3 > 0 Then
                            Dim msg As String
                            msg = "Ver.3.1.2以降の一次エネルギー消費量計算結果は、「データ反映」で正しく自動入力できない場合があります。" & vbCrLf
                            msg &= "「ZEH・ゼロエネ相当計算書」の内容を確認し、適宜手動で入力してください。"
                            MessageBox.Show(msg,
                                Me.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        End If
                    End If

                    ' A version 3 line found above index 0 selects the V30 parser, which reads a
                    ' "(5)BEI " row. Anything else, including a version line that is the very
                    ' first clipboard line, goes to the V26 parser, which reads "(6)BEI ".
                    If iRowT3 > 0 Then
                        'Ver.3.0α以降の計算結果ならば、Ｈ28_V30
                        _pdfdataH28V30(stArray, iRow, iRow2)
                    Else    'Ver.3ではないならば、Ｈ28_V26へ
                        _pdfdataH28V26(stArray, iRow, iRow2)
                    End If
            End Select

            '---------------------------------------
        End If
        '▲▲
    End Sub
    ''' <summary>
    ''' Handles two layouts, chosen by which label line the click handler found; the UA値 layout wins
    ''' when both exist. The UA値 layout has generation values on the same line as
    ''' half-width-parenthesis labels and a "(7)BEI" row. The 外皮平均熱貫流率 layout has both generation
    ''' values on the line after a full-width-parenthesis label and a "(6)BEI " row. After the
    ''' Select, both layouts share the BEI, ηAC, equipment, reduction and floor area steps.
    ''' </summary>
    Private Sub _pdfdataH28V25(ByVal stArrayData() As String, iRow As Integer, iRow2 As Integer)
        Dim sData As String = String.Empty
        Dim sFind As String = String.Empty
        Dim stArray() As String

        '一次エネ消費量の取得      H27｢(8)BEI｣/ H28_V25｢(7)BEI｣ / H28_V26｢(6)BEI ｣/  28V30｢(5)BEI ｣
        Select Case True
            Case iRow >= 0
                'UA値
                '   "UA値"がある行を探す
                sFind = "UA値"
                ' Example: "UA値 0.56 W/m2K" becomes " 0.56 W/m2K", then " 0.56 ", then "0.56"
                ' after Trim. Any other text left over makes SetPdfData clear the field.
                sData = stArrayData(iRow).Replace(sFind, "")
                sData = sData.Replace("W/m2K", "").Trim
                SetPdfData(DocumentDesignKeys.ゼロエネH28_UA値_設計値, sData)

                '発電量(コージェネレーション)
                sFind = "発電量(コージェネレーション)"
                iRow = Array.FindIndex(stArrayData, Function(sLine As String) sLine.Contains(sFind))
                ' Every search that tests iRow > 0 treats a match on the very first line as not
                ' found, so the field is left untouched.
                If iRow > 0 Then
                    sData = stArrayData(iRow).Replace(sFind, "")
                    ' Splitting on a single space leaves an empty token before the value, so "
                    ' 12.3" gives {"", "12.3"} and the value is at index 1. The line needs at
                    ' least one space after the label, otherwise indexing stArray(1) throws.
                    stArray = sData.Split(" ")
                    '▼▼20170811
                    If stArray(1).Trim = "--" Then stArray(1) = "0"
                    '▲▲
                    SetPdfData(DocumentDesignKeys.ゼロエネH28_発電量_コジェネ, stArray(1))
                End If

                '発電量(太陽光発電)
                sFind = "発電量(太陽光発電)"
                iRow = Array.FindIndex(stArrayData, Function(sLine As String) sLine.Contains(sFind))
                If iRow > 0 Then
                    sData = stArrayData(iRow).Replace(sFind, "")
                    stArray = sData.Split(" ")
                    '▼▼20170811
                    If stArray(1).Trim = "--" Then stArray(1) = "0"
                    '▲▲
                    SetPdfData(DocumentDesignKeys.ゼロエネH28_発電量_太陽光発電, stArray(1))
                End If

                sFind = "(7)BEI"

            ' Reached only when no UA値 line exists; the generation label here uses full-width
            ' parentheses, unlike the UA値 layout above.
            Case iRow2 >= 0
                '外皮平均熱貫流率
                '   "外皮平均熱貫流率"がある行を探す
                sFind = "外皮平均熱貫流率"
                sData = stArrayData(iRow2).Replace(sFind, "")
                sData = sData.Replace("W/m2K", "").Trim
                SetPdfData(DocumentDesignKeys.ゼロエネH28_UA値_設計値, sData)

                '発電量(コージェネレーション)
                sFind = "発電量（コージェネレーション）"
                iRow = Array.FindIndex(stArrayData, Function(sLine As String) sLine.Contains(sFind))
                If iRow > 0 Then
                    ' The values sit on the line after the label: token 0 is cogeneration and
                    ' token 1 is solar. A "--" placeholder is turned into "0" so that zero is
                    ' stored instead of a cleared field.
                    iRow += 1
                    stArray = stArrayData(iRow).Split(" ")
                    If stArray(0).Trim = "--" Then stArray(0) = "0"
                    SetPdfData(DocumentDesignKeys.ゼロエネH28_発電量_コジェネ, stArray(0))
                    If stArray(1).Trim = "--" Then stArray(1) = "0"
                    SetPdfData(DocumentDesignKeys.ゼロエネH28_発電量_太陽光発電, stArray(1))
                End If

                sFind = "(6)BEI "

        End Select
        '----------------------------------------
        '　　BEI
        iRow = Array.FindIndex(stArrayData, Function(sLine As String) sLine.Contains(sFind))
        ' The BEI row gives the design and standard totals as its third and fourth space-separated
        ' tokens. The BEI ratio comes from the next line with the word "BEI" removed, e.g. "BEI
        ' 0.85" gives "0.85".
        If iRow > 0 Then
            stArray = stArrayData(iRow).Split(" ")
            'BEI（設計値）
            SetPdfData(DocumentDesignKeys.ゼロエネH28_一次エネ消費量_再生エネ含_設計GJ, stArray(2))
            'BEI（基準値）
            SetPdfData(DocumentDesignKeys.ゼロエネH28_一次エネ消費量_再生エネ含_基準GJ, stArray(3))
            iRow += 1
            sData = stArrayData(iRow).Replace("BEI", "").Trim
            SetPdfData(DocumentDesignKeys.ゼロエネH28_BEI, sData)
        End If

        '    ηAC値の取得
        sFind = "ηAC"
        iRow = Array.FindIndex(stArrayData, Function(sLine As String) sLine.Contains(sFind))
        If iRow > 0 Then
            ' The value is everything after the label's start index plus WELDATIAConstants.LenB of
            ' the label. Whatever text remains is passed as is, so a non-numeric remainder clears
            ' the field.
            Dim iPos As Integer = stArrayData(iRow).IndexOf(sFind)
            iPos += WELDATIAConstants.LenB(sFind)
            sData = stArrayData(iRow).Substring(iPos)
            SetPdfData(DocumentDesignKeys.ゼロエネH28_ηAC値_設計値, sData)
        End If
        '----------------------------------------
        '　　一次エネルギー消費量（設計値・基準値）
        '         暖房設備 ~ 照明設備
        sFind = "暖房設備"
        ' All five equipment rows follow one pattern: the label is removed and tokens 0 and 1 of
        ' the rest are the design and standard values. A space right after the label makes token 0
        ' empty, which SetPdfData stores as "".
        iRow = Array.FindIndex(stArrayData, Function(sLine As String) sLine.Contains(sFind))
        If iRow > 0 Then
            sData = stArrayData(iRow).Replace(sFind, "")
            stArray = sData.Split(" ")
            SetPdfData(DocumentDesignKeys.ゼロエネH28_暖房_設計, stArray(0))
            SetPdfData(DocumentDesignKeys.ゼロエネH28_暖房_基準, stArray(1))
        End If
        sFind = "冷房設備"
        iRow = Array.FindIndex(stArrayData, Function(sLine As String) sLine.Contains(sFind))
        If iRow > 0 Then
            sData = stArrayData(iRow).Replace(sFind, "")
            stArray = sData.Split(" ")
            SetPdfData(DocumentDesignKeys.ゼロエネH28_冷房_設計, stArray(0))
            SetPdfData(DocumentDesignKeys.ゼロエネH28_冷房_基準, stArray(1))
        End If
        sFind = "換気設備"
        iRow = Array.FindIndex(stArrayData, Function(sLine As String) sLine.Contains(sFind))
        If iRow > 0 Then
            sData = stArrayData(iRow).Replace(sFind, "")
            stArray = sData.Split(" ")
            SetPdfData(DocumentDesignKeys.ゼロエネH28_換気_設計, stArray(0))
            SetPdfData(DocumentDesignKeys.ゼロエネH28_換気_基準, stArray(1))
        End If
        sFind = "給湯設備"
        iRow = Array.FindIndex(stArrayData, Function(sLine As String) sLine.Contains(sFind))
        If iRow > 0 Then
            sData = stArrayData(iRow).Replace(sFind, "")
            stArray = sData.Split(" ")
            SetPdfData(DocumentDesignKeys.ゼロエネH28_給湯_設計, stArray(0))
            SetPdfData(DocumentDesignKeys.ゼロエネH28_給湯_基準, stArray(1))
        End If
        sFind = "照明設備"
        iRow = Array.FindIndex(stArrayData, Function(sLine As String) sLine.Contains(sFind))
        If iRow > 0 Then
            sData = stArrayData(iRow).Replace(sFind, "")
            stArray = sData.Split(" ")
            SetPdfData(DocumentDesignKeys.ゼロエネH28_照明_設計, stArray(0))
            SetPdfData(DocumentDesignKeys.ゼロエネH28_照明_基準, stArray(1))
        End If

        '    再エネ設備による一次エネルギー削減量（基準値）
        sFind = "太陽光発電等による削減量"
        iRow = Array.FindIndex(stArrayData, Function(sLine As String) sLine.Contains(sFind))
        ' Only an exact "---" after Trim is turned into "0"; any other non-numeric token clears
        ' the field.
        If iRow > 0 Then
            sData = stArrayData(iRow).Replace(sFind, "")
            stArray = sData.Split(" ")
            '▼▼20170811
            If stArray(0).Trim = "---" Then stArray(0) = "0"
            '▲▲
            SetPdfData(DocumentDesignKeys.ゼロエネH28_太陽光_発電量, stArray(0))
        End If

        '暖冷房代表部屋の対象面積
        sFind = "(2)床面積"
        iRow = Array.FindIndex(stArrayData, Function(sLine As String) sLine.Contains(sFind))
        ' The floor area is token 3 of the line after the "(2)床面積" heading, with ㎡ removed. All
        ' three parsers read it the same way into 第四面_対象面積.
        If iRow > 0 Then
            iRow += 1
            stArray = stArrayData(iRow).Split(" ")
            sData = stArray(3).Replace("㎡", "").Trim
            SetPdfData(DocumentDesignKeys.第四面_対象面積, sData)
        End If

    End Sub
    ''' <summary>
    ''' Reads the same rows whichever UA label was found. The order is floor area, the five
    ''' equipment rows, self-consumption and deduction, generation and sales, the "(6)BEI " row, UA
    ''' and ηAC. All values go to the ゼロエネH28V26_ keys. The iRow argument is replaced by each new
    ''' search.
    ''' </summary>
    Private Sub _pdfdataH28V26(ByVal stArrayData() As String, iRow As Integer, iRow2 As Integer)
        Dim sData As String = String.Empty
        Dim sFind As String = String.Empty
        Dim stArray() As String
        Dim iDenkaSekkeiGokei As Integer = 0
        Dim iDenkaKijunGokei As Integer = 0

        '暖冷房代表部屋の対象面積
        sFind = "(2)床面積"
        iRow = Array.FindIndex(stArrayData, Function(sLine As String) sLine.Contains(sFind))
        If iRow > 0 Then
            iRow += 1
            stArray = stArrayData(iRow).Split(" ")
            sData = stArray(3).Replace("㎡", "").Trim
            SetPdfData(DocumentDesignKeys.第四面_対象面積, sData)
        End If

        '一次エネルギー消費量（設計値・基準値）
        '       暖房設備～照明設備
        sFind = "暖房設備"
        iRow = Array.FindIndex(stArrayData, Function(sLine As String) sLine.Contains(sFind))
        ' Same token rule as the other parsers: the label is removed, and tokens 0 and 1 are the
        ' design and standard values.
        If iRow > 0 Then
            sData = stArrayData(iRow).Replace(sFind, "")
            stArray = sData.Split(" ")
            SetPdfData(DocumentDesignKeys.ゼロエネH28V26_暖房_設計, stArray(0))
            SetPdfData(DocumentDesignKeys.ゼロエネH28V26_暖房_基準, stArray(1))
            If IsNumeric(stArray(0)) Then iDenkaSekkeiGokei = stArray(0)
            If IsNumeric(stArray(1)) Then iDenkaKijunGokei = stArray(1)
        End If

        sFind = "冷房設備"
        iRow = Array.FindIndex(stArrayData, Function(sLine As String) sLine.Contains(sFind))
        If iRow > 0 Then
            sData = stArrayData(iRow).Replace(sFind, "")
            stArray = sData.Split(" ")
            SetPdfData(DocumentDesignKeys.ゼロエネH28V26_冷房_設計, stArray(0))
            SetPdfData(DocumentDesignKeys.ゼロエネH28V26_冷房_基準, stArray(1))
            If IsNumeric(stArray(0)) Then iDenkaSekkeiGokei += CDbl(stArray(0))
            If IsNumeric(stArray(1)) Then iDenkaKijunGokei += CDbl(stArray(1))
        End If
        sFind = "換気設備"
        iRow = Array.FindIndex(stArrayData, Function(sLine As String) sLine.Contains(sFind))
        If iRow > 0 Then
            sData = stArrayData(iRow).Replace(sFind, "")
            stArray = sData.Split(" ")
            SetPdfData(DocumentDesignKeys.ゼロエネH28V26_換気_設計, stArray(0))
            SetPdfData(DocumentDesignKeys.ゼロエネH28V26_換気_基準, stArray(1))
            If IsNumeric(stArray(0)) Then iDenkaSekkeiGokei += CDbl(stArray(0))
            If IsNumeric(stArray(1)) Then iDenkaKijunGokei += CDbl(stArray(1))
        End If
        sFind = "給湯設備"
        iRow = Array.FindIndex(stArrayData, Function(sLine As String) sLine.Contains(sFind))
        If iRow > 0 Then
            sData = stArrayData(iRow).Replace(sFind, "")
            stArray = sData.Split(" ")
            SetPdfData(DocumentDesignKeys.ゼロエネH28V26_給湯_設計, stArray(0))
            SetPdfData(DocumentDesignKeys.ゼロエネH28V26_給湯_基準, stArray(1))
            If IsNumeric(stArray(0)) Then iDenkaSekkeiGokei += CDbl(stArray(0))
            If IsNumeric(stArray(1)) Then iDenkaKijunGokei += CDbl(stArray(1))
        End If
        sFind = "照明設備"
        iRow = Array.FindIndex(stArrayData, Function(sLine As String) sLine.Contains(sFind))
        If iRow > 0 Then
            sData = stArrayData(iRow).Replace(sFind, "")
            stArray = sData.Split(" ")
            SetPdfData(DocumentDesignKeys.ゼロエネH28V26_照明_設計, stArray(0))
            SetPdfData(DocumentDesignKeys.ゼロエネH28V26_照明_基準, stArray(1))
            If IsNumeric(stArray(0)) Then iDenkaSekkeiGokei += CDbl(stArray(0))
            If IsNumeric(stArray(1)) Then iDenkaKijunGokei += CDbl(stArray(1))
        End If

        '    再エネ設備による一次エネルギー削減量（基準値）
        sFind = "発電設備の発電量のうち自家消費分"
        iRow = Array.FindIndex(stArrayData, Function(sLine As String) sLine.Contains(sFind))
        If iRow > 0 Then
            sData = stArrayData(iRow).Replace(sFind, "")
            stArray = sData.Split(" ")
            ' For the self-consumption and deduction rows the value is token 2, and only an exact
            ' "---" becomes "0".
            If stArray(2).Trim = "---" Then stArray(2) = "0"
            SetPdfData(DocumentDesignKeys.ゼロエネH28V26_自家消費分_発電量, stArray(2))
            If stArray(2).Length > 0 Then iDenkaSekkeiGokei += CDbl(stArray(2))
        End If
        sFind = "コージェネレーション設備の売電量に係る控除量"
        iRow = Array.FindIndex(stArrayData, Function(sLine As String) sLine.Contains(sFind))
        If iRow > 0 Then
            sData = stArrayData(iRow).Replace(sFind, "")
            stArray = sData.Split(" ")
            If stArray(2).Trim = "---" Then stArray(2) = "0"
            SetPdfData(DocumentDesignKeys.ゼロエネH28V26_控除量, stArray(2))
            If stArray(2).Length > 0 Then iDenkaSekkeiGokei += CDbl(stArray(2))
        End If

        '発電量(コージェネレーション)
        '発電量(太陽光発電)
        '売電量
        sFind = "(2) 発電量・売電量"
        iRow = Array.FindIndex(stArrayData, Function(sLine As String) sLine.Contains(sFind))
        If iRow > 0 Then
            ' The values are on the third line below the "(2) 発電量・売電量" heading. Tokens 0, 1 and 2
            ' are cogeneration generation, solar generation and cogeneration sales, and each exact
            ' "--" becomes "0".
            iRow += 3
            stArray = stArrayData(iRow).Split(" ")
            If stArray(0).Trim = "--" Then stArray(0) = "0"
            SetPdfData(DocumentDesignKeys.ゼロエネH28V26_発電量_コジェネ, stArray(0))
            If stArray(1).Trim = "--" Then stArray(1) = "0"
            SetPdfData(DocumentDesignKeys.ゼロエネH28V26_発電量_太陽光発電, stArray(1))
            If stArray(2).Trim = "--" Then stArray(2) = "0"
            SetPdfData(DocumentDesignKeys.ゼロエネH28V26_売電量_コジェネ, stArray(2))
            If stArray(0).Length > 0 Then iDenkaSekkeiGokei -= CDbl(stArray(0))
            If stArray(2).Length > 0 Then iDenkaSekkeiGokei -= CDbl(stArray(2))
        End If

        '一次エネルギー消費量（設計値・基準値）
        '    一次エネルギー消費量（再エネ含む）（設計値・基準値
        '    BEI
        sFind = "(6)BEI "
        iRow = Array.FindIndex(stArrayData, Function(sLine As String) sLine.Contains(sFind))
        If iRow > 0 Then
            stArray = stArrayData(iRow).Split(" ")
            '一次エネルギー消費量（再エネ含む）（設計値）
            SetPdfData(DocumentDesignKeys.ゼロエネH28V26_一次エネ消費量_再生エネ含_設計GJ, stArray(2))
            '一次エネルギー消費量（再エネ含む）（基準値）
            SetPdfData(DocumentDesignKeys.ゼロエネH28V26_一次エネ消費量_再生エネ含_基準GJ, stArray(3))
            iRow += 1
            sData = stArrayData(iRow).Replace("BEI", "").Trim
            SetPdfData(DocumentDesignKeys.ゼロエネH28V26_BEI, sData)
        End If

        '    外皮平均熱貫流率λｓ Ｗ/(㎡･Ｋ)
        sFind = "外皮平均熱貫流率"    'iRow2
        ' UA is read only from the 外皮平均熱貫流率 line, using the index found by the click handler. If
        ' the sheet had only a UA値 line, iRow2 is -1 and this key keeps its old value. The test
        ' here is >= 0, so a first-line match is accepted.
        If iRow2 >= 0 Then
            sData = stArrayData(iRow2).Replace(sFind, "")
            stArray = sData.Split(" ")
            SetPdfData(DocumentDesignKeys.ゼロエネH28V26_UA値_設計値, stArray(0).Trim)
        End If

        '    ηAC値
        sFind = "ηAC"
        iRow = Array.FindIndex(stArrayData, Function(sLine As String) sLine.Contains(sFind))
        If iRow > 0 Then
            Dim iPos As Integer = stArrayData(iRow).IndexOf(sFind)
            iPos += WELDATIAConstants.LenB(sFind)
            sData = stArrayData(iRow).Substring(iPos)
            SetPdfData(DocumentDesignKeys.ゼロエネH28V26_ηAC値_設計値, sData)
        End If
    End Sub
    ''' <summary>
    ''' Writes the same keys in the same order as _pdfdataH28V26. Any token containing "--" (so
    ''' "---" too) becomes "0", the BEI row label is "(5)BEI ", and the ηAC remainder has colons
    ''' removed and is trimmed.
    ''' </summary>
    Private Sub _pdfdataH28V30(ByVal stArrayData() As String, iRow As Integer, iRow2 As Integer)
        Dim sData As String = String.Empty
        Dim sFind As String = String.Empty
        Dim stArray() As String
        Dim iDenkaSekkeiGokei As Integer = 0
        Dim iDenkaKijunGokei As Integer = 0

        '暖冷房代表部屋の対象面積
        sFind = "(2)床面積"
        iRow = Array.FindIndex(stArrayData, Function(sLine As String) sLine.Contains(sFind))
        If iRow > 0 Then
            iRow += 1
            stArray = stArrayData(iRow).Split(" ")
            sData = stArray(3).Replace("㎡", "").Trim
            SetPdfData(DocumentDesignKeys.第四面_対象面積, sData)
        End If

        '一次エネルギー消費量（設計値・基準値）
        '           暖房設備～照明設備
        sFind = "暖房設備"
        iRow = Array.FindIndex(stArrayData, Function(sLine As String) sLine.Contains(sFind))
        If iRow > 0 Then
            sData = stArrayData(iRow).Replace(sFind, "")
            stArray = sData.Split(" ")
            SetPdfData(DocumentDesignKeys.ゼロエネH28V26_暖房_設計, stArray(0))
            SetPdfData(DocumentDesignKeys.ゼロエネH28V26_暖房_基準, stArray(1))
            If IsNumeric(stArray(0)) Then iDenkaSekkeiGokei = CInt(stArray(0))
            If IsNumeric(stArray(1)) Then iDenkaKijunGokei = CInt(stArray(1))
        End If
        sFind = "冷房設備"
        iRow = Array.FindIndex(stArrayData, Function(sLine As String) sLine.Contains(sFind))
        If iRow > 0 Then
            sData = stArrayData(iRow).Replace(sFind, "")
            stArray = sData.Split(" ")
            SetPdfData(DocumentDesignKeys.ゼロエネH28V26_冷房_設計, stArray(0))
            SetPdfData(DocumentDesignKeys.ゼロエネH28V26_冷房_基準, stArray(1))
            If IsNumeric(stArray(0)) Then iDenkaSekkeiGokei += CDbl(stArray(0))
            If IsNumeric(stArray(1)) Then iDenkaKijunGokei += CDbl(stArray(1))
        End If
        sFind = "換気設備"
        iRow = Array.FindIndex(stArrayData, Function(sLine As String) sLine.Contains(sFind))
        If iRow > 0 Then
            sData = stArrayData(iRow).Replace(sFind, "")
            stArray = sData.Split(" ")
            SetPdfData(DocumentDesignKeys.ゼロエネH28V26_換気_設計, stArray(0))
            SetPdfData(DocumentDesignKeys.ゼロエネH28V26_換気_基準, stArray(1))
            If IsNumeric(stArray(0)) Then iDenkaSekkeiGokei += CDbl(stArray(0))
            If IsNumeric(stArray(1)) Then iDenkaKijunGokei += CDbl(stArray(1))
        End If
        sFind = "給湯設備"
        iRow = Array.FindIndex(stArrayData, Function(sLine As String) sLine.Contains(sFind))
        If iRow > 0 Then
            sData = stArrayData(iRow).Replace(sFind, "")
            stArray = sData.Split(" ")
            SetPdfData(DocumentDesignKeys.ゼロエネH28V26_給湯_設計, stArray(0))
            SetPdfData(DocumentDesignKeys.ゼロエネH28V26_給湯_基準, stArray(1))
            If IsNumeric(stArray(0)) Then iDenkaSekkeiGokei += CDbl(stArray(0))
            If IsNumeric(stArray(1)) Then iDenkaKijunGokei += CDbl(stArray(1))
        End If
        sFind = "照明設備"
        iRow = Array.FindIndex(stArrayData, Function(sLine As String) sLine.Contains(sFind))
        If iRow > 0 Then
            sData = stArrayData(iRow).Replace(sFind, "")
            stArray = sData.Split(" ")
            SetPdfData(DocumentDesignKeys.ゼロエネH28V26_照明_設計, stArray(0))
            SetPdfData(DocumentDesignKeys.ゼロエネH28V26_照明_基準, stArray(1))
            If IsNumeric(stArray(0)) Then iDenkaSekkeiGokei += CDbl(stArray(0))
            If IsNumeric(stArray(1)) Then iDenkaKijunGokei += CDbl(stArray(1))
        End If

        '   再エネ設備による一次エネルギー削減量（基準値）
        sFind = "発電設備の発電量のうち自家消費分"
        iRow = Array.FindIndex(stArrayData, Function(sLine As String) sLine.Contains(sFind))
        If iRow > 0 Then
            sData = stArrayData(iRow).Replace(sFind, "")
            stArray = sData.Split(" ")
            ' IndexOf("--") matches any token that contains two dashes, so placeholders with extra
            ' characters are also turned into "0".
            If stArray(2).IndexOf("--") > -1 Then stArray(2) = "0"
            SetPdfData(DocumentDesignKeys.ゼロエネH28V26_自家消費分_発電量, stArray(2))
            If stArray(2).Length > 0 Then iDenkaSekkeiGokei += CDbl(stArray(2))
        End If
        sFind = "コージェネレーション設備の売電量に係る控除量"
        iRow = Array.FindIndex(stArrayData, Function(sLine As String) sLine.Contains(sFind))
        If iRow > 0 Then
            sData = stArrayData(iRow).Replace(sFind, "")
            stArray = sData.Split(" ")
            If stArray(2).IndexOf("--") > -1 Then stArray(2) = "0"
            SetPdfData(DocumentDesignKeys.ゼロエネH28V26_控除量, stArray(2))
            If stArray(2).Length > 0 Then iDenkaSekkeiGokei += CDbl(stArray(2))
        End If

        '発電量(コージェネレーション)
        '発電量(太陽光発電)
        '売電量
        sFind = "(2) 発電量・売電量"
        iRow = Array.FindIndex(stArrayData, Function(sLine As String) sLine.Contains(sFind))
        If iRow > 0 Then
            ' As in V26, the generation and sales values are read three lines below the heading.
            iRow += 3
            stArray = stArrayData(iRow).Split(" ")
            If stArray(0).IndexOf("--") > -1 Then stArray(0) = "0"
            SetPdfData(DocumentDesignKeys.ゼロエネH28V26_発電量_コジェネ, stArray(0))
            If stArray(1).IndexOf("--") > -1 Then stArray(1) = "0"
            SetPdfData(DocumentDesignKeys.ゼロエネH28V26_発電量_太陽光発電, stArray(1))
            If stArray(2).IndexOf("--") > -1 Then stArray(2) = "0"
            SetPdfData(DocumentDesignKeys.ゼロエネH28V26_売電量_コジェネ, stArray(2))
            If stArray(0).Length > 0 Then iDenkaSekkeiGokei -= CDbl(stArray(0))
            If stArray(2).Length > 0 Then iDenkaSekkeiGokei -= CDbl(stArray(2))
        End If

        '一次エネルギー消費量（設計値・基準値）
        '   一次エネルギー消費量（再エネ含む）（設計値・基準値）
        '   BEI
        sFind = "(5)BEI "
        ' The version 3 sheet numbers its BEI row (5); the trailing space is part of the search
        ' text.
        iRow = Array.FindIndex(stArrayData, Function(sLine As String) sLine.Contains(sFind))
        If iRow > 0 Then
            stArray = stArrayData(iRow).Split(" ")
            '一次エネルギー消費量（再エネ含む）（設計値）
            SetPdfData(DocumentDesignKeys.ゼロエネH28V26_一次エネ消費量_再生エネ含_設計GJ, stArray(2))
            '一次エネルギー消費量（再エネ含む）（基準値）
            SetPdfData(DocumentDesignKeys.ゼロエネH28V26_一次エネ消費量_再生エネ含_基準GJ, stArray(3))
            iRow += 1
            sData = stArrayData(iRow).Replace("BEI", "").Trim
            SetPdfData(DocumentDesignKeys.ゼロエネH28V26_BEI, sData)
        End If

        '外皮平均熱貫流率λｓ Ｗ/(㎡･Ｋ）
        sFind = "外皮平均熱貫流率"    'iRow2
        ' As in V26, UA comes only from the 外皮平均熱貫流率 line passed in by the click handler.
        If iRow2 >= 0 Then
            sData = stArrayData(iRow2).Replace(sFind, "")
            stArray = sData.Split(" ")
            SetPdfData(DocumentDesignKeys.ゼロエネH28V26_UA値_設計値, stArray(0).Trim)
        End If

        'ηAC値
        sFind = "ηAC"
        iRow = Array.FindIndex(stArrayData, Function(sLine As String) sLine.Contains(sFind))
        If iRow > 0 Then
            Dim iPos As Integer = stArrayData(iRow).IndexOf(sFind)
            iPos += WELDATIAConstants.LenB(sFind)
            sData = stArrayData(iRow).Substring(iPos)
            ' Every colon is removed before trimming, so a remainder such as ": 2.8" gives "2.8".
            sData = sData.Replace(":", "").Trim
            SetPdfData(DocumentDesignKeys.ゼロエネH28V26_ηAC値_設計値, sData)
        End If
    End Sub

    ''' <summary>
    ''' PDF取込データの表示と文書保存
    ''' </summary>
    ''' <param name="dataKey">データキー</param>
    Private Sub SetPdfData(ByVal dataKey As DocumentObjects.DocumentDesignKeys, sValue As Object)
        ' Only numeric text is stored. Anything else, such as a unit left attached or a leftover
        ' label, clears the field to "" rather than keeping text.
        ' The value is stored first, as the template pages store a cell before its sync: the sync
        ' only formats and links, and stores nothing for keys it does not handle (第四面_対象面積).
        If IsNumeric(sValue) Then
            _document.TemplateDesign.SetValue(dataKey, sValue)
            _document.TemplateDesign.SyncDesignRealtime(dataKey, sValue)
        Else
            ' The sync is still called on the clearing path with "", so both branches follow the
            ' same set-then-sync order.
            _document.TemplateDesign.SetValue(dataKey, "")
            _document.TemplateDesign.SyncDesignRealtime(dataKey, "")
        End If
    End Sub
    '▲▲20170801

#End Region

End Class
End Namespace
