' Describes a rectangular block of cells with inclusive corners (Col, Row) and (Col2, Row2), plus
' a Visible flag and an optional WPF Rectangle. LoadXml and WriteXml round-trip only the four
' corner values; Rect and Visible are not stored.
Imports System.Xml
Public Class MaskRange
    Public Rect As System.Windows.Shapes.Rectangle = Nothing
    Public Visible As Boolean = False
    Public Col As Integer = 0
    Public Col2 As Integer = 0
    Public Row As Integer = 0
    Public Row2 As Integer = 0

    Public ReadOnly Property ColCount As Integer
        Get
            ' Inclusive count: Col 2 and Col2 4 give 3. A Col2 below Col gives zero or less, and
            ' RowCount works the same way.
            Return Me.Col2 - Me.Col + 1
        End Get
    End Property
    Public ReadOnly Property RowCount As Integer
        Get
            Return Me.Row2 - Me.Row + 1
        End Get
    End Property

    Public Sub LoadXml(ByVal parent As XmlElement)

        Me.Col = Belsara.Utilitys.XmlTools.GetAttributeValueInteger(parent, "Col")
        Me.Row = Belsara.Utilitys.XmlTools.GetAttributeValueInteger(parent, "Row")
        Me.Col2 = Belsara.Utilitys.XmlTools.GetAttributeValueInteger(parent, "Col2")
        Me.Row2 = Belsara.Utilitys.XmlTools.GetAttributeValueInteger(parent, "Row2")

    End Sub

    Public Sub WriteXml(ByVal writer As System.Xml.XmlWriter, ByVal args As ExcelLayoutManager.XmlIOArgs)
        Belsara.Utilitys.XmlTools.WriteAttribute(writer, "Col", Me.Col.ToString)
        Belsara.Utilitys.XmlTools.WriteAttribute(writer, "Row", Me.Row.ToString)
        Belsara.Utilitys.XmlTools.WriteAttribute(writer, "Col2", Me.Col2.ToString)
        Belsara.Utilitys.XmlTools.WriteAttribute(writer, "Row2", Me.Row2.ToString)
    End Sub

End Class
