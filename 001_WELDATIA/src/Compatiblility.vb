' Gives the application INI file access through the ANSI Windows profile functions. It also fixes
' where its settings files live: a WELDATIA folder under the user's local application data.
' GetIniString and WriteIniString wrap the API calls, and checkIniFolder creates that folder when
' it is needed.
Imports System.Windows.Forms
Imports System.IO
Imports System.Runtime.InteropServices

Module Compatiblility
    'Windows API/INI用関数
    Public Declare Function WritePrivateProfileString Lib "KERNEL32.DLL" _
            Alias "WritePrivateProfileStringA" _
           (ByVal lpAppName As String, _
            ByVal lpKeyName As String, _
            ByVal lpString As String, _
            ByVal lpFileName As String) As Integer

    ''' <summary>
    ''' The A entry points are bound, so strings are marshaled as ANSI and the value read is written
    ''' into the caller's preallocated string buffer.
    ''' </summary>
    Public Declare Function GetPrivateProfileString Lib "KERNEL32.DLL" _
            Alias "GetPrivateProfileStringA" _
           (ByVal lpAppName As String, _
            ByVal lpKeyName As String, _
            ByVal lpDefault As String, _
            ByVal lpReturnedString As String, _
            ByVal nSize As Integer, _
            ByVal lpFileName As String) As Integer

    ''' <summary>
    ''' Base name of the settings file; m_strIniFile appends .ini to it.
    ''' </summary>
    Public strAppName As String = "WELDATIA_Path"    ' ユーザレジストリ下 
    Public strProductName As String = "WELDATIA" ' msglobal （mstGlobal.basから）


    ''' <summary>
    ''' このアプリケーションフォルダのパス
    ''' </summary>
    ''' <remarks></remarks>
    Public strApplicationData As String = System.Environment.GetFolderPath(System.Environment.SpecialFolder.LocalApplicationData)

    'ファイル名は実行ファイルと同じ？WELDATIA_ninsyou.exe なのでWELDATIA_ninshou.iniである。
    Public Const INI_FILE_NAME As String = "WELDATIA_Ninsyou.ini"

    ''' <summary>
    ''' Folder under the user's local application data. Example: LocalApplicationData\WELDATIA\.
    ''' </summary>
    Public m_strIniPath As String = strApplicationData & "\" & strProductName & "\"    ' INIファイルを格納する配下のディレクトリ（msGlobal.basから）
    ''' <summary>
    ''' The file name is built from strAppName, giving WELDATIA_Path.ini in that folder.
    ''' </summary>
    Public m_strIniFile As String = strApplicationData & "\" & strProductName & "\" & strAppName & ".ini"    ' INIファイル(msGlobal.bas)
    ''' <summary>
    ''' Reads one key into a buffer of 255 spaces; the API copies in the value, or Defaults when the
    ''' section or key is missing, and ends it with Chr(0).
    ''' </summary>
    Public Function GetIniString(ByVal ApName As String, ByVal KeyName As String, _
                                  ByVal Defaults As String, _
                                  ByVal Filename As String) As String
        ' 引数－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－
        ' ApName : セクション名
        ' KeyName : キー名
        ' Defaults : セクション、キーが見つからなかったときのデフォルト値
        ' fileName : Ｉｎｉファイル名
        ' 戻り値　：Ｉｎｉファイルより読み込んだ文字列（最大255バイト）
        ' 機能    ：Ｉｎｉファイルを読み込む
        '－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－
        Dim strFileDir As String                                               'INIファイル名

        '変数初期化　"%STRING%"

        strFileDir = Space$(255)

        '読み込み処理
        GetPrivateProfileString(ApName, KeyName, Defaults, strFileDir, Len(strFileDir), Filename)
        ' Only the text before the first Chr(0) is returned: for a stored value abc the buffer
        ' starts with abc then Chr(0), InStr gives 4, and Left keeps 3 characters.
        GetIniString = Microsoft.VisualBasic.Left$(strFileDir, InStr(strFileDir, Chr(0)) - 1) 'INIファイルより読み込んだ文字列（最大255バイト）
    End Function

    ''' <summary>
    ''' Writes Param under the given section and key; the API's return value is not passed back to
    ''' the caller.
    ''' </summary>
    Public Sub WriteIniString(ByVal ApName As String, ByVal KeyName As String, _
                                  ByVal Param As String, _
                                  ByVal Filename As String)
        ' 引数－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－
        ' ApName : セクション名
        ' KeyName : キー名
        ' Param : 書き込む文字列
        ' fileName : Ｉｎｉファイル名
        ' 機能    ：INIファイルに文字列を書き込む
        '－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－－
        WritePrivateProfileString(ApName, KeyName, Param, Filename)
    End Sub


    ' ===============================================================================
    '   機能      : 指定された名称のファイルが存在するかどうかを返す
    ' ===============================================================================
    Public Function fileExists(ByVal strFilename) As Boolean
        fileExists = File.Exists(strFilename)
    End Function


    Public Sub checkIniFolder(ByVal root As WELDATIA.Root)
        ' Directory.CreateDirectory also creates any missing parent folders and leaves an existing
        ' folder as it is.
        If Not fileExists(m_strIniPath) Then
            Directory.CreateDirectory(m_strIniPath)
        End If
    End Sub

End Module
