Imports CommonDataObjects
Imports DocumentObjects
Imports WELDATIA

''' <summary>
''' A Root built the way Root.Run builds it, up to the main window, without the splash and the
''' message loop, with its settings in the given folder. With openCommonData the folder's
''' common-data file is opened as at the start.
''' </summary>
Public Class TestRoot
    Inherits Root

    Public ReadOnly Folder As String

    Public Sub New(ByVal folder As String, Optional ByVal openCommonData As Boolean = False)
        MyBase.New(New String() {})
        Me.Folder = folder
        Directory.CreateDirectory(folder)
        Belsara.FixedDataObjects.FixedDatas.Load()
        _appConfig = New AppConfig(folder, False)
        _temporaryFiles = New Belsara.BaseCollections.TemporaryFiles()
        _documents = New Documents(Me)
        _commands = New CommandObjects.Commands(Me)
        If openCommonData Then
            _appConfig.CommonFilePath = folder
            _commonDatas = TestRoot.OpenCommonData(Me)
        End If
        _winOsVersion = New WinOSVersion()
        _dialogs = New DialogObjects.Dialogs(Me)
        _mainWindow = New MainWindow(Me, "")
    End Sub

    ''' <summary>
    ''' Opens the common-data file of the folder, as at the start; an empty one is written first when
    ''' there is none yet.
    ''' </summary>
    Public Shared Function OpenCommonData(ByVal root As Root) As CommonDatas
        Dim datas As New CommonDatas(root)
        Dim path = System.IO.Path.Combine(root.AppConfig.CommonFilePath, CommonData.CommonFileName & CommonData.DefaultFileExtension)
        If Not File.Exists(path) Then File.WriteAllText(path, "<UserMasterDocument DataID=""WELDATIA"" DataVersion=""0.90.0001""><Datas /></UserMasterDocument>")
        datas.Open(path).Activate()
        Return datas
    End Function

    ''' <summary>
    ''' Closes the active document and releases what Run would release, then deletes the folder.
    ''' </summary>
    Public Sub Close()
        If ActiveDocument IsNot Nothing Then
            ActiveDocument.UnLockDocumentFile()
            ActiveDocument.Close(False)
        End If
        _mainWindow.Dispose()
        _documents.Dispose()
        _appConfig.Dispose()
        _temporaryFiles.Dispose()
        If Directory.Exists(Folder) Then Directory.Delete(Folder, True)
    End Sub

End Class
