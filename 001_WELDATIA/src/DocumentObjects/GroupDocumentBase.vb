' Adds grouping to the simple document: the values live in the Group instances of a
' GroupCollection, and the value accessors read and write the dictionary of _destGroup. _destGroup
' follows the collection's active group through the ActiveGroupChanged handler, so a group must be
' activated with the cancel flag off before BaseGetValue or BaseSetValue is used. The document
' re-raises the change as its own parameterless event unless printing is in progress. Import
' rebuilds the group list and description groups from another grouped document.
Namespace DocumentObjects
    ''' <summary>
    ''' グルーピング機能を持つDocumentObjectインスタンスの基本クラス
    ''' </summary>
    Public MustInherit Class GroupDocumentBase
        Inherits SimpleDocumentBase

        Public Event ActiveGroupChanged()

        ''' <summary>
        ''' GroupCollectionインスタンス(FixedKeyCollectionBaseを継承する複数のGroupインスタンスの集合体)を保持
        ''' </summary>
        Private WithEvents _groups As GroupCollection = Nothing

        ''' <summary>
        ''' プロパティウィンドウに表示している情報
        ''' </summary>
        Private _destGroup As Group = Nothing

        Public Sub New(ByVal document As Document)
            MyBase.New(document)
            ' The collection is built against the same document that was passed to the base
            ' constructor.
            _groups = New GroupCollection(_document)
        End Sub
        ''' <summary>
        ''' グループのアクティブ状態の取得、設定
        ''' </summary>
        Public Property ActiveGroup() As Group
            Get
                Return _groups.ActiveGroup
            End Get
            Set(ByVal value As Group)
                ' A non-member is ignored without a message, because this membership test runs
                ' before Activate reaches the collection's setter. Setting Nothing clears the
                ' collection's active group without a change event, so _destGroup keeps the group
                ' it last held.
                If value Is Nothing Then
                    _groups.ActiveGroup = Nothing
                Else
                    If Me._groups.Contains(value) Then
                        value.Activate()
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' グループのアクティブ状態のキーを取得(読み取り専用)
        ''' </summary>
        Public ReadOnly Property ActiveGroupKey() As Integer
            Get
                ' Needs an active group, since Key is read from ActiveGroup directly.
                Return Me.ActiveGroup.Key
            End Get
        End Property

        ''' <summary>
        ''' Valuesコレクションを返します
        ''' </summary>
        Public Overrides ReadOnly Property DataDictionary() As System.Collections.Generic.Dictionary(Of Integer, String)
            Get
                ' This is the flat dictionary inherited from the base, not the active group's
                ' values; those are reached through ActiveGroup.DataDictionary or the Base*Value
                ' methods.
                Return _dataDictionary
            End Get
        End Property

        Public Overrides Sub Import(ByVal source As SimpleDocumentBase)
            ' source must be a GroupDocumentBase for the cast below. Clearing the collection also
            ' clears its active group, and no group is activated here, so _destGroup stays as it
            ' was before the import.
            Me.Groups.Clear()
            For Each item As Group In DirectCast(source, GroupDocumentBase).Groups
                ' Each source group gets a new group from Add, which then copies the source's
                ' values, so the two documents do not share Group instances.
                Dim addItem As Group = Me.Groups.Add()
                addItem.Import(item)
            Next

            ' Description groups are rebuilt with new inner dictionaries, so later edits in one
            ' document do not reach the other.
            _descriptions.Clear()
            For Each outerItem As KeyValuePair(Of DescriptionGroupKeys, System.Collections.Generic.Dictionary(Of DescriptionItemKeys, String)) In source.Descriptions
                Dim descriptionGroup As New System.Collections.Generic.Dictionary(Of DescriptionItemKeys, String)
                _descriptions.Add(outerItem.Key, descriptionGroup)
                For Each innerItem As KeyValuePair(Of DescriptionItemKeys, String) In outerItem.Value
                    descriptionGroup.Add(innerItem.Key, innerItem.Value)
                Next
            Next

        End Sub
        ''' <summary>
        ''' データ入力内容を消去します
        ''' </summary>
        Public Overrides Sub Clear()
            ' Empties only the active group's values; other groups and the flat dictionary keep
            ' theirs, and an active group must exist.
            Me.ActiveGroup.DataDictionary.Clear()
        End Sub
        ''' <summary>
        ''' GroupCollectionインスタンスを取得(読み取り専用)
        ''' </summary>
        ''' <returns>GroupCollection</returns>
        Public Overridable ReadOnly Property Groups() As GroupCollection
            Get
                Return _groups
            End Get
        End Property
        ''' <summary>
        ''' XMLノードから文書情報を読み込み
        ''' </summary>
        ''' <param name="parent">親となるノード</param>
        Public Overrides Sub LoadXml(ByVal parent As System.Xml.XmlElement)
        End Sub
        ''' <summary>
        ''' XMLノードに文書情報を追加
        ''' </summary>
        ''' <param name="parent">追加する親ノード</param>
        Public Overrides Sub AppendXml(ByVal parent As System.Xml.XmlElement)
        End Sub
        ''' <summary>
        ''' グループ単位での入力が必要な場合に、プロパティウィンドウに表示している情報の情報を設定。
        ''' </summary>
        Public Property DestGroup() As Group
            Get
                Return _destGroup
            End Get
            Set(ByVal value As Group)
                _destGroup = value
            End Set
        End Property
        ''' <summary>
        ''' DataとTextを纏めて出力
        ''' </summary>
        Public Overridable Sub Grouping()

        End Sub

        Public Overrides Function BaseGetValue(ByVal key As Integer) As String
            Dim val As String = ""
            ' Reads from _destGroup, which can differ from ActiveGroup while change events are
            ' cancelled; a missing key gives an empty string.
            If Not _destGroup.DataDictionary.TryGetValue(key, val) Then
                val = ""
            End If
            Return val
        End Function

        Public Overrides Function BaseTryGetValue(ByVal key As Integer, ByRef value As String) As Boolean
            Return _destGroup.DataDictionary.TryGetValue(key, value)
        End Function

        Public Overrides Sub BaseSetValue(ByVal key As Integer, ByVal value As String)
            Dim targetDic As Dictionary(Of Integer, String) = _destGroup.DataDictionary
            ' Unlike the base version, an empty value removes the key instead of storing an empty
            ' string, so a blank entry and an absent one look the same to GetCombinedGroupData and
            ' EqualDataDictionary.
            If value.Length > 0 Then
                If targetDic.ContainsKey(key) Then
                    targetDic(key) = value
                Else
                    targetDic.Add(key, value)
                End If
            Else
                If targetDic.ContainsKey(key) Then
                    targetDic.Remove(key)
                End If
            End If
            targetDic = Nothing
        End Sub

        Public Overrides Sub BaseRemoveValue(ByVal key As Integer)
            ' Removing a key that is not there does nothing.
            Dim targetDic As Dictionary(Of Integer, String) = _destGroup.DataDictionary
            If targetDic.ContainsKey(key) Then
                targetDic.Remove(key)
            End If
            targetDic = Nothing
        End Sub

        Private Sub _groups_ActiveGroupChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _groups.ActiveGroupChanged
            ' _destGroup is updated before the notification, so handlers of this document's event
            ' already see the new group's values; while PrintingFlg is True the outer event is
            ' held back but _destGroup still follows.
            _destGroup = _groups.ActiveGroup
            If Not Me.PrintingFlg Then
                RaiseEvent ActiveGroupChanged()
            End If
        End Sub
    End Class
End Namespace
