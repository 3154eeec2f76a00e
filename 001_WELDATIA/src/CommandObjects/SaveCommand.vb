' Command that overwrites the active document's file and is enabled only while a document is open.
Namespace CommandObjects
  Public Class SaveCommand
    Inherits Command

    Public Sub New(ownerCollection As Commands, commandImage As Image)
      MyBase.New(ownerCollection, commandImage)
    End Sub

    Public Overrides ReadOnly Property Text As String
      Get
        Return "上書き保存"
      End Get
    End Property

    Public Overrides ReadOnly Property Enabled As Boolean
      Get
        Return Me.Root.ActiveDocument IsNot Nothing
      End Get
    End Property

    Public Overrides Sub Click()
      ' The document file's lock is released for the save and taken again right after it.
      Me.Root.ActiveDocument.UnLockDocumentFile()
      Me.Root.ActiveDocument.Save()
      Me.Root.ActiveDocument.LockDocumentFile()
    End Sub
  End Class
End Namespace
