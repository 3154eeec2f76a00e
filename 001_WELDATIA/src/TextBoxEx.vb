Namespace WELDATIA
''' <summary>
''' テキストボックス拡張クラス　
''' </summary>
Public Class TextBoxEx
    Inherits System.Windows.Forms.TextBox

    ''' <summary>
    ''' Selecting after the base handler lets the next keystroke replace the whole value.
    ''' </summary>
    Protected Overrides Sub OnGotFocus(ByVal e As System.EventArgs)
        MyBase.OnGotFocus(e)
        Me.SelectAll()
    End Sub

    ''' <summary>
    ''' テキストボックスを整数入力規制します。
    ''' </summary>
    ''' <param name="e">イベントパラメータ</param>
    ''' <param name="txtbox">入力規制したいテキストボックス</param>
    ''' <param name="iKetaAll">桁数(整数として制御したい桁数をセットする)</param>
    ''' <remarks>
    ''' 押下キーによる対応
    ''' </remarks>
    Public Shared Sub InputNumeric(ByVal e As System.Windows.Forms.KeyPressEventArgs, ByVal txtbox As TextBoxEx, ByVal iKetaAll As Integer)

        '数字と制御文字(Ctrl-CとかDeleteとか)以外の時は、イベントをキャンセルする
        If (Not ((e.KeyChar >= "0"c) And (e.KeyChar <= "9"c))) And _
          (e.KeyChar <> vbBack) And _
          ((Control.ModifierKeys And Keys.Control) <> Keys.Control) Then
            e.Handled = True
        End If

        If e.KeyChar >= "0"c And _
        e.KeyChar <= "9"c Then
            ' Length is read before the key lands, less the selection it replaces: iKetaAll = 3
            ' refuses a digit at length 3.
            If Len(txtbox.Text) - txtbox.SelectionLength >= iKetaAll Then
                'Eventをキャンセル
                e.Handled = True
            Else
            End If
        Else    '制御文字の時
        End If
    End Sub

    ''' <summary>
    ''' テキストボックスの数値チェック処理をします。
    ''' </summary>
    ''' <param name="txtbox">チェックするテキストボックス</param>
    Public Shared Sub DecChk(ByVal txtbox As TextBoxEx)

        ' Blank or whitespace-only text is left as it is.
        If Trim(txtbox.Text) = "" Then
            Exit Sub
        End If

        ' A trailing dot is dropped by keeping the text before the first dot: "12." becomes "12".
        If Mid(txtbox.Text, Len(txtbox.Text), 1) = "." Then
            Dim workchar() As String = txtbox.Text.Split(".")
            txtbox.Text = workchar(LBound(workchar))
        End If

    End Sub

    ''' <summary>
    ''' テキストボックスを小数部付数値入力規制します。
    ''' </summary>
    ''' <param name="e">イベントパラメータ</param>
    ''' <param name="txtbox">入力規制したいテキストボックス</param>
    ''' <param name="iKetaAll">全桁数(整数として制御したい桁数をセットする)</param>
    ''' <param name="iD_keta">小数部桁数</param>
    Public Shared Sub InputDec(ByVal e As System.Windows.Forms.KeyPressEventArgs, ByVal txtbox As TextBoxEx, ByVal iKetaAll As Integer, ByRef iD_keta As Integer)
        '２重小数点チェック
        Dim iDecCnt As Integer

        '数字と制御文字(Ctrl-CとかDeleteとか)以外の時は、イベントをキャンセルする
        If (Not ((e.KeyChar >= "0"c) And (e.KeyChar <= "9"c))) And _
          (e.KeyChar <> vbBack) And _
          ((Control.ModifierKeys And Keys.Control) <> Keys.Control) Then
            '小数点チェック
            Dim workchar As String
            ' A dot is refused at the start, or when the text already has one, even inside the
            ' selection.
            If e.KeyChar = "." Then
                If Len(txtbox.Text) = 0 Then
                    e.Handled = True
                    Exit Sub
                Else '２重小数点チェック
                    For iDecCnt = 1 To Len(txtbox.Text)
                        workchar = Mid(txtbox.Text, iDecCnt, 1)
                        If workchar = "." Then
                            e.Handled = True
                            Exit Sub
                        End If
                    Next
                End If
            Else
                e.Handled = True
                Exit Sub
            End If
        End If

        If e.KeyChar >= "0"c And _
        e.KeyChar <= "9"c Then
            ' The dot counts toward this length, under the same rule as InputNumeric.
            If Len(txtbox.Text) - txtbox.SelectionLength >= iKetaAll Then
                'Eventをキャンセル
                e.Handled = True
                Exit Sub
            End If

            Dim workchar() As String = txtbox.Text.Split(".")

            If workchar.Length > 1 Then
                ' Only digits after the dot count: with iD_keta = 2, "1.23" refuses another digit.
                If Len(workchar(UBound(workchar))) = iD_keta Then
                    'Eventをキャンセル
                    '2011.12.19追加　ドラッグされた場合は入力させる
                    If txtbox.SelectionLength > 0 OrElse txtbox.SelectionStart <= txtbox.Text.IndexOf(".") Then
                        ' A selection will be replaced, or the caret is in the integer part, so the
                        ' digit is allowed.
                        Exit Sub
                    End If
                    e.Handled = True
                Else
                End If
            End If


        Else    '制御文字の時
        End If
    End Sub
    ''' <summary>
    ''' ０サプレス処理(未使用)
    ''' </summary>
    ''' <param name="txtbox">０サプレスしたいテキストボックス</param>
    Public Shared Sub ZeroSuppress(ByVal txtbox As TextBoxEx)

        ' IsNumeric guards CDec; the Decimal goes back as a string, so "007" becomes "7".
        If IsNumeric(txtbox.Text) Then
            txtbox.Text = CDec(txtbox.Text)
        End If

    End Sub

End Class
End Namespace
