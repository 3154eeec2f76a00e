' Command labelled オプション whose Click shows the options dialog through Root.Dialogs; its visibility
' and enablement keep the base defaults.
Namespace CommandObjects
  Public Class OptionCommand
    Inherits Command

    Public Sub New(ownerCollection As Commands, commandImage As Image)
      MyBase.New(ownerCollection, commandImage)
    End Sub

    Public Overrides ReadOnly Property Text As String
      Get
        Return "オプション"
      End Get
    End Property

    Public Overrides Sub Click()
      Me.Root.Dialogs.ShowOptionDialog()
    End Sub
  End Class
End Namespace
