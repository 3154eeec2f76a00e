' Label cell that adds nothing to CellBase: the constructor sets the cell type to Label,
' InitializeCell is empty, and XML reading and writing are left entirely to the base class.
Imports System
Imports System.Xml

Public Class LabelCell
    Inherits CellBase

    Public Sub New()
        MyBase.New()
        _cellType = ExcelCellTypes.Label
    End Sub

    ''' <summary> 初期化 </summary>
    Public Overrides Sub InitializeCell()
    End Sub

    ''' <summary>XMLの読込</summary>
    Public Overrides Sub LoadXml(ByVal parent As System.Xml.XmlElement)
        MyBase.LoadXml(parent)
    End Sub

    Public Overrides Sub WriteXml(ByVal writer As System.Xml.XmlWriter, ByVal args As ExcelLayoutManager.XmlIOArgs)
        MyBase.WriteXml(writer, args)
    End Sub

End Class
