' Models one mask condition: a data value, picked out by DataKey, is compared with each entry of
' Values using one operator. The per-value results are then merged with ValuesLogicCondition.
' IsFulFill does the comparison as decimals, strings or booleans according to ConditionType.
' LogicCondition is not used here; MaskRangeGroup reads it to combine several conditions. LoadXml
' and WriteXml round-trip the settings and Values but not DataValue, which has to be set
' afterwards, for example by MaskRangeGroup.RefreshData.
Imports System.Xml

''' <summary>
''' MaskRangeGroup.IsFulFill handles None the same way as OR.
''' </summary>
Public Enum LogicConditions
    None = -1
    [AND] = 1
    [OR] = 2
End Enum

''' <summary>
''' The data value is on the left of each comparison and the listed value on the right, so
''' grater_than means data &gt; value.
''' </summary>
Public Enum MaskConditionOperators
    None = -1
    equal = 1                   '等しい
    not_equal = 2               '等しくない
    less_than = 3               '小さい
    grater_than = 4             '大きい
    less_than_or_equal = 5      '小さい　または等しい
    grater_than_or_equal = 6    '大きい　または等しい
End Enum

Public Enum MaskConditionTypes
    None = -1
    Type_Numeric = 1    '数量
    Type_String = 2     '文字列
    Type_Boolean = 3    '真偽値
End Enum

Public Class MaskCondition

    ''' <summary>すべての条件が検査いたときの適用条件</summary>
    Public Property LogicCondition As LogicConditions
    Public Property ConditionType As MaskConditionTypes
    Public Property DataKey As Integer
    Public Property DataValue As Object
    Public Property ConditionOperator As MaskConditionOperators
    ''' <summary>
    ''' Values loaded from XML are strings, so IsFulFill converts each one through ToString or CStr
    ''' before comparing.
    ''' </summary>
    Public Values As List(Of Object)
    ''' <summary>
    ''' Merges the per-value results. With None only the first value's result counts, because later
    ''' results are neither ANDed nor ORed in.
    ''' </summary>
    Public ValuesLogicCondition As LogicConditions
    Public ReadOnly Property IsFulFill As Boolean
        Get
            ' Stays False when DataValue is Nothing or cannot be parsed, when Values is empty, or
            ' when ConditionType is None.
            Dim result As Boolean = False

            Select Case Me.ConditionType

                Case MaskConditionTypes.Type_Numeric

                    '--------------------------------
                    ' 基準値
                    '--------------------------------
                    Dim BaseValueDecimal As Decimal = 0
                    If Me.DataValue Is Nothing Then Exit Select
                    ' Decimal.TryParse uses the current culture's number format. A DataValue of
                    ' "5" parses, while non-numeric text makes the whole condition False.
                    If Not Decimal.TryParse(DataValue.ToString, BaseValueDecimal) Then Exit Select

                    '--------------------------------
                    ' 比較条件
                    '--------------------------------
                    Dim TragetValueDecimal As Decimal = 0
                    Dim isFirstValue As Boolean = True

                    For Each value In Values

                        Dim compResult As Boolean = False

                        '判定
                        If Decimal.TryParse(value.ToString, TragetValueDecimal) Then
                            Select Case Me.ConditionOperator
                                Case MaskConditionOperators.equal
                                    compResult = BaseValueDecimal = TragetValueDecimal
                                Case MaskConditionOperators.not_equal
                                    compResult = BaseValueDecimal <> TragetValueDecimal
                                Case MaskConditionOperators.less_than
                                    compResult = BaseValueDecimal < TragetValueDecimal
                                Case MaskConditionOperators.grater_than
                                    compResult = BaseValueDecimal > TragetValueDecimal
                                Case MaskConditionOperators.less_than_or_equal
                                    compResult = BaseValueDecimal <= TragetValueDecimal
                                Case MaskConditionOperators.grater_than_or_equal
                                    compResult = BaseValueDecimal >= TragetValueDecimal
                            End Select
                        End If

                        '比較結果のマージ
                        If isFirstValue Then
                            result = compResult
                            isFirstValue = False
                        Else
                            If Me.ValuesLogicCondition = ExcelElements.LogicConditions.AND Then
                                result = result And compResult
                            ElseIf Me.ValuesLogicCondition = ExcelElements.LogicConditions.OR Then
                                result = result Or compResult
                            End If
                        End If
                    Next

                Case MaskConditionTypes.Type_String
                    '--------------------------------
                    ' 基準値
                    '--------------------------------
                    If Me.DataValue Is Nothing Then Exit Select
                    Dim BaseValueString As String = Me.DataValue.ToString
                    Dim TragetValueString As String = ""
                    Dim isFirstValue As Boolean = True

                    For Each value In Values

                        Dim compResult As Boolean = False

                        TragetValueString = value.ToString

                        '判定
                        Select Case Me.ConditionOperator
                            Case MaskConditionOperators.equal
                                compResult = BaseValueString = TragetValueString
                            Case MaskConditionOperators.not_equal
                                compResult = BaseValueString <> TragetValueString
                            Case Else
                                Throw New ApplicationException( _
                                    "DataKey=" + DataKey.ToString + " 不正な演算子指定です")
                        End Select

                        '比較結果のマージ
                        If isFirstValue Then
                            result = compResult
                            isFirstValue = False
                        Else
                            If Me.ValuesLogicCondition = ExcelElements.LogicConditions.AND Then
                                result = result And compResult
                            ElseIf Me.ValuesLogicCondition = ExcelElements.LogicConditions.OR Then
                                result = result Or compResult
                            End If
                        End If
                    Next

                Case MaskConditionTypes.Type_Boolean
                    If Me.DataValue Is Nothing Then Exit Select
                    Dim BaseValueBool As Boolean = False
                    Dim TragetValueBool As Boolean = False
                    Dim isFirstValue As Boolean = True

                    Dim BaseValueString As String = Me.DataValue.ToString
                    ' An empty DataValue counts as False, which matches the False that
                    ' MaskRangeGroup.ResetData stores.
                    If BaseValueString.ToString.Length = 0 Then BaseValueString = False.ToString
                    '変換不能な場合
                    If Not Boolean.TryParse(BaseValueString, BaseValueBool) Then Exit Select

                    For Each value In Values

                        Dim compResult As Boolean = False

                        '変換不能な場合、いったん無視
                        If Not Boolean.TryParse(CStr(value), TragetValueBool) Then
                            Continue For
                        End If

                        '判定
                        Select Case Me.ConditionOperator
                            Case MaskConditionOperators.equal
                                compResult = BaseValueBool = TragetValueBool
                            Case MaskConditionOperators.not_equal
                                compResult = Not (BaseValueBool = TragetValueBool)
                            Case Else
                                Throw New ApplicationException( _
                                    "DataKey=" + DataKey.ToString + " 不正な演算子指定です")
                        End Select

                        '比較結果のマージ
                        If isFirstValue Then
                            result = compResult
                            isFirstValue = False
                        Else
                            If Me.ValuesLogicCondition = ExcelElements.LogicConditions.AND Then
                                result = result And compResult
                            ElseIf Me.ValuesLogicCondition = ExcelElements.LogicConditions.OR Then
                                result = result Or compResult
                            End If
                        End If
                    Next

            End Select

            Return result
        End Get
    End Property
    ''' <summary>
    ''' Every setting starts at None, 0 or Nothing, and Values ends up as an empty list, so LoadXml
    ''' and IsFulFill can iterate it at once.
    ''' </summary>
    Public Sub New()
        Me.LogicCondition = LogicConditions.None
        Me.ConditionType = MaskConditionTypes.None
        Me.DataKey = 0
        Me.DataValue = Nothing
        Me.ConditionOperator = MaskConditionOperators.None
        Me.Values = Nothing
        Me.ValuesLogicCondition = ExcelElements.LogicConditions.None

        Me.Values = New List(Of Object)
    End Sub

    Public Sub LoadXml(ByVal parent As XmlElement)
        Me.LogicCondition = CType(Belsara.Utilitys.XmlTools.GetAttributeValueInteger(parent, "LogicCondition"), ExcelElements.LogicConditions)
        Me.ConditionType = CType(Belsara.Utilitys.XmlTools.GetAttributeValueInteger(parent, "ConditionType"), MaskConditionTypes)
        Me.DataKey = Belsara.Utilitys.XmlTools.GetAttributeValueInteger(parent, "DataKey")
        ' DataValue is not stored in the XML. It is reset to 0 here and must be filled later, for
        ' example by MaskRangeGroup.RefreshData.
        Me.DataValue = 0
        Me.ConditionOperator = CType(Belsara.Utilitys.XmlTools.GetAttributeValueInteger(parent, "ConditionOperator"), ExcelElements.MaskConditionOperators)
        Me.ValuesLogicCondition = CType(Belsara.Utilitys.XmlTools.GetAttributeValueInteger(parent, "ValuesLogicCondition"), ExcelElements.LogicConditions)

        '値を一旦クリア
        Me.Values.Clear()

        ' Only the first Values child is read, and each Value element inside it adds its Value
        ' attribute as a string.
        For Each child As XmlElement In parent.ChildNodes
            If child.Name = "Values" Then
                For Each value As XmlElement In child.ChildNodes
                    If value.Name = "Value" Then
                        Me.Values.Add(Belsara.Utilitys.XmlTools.GetAttributeValueString(value, "Value"))
                    End If
                Next
                Exit For
            End If
        Next

    End Sub

    Public Sub WriteXml(ByVal writer As System.Xml.XmlWriter, ByVal args As ExcelLayoutManager.XmlIOArgs)
        ' Writes attributes onto the element the caller has opened, before the Values child,
        ' because XmlWriter takes attributes only before content. Enums are written as integer
        ' codes, which LoadXml casts back.
        Belsara.Utilitys.XmlTools.WriteAttribute(writer, "LogicCondition", CInt(Me.LogicCondition).ToString)
        Belsara.Utilitys.XmlTools.WriteAttribute(writer, "ConditionType", CInt(Me.ConditionType).ToString)
        Belsara.Utilitys.XmlTools.WriteAttribute(writer, "DataKey", Me.DataKey.ToString)
        Belsara.Utilitys.XmlTools.WriteAttribute(writer, "ConditionOperator", CInt(Me.ConditionOperator).ToString)
        Belsara.Utilitys.XmlTools.WriteAttribute(writer, "ValuesLogicCondition", CInt(Me.ValuesLogicCondition).ToString)
        '値
        writer.WriteStartElement("Values")
        For Each value In Me.Values
            writer.WriteStartElement("Value")
            Belsara.Utilitys.XmlTools.WriteAttribute(writer, "Value", value.ToString)
            writer.WriteEndElement()
        Next
        writer.WriteEndElement()
    End Sub
End Class
