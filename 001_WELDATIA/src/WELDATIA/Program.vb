' Entry point: enables visual styles before any form exists, then builds Root from the
' command-line arguments and runs it.
Namespace WELDATIA
Module Program

    ''' <summary>
    ''' アプリケーションのメイン エントリ ポイントです。
    ''' </summary>
    <STAThread()> _
    Public Sub Main(ByVal args As String())
        System.Windows.Forms.Application.EnableVisualStyles()
        System.Windows.Forms.Application.SetCompatibleTextRenderingDefault(False)

        Dim m As New Root(args)
        m.Run()
    End Sub

End Module

End Namespace
