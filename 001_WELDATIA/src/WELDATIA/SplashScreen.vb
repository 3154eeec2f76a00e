Namespace WELDATIA

''' <summary>
''' The start-up splash. It shows the splash image and raises CloseSplashScreen once the time given
''' to the constructor has passed.
''' </summary>
Public Class SplashScreen
    Inherits Form

    ''' <summary>
    ''' Raised once, from the first timer tick. The form does not close itself, so the subscriber
    ''' must close or dispose it.
    ''' </summary>
    Public Event CloseSplashScreen()

    ''' <summary>
    ''' Declared WithEvents so that _timer_Tick is wired through its Handles clause. It is set to
    ''' Nothing in Dispose.
    ''' </summary>
    Private WithEvents _timer As Timer = Nothing

    Public Sub New(ByVal duration As Integer)
        Dim image = My.Resources.BELS申請ツールスプラッシュ画像
        Me.FormBorderStyle = FormBorderStyle.None
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.ShowInTaskbar = False
        Me.TopMost = True
        Me.BackgroundImage = image
        Me.BackgroundImageLayout = ImageLayout.Stretch
        Me.ClientSize = image.Size
        _timer = New Timer()
        ' Interval is in milliseconds and must be at least 1. A duration of zero or less makes the
        ' setter throw.
        _timer.Interval = duration
        _timer.Start()
    End Sub

    Private Sub _timer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles _timer.Tick
        ' The timer stops before the event is raised, so the event fires only once even if the
        ' handler leaves the form open.
        _timer.Stop()
        RaiseEvent CloseSplashScreen()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The timer is disposed only from Dispose(True). Clearing the field makes a second call
        ' skip it.
        If disposing AndAlso _timer IsNot Nothing Then
            _timer.Dispose()
            _timer = Nothing
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class

End Namespace
