' Command that saves the active document under a new path and is enabled only while a document is
' open.
Namespace CommandObjects
  Public Class SaveAsCommand
    Inherits Command

    Public Sub New(ownerCollection As Commands, commandImage As Image)
      MyBase.New(ownerCollection, commandImage)
    End Sub

    Public Overrides ReadOnly Property Text As String
      Get
        Return "名前を付けて保存"
      End Get
    End Property

    Public Overrides ReadOnly Property Enabled As Boolean
      Get
        Return Me.Root.ActiveDocument IsNot Nothing
      End Get
    End Property

    Public Overrides Sub Click()
      Dim filePath As String =
          Me.Root.ActiveDocument.FilePath
      ' FilePath is cleared before SaveAs and put back only if SaveAs returns False. The file is
      ' unlocked first and locked again after either outcome.
      Me.Root.ActiveDocument.FilePath = ""
      Me.Root.ActiveDocument.UnLockDocumentFile()
      If Not Me.Root.ActiveDocument.SaveAs() Then
        Me.Root.ActiveDocument.FilePath = filePath
      End If
      Me.Root.ActiveDocument.LockDocumentFile()
    End Sub
  End Class
End Namespace
