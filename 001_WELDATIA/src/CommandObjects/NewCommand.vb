' Command that starts a new document through MainWindow.OpenDocument; the same class also serves
' as the project-information command when built with isProperty True.
Namespace CommandObjects
  Public Class NewCommand
    Inherits Command
    Protected _isProperty As Boolean = False

    Public Sub New(ownerCollection As Commands, commandImage As Image)
      MyBase.New(ownerCollection, commandImage)
    End Sub

    Public Sub New(ownerCollection As Commands, commandImage As Image, isProperty As Boolean)
      MyBase.New(ownerCollection, commandImage)
      ' Only the text depends on this flag; Enabled and Click are the same for both uses.
      _isProperty = isProperty
    End Sub

    Public Overrides ReadOnly Property Text As String
      Get
        If Me._isProperty Then
          Return "物件情報"
        Else
          Return "新規作成"
        End If
      End Get
    End Property

    Public Overrides ReadOnly Property Enabled As Boolean
      Get
        Return True
      End Get
    End Property

    Public Overrides Sub Click()
      Me.Root.MainWindow.OpenDocument("", True)
    End Sub
  End Class
End Namespace
