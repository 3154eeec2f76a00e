' Opens the application's modal dialogs. Each Show method builds its dialog with the stored root,
' shows it modally, disposes it, and returns the result. Dispose clears the root, so Show methods
' are meant to be called before disposal.
Imports WELDATIA
Namespace Global.DialogObjects
    Public Class Dialogs
        Implements IDisposable
        Protected disposed As Boolean = False
        Protected _root As Root = Nothing

        ''コンストラクタ
        ''Dialogsをアプリケーションのスタートアップフォームにしないでください
        Public Sub New(ByVal root As Root)
            Me._root = root
        End Sub

        Protected Overrides Sub Finalize()
            ' Runs only if Dispose was never called, since Dispose suppresses finalisation.
            Dispose(False)
        End Sub

        ''リソースの解放
        Public Overloads Sub Dispose() _
            Implements IDisposable.Dispose
            Dispose(True)
            System.GC.SuppressFinalize(Me)
        End Sub

        Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
            ' The flag makes repeated Dispose calls do nothing after the first.
            If Not Me.disposed Then
                If disposing Then
                    'マネージされたリソースをここで解放
                End If

                'アンマネージドリソースをここで解放

                Me._root = Nothing
                Me.disposed = True
            End If
        End Sub

        Public Function ShowAboutDialog() As DialogResult
            ' The dialog takes the root from here; after Dispose this is Nothing, which the
            ' DialogBase constructor cannot use.
            Dim dlg As New AboutDialog(Me._root)
            Dim res As DialogResult = dlg.ShowDialog()
            ' A form shown with ShowDialog is only hidden when it closes, so it is disposed here
            ' after its result has been captured.
            dlg.Dispose()
            Return res
        End Function

        Public Function ShowPdfDialog() As DialogResult
            Dim dlg As New PdfDialog(Me._root)
            Dim res As DialogResult = dlg.ShowDialog()
            dlg.Dispose()
            Return res
        End Function

        Public Function ShowOptionDialog() As DialogResult
            Dim dlg As New OptionDialog(Me._root)
            Dim res As DialogResult = dlg.ShowDialog()
            dlg.Dispose()
            Return res
        End Function
    End Class
End Namespace
