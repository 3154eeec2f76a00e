' Command labelled 開く that is always enabled and calls MainWindow.OpenDocument with an empty path
' and False, where NewCommand passes True.
Namespace CommandObjects
  Public Class OpenCommand
    Inherits Command

    Public Sub New(ownerCollection As Commands, commandImage As Image)
      MyBase.New(ownerCollection, commandImage)
    End Sub

    Public Overrides ReadOnly Property Text As String
      Get
        Return "開く"
      End Get
    End Property

    Public Overrides ReadOnly Property Enabled As Boolean
      Get
        Return True
      End Get
    End Property

    Public Overrides Sub Click()
      Me.Root.MainWindow.OpenDocument("", False)
    End Sub
  End Class
End Namespace
