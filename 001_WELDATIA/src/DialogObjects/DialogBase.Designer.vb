Imports System.Windows.Forms

Namespace Global.DialogObjects
    Partial Class DialogBase
        Inherits Form

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If Not Me._disposed Then
                Me._root = Nothing
                Me._document = Nothing
                Me._disposed = True

                MyBase.Dispose(disposing)
            End If
        End Sub

        Private Overloads Sub InitializeComponent()
            Me.SuspendLayout()
            '
            'DialogBase
            '
            Me.ClientSize = New System.Drawing.Size(284, 262)
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.Name = "DialogBase"
            Me.ResumeLayout(False)

        End Sub

    End Class

End Namespace
