' Phone-number text box that selects all of its contents on focus. While Control is not held, it
' also blocks every typed character except digits, hyphen, plus, parentheses and backspace.
Namespace WELDATIA
''' <summary>
''' 電話番号用テキストボックス
''' </summary>
Public Class TextBoxTelEx
    Inherits System.Windows.Forms.TextBox

    Protected Overrides Sub OnGotFocus(ByVal e As System.EventArgs)
        MyBase.OnGotFocus(e)
        Me.SelectAll()
    End Sub

    Protected Overrides Sub OnKeyPress(ByVal e As System.Windows.Forms.KeyPressEventArgs)
        MyBase.OnKeyPress(e)
        ' The base handler runs first. Setting Handled afterwards still keeps the character out of
        ' the box.
        InputTel(e)
    End Sub

    Private Sub InputTel(ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Holding Control lets every key through, so clipboard shortcuts still work.
        If (Not ((e.KeyChar >= "0"c) And (e.KeyChar <= "9"c))) And
           e.KeyChar <> "-" And
           e.KeyChar <> "+" And
           e.KeyChar <> "(" And
           e.KeyChar <> ")" And
           e.KeyChar <> vbBack And
           ((Control.ModifierKeys And Keys.Control) <> Keys.Control) Then
            e.Handled = True
        End If
    End Sub

End Class
End Namespace
