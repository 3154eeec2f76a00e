Imports CommandSystem

Namespace CommandObjects
Public Class ExampleCommand
    Inherits Command

    ''' <summary>
    ''' Key that picks which document the command shows and opens; it stays empty when the
    ''' two-argument constructor is used, which matches no case below.
    ''' </summary>
    Protected _isTitle As String = String.Empty
    Public Sub New(ownerCollection As Commands, image As Image)
        MyBase.New(ownerCollection, image)
    End Sub
    Public Sub New(ownerCollection As Commands, image As Image, sTitle As String)
        MyBase.New(ownerCollection, image)
        _isTitle = sTitle
    End Sub


    ''' <summary>
    ''' Maps the key to the document's display name, and any unrecognized key gives an empty label.
    ''' </summary>
    Public Overrides ReadOnly Property Text As String
        Get
            Select Case _isTitle
                Case "申請"
                    Return "申請書"
                Case "説明"
                    Return "設計内容説明書"
                Case "掲載"
                    Return "掲載承諾書"
                Case "ZEH"
                    Return "ZEH,ゼロエネ相当計算書"
                Case Else
                    Return ""
            End Select
        End Get
    End Property
    Public Overrides Sub Click()
        Dim owner As Form = Root.MainWindow
        ' The wait cursor is only set when a main window exists, and every later reset checks the
        ' same condition.
        If owner IsNot Nothing Then owner.Cursor = Cursors.WaitCursor

        Dim filename As String = String.Empty

        ' With no Case Else here, an unrecognized key leaves filename empty, so the combined path
        ' below is just the startup folder.
        Select Case _isTitle
            Case "申請"
                filename = "申請書.pdf"
            Case "説明"
                filename = "設計内容説明書.pdf"
            Case "掲載"
                filename = "掲載承諾書.pdf"
            Case "ZEH"
                filename = "ZEH,ゼロエネ相当計算書.pdf"
        End Select
        ' Documents are looked up in the application's startup folder.
        filename = System.IO.Path.Combine(Application.StartupPath, filename)

        Try
            Process.Start(filename)
        Catch ex As Exception
            ' The cursor is restored before the message box so the wait cursor is not shown while
            ' the dialog is open.
            If owner IsNot Nothing Then owner.Cursor = Cursors.Default
            Dim msg As String = "'" & filename & "' を開くことができませんでした。" & Environment.NewLine & Environment.NewLine & ex.Message
            MessageBox.Show(msg, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

        ' Reached after both success and failure, so the cursor always ends as Default.
        If owner IsNot Nothing Then owner.Cursor = Cursors.Default
    End Sub
End Class
End Namespace
