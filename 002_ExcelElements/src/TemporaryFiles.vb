' A collection that creates TemporaryFile items and adds each one to the keyed collection it
' inherits. The AddFile and AddFolder overloads fill in defaults and forward to the four-argument
' Add. The parameterless AddFile and AddFolder use the prefixes given to the constructor. Each
' item is created on disk before it is added, so an item whose creation failed is still added,
' with an empty FullPath.
Option Explicit On
Option Strict On


''' <summary>
''' テンポラリファイルを管理するクラスです。
''' </summary>
Public Class TemporaryFiles
    Inherits IntKeyedCollection(Of TemporaryFile)

#Region "Private/Proteted Members/Constants"

    ''' <summary>
    ''' Empty by default. With no parent and no extension, AddFile() then falls through to
    ''' GetTempFileName.
    ''' </summary>
    Protected _defaultFileNamePrefix As String = ""

    ''' <summary>
    ''' An empty folder prefix gives each folder created by AddFolder() a random name.
    ''' </summary>
    Protected _defaultFolderNamePrefix As String = ""

#End Region


#Region "Spetifications Class/Method"


    Public Sub New()
        MyBase.new()
    End Sub

    Public Sub New(ByVal defaultFileNamePrefix As String, ByVal defaultFolderNamePrefix As String)
        MyBase.new()
        _defaultFileNamePrefix = defaultFileNamePrefix
        _defaultFolderNamePrefix = defaultFolderNamePrefix
    End Sub
#End Region


#Region "Spetifications Property/Method"

    ''' <summary>
    ''' ファイル作成をコレクションに追加します。
    ''' </summary>
    Public Function AddFile() As TemporaryFile
        Return Add(TemporaryType.File, Nothing, _defaultFileNamePrefix, Nothing)
    End Function

    ''' <summary>
    ''' ファイル作成をコレクションに追加します。
    ''' </summary>
    ''' <param name="namePrefix">ファイル名のprefix。</param>
    Public Function AddFile(ByVal namePrefix As String) As TemporaryFile
        Return Add(TemporaryType.File, Nothing, namePrefix, Nothing)
    End Function

    ''' <summary>
    ''' ファイル作成をコレクションに追加します。
    ''' </summary>
    ''' <param name="parentFolder">テンポラリファイルを作成するテンポラリフォルダ。（省略可）</param>
    ''' <param name="namePrefix">ファイル名のprefix。</param>
    Public Function AddFile(ByVal parentFolder As TemporaryFile, ByVal namePrefix As String) As TemporaryFile
        ' parentFolder must be a Folder item; a file item is ignored and the file goes into the
        ' system temp path.
        Return Add(TemporaryType.File, parentFolder, namePrefix, Nothing)
    End Function

    ''' <summary>
    ''' ファイル作成をコレクションに追加します。
    ''' </summary>
    ''' <param name="parentFolder">テンポラリファイルを作成するテンポラリフォルダ。（省略可）</param>
    ''' <param name="namePrefix">ファイル名のprefix。</param>
    Public Function AddFile( _
            ByVal parentFolder As TemporaryFile, _
            ByVal namePrefix As String, _
            ByVal [extension] As String _
        ) As TemporaryFile
        ' A Nothing or empty extension becomes ".tmp" when a prefix or parent is given.
        Return Add(TemporaryType.File, parentFolder, namePrefix, [extension])
    End Function

    ''' <summary>
    ''' フォルダー作成をコレクションに追加します。
    ''' </summary>
    Public Function AddFolder() As TemporaryFile
        Return Add(TemporaryType.Folder, Nothing, _defaultFolderNamePrefix, Nothing)
    End Function

    ''' <summary>
    ''' フォルダー作成をコレクションに追加します。
    ''' </summary>
    ''' <param name="namePrefix">フォルダー名のprefix。</param>
    Public Function AddFolder(ByVal namePrefix As String) As TemporaryFile
        Return Add(TemporaryType.Folder, Nothing, namePrefix, Nothing)
    End Function

    Public Overloads Function Add(ByVal Type As TemporaryType, ByVal parentFolder As TemporaryFile, _
            ByVal namePrefix As String, ByVal [extension] As String) As TemporaryFile
        ' The file or folder is created here, inside the TemporaryFile constructor, before the
        ' item joins the collection.
        Dim tempFile As TemporaryFile = New TemporaryFile(Type, parentFolder, namePrefix, _
                                [extension])
        MyBase.Add(tempFile)

        Return tempFile
    End Function

    ''' <summary>
    ''' ファイル作成をコレクションに追加します。
    ''' </summary>
    Public Overloads Function Add() As TemporaryFile
        ' The parameterless TemporaryFile always uses prefix "_" and ".tmp", unlike AddFile(),
        ' which uses the collection's default file prefix.
        Dim tempFile As TemporaryFile = New TemporaryFile()
        MyBase.Add(tempFile)

        Return tempFile
    End Function

#End Region
End Class
