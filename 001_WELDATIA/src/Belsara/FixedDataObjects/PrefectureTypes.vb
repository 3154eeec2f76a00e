' Builds the prefecture list, with an empty placeholder entry first, followed by one entry per
' prefecture named after its enum member.
Imports Belsara.BaseCollections
Namespace Belsara.FixedDataObjects
    ''' <summary>
    ''' 都道府県区分
    ''' </summary>
    <Serializable()> Public Class PrefectureTypes
        Inherits DataFixedKeyCollection(Of PrefectureTypes, PrefectureTypeKeys)
        Public Sub New()
            ''最初のダミーデータ
            Dim oItem As DataFixedKeyObjectItem(Of PrefectureTypes, PrefectureTypeKeys) = Nothing
            ' The None entry has empty text, giving a blank choice ahead of the real prefectures.
            oItem = MyBase.Add(PrefectureTypeKeys.None, "")

            ' Steps through the enum values one at a time, so 北海道 through 沖縄県 must be contiguous.
            For i As PrefectureTypeKeys = PrefectureTypeKeys.北海道 To PrefectureTypeKeys.沖縄県
                ''通常データ
                oItem = MyBase.Add(i, i.ToString)
            Next

            Dim Pref As DataFixedKeyObjectItem(Of PrefectureTypes, PrefectureTypeKeys)
            For Each Pref In Me
                Pref.Note = Pref.Text
            Next
        End Sub
    End Class
End Namespace
