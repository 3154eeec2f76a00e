' Sets up and tears down the whole application around one main window. The constructor only works
' out the version numbers, the per-user data folder and the optional file argument. Run then
' creates configuration, temporary files, documents and commands, and loads the common data,
' retrying from the standard folder if the user agrees. It then copies the system
' external-character font, shows the splash screen and runs the main window. After the window
' closes, Run disposes the main window, documents, common data, configuration and temporary files
' in that order, so the exposed properties are meaningful only while the window runs.
Imports Microsoft.Win32
Imports System.IO
Imports DocumentObjects

Namespace WELDATIA
Public Class Root

    Protected _majorVersion As String = ""
    Protected _minorVersion As String = ""
    Protected _localApplicationDataFolderPath As String = ""
    Protected _commandLineFilePath As String = ""
    Protected _activePrinterName As String = ""
    ''' <summary>
    ''' WithEvents lets _splashScreen_CloseSplashScreen handle the CloseSplashScreen event, and that
    ''' handler sets this field back to Nothing.
    ''' </summary>
    Protected WithEvents _splashScreen As SplashScreen = Nothing

    Protected _helpProvider As System.Windows.Forms.HelpProvider = Nothing
    Protected _temporaryFiles As Belsara.BaseCollections.TemporaryFiles = Nothing
    Protected _appConfig As AppConfig = Nothing

    Protected _commands As CommandObjects.Commands = Nothing

    Protected _documents As Documents = Nothing
    Protected _commonDatas As CommonDataObjects.CommonDatas = Nothing
    Protected _dialogs As DialogObjects.Dialogs = Nothing
    Protected _mainWindow As MainWindow = Nothing
    ''' <summary>
    ''' Comma-separated font file references built by InitializeExternalFontfamily; it stays empty
    ''' when no font file is found or the copy fails.
    ''' </summary>
    Protected _combinedExternalCharacterFontFiles As String = ""
    Protected _winOsVersion As WinOSVersion

    Public Sub New(ByVal args As String())
        Me.Initialize(args)
    End Sub

    Protected Sub Initialize(ByVal args As String())
        Dim productVersion = Application.ProductVersion
        Dim index1 = productVersion.IndexOf(".")
        Dim index2 = productVersion.IndexOf(".", index1 + 1)
        _majorVersion = productVersion.Substring(0, index1)
        _minorVersion = productVersion.Substring(index1 + 1, index2 - index1 - 1)
        _localApplicationDataFolderPath = System.Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)
        ' All per-user files, including the copied font, live under LocalApplicationData\WELDATIA.
        _localApplicationDataFolderPath = Path.Combine(_localApplicationDataFolderPath, Root.Constants.ProductShortName)
        ' Only the first argument is kept, and Run passes it to the MainWindow constructor.
        If args.Length > 0 Then _commandLineFilePath = args(0)
    End Sub

    ''' <summary>
    ''' Reads the per-user registry entry for the external-character font, copies that file into the
    ''' per-user data folder and records the copy, with a suffix, as the only entry in the combined
    ''' list.
    ''' </summary>
    Protected Sub InitializeExternalFontfamily()
        Using reg = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("EUDC\932")
            Dim fonts As New List(Of String)
            ' A missing key gives Nothing, and File.Exists(Nothing) is False, so nothing is added
            ' and the combined list is empty.
            Dim org = If(reg Is Nothing, Nothing, reg.GetValue("SystemDefaultEUDCFont"))
            Dim availebleFontFile As String = CType(org, String)
            Dim tmp = availebleFontFile
            If File.Exists(availebleFontFile) Then
                ' The copy overwrites any earlier one, and the recorded entry points at the copy
                ' rather than the system file.
                tmp = Path.Combine(_localApplicationDataFolderPath, "weldatia.tte")
                Try
                    Dim tmp_org = availebleFontFile
                    File.Copy(availebleFontFile, tmp, True)
                    availebleFontFile = tmp
                    ' IndexOf > 0 requires the marker to appear after the first character of the
                    ' original path, and it selects the other suffix.
                    If tmp_org.IndexOf("DynaGaiji") > 0 Then
                        fonts.Add(tmp & "#TEST")
                    Else
                        fonts.Add(tmp & "#EUDC")
                    End If
                Catch ex As Exception
                    MessageBox.Show("外字の取得に失敗しました。" & vbCrLf & _
                                    ex.Message & vbCrLf & vbCrLf & _
                                    "外字が表示されない場合があります。", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End Try
            End If
            _combinedExternalCharacterFontFiles = String.Join(", ", fonts.ToArray)
        End Using
    End Sub

    Public ReadOnly Property CombinedExternalCharacterFontFileNames() As String
        Get
            Return _combinedExternalCharacterFontFiles
        End Get
    End Property

    Friend Sub Run()
        Belsara.FixedDataObjects.FixedDatas.Load()
        ' The configuration must exist before the loop below, which reads CommonFilePath and may
        ' reset it.
        _appConfig = New AppConfig(_localApplicationDataFolderPath, False)
        _temporaryFiles = New Belsara.BaseCollections.TemporaryFiles()
        _documents = New Documents(Me)
        _commands = New CommandObjects.Commands(Me)
        ' Repeats until the common data opens; each failed attempt leaves _commonDatas as Nothing,
        ' which keeps the loop going.
        Do
            Try
                _commonDatas = New CommonDataObjects.CommonDatas(Me)
                Dim commonData = _commonDatas.Add()
                If Not Directory.Exists(Me.AppConfig.CommonFilePath) Then
                    Directory.CreateDirectory(Me.AppConfig.CommonFilePath)
                End If
                Dim commonDataFile = commonData.GetDefaultSaveFilePath
                If Not File.Exists(commonDataFile) Then
                    ' OpenWrite creates the missing file empty, so Open below always gets an
                    ' existing path.
                    Dim fs = File.OpenWrite(commonDataFile)
                    fs.Close()
                End If
                commonData.Open(commonDataFile)
                commonData.Activate()
            Catch ex As Exception
                ' Partly built common data is disposed and cleared so that the Loop Until test
                ' fails and the load is tried again.
                If Not _commonDatas Is Nothing Then
                    _commonDatas.Dispose()
                    _commonDatas = Nothing
                End If
                If MessageBox.Show("共通データのロードに失敗しました。" & vbCrLf & _
                                   ex.Message & vbCrLf & vbCrLf & _
                                   "標準の共通データフォルダから開きますか?", Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then
                    ' The loop then retries from the standard folder, and if that also fails the
                    ' user is asked again.
                    _appConfig.ResetCommonFilePath()
                Else
                    MessageBox.Show("共通データをロードできないためプログラムを終了します。", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    ' Leaves Run before any window is created, so the application ends.
                    Exit Sub
                End If
            End Try
        Loop Until Not _commonDatas Is Nothing
        _winOsVersion = New WinOSVersion()
        ' Needs _localApplicationDataFolderPath from the constructor, because the font copy goes
        ' there.
        Me.InitializeExternalFontfamily()
        _splashScreen = New SplashScreen(2000)
        _splashScreen.Show()
        ' Refresh paints the splash screen at once, since no message loop runs until
        ' Application.Run.
        _splashScreen.Refresh()
        _dialogs = New DialogObjects.Dialogs(Me)
        _mainWindow = New MainWindow(Me, _commandLineFilePath)
        _splashScreen.Owner = _mainWindow
        ' Blocks until the main window closes; everything after it is teardown.
        Application.Run(_mainWindow)
        If Not IsNothing(_mainWindow) Then
            _mainWindow.Dispose()
            _mainWindow = Nothing
        End If
        If Not IsNothing(_documents) Then
            _documents.Dispose()
            _documents = Nothing
        End If
        If Not IsNothing(_commonDatas) Then
            _commonDatas.Dispose()
            _commonDatas = Nothing
        End If
        If Not IsNothing(_appConfig) Then
            _appConfig.Dispose()
            _appConfig = Nothing
        End If
        If Not IsNothing(_temporaryFiles) Then
            _temporaryFiles.Dispose()
            _temporaryFiles = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Gives the same folder as the one built in Initialize, because ProductShortName is "WELDATIA".
    ''' </summary>
    Public ReadOnly Property GetAppDataFolder As String
        Get
            Dim appDataFolder = System.Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)
            appDataFolder = Path.Combine(appDataFolder, "WELDATIA")
            Return appDataFolder
        End Get
    End Property

    Public ReadOnly Property GetUsableExternalCharacterFontFileName As String
        Get
            Return Path.Combine(GetAppDataFolder, "WELDATIA.TTF")
        End Get
    End Property

    Public Property SplashScreen As SplashScreen
        Get
            Return _splashScreen
        End Get
        Set(ByVal value As SplashScreen)
            _splashScreen = value
        End Set
    End Property

    ''' <summary>
    ''' Valid only while _commonDatas is set, that is, after the load loop succeeds and before
    ''' teardown.
    ''' </summary>
    Public ReadOnly Property CommonData As CommonDataObjects.CommonData
        Get
            Return _commonDatas.ActiveItem
        End Get
    End Property

    Public ReadOnly Property Dialogs As DialogObjects.Dialogs
        Get
            Return _dialogs
        End Get
    End Property

    Public ReadOnly Property MainWindow As MainWindow
        Get
            Return _mainWindow
        End Get
    End Property

    Public ReadOnly Property OsVersion As WinOSVersion
        Get
            Return _winOsVersion
        End Get
    End Property

    ''' <summary>
    ''' Afterwards the SplashScreen property returns Nothing.
    ''' </summary>
    Private Sub _splashScreen_CloseSplashScreen() Handles _splashScreen.CloseSplashScreen
        _splashScreen.Close()
        _splashScreen.Dispose()
        _splashScreen = Nothing
    End Sub


    Friend ReadOnly Property TemporaryFiles As Belsara.BaseCollections.TemporaryFiles
        Get
            Return _temporaryFiles
        End Get
    End Property

    Public ReadOnly Property AppConfig As AppConfig
        Get
            Return _appConfig
        End Get
    End Property


    Public ReadOnly Property Commands As CommandObjects.Commands
        Get
            Return _commands
        End Get
    End Property


    Public ReadOnly Property Documents As Documents
        Get
            Return _documents
        End Get
    End Property

    Public ReadOnly Property ActiveDocument As Document
        Get
            Return Documents.ActiveItem
        End Get
    End Property

    ''' <summary>
    ''' Returns Nothing when no document is active, instead of throwing.
    ''' </summary>
    Public ReadOnly Property ActiveWorkPage As WorkPage
        Get
            Dim workPage As WorkPage = Nothing

            Dim document = ActiveDocument
            If Not document Is Nothing Then
                workPage = document.ActiveWorkPage
            End If
            Return workPage
        End Get
    End Property

    Public NotInheritable Class Constants
        Public Shared ReadOnly ProductShortName As String = "WELDATIA"
        Public Shared ReadOnly InstallFolderRegistryName As String = "InstallFolder"

        ''' <summary>
        ''' The private constructor keeps Constants as a holder of shared values only.
        ''' </summary>
        Private Sub New()

        End Sub
    End Class
End Class
End Namespace
