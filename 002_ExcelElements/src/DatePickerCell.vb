''' <summary>
''' A date input cell. It adds no attributes of its own; save and load go entirely through CellBase.
''' </summary>
Public Class DatePickerCell
    Inherits CellBase

    Public Sub New()
        ' This is set after the base constructor has already called InitializeCell. LoadXml
        ' may later overwrite it from the CellType attribute.
        _cellType = ExcelCellTypes.DatePicker
    End Sub

    Public Overrides Sub InitializeCell()

    End Sub

#Region "Xml入出力"
    ''' <summary>Xml入力処理</summary>
    Public Overrides Sub LoadXml(ByVal parent As System.Xml.XmlElement)
        MyBase.LoadXml(parent)
    End Sub

    ''' <summary>Xml出力処理</summary>
    Public Overrides Sub WriteXml(ByVal writer As System.Xml.XmlWriter, ByVal args As ExcelLayoutManager.XmlIOArgs)
        MyBase.WriteXml(writer, args)
    End Sub
#End Region

End Class
