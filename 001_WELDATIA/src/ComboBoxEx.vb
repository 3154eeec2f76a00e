' Discards every mouse-wheel message and passes all others on, so scrolling over this combo box
' never reaches the control.
Imports System.Windows
Namespace WELDATIA

Public Class ComboBoxEx : Inherits ComboBox

    Private Const WM_MOUSEWHEEL As Integer = &H20A

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        If m.Msg <> WM_MOUSEWHEEL Then
            MyBase.WndProc(m)
        End If
    End Sub

End Class
End Namespace
