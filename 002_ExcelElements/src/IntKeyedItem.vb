Imports System.Collections.Generic

''' <summary>
''' IntKey キーを持つアイテムの基底クラス
''' </summary>
''' <remarks> 正しく動作させるためには IntKeyedItem の Dispose メソッドを
''' abstract クラスに実装する必要があります
''' </remarks>
<Serializable()> _
Public MustInherit Class IntKeyedItem
    Implements IDisposable

    ''' <summary> キーサーバー </summary>
    <NonSerialized()> _
    Private _keyServer As IntKeyServer = Nothing

    ''' <summary> キー </summary>
    Private _key As IntKey = Nothing

    ''' <summary> 消去状態 </summary>
    Protected _disposed As Boolean = False

    ''' <summary> 一意なキーを取得または設定するコンストラクタ
    ''' </summary>
    Public Sub New(ByVal keyServer As IntKeyServer, _
    ByVal key As IntKey)
        ' keyServer must not be Nothing, because the key is registered at once. The server
        ' ignores a key already in use, so two items sharing one key go undetected. The server
        ' is not serialized, so a deserialized item has none.
        _keyServer = keyServer
        _key = key

        Me.KeyServer.Add(key)
    End Sub

    ''' <summary> メモリが解放されます </summary>
    Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
        ' Only the first call with disposing True releases the key; later calls do nothing.
        If Not _disposed Then
            If disposing Then
                KeyServer.Remove(Key)
                ' Assigning Nothing to the structure resets the key to value 0.
                _key = Nothing
            End If

            _disposed = True
        End If
    End Sub

    ''' <summary> メモリが解放されます </summary>
    Public Overloads Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

    ''' <summary> キーサーバーを取得します </summary>
    Public ReadOnly Property KeyServer() As IntKeyServer
        Get
            Return _keyServer
        End Get
    End Property

    ''' <summary> キーを取得します </summary>
    Public ReadOnly Property Key() As IntKey
        Get
            Return _key
        End Get
    End Property

End Class
