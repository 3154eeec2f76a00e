' Builds the fixed list of assessment categories, keyed by AssessItemKeys, each with a short
' display text and a note carrying its numbered heading. The base collection's Add returns the new
' item, so each note is set on the item just added.
Imports Belsara.BaseCollections

Namespace Belsara.FixedDataObjects

    ''' <summary>
    ''' 評価対象区分
    ''' </summary>
    <Serializable()> Public Class AssessItemTypes
        Inherits DataFixedKeyCollection(Of AssessItemTypes, AssessItemKeys)

        Public Sub New()
            Dim oItem As DataFixedKeyObjectItem(Of AssessItemTypes, AssessItemKeys) = Nothing
            ' Each Add line reuses oItem only to set that entry's note.
            oItem = MyBase.Add(AssessItemKeys.構造の安定, "構造の安定") : oItem.Note = "１　構造の安定に関すること"
            oItem = MyBase.Add(AssessItemKeys.火災時の安全, "火災時の安全") : oItem.Note = "２　火災時の安全に関すること"
            oItem = MyBase.Add(AssessItemKeys.劣化の軽減, "劣化の軽減") : oItem.Note = "３　劣化の軽減に関すること"
            oItem = MyBase.Add(AssessItemKeys.維持管理, "維持管理") : oItem.Note = "４　維持管理への配慮に関すること"

            ' Shares the heading number ４ with 維持管理, so the two entries are told apart by their
            ' note wording.
            oItem = MyBase.Add(AssessItemKeys.更新対策, "更新対策") : oItem.Note = "４　更新への配慮に関すること"

            oItem = MyBase.Add(AssessItemKeys.温熱環境, "温熱環境") : oItem.Note = "５　温熱環境・エネルギー消費量に関すること"
            oItem = MyBase.Add(AssessItemKeys.空気環境, "空気環境") : oItem.Note = "６　空気環境に関すること"
            oItem = MyBase.Add(AssessItemKeys.光視環境, "光視環境") : oItem.Note = "７　光視環境に関すること"
            oItem = MyBase.Add(AssessItemKeys.高齢者_専用, "高齢者等への配慮(専用)") : oItem.Note = "９　高齢者等への配慮に関すること"
            oItem = MyBase.Add(AssessItemKeys.高齢者_共用, "高齢者等への配慮(共用)") : oItem.Note = "９　高齢者等への配慮に関すること(共用部分)"
            oItem = MyBase.Add(AssessItemKeys.防犯, "防犯") : oItem.Note = "１０　防犯に関すること"

            ' Added after 防犯 even though its note is numbered ８, so the note numbers do not follow
            ' the order of these Add calls.
            oItem = MyBase.Add(AssessItemKeys.音環境, "音環境") : oItem.Note = "８　音環境に関すること"

        End Sub
    End Class


End Namespace
