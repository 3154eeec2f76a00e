' Ties a list of mask conditions to the cell ranges they govern. Callers feed data in through
' RefreshData, or clear it with ResetData, and then read IsFulFill, which combines every
' condition's result. Setting Visible passes the flag down to each range. LoadXml and WriteXml
' nest the items under Conditions and Ranges elements, with each condition or range writing its
' own attributes onto an Item element.
Imports System.Xml

Public Class MaskRangeGroup
    Implements IDisposable

    Protected _conditions As List(Of MaskCondition)
    ''' <summary>
    ''' The XML methods neither read nor write RangeGroupKey; only GroupKey is stored.
    ''' </summary>
    Public RangeGroupKey As Integer
    Public GroupKey As Integer
    Protected _visible As Boolean = False
    Protected _ranges As List(Of MaskRange) = Nothing

    Public ReadOnly Property Conditions As List(Of MaskCondition)
        Get
            Return _conditions
        End Get
    End Property

    ''' <summary> 条件の充足 </summary>
    Public ReadOnly Property IsFulFill As Boolean
        Get
            ' Conditions are folded left to right from False, with no precedence: [True (OR),
            ' False (AND), True (OR)] gives ((False Or True) And False) Or True, which is True. An
            ' AND on the first condition gives False at that step, and an empty list gives False.
            Dim result As Boolean = False
            ' 論理式計算
            For Each item As MaskCondition In _conditions
                If item.LogicCondition = LogicConditions.None OrElse item.LogicCondition = LogicConditions.OR Then
                    ' And and Or do not short-circuit, so every condition's IsFulFill runs,
                    ' including any that throw for a disallowed string or Boolean operator.
                    result = result Or item.IsFulFill
                Else
                    ' ANDの場合の処理
                    result = result And item.IsFulFill
                End If
            Next

            Return result
        End Get

    End Property

    ''' <summary> 表示非表示ステータス </summary>
    Public Property Visible As Boolean
        Get
            Return _visible
        End Get
        Set(value As Boolean)
            ' The new value is pushed to every range before it is stored. The getter reports only
            ' the stored flag, not the ranges' own flags.
            For Each range As MaskRange In Me._ranges
                range.Visible = value
            Next
            _visible = value
        End Set
    End Property

    Public ReadOnly Property Ranges As List(Of MaskRange)
        Get
            Return _ranges
        End Get
    End Property

    Public Sub New()
        Me._conditions = New List(Of MaskCondition)
        Me._ranges = New List(Of MaskRange)
    End Sub

    ''' <summary>
    ''' データを更新する
    ''' </summary>
    Public Sub RefreshData(dataDictionary As Dictionary(Of Integer, String), Optional ByVal isPrimary As Boolean = True)
        For Each condition As MaskCondition In _conditions
            ' The dictionary is keyed by DataKey and holds strings, which IsFulFill then parses
            ' according to each condition's type.
            If dataDictionary.ContainsKey(condition.DataKey) Then
                condition.DataValue = dataDictionary(condition.DataKey)
            Else
                '見つからなかった場合、初期状態に戻す（代表でない場合は何もしない）
                If isPrimary Then
                    Select Case condition.ConditionType

                        ' These defaults match ResetData. In IsFulFill, 0, "" and False all parse,
                        ' while Nothing makes the condition False.
                        Case MaskConditionTypes.Type_Numeric
                            condition.DataValue = 0
                        Case MaskConditionTypes.Type_String
                            condition.DataValue = ""
                        Case MaskConditionTypes.Type_Boolean
                            condition.DataValue = False
                        Case Else
                            condition.DataValue = Nothing

                    End Select
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' データを初期状態に戻す
    ''' </summary>
    Public Sub ResetData()
        ' Uses the same defaults as the primary branch of RefreshData, so both leave conditions in
        ' the same starting state.
        For Each condition As MaskCondition In _conditions
            Select Case condition.ConditionType
                Case MaskConditionTypes.Type_Numeric
                    condition.DataValue = 0
                Case MaskConditionTypes.Type_String
                    condition.DataValue = ""
                Case MaskConditionTypes.Type_Boolean
                    condition.DataValue = False
                Case Else
                    condition.DataValue = Nothing
            End Select
        Next
    End Sub

    ''' <summary>XMLの読込</summary>
    Public Overridable Sub LoadXml(ByVal parent As XmlElement)

        ' New conditions and ranges are appended without clearing the lists first, so loading into
        ' a group that already has items keeps the old ones too.
        Me.GroupKey = Belsara.Utilitys.XmlTools.GetAttributeValueInteger(parent, "GroupKey")

        For Each child As XmlElement In parent.ChildNodes
            Select Case child.Name

                Case ExcelLayoutManager.XmlNodeName.Conditions
                    For Each item As XmlElement In child.ChildNodes
                        If item.Name = ExcelLayoutManager.XmlNodeName.Item Then
                            Dim newItem As New MaskCondition
                            newItem.LoadXml(item)
                            Me.Conditions.Add(newItem)
                        End If
                    Next

                Case ExcelLayoutManager.XmlNodeName.Ranges
                    For Each item As XmlElement In child.ChildNodes
                        If item.Name = ExcelLayoutManager.XmlNodeName.Item Then
                            Dim newItem As New MaskRange
                            newItem.LoadXml(item)
                            Me.Ranges.Add(newItem)
                        End If
                    Next

            End Select

        Next

    End Sub

    Public Overridable Sub WriteXml(ByVal writer As System.Xml.XmlWriter, ByVal args As ExcelLayoutManager.XmlIOArgs)
        ' GroupKey has to be written before the child elements. Each item's own WriteXml then adds
        ' its attributes to the Item element opened here.
        Belsara.Utilitys.XmlTools.WriteAttribute(writer, "GroupKey", Me.GroupKey.ToString)

        '条件
        writer.WriteStartElement(ExcelLayoutManager.XmlNodeName.Conditions)
        For Each item In Me._conditions
            writer.WriteStartElement(ExcelLayoutManager.XmlNodeName.Item)
            item.WriteXml(writer, args)
            writer.WriteEndElement()
        Next
        writer.WriteEndElement()

        '範囲
        writer.WriteStartElement(ExcelLayoutManager.XmlNodeName.Ranges)
        For Each item In Me._ranges
            writer.WriteStartElement(ExcelLayoutManager.XmlNodeName.Item)
            item.WriteXml(writer, args)
            writer.WriteEndElement()
        Next
        writer.WriteEndElement()
    End Sub

#Region "IDisposable"
    Private disposedValue As Boolean ' 重複する呼び出しを検出するには

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
            End If
        End If
        Me.disposedValue = True
    End Sub

#End Region

    Public Sub Dispose() Implements IDisposable.Dispose
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

End Class
