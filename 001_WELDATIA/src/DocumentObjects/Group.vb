' Holds one group's input values in an integer-keyed string dictionary, along with its summary,
' creation status, edit flag and ordering number, inside an owning GroupCollection. Callers fill
' DataDictionary directly or through the document's value accessors, compare two groups with
' EqualDataDictionary, and copy one group into another with Import. Activate passes the group to
' the owner collection's ActiveGroup setter, which checks membership and raises the change event.
' AppendXml and LoadXml run the base serialization first and then write or read the Summary,
' Status and Editable attributes on the same element.
Namespace DocumentObjects
    ''' <summary>
    ''' 設計書グループ1件分の情報を保持するクラス
    ''' </summary>
    Public Class Group
        Inherits DocumentDataCountKeyObjectItemBase(Of GroupCollection, Group)

        Private Const _valueHeader As String = "Value"
        Private Const _unitsHeader As String = "Units"

        ''' <summary>
        ''' Each group owns its own dictionary, created in the constructor; Import fills it entry by
        ''' entry instead of taking over the source's instance.
        ''' </summary>
        Private _dataDictionary As Dictionary(Of Integer, String) = Nothing
        Private _tag As Object = Nothing
        Private _arrangedGroupNumber As Integer = 0
        Private _fixed As Boolean = False
        Private _status As GroupCreationTypeKeys = GroupCreationTypeKeys.None
        Private _summary As String = ""
        ''' <summary>
        ''' Defaults to True, and LoadXml falls back to True when the Editable attribute is missing
        ''' or unparsable.
        ''' </summary>
        Private _editable As Boolean = True
        ''' <param name="ownerCollection">所属するコレクション</param>
        ''' <param name="key">キー</param>
        Public Sub New(ByVal ownerCollection As GroupCollection, ByVal key As Integer)
            MyBase.New(ownerCollection, key)
            _dataDictionary = New Dictionary(Of Integer, String)
        End Sub
        ''' <summary>
        ''' Copies the summary, status, fixed flag, arranged number, edit flag and every data entry
        ''' from item after the base import; Tag keeps its current value.
        ''' </summary>
        Public Overrides Sub Import(ByVal item As Group)
            MyBase.Import(item)
            _summary = item.Summary
            _status = item.Status
            _fixed = item.Fixed
            _arrangedGroupNumber = item.ArrangedGroupNumber
            _editable = item.Editable

            ' Clearing before copying means keys that exist only in this group are dropped, not
            ' merged with the source's keys.
            _dataDictionary.Clear()
            For Each pair As KeyValuePair(Of Integer, String) In item.DataDictionary
                _dataDictionary.Add(pair.Key, pair.Value)
            Next
        End Sub
        ''' <summary>
        ''' グループの状態を必要に応じて設定
        ''' </summary>
        Public Sub SetActiveStatus()
            ' With an owner, the project file mode picks the status: 新規 gives 新規設計 and 変更 gives
            ' 変更設計, while any other mode leaves the current status as it is. A group with no owner
            ' collection gets 新規設計.
            If _ownerCollection IsNot Nothing Then
                Select Case Me._ownerCollection.Document.Properties.ProjectFileMode
                    Case ProjectFileModeKeys.新規
                        Me._status = GroupCreationTypeKeys.新規設計
                    Case ProjectFileModeKeys.変更
                        Me._status = GroupCreationTypeKeys.変更設計
                End Select
            Else
                Me._status = GroupCreationTypeKeys.新規設計
            End If
        End Sub
        ''' <summary>
        ''' グループの状態を取得、設定
        ''' </summary>
        Public Property Status() As GroupCreationTypeKeys
            Get
                Return _status
            End Get
            Set(ByVal value As GroupCreationTypeKeys)
                _status = value
            End Set
        End Property
        Public Function GetIncludedUnitsTypeName() As String
            Dim unitList As New List(Of String)
            Dim unitsType As String = ""

            Return unitsType
        End Function
        Public ReadOnly Property DataDictionary() As Dictionary(Of Integer, String)
            Get
                Return _dataDictionary
            End Get
        End Property
        ''' <summary>
        ''' 画面表示インデックス取得
        ''' </summary>
        Public ReadOnly Property Number() As Integer
            Get
                ' Adds one to IndexOf, so the group at IndexOf 0 is shown as number 1; ToString
                ' uses this value.
                Return Me.IndexOf + 1
            End Get
        End Property
        ''' <summary>
        ''' グループの中に含まれるすべての項目に対して入力が可能かを取得、設定
        ''' </summary>
        Public Property Editable() As Boolean
            Get
                Return _editable
            End Get
            Set(ByVal value As Boolean)
                _editable = value
            End Set
        End Property
        ''' <summary>
        ''' 現在のグループの情報を消去
        ''' </summary>
        Public Overridable Sub Clear()
            ' Only the data entries are removed; summary, status, flags and tag keep their values.
            _dataDictionary.Clear()
        End Sub
        ''' <summary>
        ''' グループ要素並べ替え処理時の連番
        ''' </summary>
        Public Property ArrangedGroupNumber() As Integer
            Get
                Return _arrangedGroupNumber
            End Get
            Set(ByVal value As Integer)
                _arrangedGroupNumber = value
            End Set
        End Property
        ''' <summary>
        ''' 機器記号設定済
        ''' </summary>
        Public Property [Fixed]() As Boolean
            Get
                Return Me._fixed
            End Get
            Set(ByVal value As Boolean)
                Me._fixed = value
            End Set
        End Property

        ''' <summary>
        ''' Joins the values in the dictionary's enumeration order with commas and drops the keys,
        ''' so {1:"A", 3:"B"} gives "A,B" and an empty dictionary gives an empty string.
        ''' </summary>
        Public Function GetCombinedGroupData() As String
            Dim combinedData As String = ""
            For Each keyData As KeyValuePair(Of Integer, String) In _dataDictionary
                ' The separator depends on the text written so far, so an empty first value adds
                ' no comma: {1:"", 2:"B"} gives "B".
                If combinedData.Length > 0 Then
                    combinedData &= ","
                End If
                combinedData &= keyData.Value
            Next
            Return combinedData
        End Function
        ''' <summary>
        ''' データ登録時のサマリ情報を取得、設定
        ''' </summary>
        Public Property Summary() As String
            Get
                Return _summary
            End Get
            Set(ByVal value As String)
                _summary = value
            End Set
        End Property
        ''' <summary>
        ''' タグ情報を取得、設定
        ''' </summary>
        Public Property Tag() As Object
            Get
                Return _tag
            End Get
            Set(ByVal value As Object)
                _tag = value
            End Set
        End Property
        ''' <summary>
        ''' 自身を含むグループコレクションインスタンスのアクティブグループに設定
        ''' </summary>
        Public Sub Activate()
            ' Goes through the collection's setter, not its field, so the membership check and the
            ' ActiveGroupChanged notification both apply; an owner collection is required.
            _ownerCollection.ActiveGroup = Me
        End Sub
        ''' <summary>
        ''' グループに登録されているデータが指定されたグループのものと等しいか判定
        ''' </summary>
        ''' <param name="target">比較対照となるグループ</param>
        ''' <param name="cancelKeys">比較対照から除外するデータのキー</param>
        ''' <returns>一致する場合true</returns>
        Public Overridable Function EqualDataDictionary(ByVal target As Group, Optional ByVal cancelKeys As List(Of Integer) = Nothing) As Boolean
            ' Equal means both dictionaries hold exactly the same set of keys. Keys in cancelKeys
            ' still count toward that set, but their values are not compared. A count mismatch
            ' returns False before any exclusion is considered.
            Dim isEqual As Boolean = True
            If (_dataDictionary.Count <> target.DataDictionary.Count) Then
                isEqual = False
            Else
                ' Records every source key, excluded or not, so the second loop can find keys that
                ' exist only in the target.
                Dim sourceKeyList As New List(Of Integer)

                For Each pair As KeyValuePair(Of Integer, String) In _dataDictionary
                    sourceKeyList.Add(pair.Key)
                    If cancelKeys Is Nothing OrElse Not cancelKeys.Contains(pair.Key) Then
                        If target.DataDictionary.ContainsKey(pair.Key) Then
                            If pair.Value <> target.DataDictionary(pair.Key) Then
                                isEqual = False
                                Exit For
                            End If
                        Else
                            isEqual = False
                            Exit For
                        End If
                    End If
                Next

                ' Example: source {1:"a", 2:"b"} with cancelKeys {2} equals target {1:"a", 2:"x"}.
                ' Against target {1:"a", 3:"b"} the first loop passes because key 2 is skipped,
                ' but here key 3 is not in the source list, so the result is False.
                For Each pair As KeyValuePair(Of Integer, String) In target.DataDictionary
                    If Not sourceKeyList.Contains(pair.Key) Then
                        isEqual = False
                        Exit For
                    End If
                Next
            End If
            Return isEqual
        End Function


        Public Overrides Function ToString() As String
            ' Display number and summary separated by a tab; the group at IndexOf 2 with summary
            ' "A" gives "3", a tab, then "A".
            Return Me.Number.ToString & ControlChars.Tab & Me._summary
        End Function


#Region " XML "

        ''' <summary>
        ''' The attributes go on parent itself, after the base class has written its part; Status is
        ''' stored as the enum's integer value and Editable as True or False text.
        ''' </summary>
        Public Overloads Overrides Sub AppendXml(ByVal parent As System.Xml.XmlElement)
            MyBase.AppendXml(parent)

            Belsara.Utilitys.XmlTools.AppendAttribute(parent, "Summary", _summary)
            Belsara.Utilitys.XmlTools.AppendAttribute(parent, "Status", CInt(Me._status).ToString())
            Belsara.Utilitys.XmlTools.AppendAttribute(parent, "Editable", _editable.ToString())
        End Sub
        Public Overloads Overrides Sub LoadXml(ByVal parent As System.Xml.XmlElement)
            MyBase.LoadXml(parent)

            _summary = Belsara.Utilitys.XmlTools.GetAttributeValue(parent, "Summary", "")
            _status = CType(Belsara.Utilitys.XmlTools.GetAttributeValueInteger(parent, "Status"), GroupCreationTypeKeys)
            ' A stored status of 0 or None is replaced by 新規設計, which is the same value
            ' SetActiveStatus gives a group that has no owner.
            If Me._status = 0 Or Me._status = GroupCreationTypeKeys.None Then
                Me._status = GroupCreationTypeKeys.新規設計
            End If
            Dim editableText As String = Belsara.Utilitys.XmlTools.GetAttributeValue(parent, "Editable", "")
            ' A missing or empty Editable attribute, or text that Boolean.TryParse rejects, leaves
            ' the group editable; TryParse writes False into _editable when it fails, so the
            ' fallback assignment is needed.
            If editableText.Length = 0 Then
                _editable = True
            Else
                If Not Boolean.TryParse(editableText, _editable) Then
                    _editable = True
                End If
            End If
        End Sub

#End Region

    End Class
End Namespace
