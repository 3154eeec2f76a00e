' Keeps track of which integer keys are in use by storing them as a list of inclusive ranges, so a
' run such as 1 to 500 costs one entry. Add and Remove keep the list sorted by BeginValue, with no
' two ranges overlapping or touching. They do this by merging, extending, shrinking or splitting
' entries as keys come and go. Create relies on that ordering: it returns the minimum key or, when
' that key is taken, the key just past the range that holds it, and records it through Add. Clear
' frees every key at once.
Imports System.Diagnostics
Imports System.Collections.Generic

''' <summary>
''' IntKey キーを生成するためのサーバー
''' </summary>
Public Class IntKeyServer

    ''' <summary>
    ''' キー範囲を管理するためのクラスです
    ''' </summary>
    Private Class KeyRange
        Implements IComparable(Of KeyRange)

        ''' <summary>
        ''' Bounds are inclusive and public. Add and Remove change them in place, and because
        ''' KeyRange is a class this updates the entry held in the list.
        ''' </summary>
        Public BeginValue As Integer = 0
        Public EndValue As Integer = 0

        ''' <summary> 一つの値からキーを生成する </summary>
        Public Sub New(ByVal key As IntKey)
            BeginValue = key.Value
            EndValue = key.Value
        End Sub

        ''' <summary> 範囲を指定してキーを生成する </summary>
        Public Sub New(ByVal startValue As Integer, ByVal endValue As Integer)
            BeginValue = startValue
            Me.EndValue = endValue
        End Sub

        ''' <summary> 指定された キー がこの範囲に含まれるかどうか調べます </summary>
        Public Function Contains(ByVal key As IntKey) As Boolean
            If key.Value < BeginValue OrElse key.Value > EndValue Then
                Return False
            End If
            Return True
        End Function

        ''' <summary> 2 つのオブジェクトを比較し、相対値を示す整数を返します。 </summary>
        Public Function CompareTo(ByVal other As KeyRange) As Integer Implements IComparable(Of KeyRange).CompareTo
            ' Orders by BeginValue alone. EndValue plays no part, so two ranges with the same
            ' start compare equal.
            Dim result As Integer = 0

            If BeginValue < other.BeginValue Then
                result = -1
            ElseIf BeginValue > other.BeginValue Then
                result = 1
            End If

            Return result
        End Function

        Public Overrides Function ToString() As String
            Return BeginValue.ToString() + ", " + EndValue.ToString()
        End Function
    End Class

    ''' <summary> キー範囲リスト </summary>
    Private _keyRengeList As New List(Of KeyRange)

    ''' <summary> 一番小さい値 </summary>
    Private _minimumKey As IntKey = New IntKey(1)

    ''' <summary>
    ''' デフォルトコンストラクタです
    ''' </summary>
    Public Sub New()

    End Sub

    ''' <summary>
    ''' 初期化時に最小値を設定するコンストラクタです
    ''' </summary>
    Public Sub New(ByVal minimumValue As Integer)
        ' Create never returns a key below this value, but Add and Contains still accept smaller
        ' keys.
        _minimumKey = New IntKey(minimumValue)
    End Sub

    ''' <summary> 有効なキーの最小値を取得します </summary>
    Public ReadOnly Property MinimumKey() As IntKey
        Get
            Return _minimumKey
        End Get
    End Property

    ''' <summary> 全てのキーを解放します </summary>
    Public Sub Clear()
        _keyRengeList.Clear()
    End Sub

    ''' <summary> 指定された キーが使用中であるかどうかを調べます </summary>
    Public Function Contains(ByVal key As IntKey) As Boolean
        Return (GetKeyRangeIndex(key) >= 0)
    End Function

    ''' <summary> 指定されたキーを含むキー範囲の位置を返します </summary>
    Protected Function GetKeyRangeIndex(ByVal key As IntKey) As Integer
        Dim result As Integer = -1

        ' Linear scan that keeps the last match. While ranges do not overlap at most one can
        ' match, so -1 means the key is free.
        For index As Integer = 0 To _keyRengeList.Count - 1
            If _keyRengeList(index).Contains(key) Then
                result = index
            End If
        Next

        Return result
    End Function

    ''' <summary> 新しい キー を生成します </summary>
    Public Function Create() As IntKey
        ' With no ranges the minimum is returned. Otherwise, if the minimum is in use, the
        ' key just after the range holding it is used: [1,3],[7,9] gives 4 and the
        ' first range becomes [1,4]; [1,5],[7,9] gives 6 and merges into [1,9].
        Dim newKey As IntKey = _minimumKey
        If _keyRengeList.Count <> 0 Then
            ' While Add keeps the ranges sorted and apart, EndValue + 1 of the range holding the
            ' minimum is free, so no later range in the loop matches it again.
            For Each range As KeyRange In _keyRengeList
                If range.Contains(newKey) Then
                    newKey = New IntKey(range.EndValue + 1)
                End If
            Next
        End If
        Add(newKey)
        Return newKey
    End Function

    ''' <summary> 使用中の キー に設定します </summary>
    Public Sub Add(ByVal key As IntKey)
        If _keyRengeList.Count = 0 Then
            _keyRengeList.Add(New KeyRange(key))
            Return
        End If

        ' Adding a key that is already in use changes nothing.
        If GetKeyRangeIndex(key) >= 0 Then
            Return
        End If

        Dim index As Integer = 0
        Dim keyRange As KeyRange = Nothing
        ' Finds the first range that starts above the key. Since the key is in no range, it lies
        ' in the gap just before that range. If no range starts above it, the loop leaves index
        ' equal to Count.
        For index = 0 To _keyRengeList.Count - 1
            keyRange = _keyRengeList(index)
            If key.Value < keyRange.BeginValue Then
                Exit For
            End If
        Next

        ' With [1,3],[7,9]: key 6 moves the second range to [6,9], key 5 inserts [5,5] at index 1,
        ' and key 4 extends the first range to [1,4]. With [1,3],[5,9], key 4 joins both ranges
        ' into [1,9].
        If index < _keyRengeList.Count Then
            If keyRange.BeginValue - 1 = key.Value Then
                If index > 0 AndAlso _keyRengeList(index - 1).EndValue + 1 = key.Value Then
                    _keyRengeList(index - 1).EndValue = keyRange.EndValue
                    _keyRengeList.RemoveAt(index)
                Else
                    keyRange.BeginValue = key.Value
                End If
            Else
                If index > 0 AndAlso _keyRengeList(index - 1).EndValue + 1 = key.Value Then
                    _keyRengeList(index - 1).EndValue = key.Value
                Else
                    _keyRengeList.Insert(index, New KeyRange(key))
                End If
            End If
        Else
            ' The key lies above every range. keyRange still refers to the last range because the
            ' loop ran to its end.
            If _keyRengeList(_keyRengeList.Count - 1).EndValue + 1 = key.Value Then
                keyRange.EndValue = key.Value
            Else
                _keyRengeList.Add(New KeyRange(key))
            End If
        End If
    End Sub

    ''' <summary> 利用中の キー を解放する </summary>
    Public Sub Remove(ByVal key As IntKey)
        Dim index As Integer = GetKeyRangeIndex(key)
        If index < 0 Then
            Return
        End If

        Dim keyRange As KeyRange = _keyRengeList(index)

        ' Removing a key at an edge shrinks the range, and removing a lone key drops the range.
        ' Removing an inner key splits it: removing 5 from [3,8] leaves [3,4] and [6,8].
        If keyRange.BeginValue = key.Value Then
            If keyRange.EndValue = key.Value Then
                _keyRengeList.RemoveAt(index)
            Else
                keyRange.BeginValue = key.Value + 1
            End If
        ElseIf keyRange.EndValue = key.Value Then
            keyRange.EndValue = key.Value - 1
        Else
            _keyRengeList.Insert((index + 1), _
                New KeyRange((key.Value + 1), keyRange.EndValue))
            keyRange.EndValue = key.Value - 1
        End If
    End Sub

    ''' <summary>
    ''' Writes each range as "begin, end" to the debug output, followed by the number of ranges.
    ''' </summary>
    Public Sub DebugListPrint()
        For Each key As KeyRange In _keyRengeList
            Debug.Print(key.ToString())
        Next
        Debug.Print("count = " & _keyRengeList.Count.ToString())
    End Sub
End Class
