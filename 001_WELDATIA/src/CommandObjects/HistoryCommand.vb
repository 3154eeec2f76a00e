Imports System.IO
Imports CommandSystem

Namespace CommandObjects
Public Class HistoryCommand
    Inherits Command

    Public Sub New(ownerCollection As Commands, image As Image)
        MyBase.New(ownerCollection, image)
    End Sub
    Public Overrides ReadOnly Property Text As String
        Get
            Return "修正履歴"
        End Get
    End Property
    ''' <summary>
    ''' Checks for the file first and reports a missing file in a dialog owned by the main window,
    ''' instead of relying on Process.Start to fail.
    ''' </summary>
    Public Overrides Sub Click()
        Dim filename As String = "修正履歴.txt"
        filename = System.IO.Path.Combine(Application.StartupPath, filename)
        If File.Exists(filename) Then
            Process.Start(filename)
        Else
            MessageBox.Show(Root.MainWindow, "修正履歴.txtが見つかりません。", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub
End Class
End Namespace
