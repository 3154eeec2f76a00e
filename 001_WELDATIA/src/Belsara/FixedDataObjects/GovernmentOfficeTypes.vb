' Lists government office keys: a blank None first, then every enum value from 大臣 up to 47
' inclusive, and finally each Note set to its Text.
Namespace Global.Belsara.FixedDataObjects
    <Serializable()> _
    Public Class GovernmentOfficeTypes
        Inherits BaseCollections.DataFixedKeyCollection(Of GovernmentOfficeTypes, GovernmentOfficeTypeKeys)
        Sub New()
            Dim item As BaseCollections.DataFixedKeyObjectItem(Of GovernmentOfficeTypes, GovernmentOfficeTypeKeys) = Nothing
            item = Me.Add(GovernmentOfficeTypeKeys.None, "")
            For key As GovernmentOfficeTypeKeys = GovernmentOfficeTypeKeys.大臣 To CType(47, GovernmentOfficeTypeKeys)
                ' The text is the enum name, so renaming a member changes what is shown, and a
                ' value with no named member shows as its number.
                item = Me.Add(key, key.ToString())
            Next
            For Each item In Me
                item.Note = item.Text
            Next item
        End Sub
    End Class
End Namespace
