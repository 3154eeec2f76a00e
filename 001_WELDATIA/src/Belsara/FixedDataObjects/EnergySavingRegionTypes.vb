' Holds eight energy-saving regions plus a blank None, each with text like "3地域" that is copied
' into its Note. It adds two lookups: a Roman-numeral label per region and the bare region number
' taken from the key name.
Namespace Global.Belsara.FixedDataObjects
    <Serializable()>
    Public Class EnergySavingRegionTypes
        Inherits BaseCollections.DataFixedKeyCollection(Of EnergySavingRegionTypes, EnergySavingRegionTypeKeys)
        ''' <summary>
        ''' The Select maps keys to Roman-numeral labels, not to the item text. Regions 1 and 2 both
        ''' give Ⅰ, and regions 5 and 6 share Ⅳ, told apart only by the a or b suffix in the long
        ''' form. With onlyNumber set, 地域6 gives "Ⅳ" instead of "Ⅳb地域". None or any unlisted key
        ''' gives an empty string. Because it is declared Default, indexing an instance with a key
        ''' reaches it.
        ''' </summary>
        Default Public ReadOnly Property SubText(ByVal key As EnergySavingRegionTypeKeys, Optional ByVal onlyNumber As Boolean = False) As Object
            Get
                Dim ret As String = ""
                Select Case key
                    Case EnergySavingRegionTypeKeys.地域1
                        ret = If(onlyNumber, "Ⅰ", "Ⅰ地域")
                    Case EnergySavingRegionTypeKeys.地域2
                        ret = If(onlyNumber, "Ⅰ", "Ⅰ地域")
                    Case EnergySavingRegionTypeKeys.地域3
                        ret = If(onlyNumber, "Ⅱ", "Ⅱ地域")
                    Case EnergySavingRegionTypeKeys.地域4
                        ret = If(onlyNumber, "Ⅲ", "Ⅲ地域")
                    Case EnergySavingRegionTypeKeys.地域5
                        ret = If(onlyNumber, "Ⅳ", "Ⅳa地域")
                    Case EnergySavingRegionTypeKeys.地域6
                        ret = If(onlyNumber, "Ⅳ", "Ⅳb地域")
                    Case EnergySavingRegionTypeKeys.地域7
                        ret = If(onlyNumber, "Ⅴ", "Ⅴ地域")
                    Case EnergySavingRegionTypeKeys.地域8
                        ret = If(onlyNumber, "Ⅵ", "Ⅵ地域")
                    Case Else
                        ret = ""
                End Select
                Return ret
            End Get
        End Property
        ReadOnly Property OnlyNumber(ByVal key As EnergySavingRegionTypeKeys) As Object
            Get
                ' Works on the enum member name rather than the collection's items, so 地域3 gives
                ' "3" and None gives "None".
                Dim ret As String = Replace(key.ToString(), "地域", "")
                Return ret
            End Get
        End Property
        Sub New()
            Dim item As BaseCollections.DataFixedKeyObjectItem(Of EnergySavingRegionTypes, EnergySavingRegionTypeKeys) = Nothing
            item = Me.Add(EnergySavingRegionTypeKeys.None, "")
            item = Me.Add(EnergySavingRegionTypeKeys.地域1, "1地域")
            item = Me.Add(EnergySavingRegionTypeKeys.地域2, "2地域")
            item = Me.Add(EnergySavingRegionTypeKeys.地域3, "3地域")
            item = Me.Add(EnergySavingRegionTypeKeys.地域4, "4地域")
            item = Me.Add(EnergySavingRegionTypeKeys.地域5, "5地域")
            item = Me.Add(EnergySavingRegionTypeKeys.地域6, "6地域")
            item = Me.Add(EnergySavingRegionTypeKeys.地域7, "7地域")
            item = Me.Add(EnergySavingRegionTypeKeys.地域8, "8地域")
            ' Runs after all the Adds, so every entry's Note equals its Text.
            For Each item In Me
                item.Note = item.Text
            Next item
        End Sub
    End Class
End Namespace
