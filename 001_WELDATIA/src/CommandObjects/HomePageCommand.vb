' Command that opens a fixed home page address through the shell, showing a wait cursor on the
' main window meanwhile and a warning box if the launch fails.
Namespace CommandObjects
  Public Class HomePageCommand
    Inherits Command
    Public Sub New(ownerCollection As Commands, commandImage As Image)
      MyBase.New(ownerCollection, commandImage)
    End Sub

    Public Overrides ReadOnly Property Text As String
      Get
        Return "日本ERI株式会社 ホームページ"
      End Get
    End Property

    Public Overrides Sub Click()
      Dim mainForm As Form =
          Me.Root.MainWindow
      If mainForm IsNot Nothing Then
        mainForm.Cursor = Cursors.WaitCursor
      End If

      'ホームページの起動
      Dim filePath As String = "http://www.homepage.example/"
      Try
        ' Process.Start passes the address to the shell. On failure the cursor is reset before the
        ' warning appears, and it is reset again after the Try in every case.
        Process.Start(filePath)
      Catch ex As Exception
        If mainForm IsNot Nothing Then
          mainForm.Cursor = Cursors.Default
        End If

        Dim message As String =
            "'" & filePath & "' を開くことができませんでした。" & Environment.NewLine & Environment.NewLine &
            ex.Message
        MessageBox.Show(message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
      End Try

      If mainForm IsNot Nothing Then
        mainForm.Cursor = Cursors.Default
      End If
    End Sub

  End Class

End Namespace
