' Text-box cell that adds a maximum length and a MasterInput flag to CellBase. Import copies both,
' and the XML stores them as attributes after the base ones. MultiLine is derived from the row
' span rather than stored.
Imports System.Xml

Public Class TextBoxCell
    Inherits CellBase


    Public Sub New()
        MyBase.New()
        _cellType = ExcelCellTypes.TextBox
        Me.MaxLength = 0
        Me.MasterInput = False
    End Sub

    ''' <summary>
    ''' 複数行テキストボックスであるか否か
    ''' </summary>
    Public ReadOnly Property MultiLine As Boolean
        Get
            ' True when the cell spans more than one row, for example Row 3 and Row2 5. Row equal
            ' to Row2 means a single line.
            Return Me.Row <> Me.Row2
        End Get
    End Property

    ''' <summary>入力可能な最大文字数</summary>
    Public Property MaxLength As Integer
    ''' <summary>必須入力かどうか</summary>
    Public Property MasterInput As Boolean

    ''' <summary> 初期化 </summary>
    Public Overrides Sub InitializeCell()
    End Sub

    Public Overrides Sub Import(ByVal item As CellBase)
        MyBase.Import(item)

        ' CType throws InvalidCastException when item is not a TextBoxCell, and by then the base
        ' import has already run.
        Dim cell = CType(item, TextBoxCell)
        Me.MaxLength = cell.MaxLength
        Me.MasterInput = cell.MasterInput
    End Sub

    ''' <summary>
    ''' XMLの読込
    ''' </summary>
    Public Overrides Sub LoadXml(ByVal parent As XmlElement)
        MyBase.LoadXml(parent)
        ' Read from the same element as the base attributes, matching where WriteXml puts them.
        Me.MaxLength = Belsara.Utilitys.XmlTools.GetAttributeValueInteger(parent, "MaxLength")
        Me.MasterInput = Belsara.Utilitys.XmlTools.GetAttributeValueBoolean(parent, "MasterInput")
    End Sub

    Public Overrides Sub WriteXml(ByVal writer As System.Xml.XmlWriter, ByVal args As ExcelLayoutManager.XmlIOArgs)
        MyBase.WriteXml(writer, args)
        ' Added after the base attributes on the same element, before any child content is
        ' written.
        Belsara.Utilitys.XmlTools.WriteAttribute(writer, "MaxLength", Me.MaxLength.ToString())
        Belsara.Utilitys.XmlTools.WriteAttribute(writer, "MasterInput", Me.MasterInput.ToString())
    End Sub

End Class
