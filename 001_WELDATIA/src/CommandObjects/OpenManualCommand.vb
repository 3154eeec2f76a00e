' Opens the PDF manual beside the application executable by handing its path to the operating
' system, which starts the associated viewer. The main window shows a wait cursor during the
' launch and is reset afterwards. A failed start is reported with the path and the exception
' message.
Imports System.Diagnostics
Imports System.IO

Namespace CommandObjects

    Public Class OpenManualCommand
        Inherits Command

        Public Sub New(ByVal ownerCollection As Commands, ByVal image As System.Drawing.Image)
            MyBase.New(ownerCollection, image)
        End Sub

        Public Overrides ReadOnly Property Text() As String
            Get
                Return "操作マニュアル"
            End Get
        End Property

        Public Overrides Sub Click()
            Dim theWindow As System.Windows.Forms.Form = Root.MainWindow
            If (Not theWindow Is Nothing) Then
                theWindow.Cursor = Cursors.WaitCursor
            End If

            ' The file name is fixed, so the manual must be deployed in the startup folder under
            ' exactly this name.
            Dim PdfPath As String = "BELS申請書作成ツールマニュアル.pdf"
            PdfPath = Path.Combine(Application.StartupPath, PdfPath)

            Try
                Process.Start(PdfPath)
            Catch ex As Exception
                If (Not theWindow Is Nothing) Then
                    theWindow.Cursor = Cursors.Default
                End If
                Dim msg As String = "'" & PdfPath & "' を開くことができませんでした。" & Environment.NewLine & Environment.NewLine & ex.Message
                MessageBox.Show(msg, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try

            If (Not theWindow Is Nothing) Then
                theWindow.Cursor = Cursors.Default
            End If
        End Sub


    End Class

End Namespace
