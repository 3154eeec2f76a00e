''' <summary>
''' Windows OS情報にアクセスするためのクラス
''' </summary>
Public Class WinOSVersion
    ''' <summary>
    ''' Filled once in the constructor from Environment.OSVersion, so every property reports the
    ''' version that was current when the object was created.
    ''' </summary>
    Friend _osInfo As System.OperatingSystem = Nothing
    ''' <summary>
    ''' Read once when the object is created; Is32BitOS is its negation, so any OS that is not
    ''' reported as 64-bit counts as 32-bit.
    ''' </summary>
    Private _is64BitOS As Boolean = Environment.Is64BitOperatingSystem

    Public Sub New()
        _osInfo = System.Environment.OSVersion
    End Sub

#Region "Properties"

    ''' <summary>
    ''' OSの種類を取得
    ''' </summary>
    ''' <returns>32ビットならTrue</returns>
    Public ReadOnly Property Is32BitOS() As Boolean
        Get
            Return Not _is64BitOS
        End Get
    End Property
    ''' <summary>
    ''' OSの種類を取得
    ''' </summary>
    ''' <returns>64ビットならTrue</returns>
    Public ReadOnly Property Is64BitOS() As Boolean
        Get
            Return _is64BitOS
        End Get
    End Property
    ''' <summary>
    ''' OSの種類がWindows Vistaならtrue
    ''' </summary>
    ''' <returns>Vistaの場合true</returns>
    Public ReadOnly Property IsWindowsVista() As Boolean
        Get
            ' Each IsWindows property needs the NT platform and an exact major and minor pair: 6.0
            ' here, then 6.1, 6.2 and 6.3 for 7, 8 and 8.1, and 10.0 for 10. Server releases use
            ' the same numbers, so they also answer True, as the Text labels show.
            Return _osInfo.Platform = PlatformID.Win32NT AndAlso _osInfo.Version.Major = 6 AndAlso _osInfo.Version.Minor = 0
        End Get
    End Property
    ''' <summary>
    ''' OSの種類がWindows 7ならtrue
    ''' </summary>
    ''' <returns><Win7 の場合true/returns>
    Public ReadOnly Property IsWindows7() As Boolean
        Get
            Return _osInfo.Platform = PlatformID.Win32NT AndAlso _osInfo.Version.Major = 6 AndAlso _osInfo.Version.Minor = 1
        End Get
    End Property
    ''' <summary>
    ''' OSの種類がWindows 8ならtrue
    ''' </summary>
    ''' <returns><Win8の場合true</returns>
    Public ReadOnly Property IsWindows8() As Boolean
        Get
            Return _osInfo.Platform = PlatformID.Win32NT AndAlso _osInfo.Version.Major = 6 AndAlso _osInfo.Version.Minor = 2
        End Get
    End Property
    ''' <summary>
    ''' OSの種類がWindows 8.1ならtrue
    ''' </summary>
    ''' <returns><Win8.1の場合true/returns>
    Public ReadOnly Property IsWindows8_1() As Boolean
        Get
            Return _osInfo.Platform = PlatformID.Win32NT AndAlso _osInfo.Version.Major = 6 AndAlso _osInfo.Version.Minor = 3
        End Get
    End Property
    ''' <summary>
    ''' OSの種類がWindows 10ならtrue
    ''' </summary>
    Public ReadOnly Property IsWindows10() As Boolean
        Get
            Return _osInfo.Platform = PlatformID.Win32NT AndAlso _osInfo.Version.Major = 10 AndAlso _osInfo.Version.Minor = 0
        End Get
    End Property
    ''' <summary>
    ''' OSの種類を文字列に変換
    ''' </summary>
    Public ReadOnly Property Text() As String
        Get
            ' Any combination that is not listed gives an empty string, such as a non-Windows
            ' platform, NT 6.4 or an unlisted 9x minor number.
            Dim osName As String = ""

            ' The platform is checked first because the 9x and NT lines use the same minor numbers
            ' for different releases: minor 0 is Windows 95 on 9x but Windows 2000 under NT major
            ' 5.
            Select Case _osInfo.Platform
                'Win9x系
                Case PlatformID.Win32Windows
                    Select Case _osInfo.Version.Minor
                        Case 0
                            osName = "Windows 95"
                        Case 10
                            ' On the 9x line, minor 10 covers both 98 releases, and build 2222 is
                            ' what separates Second Edition from the first release.
                            If _osInfo.Version.Build = 2222 Then
                                osName = "Windows 98 Second Edition"
                            Else
                                osName = "Windows 98"
                            End If
                        Case 90
                            osName = "Windows Me"
                    End Select

                    'WinNT系
                Case PlatformID.Win32NT
                    ' On the NT line, major 3 and 4 map directly, major 5 and 6 are split by minor
                    ' number, and major 10 maps to one label whatever the minor number is.
                    Select Case _osInfo.Version.Major
                        Case 3
                            'Windows NT 3.51
                            osName = "Windows NT 3.51"
                        Case 4
                            'Windows NT 4.0
                            osName = "Windows NT 4"
                        Case 5
                            'Windows 2000/XP系
                            Select Case _osInfo.Version.Minor
                                Case 0
                                    'Windows 2000
                                    osName = "Windows 2000"
                                Case 1
                                    'Windows XP
                                    osName = "Windows XP"
                                Case 2
                                    'Windows XP Professional x64 Edition / Windows Server 2003 / Windows Server 2003 R2
                                    osName = "Windows XP 64-Bit Edition/Windows Server 2003/Windows Server 2003 R2"
                            End Select
                        Case 6
                            'Vista系
                            Select Case _osInfo.Version.Minor
                                Case 0
                                    'Windows Vista / Windows Server 2008
                                    osName = "Windows Vista / Windows Server 2008"
                                Case 1
                                    'Windows 7 / Windows Server 2008 R2
                                    osName = "Windows 7 / Windows Server 2008 R2"
                                Case 2
                                    'Windows 8 / Windows Server 2012
                                    osName = "Windows 8 / Windows Server 2012"
                                Case 3
                                    'Windows 8.1
                                    osName = "Windows 8.1 / Windows Server 2012 R2"
                            End Select
                        Case 10
                            'Win10
                            osName = "Windows 10 / Windows Server 2016 Technical Previes"
                    End Select
            End Select

            Return osName
        End Get
    End Property

#End Region

End Class
