' Creates a uniquely named temporary file or folder when it is constructed and deletes it when it
' is disposed, taking its key from a key server shared by all instances so it can live in keyed
' collections. The constructor picks CreateTempFile or CreateTempFolder by type. Each of these
' builds a name from an optional prefix and retries with a numeric suffix up to CreateTryCount
' times. A folder instance can be passed as the parent of other instances, which are then created
' inside its FullPath. An empty FullPath means creation failed.
Option Explicit On
Option Strict On


''' <summary>
''' テンポラリファイル/フォルダ情報を格納するクラスです。
''' </summary>
Public Class TemporaryFile
    Inherits IntKeyedItem

#Region "Private/Proteted Members/Constants"
    ''' <summary>
    ''' Shared by every TemporaryFile, so all instances draw their keys from one sequence.
    ''' </summary>
    Private Shared _keyServer As New IntKeyServer()


    ''' <summary>
    ''' Upper bound on naming attempts in both create functions; if every attempt fails, the path
    ''' returned is empty.
    ''' </summary>
    Protected Const CreateTryCount As Integer = 1024

    Protected _type As TemporaryType = TemporaryType.File

    Protected _fullPath As String = ""

#End Region


#Region "Spetifications Class/Method"


    Public Sub New(ByVal type As TemporaryType, ByVal parentFolder As TemporaryFile, ByVal namePrefix As String, ByVal extension As String)
        MyBase.New(_keyServer, _keyServer.Create)


        _type = type
        If (parentFolder IsNot Nothing) Then
            ' A parent that is a file rather than a folder is dropped, so the new item goes into
            ' the system temp path instead.
            If (Not (parentFolder.Type = TemporaryType.Folder)) Then parentFolder = Nothing
        End If

        If type = TemporaryType.File Then
            _fullPath = CreateTempFile(parentFolder, namePrefix, extension)
        Else
            _fullPath = CreateTempFolder(parentFolder, namePrefix)
        End If
    End Sub

    Public Sub New()
        MyBase.New(_keyServer, _keyServer.Create)
        _type = TemporaryType.File
        ' The prefix "_" is not empty, so this takes the retry path in CreateTempFile rather than
        ' GetTempFileName.
        _fullPath = CreateTempFile(Nothing, "_", ".tmp")
    End Sub


#Region "IDisposable Support"
    ''' <summary>
    ''' リソースの解放
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If Not _disposed Then
            If disposing Then
                ' An empty path means creation failed, so there is nothing to delete.
                If _fullPath.Length <> 0 Then
                    ' Delete errors, such as a locked file, are swallowed so that disposal
                    ' continues and the path is still cleared.
                    Try
                        If _type = TemporaryType.File Then
                            System.IO.File.Delete(_fullPath)
                        Else
                            ' The recursive delete also removes any child items created inside
                            ' this folder.
                            System.IO.Directory.Delete(_fullPath, True)
                        End If
                    Catch

                    End Try

                    _fullPath = ""
                End If
            End If

            ' Base disposal runs whether or not disposing is true, but only once, because of the
            ' _disposed check.
            MyBase.Dispose(disposing)
        End If
    End Sub
