Namespace DocumentObjects

''' <summary>
''' 物件概要書類の種別
''' </summary>
''' <remarks></remarks>
Public Enum ProjectFileModeKeys
    None = -1
    新規 = 1
    変更 = 2
    建設 = 3
    変更建設 = 4
End Enum

''' <summary>
''' 部屋一覧表示順の設定
''' </summary>
''' <remarks></remarks>
Public Enum RoomOrderTypeKeys
    None = -1

    ''' <summary>
    ''' 住戸番号
    ''' </summary>
    ''' <remarks></remarks>
    住戸番号 = 1

    ''' <summary>
    ''' タイプ名
    ''' </summary>
    ''' <remarks></remarks>
    タイプ名

End Enum

Public Delegate Sub DocumentsEventHandler(sender As Object, e As DocumentEventArgs)

''' <summary>
''' There are no explicit values, so 設計_代表 = 0 through 代表以外の依頼者 = 6, and 0 is the default.
''' </summary>
Public Enum PersonPages
    設計_代表
    代表以外の申請者
    代表以外の建築主
    代表以外の設計者
    代表以外の工事監理者
    代表以外の工事施工者
    代表以外の依頼者
End Enum

''' <summary>
''' These values do not pair with PersonPages: 1 here is 建築主, but 1 there is 代表以外の申請者.
''' </summary>
Public Enum PersonTypes
    申請者
    建築主
    設計者
    工事監理者
    工事施工者
    依頼者
    代理者
End Enum

End Namespace
