' Builds the fixed list of screen captions keyed by WorkPageKeys, giving each page the text shown
' for it. Every entry's note is copied from its text, so note and caption are always the same
' string.
Imports Belsara.BaseCollections
Imports WELDATIA

Namespace Belsara.FixedDataObjects

    ''' <summary>
    ''' 画面表示項目
    ''' </summary>
    <Serializable()> Public Class DisplayItemTypes
        Inherits DataFixedKeyCollection(Of DisplayItemTypes, WorkPageKeys)

        Public Sub New()
            'BELS申請対応
            Dim oItem As DataFixedKeyObjectItem(Of DisplayItemTypes, WorkPageKeys) = Nothing
            ' The Home key is shown as 物件情報.
            oItem = MyBase.Add(WorkPageKeys.Home, "物件情報") : oItem.Note = oItem.Text
            oItem = MyBase.Add(WorkPageKeys.申請物件概要, "申請物件概要") : oItem.Note = oItem.Text
            oItem = MyBase.Add(WorkPageKeys.申請者等の概要, "申請者等の概要") : oItem.Note = oItem.Text

            oItem = MyBase.Add(WorkPageKeys.建築確認申請物件読込, "建築確認申請物件読込") : oItem.Note = oItem.Text
            ' Captions drop the BELS_ prefix that the keys carry.
            oItem = MyBase.Add(WorkPageKeys.BELS_申請書, "申請書") : oItem.Note = oItem.Text
            oItem = MyBase.Add(WorkPageKeys.BELS_設計内容説明書, "設計内容説明書") : oItem.Note = oItem.Text
            oItem = MyBase.Add(WorkPageKeys.BELS_掲載承諾書, "掲載承諾書") : oItem.Note = oItem.Text

            oItem = MyBase.Add(WorkPageKeys.BELS_ゼロエネ相当計算書, "ZEH・ゼロエネ相当計算書") : oItem.Note = oItem.Text
            oItem = MyBase.Add(WorkPageKeys.BELS_ZEB計算書, "ZEB計算書") : oItem.Note = oItem.Text

            oItem = MyBase.Add(WorkPageKeys.PDF出力, "PDF出力") : oItem.Note = oItem.Text
            oItem = MyBase.Add(WorkPageKeys.申請ファイル作成, "申請ファイル作成") : oItem.Note = oItem.Text

            ' The caption here differs from the key name, so code looking up this key gets 変更申請の開始
            ' as its text.
            oItem = MyBase.Add(WorkPageKeys.変更設計の開始, "変更申請の開始") : oItem.Note = oItem.Text
            oItem = MyBase.Add(WorkPageKeys.変更建設の開始, "変更建設の開始") : oItem.Note = oItem.Text
            ' The caption here differs from the key name as well, so this key displays as
            ' 変更技術的審査の開始.
            oItem = MyBase.Add(WorkPageKeys.変更長期の開始, "変更技術的審査の開始") : oItem.Note = oItem.Text
            oItem = MyBase.Add(WorkPageKeys.BELS_申込書, "申込書") : oItem.Note = oItem.Text

        End Sub
    End Class


End Namespace