#End Region


    ''' <summary>
    ''' テンポラリファイルの作成。
    ''' </summary>
    ''' <param name="parentFolder">作成先フォルダ。（省略可）</param>
    ''' <param name="namePrefix">テンポラリファイル名のprefix。</param>
    ''' <param name="extension">拡張子。（省略可）</param>
    ''' <returns>テンポラリファイルのファイル名、作成できなかった場合は空文字列。</returns>
    Protected Overridable Function CreateTempFile( _
            ByVal parentFolder As TemporaryFile, _
            ByVal namePrefix As String, _
            ByVal [extension] As String _
        ) As String
        Dim fullPath As String = ""

        ' With no parent, prefix or extension, the system creates the file through
        ' GetTempFileName; any failure yields "".
        If parentFolder Is Nothing AndAlso _
                (namePrefix Is Nothing OrElse namePrefix.Length = 0) AndAlso _
                ([extension] Is Nothing OrElse [extension].Length = 0) Then
            Try
                fullPath = System.IO.Path.GetTempFileName()
            Catch
                fullPath = ""
            End Try
            Return fullPath
        End If

        Dim path As String = Nothing
        If parentFolder Is Nothing Then
            path = System.IO.Path.GetTempPath()
        Else
            path = parentFolder.FullPath
        End If


        If [extension] Is Nothing OrElse [extension].Length = 0 Then [extension] = ".tmp"

        Dim retry As Integer = 1
        Dim fileName As String = Nothing
        Dim stream As System.IO.FileStream = Nothing
        ' The base name is random, with the random extension dropped. With prefix "tmp" and
        ' extension ".xml", the first try is "tmp<random>.xml" and the second is
        ' "tmp<random>2.xml".
        Dim prefix As String = System.IO.Path.GetFileNameWithoutExtension( _
            System.IO.Path.GetRandomFileName())
        If namePrefix IsNot Nothing AndAlso 0 < namePrefix.Length Then prefix = namePrefix & prefix

        Do
            fileName = prefix & _
                If(retry = 1, "", retry.ToString) & _
                [extension]
            fullPath = System.IO.Path.Combine(path, fileName)
            Try
                ' CreateNew fails when the name already exists, so a clash moves to the next
                ' suffix instead of overwriting. Any other exception, such as a permission error,
                ' is also treated as a failed attempt and retried.
                stream = System.IO.File.Open(fullPath, System.IO.FileMode.CreateNew)
            Catch
                stream = Nothing
                fullPath = ""
            End Try
            retry += 1
        Loop While stream Is Nothing AndAlso retry <= CreateTryCount
        ' The file stays on disk, empty; only the handle opened to reserve the name is closed.
        If stream IsNot Nothing Then stream.Close()


        Return fullPath
    End Function

    ''' <summary>
    ''' テンポラリフォルダの作成。
    ''' </summary>
    ''' <param name="parentFolder">作成先のファイル。（省略可）</param>
    ''' <param name="namePrefix">テンポラリフォルダ名のprefix。（省略可）</param>
    ''' <returns>テンポラリフォルダのフルパス名。</returns>
    Protected Overridable Function CreateTempFolder(ByVal parentFolder As TemporaryFile, ByVal namePrefix As String) As String
        Dim fullPath As String = ""
        Dim path As String = Nothing
        If parentFolder Is Nothing Then
            path = System.IO.Path.GetTempPath()
        Else
            path = parentFolder.FullPath
        End If

        Dim retry As Integer = 1
        Dim fileName As String = Nothing
        Dim dirInfo As System.IO.DirectoryInfo = Nothing

        Do
            ' Without a prefix, each try draws a fresh random name. With prefix "work", the tries
            ' are "work", "work2", "work3" and so on.
            If namePrefix Is Nothing OrElse namePrefix.Length = 0 Then
                fileName = System.IO.Path.GetFileNameWithoutExtension( _
                    System.IO.Path.GetRandomFileName())
            Else
                fileName = namePrefix & If(retry = 1, "", retry.ToString)
            End If
            fullPath = System.IO.Path.Combine(path, fileName)
            Try
                ' If the directory already exists, dirInfo stays Nothing and the loop moves on to
                ' the next name.
                If Not System.IO.Directory.Exists(fullPath) Then
                    dirInfo = System.IO.Directory.CreateDirectory(fullPath)
                End If
            Catch
                dirInfo = Nothing
                fullPath = ""
            End Try
            retry += 1
        Loop While dirInfo Is Nothing AndAlso retry <= CreateTryCount

        Return fullPath
    End Function

#End Region


#Region "Spetifications Property/Method"
    ''' <summary>
    ''' テンポラリファイルタイプ
    ''' </summary>
    Public ReadOnly Property Type() As TemporaryType
        Get
            Return _type
        End Get
    End Property


    ''' <summary>
    ''' テンポラリファイル（テンポラリフォルダ）のファイル名を取得します。
    ''' </summary>
    Public ReadOnly Property FullPath() As String
        Get
            Return _fullPath
        End Get
    End Property
#End Region
End Class
