' Defines a check-box cell that adds a checked state, a group key and a reverse flag to CellBase.
' It carries them through Import and the XML round trip after the base class has handled its own
' members.
Imports Belsara.Utilitys

Public Class CheckBoxCell
    Inherits CellBase

    Public Sub New()
        _cellType = ExcelCellTypes.CheckBox
    End Sub

    Public Property IsChecked() As Boolean = False
    Public Property GroupKey() As Integer = 0

    Public Property IsReverse As Boolean = False

    Public Overrides Sub InitializeCell()

    End Sub

#Region "Import"
    Public Overrides Sub Import(ByVal item As CellBase)
        MyBase.Import(item)
        ' DirectCast throws if item is not a CheckBoxCell, but only after MyBase.Import has
        ' already copied the shared properties.
        Dim chk As CheckBoxCell = DirectCast(item, CheckBoxCell)
        Me.IsChecked = chk.IsChecked
        Me.GroupKey = chk.GroupKey
        Me.IsReverse = chk.IsReverse
    End Sub
#End Region

#Region "Xml入出力"
    ''' <summary>Xml入力処理</summary>
    Public Overrides Sub LoadXml(ByVal parent As System.Xml.XmlElement)
        MyBase.LoadXml(parent)
        Me.IsChecked = XmlTools.GetAttributeValueBoolean(parent, "IsChecked")
        Me.GroupKey = XmlTools.GetAttributeValueInteger(parent, "GroupKey")
        Me.IsReverse = XmlTools.GetAttributeValueBoolean(parent, "IsReverse")
    End Sub

    ''' <summary>Xml出力処理</summary>
    Public Overrides Sub WriteXml(ByVal writer As System.Xml.XmlWriter, ByVal args As ExcelLayoutManager.XmlIOArgs)
        MyBase.WriteXml(writer, args)

        ' Base attributes are written first, and these three names must match the ones LoadXml
        ' reads.
        XmlTools.WriteAttribute(writer, "IsChecked", Me.IsChecked.ToString())
        XmlTools.WriteAttribute(writer, "GroupKey", Me.GroupKey.ToString())
        XmlTools.WriteAttribute(writer, "IsReverse", Me.IsReverse.ToString())
    End Sub
#End Region

End Class
