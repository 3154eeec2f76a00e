Imports System.Collections.ObjectModel

''' <summary>
''' IntKey をキーにするコレクションクラス
''' </summary>
<Serializable()> _
Public Class IntKeyedCollection(Of TItem As IntKeyedItem)
    Inherits KeyedCollection(Of IntKey, TItem)

    ''' <summary> 生成時に呼ばれます </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary> キーを取得します </summary>
    Protected Overrides Function GetKeyForItem( _
    ByVal item As TItem) As IntKey
        ' The key is read from the item when it is inserted, so an item's key must be set
        ' before it is added.
        Return item.Key
    End Function

    ''' <summary> 指定位置の要素を返します </summary>
    Public Function ItemAt(ByVal index As Integer) As TItem
        Return Items(index)
    End Function

    ''' <summary>
    ''' すべてのアイテムを破棄してコレクションをクリアします
    ''' </summary>
    Public Overridable Shadows Sub Clear()
        ' Each item is disposed first, which releases its key to its key server. Because this
        ' Shadows Clear, a call through a base-type reference runs the base Clear and disposes
        ' nothing.
        For Each item As TItem In Me
            item.Dispose()
        Next

        MyBase.Clear()
    End Sub

End Class
