' Command labelled 終了 whose Click closes the main window; the base defaults keep it always visible
' and enabled.
Namespace CommandObjects
  Public Class ExitCommand
    Inherits Command

    Public Sub New(ownerCollection As Commands, commandImage As Image)
      MyBase.New(ownerCollection, commandImage)
    End Sub

    Public Overrides ReadOnly Property Text As String
      Get
        Return "終了"
      End Get
    End Property

    Public Overrides Sub Click()
      Me.Root.MainWindow.Close()
    End Sub
  End Class
End Namespace
