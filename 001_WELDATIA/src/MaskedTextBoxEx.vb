' Masked text box that selects all of its contents on gaining focus, so typing replaces them.
Namespace WELDATIA
''' <summary>
''' マスクテキストボックス拡張クラス
''' </summary>
Public Class MaskedTextBoxEx
    Inherits System.Windows.Forms.MaskedTextBox

    Protected Overrides Sub OnGotFocus(ByVal e As System.EventArgs)
        MyBase.OnGotFocus(e)
        Me.SelectAll()
    End Sub

End Class
End Namespace
