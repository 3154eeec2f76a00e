Option Strict On

Imports System.ComponentModel

''' <summary>
''' Serializable value type wrapping one Integer; the default value holds 0.
''' </summary>
<Serializable()> _
Public Structure IntKey
    Implements IComparable(Of IntKey)

    Private _value As Integer

    ''' <summary> 生成時に値を設定するコンストラクタ </summary>
    Public Sub New(ByVal value As Integer)
        _value = value
    End Sub

    ''' <summary> 生成時に値を設定するコンストラクタ </summary>
    Public Sub New(ByVal value As String)
        ' Null, empty and unparsable text all leave 0, since TryParse writes 0 on failure:
        ' "12" gives 12, "abc" gives 0.
        _value = 0
        If value Is Nothing OrElse value.Length = 0 Then Exit Sub
        Integer.TryParse(value, _value)
    End Sub

    ''' <summary> コピーコンストラクタ </summary>
    Public Sub New(ByVal key As IntKey)
        _value = key._value
    End Sub

    ''' <summary> 値を取得します </summary>
    Public ReadOnly Property Value As Integer
        Get
            Return _value
        End Get
    End Property

    ''' <summary> 指定されたオブジェクトが、現在のオブジェクトと等しいかどうかを示す値を返します。 </summary>
    ''' <param name="obj">別の Object</param>
    Public Overrides Function Equals(ByVal obj As Object) As Boolean
        ' Another IntKey compares by value; any other object goes to Integer.Equals, so New
        ' IntKey(5).Equals(5) is True.
        If TypeOf obj Is IntKey Then Return _value = DirectCast(obj, IntKey)._value
        Return _value.Equals(obj)
    End Function

    ''' <summary> 値を文字列で返します </summary>
    Public Overrides Function ToString() As String
        Return _value.ToString()
    End Function

    ''' <summary> この 2 つの Int32 の値が等しいかどうかを判断します。 </summary>
    ''' <returns>value1 が value2 と同じ場合は true。それ以外の場合は false。</returns>
    ''' <param name="value1">比較する最初の Int32</param>
    ''' <param name="value2">比較する 2 つ目の Int32</param>
    Public Shared Operator =(ByVal value1 As IntKey, ByVal value2 As IntKey) As Boolean
        Return value1.Value = value2.Value
    End Operator

    ''' <summary> この 2 つの Int32 の値が等しくないかどうかを判断します。 </summary>
    ''' <returns>value1 が value2 と同じでない場合は true。それ以外の場合は false。</returns>
    ''' <param name="value1">比較する最初の Int32</param>
    ''' <param name="value2">比較する 2 つ目の Int32</param>
    Public Shared Operator <>(ByVal value1 As IntKey, ByVal value2 As IntKey) As Boolean
        Return value1.Value <> value2.Value
    End Operator

    ''' <summary> 2 つのオブジェクトを比較し、相対値を示す整数を返します。 </summary>
    Public Function CompareTo(ByVal other As IntKey) As Integer _
    Implements IComparable(Of IntKey).CompareTo
        ' Orders by the wrapped value only, returning exactly -1, 0 or 1.
        Dim result As Integer = 0

        If _value < other._value Then
            result = -1
        ElseIf _value > other._value Then
            result = 1
        End If

        Return result
    End Function

End Structure
