' Command that closes the active document once MainWindow.DocumentCloseValidation(False) returns
' True, then puts the main window back to its root state with no project selected.
Imports WELDATIA

Namespace CommandObjects
  Public Class CloseCommand
    Inherits Command

    Public Sub New(ownerCollection As Commands, commandImage As Image)
      MyBase.New(ownerCollection, commandImage)
    End Sub

    Public Overrides ReadOnly Property Text As String
      Get
        Return "閉じる"
      End Get
    End Property

    Public Overrides ReadOnly Property Enabled As Boolean
      Get
        Return Me.Root.ActiveDocument IsNot Nothing
      End Get
    End Property

    ''' <summary>
    ''' Always False, so RefreshToolStripItem hides any bound item and skips its other updates.
    ''' </summary>
    Public Overrides ReadOnly Property Visible As Boolean
      Get
        '完成版では不可視にする
        Return False
      End Get
    End Property

    Public Overrides Sub Click()
      If Me.Root.MainWindow.DocumentCloseValidation(False) Then
        ' The work page form closes before the document is unlocked and closed, and the window
        ' state and buttons are refreshed only after that.
        If Me.Root.ActiveDocument.ActiveWorkPage IsNot Nothing Then
          Me.Root.ActiveDocument.ActiveWorkPage.WorkPageForm.Close()
        End If

        Me.Root.ActiveDocument.UnLockDocumentFile()
        Me.Root.ActiveDocument.Close(False)

        Me.Root.MainWindow.MainWindowState = MainWindow.MainWindowStateKeys.ルート
        Me.Root.MainWindow.OperationMode = MainWindow.OperationModeKeys.物件未選択
        Me.Root.MainWindow.RefreshButtonState()
      End If
    End Sub
  End Class
End Namespace
