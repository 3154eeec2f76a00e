' Menu command labelled バージョン情報 whose Click opens the about dialog through Root.Dialogs; its other
' states keep the base defaults.
Namespace CommandObjects
  Public Class AboutCommand
    Inherits Command

    Public Sub New(ownerCollection As Commands, commandImage As Image)
      MyBase.New(ownerCollection, commandImage)
    End Sub

    Public Overrides ReadOnly Property Text As String
      Get
        Return "バージョン情報"
      End Get
    End Property

    Public Overrides Sub Click()
      Me.Root.Dialogs.ShowAboutDialog()
    End Sub
  End Class
End Namespace
