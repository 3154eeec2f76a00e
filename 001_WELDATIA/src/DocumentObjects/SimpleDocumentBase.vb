' Base for document objects that keep their values in one flat dictionary keyed by integer item
' keys, plus description groups keyed by DescriptionGroupKeys. The Base*Value methods are the read
' and write path for item values, with integer and boolean readers built on BaseGetValue;
' GroupDocumentBase overrides them to target a group instead. AppendXml writes the values as
' Value<key> attributes on one Values child element, and LoadXml reads that element back. Import
' copies values and descriptions from another instance into new dictionaries.
Imports Belsara.FixedDataObjects
Imports WELDATIA

Namespace DocumentObjects
    ''' <summary>
    ''' グルーピングを行わないDocumentObjectインスタンスの基本クラス
    ''' </summary>
    Public MustInherit Class SimpleDocumentBase

        ''' <summary>
        ''' ヘッダー項目(キー)
        ''' </summary>
        Protected Const _keyHeader As String = "Key"
        ''' <summary>
        ''' ヘッダー項目(値)
        ''' </summary>
        Protected Const _valueHeader As String = "Value"
        ''' <summary>
        ''' ヘッダー項目(補則値)
        ''' </summary>
        Protected Const _descriptionHeader As String = "Description"

        ''' <summary>
        ''' DocumentObjectを所有するDocumentインスタンス
        ''' </summary>
        Protected _document As Document = Nothing
        ''' <summary>
        ''' 表示項目名称
        ''' </summary>
        Protected _displayItemName As String = ""
        ''' <summary>
        ''' 表示項目キー
        ''' </summary>
        Protected _displayItemKey As WorkPageKeys = WorkPageKeys.None
        ''' <summary>
        ''' データの保持。Keyに項目キー、Valueに値が代入される
        ''' </summary>
        Protected _dataDictionary As Dictionary(Of Integer, String) = Nothing

        ''' <summary>
        ''' 補則キー、記入値、その他の記載内容を保持するフィールド
        ''' </summary>
        Protected _descriptions As Dictionary(Of DescriptionGroupKeys, Dictionary(Of DescriptionItemKeys, String)) = Nothing
        ''' <summary>
        ''' The constructor registers this dictionary as the グループ1 entry of _descriptions.
        ''' </summary>
        Protected _firstDescriptionItems As Dictionary(Of DescriptionItemKeys, String) = Nothing
        Protected _useDescription As Boolean = True
        ''' <summary>
        ''' Set while printing; GroupDocumentBase checks it to hold back its ActiveGroupChanged
        ''' event.
        ''' </summary>
        Private _printingFlg As Boolean = False
        ''' <summary>
        ''' 親のDocumentインスタンスを設定し、ライブラリを利用するDocumentObjectインスタンスを初期化
        ''' </summary>
        ''' <param name="document">Documentインスタンス</param>
        Public Sub New(ByVal document As Document)
            _document = document
            _dataDictionary = New Dictionary(Of Integer, String)
            _descriptions = New Dictionary(Of DescriptionGroupKeys, Dictionary(Of DescriptionItemKeys, String))
            _firstDescriptionItems = New Dictionary(Of DescriptionItemKeys, String)
            ' Registering グループ1 here lets DescriptionGroups be called with its default key on a
            ' new object without a KeyNotFoundException.
            _descriptions.Add(DescriptionGroupKeys.グループ1, _firstDescriptionItems)
        End Sub
        ''' <summary>
        ''' Replaces each character from U+E000 to U+F8FF, the Unicode Private Use Area, with
        ''' replaceChar and keeps all other characters, so "A", U+E001, "B" with "?" gives "A?B";
        ''' replaceChar is appended whole, so it can be longer than one character.
        ''' </summary>
        Public Overridable Function ReplaceInvalidChar(ByVal target As String, ByVal replaceChar As String) As String
            Dim replacedValue As String = String.Empty
            For pos As Integer = 0 To target.Length - 1
                Select Case AscW(target.Chars(pos))
                    Case &HE000 To &HF8FF
                        replacedValue &= replaceChar

                    Case Else
                        replacedValue &= target.Chars(pos)
                End Select
            Next
            Return replacedValue
        End Function
        Public Overridable Function IsIncludedInvalidChar() As Boolean
            Dim isIncluded As Boolean = False
            ' Scans only the flat dictionary and skips empty values; a non-negative result from
            ' InstrExternalStr counts as a hit and ends the scan at the first one.
            For Each pair As KeyValuePair(Of Integer, String) In _dataDictionary
                If pair.Value.Length > 0 Then
                    If WELDATIAConstants.InstrExternalStr(pair.Value) >= 0 Then
                        isIncluded = True
                        Exit For
                    End If
                End If
            Next
            Return isIncluded
        End Function


        Public Overridable ReadOnly Property DataDictionary() As Dictionary(Of Integer, String)
            Get
                Return _dataDictionary
            End Get
        End Property


        Public Overridable Sub Clear()
            _dataDictionary.Clear()
        End Sub

        ''' <summary>
        ''' 親のドキュメントオブジェクトを取得
        ''' </summary>
        Public ReadOnly Property Document() As Document
            Get
                Return _document
            End Get
        End Property

        Public Overridable Sub Import(ByVal source As SimpleDocumentBase)
            ' Clearing first leaves exactly the source's entries afterwards.
            _dataDictionary.Clear()
            For Each pair As KeyValuePair(Of Integer, String) In source.DataDictionary
                DataDictionary.Add(pair.Key, pair.Value)
            Next

            ' Each description group gets a new inner dictionary, so this copy shares no
            ' dictionary with source.
            _descriptions.Clear()
            For Each outerItem As KeyValuePair(Of DescriptionGroupKeys, Dictionary(Of DescriptionItemKeys, String)) In source.Descriptions
                Dim descriptionGroup As New Dictionary(Of DescriptionItemKeys, String)
                _descriptions.Add(outerItem.Key, descriptionGroup)
                For Each innerItem As KeyValuePair(Of DescriptionItemKeys, String) In outerItem.Value
                    descriptionGroup.Add(innerItem.Key, innerItem.Value)
                Next
            Next
        End Sub

        ''' <summary>
        ''' 補記インスタンスを取得します。(読み取り専用インデックサ)
        ''' </summary>
        ''' <param name="key">補則キー</param>
        ''' <returns>補記キーとテキストを保持するディクショナリ</returns>
        Public ReadOnly Property DescriptionGroups(Optional ByVal key As DescriptionGroupKeys = DescriptionGroupKeys.グループ1) As Dictionary(Of DescriptionItemKeys, String)
            Get
                ' A key with no registered group throws KeyNotFoundException from the dictionary
                ' indexer.
                Return _descriptions(key)
            End Get
        End Property
        ''' <summary>
        ''' 補記情報をすべて取得(読み取り専用)
        ''' </summary>
        Public ReadOnly Property Descriptions() As Dictionary(Of DescriptionGroupKeys, Dictionary(Of DescriptionItemKeys, String))
            Get
                Return _descriptions
            End Get
        End Property
        Protected Property UseDescription() As Boolean
            Get
                Return _useDescription
            End Get
            Set(ByVal value As Boolean)
                _useDescription = value
            End Set
        End Property

        Public Property PrintingFlg() As Boolean
            Get
                Return _printingFlg
            End Get
            Set(ByVal value As Boolean)
                _printingFlg = value
            End Set
        End Property
        ''' <summary>
        ''' XMLノードから文書情報を読み込み
        ''' </summary>
        ''' <param name="parent">親となるノード</param>
        Public Overridable Sub LoadXml(ByVal parent As System.Xml.XmlElement)
            ' The loop variable is typed XmlElement, so every child node of parent must be an
            ' element; only the Values element is read.
            For Each node As Xml.XmlElement In parent.ChildNodes
                Select Case node.Name
                    Case Document.XmlNodeName.Values
                        For Each att As Xml.XmlAttribute In node.Attributes
                            ' The attribute name is "Value" followed by the item key, and the five
                            ' header characters are cut off before conversion, so "Value12"
                            ' becomes key 12. Entries are added, not assigned, and the dictionary
                            ' is not cleared first, so a key that is already present makes the
                            ' load throw.
                            Dim key As Integer = CInt(att.Name.Substring(_valueHeader.Length))
                            _dataDictionary.Add(key, att.Value)
                        Next

                End Select
            Next
        End Sub
        ''' <summary>
        ''' XMLノードに文書情報を追加
        ''' </summary>
        ''' <param name="parent">追加する親ノード</param>
        Public Overridable Sub AppendXml(ByVal parent As System.Xml.XmlElement)
            Dim useCollectionPrefix As Boolean = True
            ' Writes one Values child under parent with one attribute per entry in the form
            ' LoadXml parses, so key 12 with "abc" becomes Value12="abc".
            Dim xmlElement As System.Xml.XmlElement = Belsara.Utilitys.XmlTools.AppendElement(parent, Document.XmlNodeName.Values)
            For Each pair As KeyValuePair(Of Integer, String) In _dataDictionary
                Belsara.Utilitys.XmlTools.AppendAttribute(xmlElement, _valueHeader & pair.Key.ToString, pair.Value)
            Next
        End Sub
        ''' <summary>
        ''' 設計書に記載する項目名称を取得(読み取り)
        ''' </summary>
        Public ReadOnly Property DisplayItemName() As String
            Get
                ' Looked up in FixedDatas.DisplayItemTypes by DisplayItemKey on every read, so it
                ' follows later changes to DisplayItemKey.
                Return FixedDatas.DisplayItemTypes.Item(DisplayItemKey).Text
            End Get
        End Property
        Public Overridable ReadOnly Property XmlElementName() As String
            Get
                ' The display name is passed through CheckXmlElementNameText; derived classes can
                ' override this to give a different element name.
                Return WELDATIAConstants.CheckXmlElementNameText(Me.DisplayItemName)
            End Get
        End Property
        ''' <summary>
        ''' 設計書に記載する項目キーを取得、設定
        ''' </summary>
        Public Property DisplayItemKey() As WorkPageKeys
            Get
                Return _displayItemKey
            End Get
            Set(ByVal value As WorkPageKeys)
                _displayItemKey = value
            End Set
        End Property
        Public Overridable Function BaseGetValue(ByVal key As Integer) As String
            Dim val As String = ""
            ' A missing key yields an empty string, which the integer and boolean readers below
            ' turn into their defaults.
            If Not _dataDictionary.TryGetValue(key, val) Then
                val = ""
            End If
            Return val
        End Function

        Public Overridable Function BaseGetIntValue(ByVal key As Integer) As Integer
            Dim val As Integer = 0
            ' A missing key, or text that is not a whole number, gives 0: "12" gives 12 and "1.5"
            ' gives 0.
            Integer.TryParse(BaseGetValue(key), val)
            Return val
        End Function

        Public Overridable Function BaseGetBoolValue(ByVal key As Integer) As Boolean
            Dim val As Boolean = False
            ' Boolean.TryParse accepts True or False in any letter case, with surrounding white
            ' space; anything else, including "1", gives False.
            Boolean.TryParse(BaseGetValue(key), val)
            Return val
        End Function

        Public Overridable Function BaseTryGetValue(ByVal key As Integer, ByRef value As String) As Boolean
            Return _dataDictionary.TryGetValue(key, value)
        End Function

        Public Overridable Sub BaseSetValue(ByVal key As Integer, ByVal value As String)
            ' Stores the value as given, empty strings included, and overwrites an existing entry;
            ' GroupDocumentBase's version removes the key for an empty value instead.
            Dim targetDic As Dictionary(Of Integer, String) = _dataDictionary
            If targetDic.ContainsKey(key) Then
                targetDic(key) = value
            Else
                targetDic.Add(key, value)
            End If
            targetDic = Nothing
        End Sub

        Public Overridable Sub BaseRemoveValue(ByVal key As Integer)
            Dim targetDic As Dictionary(Of Integer, String) = _dataDictionary
            If targetDic.ContainsKey(key) Then
                targetDic.Remove(key)
            End If
            targetDic = Nothing
        End Sub

    End Class
End Namespace
