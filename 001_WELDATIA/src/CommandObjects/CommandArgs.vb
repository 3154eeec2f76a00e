' Event arguments that carry a combo box's selected item, or Nothing when built with no argument.
Namespace CommandObjects
  Public Class CommandArgs
    Inherits EventArgs

    Public ComboBoxSelectedItem As Object = Nothing

    Public Sub New()
    End Sub

    Public Sub New(selectedItem As Object)
      ComboBoxSelectedItem = selectedItem
    End Sub
  End Class
End Namespace
