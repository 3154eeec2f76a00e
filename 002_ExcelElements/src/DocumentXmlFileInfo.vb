' Holds the data ID and version attribute values of a document XML, together with the shared
' element and attribute names used to find them. The constructor stores both strings and, when the
' version string is not empty, parses it into a System.Version that the Version property exposes.
Option Explicit On
Option Strict On

''' <summary>
''' ドキュメントXMLに関する情報を保持するクラス。
''' </summary>
Public Class DocumentXmlFileInfo
    ''' <summary>
    ''' 要素定義XMLのルート要素の要素名。
    ''' </summary>
    Public Shared ReadOnly RootElementName As String = "ERIKT.ElementDifinition"

    ''' <summary>
    ''' ドキュメントIDの属性名。
    ''' </summary>
    Public Shared ReadOnly DataIDAttrName As String = "DataID"

    ''' <summary>
    ''' DocumentXmlFileInfo Class の新しいインスタンスを初期化します。
    ''' </summary>
    ''' <param name="dataIDValue">ドキュメントIDの属性値。</param>
    ''' <param name="versionValue">バージョンの属性値。</param>
    Public Sub New(ByVal dataIDValue As String, ByVal versionValue As String)
        _dataIDValue = dataIDValue
        _versionValue = versionValue

        ' An empty or Nothing version string leaves Version as Nothing. A non-empty string that
        ' System.Version cannot parse, such as "abc", makes the constructor throw. For example,
        ' "1.2.3" gives Major 1, Minor 2 and Build 3.
        If _versionValue IsNot Nothing AndAlso 0 < _versionValue.Length Then _
            _version = New System.Version(_versionValue)
    End Sub

    ''' <summary>
    ''' DataIDの属性値。
    ''' </summary>
    Public ReadOnly Property DataIDValue() As String
        Get
            Return _dataIDValue
        End Get
    End Property
    Private _dataIDValue As String = Nothing

    ''' <summary>
    ''' バージョンの属性名。
    ''' </summary>
    Public Shared ReadOnly VersionAttrName As String = "DataVersion"

    ''' <summary>
    ''' バージョンの属性値。
    ''' </summary>
    Public ReadOnly Property VersionValue() As String
        Get
            Return CType(_versionValue, String)
        End Get
    End Property
    Private _versionValue As String = Nothing

    ''' <summary>
    ''' VersionValueから得られるバージョン情報。
    ''' </summary>
    Public ReadOnly Property Version() As System.Version
        Get
            Return _version
        End Get
    End Property
    Private _version As System.Version = Nothing
End Class
