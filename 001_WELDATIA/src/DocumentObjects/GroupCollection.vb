' Keeps the document's groups and tracks which one is active, raising ActiveGroupChanged when a
' member becomes active unless the cancel flag is set. Groups reach the setter either directly or
' through Group.Activate.
Imports Belsara.BaseCollections

Namespace DocumentObjects
    ''' <summary>
    ''' 設計書グループコレクションインスタンスの情報を保持するクラス
    ''' </summary>
    Public Class GroupCollection
        Inherits DocumentDataCountKeyCollectionBase(Of GroupCollection, Group)

        Public Event ActiveGroupChanged(ByVal sender As Object, ByVal e As EventArgs)

        Private _activeGroup As Group = Nothing
        ''' <summary>
        ''' While True, ActiveGroup still changes, but listeners such as GroupDocumentBase, which
        ''' follows the active group for its value accessors, are not told.
        ''' </summary>
        Private _activeGroupChangeEventCancel As Boolean = False
        Public Sub New(ByVal document As Document)
            MyBase.New(document)
        End Sub
        ''' <summary>
        ''' アクティブグループの変更通知を抑制するフラグの取得、設定
        ''' </summary>
        Public Property ActiveGroupChangeEventCancel() As Boolean
            Get
                Return _activeGroupChangeEventCancel
            End Get
            Set(ByVal value As Boolean)
                _activeGroupChangeEventCancel = value
            End Set
        End Property

        ''' <summary>
        ''' アクティブグループの取得、設定
        ''' </summary>
        Public Property ActiveGroup() As Group
            Get
                Return _activeGroup
            End Get
            Set(ByVal value As Group)
                ' Setting Nothing raises no event. A group that is not in this collection is
                ' refused with a warning message box, and the current active group stays as it
                ' was. Setting the group that is already active raises the event again.
                If value Is Nothing Then
                    _activeGroup = Nothing
                Else
                    If Me.Contains(value) Then
                        _activeGroup = value
                        If Not _activeGroupChangeEventCancel Then
                            RaiseEvent ActiveGroupChanged(Me, New EventArgs())
                        End If
                    Else
                        MessageBox.Show("コレクションに存在しないグループをアクティブ化しようとしました。", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If
                End If
            End Set
        End Property
        ''' <summary>
        ''' コレクションを初期化します
        ''' </summary>
        Public Overrides Sub Clear()
            MyBase.Clear()
            ' The active reference is dropped together with the items so that it does not keep
            ' pointing at a removed group.
            _activeGroup = Nothing
            For Each item As Group In Me
                item.Clear()
            Next
        End Sub

    End Class
End Namespace
