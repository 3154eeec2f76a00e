' Fills the fixed collection of construction detail keys, each with a display text, and sets each
' item's Note right after its Add to the same string as that text.
Namespace Global.Belsara.FixedDataObjects
    <Serializable()> _
    Public Class ConstructionDetailTypes
        Inherits BaseCollections.DataFixedKeyCollection(Of ConstructionDetailTypes, ConstructionDetailTypeKeys)
        Sub New()
            Dim item As BaseCollections.DataFixedKeyObjectItem(Of ConstructionDetailTypes, ConstructionDetailTypeKeys) = Nothing
            ' None comes first with empty text and note, giving a blank choice.
            item = Me.Add(ConstructionDetailTypeKeys.None, "")
            item.Note = ""
            item = Me.Add(ConstructionDetailTypeKeys.木造, "木造")
            item.Note = "木造"
            item = Me.Add(ConstructionDetailTypeKeys.鉄筋コンクリート造, "鉄筋コンクリート造")
            item.Note = "鉄筋コンクリート造"
            item = Me.Add(ConstructionDetailTypeKeys.鉄骨造, "鉄骨造")
            item.Note = "鉄骨造"
            item = Me.Add(ConstructionDetailTypeKeys.鉄骨鉄筋コンクリート造, "鉄骨鉄筋コンクリート造")
            item.Note = "鉄骨鉄筋コンクリート造"
        End Sub
    End Class
End Namespace
