' Defines a combo-box cell that adds an editable flag, a reverse flag and a list of item strings
' to CellBase. Import copies the list entry by entry. WriteXml saves the list as an Items element
' with one Item child per string, and LoadXml reads it back.
Imports Belsara.Utilitys

Public Class ComboBoxCell
    Inherits CellBase

    ''' <summary>コンボボックスクラス</summary>
    Public Sub New()
        _cellType = ExcelCellTypes.ComboBox
        ' This line is needed even though InitializeCell also creates the list. That override runs
        ' inside the base constructor, and the _items field initializer then resets _items to
        ' Nothing before this body runs.
        _items = New List(Of String)
    End Sub

    Public Property Editable() As Boolean = False

    Protected _items As List(Of String) = Nothing
    Public ReadOnly Property Items() As List(Of String)
        Get
            Return _items
        End Get
    End Property

    Public Property IsReverse As Boolean = False

    Public Overrides Sub InitializeCell()
        _items = New List(Of String)
    End Sub

#Region "Import"
    Public Overrides Sub Import(ByVal item As CellBase)
        MyBase.Import(item)
        Dim cells As ComboBoxCell = DirectCast(item, ComboBoxCell)
        Editable = cells.Editable
        ' Copies the strings into this cell's own list, so the two cells do not share one list.
        Me.Items.Clear()
        For Each itm As String In cells.Items
            Me.Items.Add(itm)
        Next
        IsReverse = cells.IsReverse
    End Sub
#End Region

#Region "Xml入出力"
    ''' <summary>Xml入力処理</summary>
    Public Overrides Sub LoadXml(ByVal parent As System.Xml.XmlElement)
        MyBase.LoadXml(parent)
        Me.Editable = XmlTools.GetAttributeValueBoolean(parent, "Editable")
        IsReverse = XmlTools.GetAttributeValueBoolean(parent, "IsReverse")
        ' Entries are appended without clearing Items first. Every child node must be an element,
        ' and only the first Items child is read.
        For Each itm As Xml.XmlElement In parent.ChildNodes
            If itm.Name = "Items" Then
                For Each itm2 As Xml.XmlElement In itm.ChildNodes
                    If itm2.Name = "Item" Then
                        Dim tt As String = XmlTools.GetAttributeValueString(itm2, "Text")
                        Me.Items.Add(tt)
                    End If
                Next
                Exit For
            End If
        Next
    End Sub

    ''' <summary>Xml出力処理</summary>
    Public Overrides Sub WriteXml(ByVal writer As System.Xml.XmlWriter, ByVal args As ExcelLayoutManager.XmlIOArgs)
        MyBase.WriteXml(writer, args)
        XmlTools.WriteAttribute(writer, "Editable", Me.Editable.ToString())
        XmlTools.WriteAttribute(writer, "IsReverse", Me.IsReverse.ToString())
        Dim idx As Integer = 0
        ' The Items element is written after all attributes, because attributes cannot follow a
        ' child element.
        writer.WriteStartElement("Items")
        For Each itm As String In Me.Items
            idx += 1
            writer.WriteStartElement("Item")
            XmlTools.WriteAttribute(writer, "Text", itm)
            writer.WriteEndElement()
        Next
        writer.WriteEndElement()
    End Sub
#End Region

End Class
