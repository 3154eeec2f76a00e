Imports System.Text

Namespace WELDATIA

''' <summary>
''' Shared constants and small text helpers of the program.
''' </summary>
Public NotInheritable Class WELDATIAConstants

    ''' <summary>
    ''' The application season. The persons pages name their seasons by the rule edition they were
    ''' written for; each of those names is the season MainWindow.Season returns for it.
    ''' </summary>
    Public Enum Season
        BELS申請 = 1
        BELS変更申請 = 2
        Kakunin180130 = BELS申請
        H30_SEASON = BELS変更申請
        令和3年度以降新築 = BELS申請
        令和7年度以降新築 = BELS変更申請
    End Enum

    ''' <summary>
    ''' The number of digits of a design receipt number.
    ''' </summary>
    Public Const DesignReceiptNumberLength As Integer = 8

    Public Shared ReadOnly MainToolStripBackColor As Color = Color.FromArgb(220, 230, 242)

    Private Shared ReadOnly ShiftJis As Encoding = Encoding.GetEncoding(932)

    Private Sub New()
    End Sub

    ''' <summary>
    ''' The length of a text in bytes, as Shift_JIS counts them (a full-width character is 2).
    ''' </summary>
    Public Shared Function LenB(ByVal text As String) As Integer
        If text Is Nothing Then Return 0
        Return ShiftJis.GetByteCount(text)
    End Function

    ''' <summary>
    ''' Cuts a text to at most the given number of bytes, never in the middle of a character.
    ''' </summary>
    Public Shared Function ByteCutString(ByVal text As String, ByVal byteCount As Integer) As String
        If text Is Nothing Then Return ""
        Dim result As New StringBuilder()
        Dim count As Integer = 0
        For Each c As Char In text
            Dim size = ShiftJis.GetByteCount(c.ToString())
            If count + size > byteCount Then Exit For
            result.Append(c)
            count += size
        Next
        Return result.ToString()
    End Function

    ''' <summary>
    ''' The Format() pattern of a date: the Japanese era when isWareki, else the Western year.
    ''' </summary>
    Public Shared Function CalenderFormatString(ByVal isWareki As Boolean) As String
        If isWareki Then
            Return "ggy年M月d日"
        Else
            Return "yyyy/MM/dd"
        End If
    End Function

    ''' <summary>
    ''' Converts the structure of another tool's file to the structure names of this program
    ''' (FixedDatas.ConstructionDetailTypes): a code (ConstructionDetailTypeKeys, 木造 = 1 to
    ''' 鉄骨鉄筋コンクリート造 = 4), an abbreviation (W, RC, S, SRC) or a name, in full or half width. Any
    ''' other text is kept as it is (the page matches a text holding "２" and "４" itself).
    ''' </summary>
    Public Shared Function ImportStructureConvert(ByVal value As String) As String
        If value Is Nothing Then Return ""
        Dim text = value.Trim().Normalize(NormalizationForm.FormKC).ToUpper()
        Dim code As Integer
        If Integer.TryParse(text, code) AndAlso code > 0 Then
            Dim item = Belsara.FixedDataObjects.FixedDatas.ConstructionDetailTypes.TryItem(code)
            If item IsNot Nothing Then Return item.Text
        End If
        Select Case text
            Case "W", "W造", "木", "木造"
                Return "木造"
            Case "RC", "RC造", "鉄筋コンクリート造"
                Return "鉄筋コンクリート造"
            Case "S", "S造", "鉄骨造"
                Return "鉄骨造"
            Case "SRC", "SRC造", "鉄骨鉄筋コンクリート造"
                Return "鉄骨鉄筋コンクリート造"
        End Select
        Return value
    End Function

    ''' <summary>
    ''' Adds every node below nodes to items, depth first. With clearItems the list is emptied first.
    ''' </summary>
    Public Shared Sub GetAllTreeViewItems(ByVal nodes As TreeNodeCollection, ByVal items As List(Of TreeNode), ByVal clearItems As Boolean)
        If clearItems Then items.Clear()
        For Each node As TreeNode In nodes
            items.Add(node)
            GetAllTreeViewItems(node.Nodes, items, False)
        Next
    End Sub

    ''' <summary>
    ''' The index of the first external character (private use area, U+E000 to U+F8FF) in the text,
    ''' or -1 when there is none.
    ''' </summary>
    Public Shared Function InstrExternalStr(ByVal text As String) As Integer
        If text Is Nothing Then Return -1
        For i As Integer = 0 To text.Length - 1
            Dim code = AscW(text(i))
            If code >= &HE000 AndAlso code <= &HF8FF Then Return i
        Next
        Return -1
    End Function

    ''' <summary>
    ''' Makes a text usable as an XML element name: characters a name may not hold become "_", and
    ''' a name that may not start with its first character gets a leading "_".
    ''' </summary>
    Public Shared Function CheckXmlElementNameText(ByVal text As String) As String
        If String.IsNullOrEmpty(text) Then Return "_"
        Dim result As New StringBuilder()
        For Each c As Char In text
            If Xml.XmlConvert.IsNCNameChar(c) Then
                result.Append(c)
            Else
                result.Append("_"c)
            End If
        Next
        If Not Xml.XmlConvert.IsStartNCNameChar(result(0)) Then result.Insert(0, "_"c)
        Return result.ToString()
    End Function

End Class

End Namespace
