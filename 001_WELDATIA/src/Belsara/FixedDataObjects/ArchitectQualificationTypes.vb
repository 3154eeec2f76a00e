' Builds the fixed list of architect qualification keys with their display texts, starting with a
' blank None entry.
Namespace Global.Belsara.FixedDataObjects
    <Serializable()> _
    Public Class ArchitectQualificationTypes
        Inherits BaseCollections.DataFixedKeyCollection(Of ArchitectQualificationTypes, ArchitectQualificationTypeKeys)
        Sub New()
            Dim item As BaseCollections.DataFixedKeyObjectItem(Of ArchitectQualificationTypes, ArchitectQualificationTypeKeys) = Nothing
            item = Me.Add(ArchitectQualificationTypeKeys.None, "")
            item = Me.Add(ArchitectQualificationTypeKeys.一級, "一級")
            item = Me.Add(ArchitectQualificationTypeKeys.二級, "二級")
            item = Me.Add(ArchitectQualificationTypeKeys.木造, "木造")
            ' Notes are filled only after every Add, so each entry, None included, ends with a
            ' Note equal to its Text.
            For Each item In Me
                item.Note = item.Text
            Next item
        End Sub
    End Class
End Namespace
