' Defines the nested record types and constants that the layout manager's loaders and savers
' share. IdRowInformation and MaskRowInformation each hold one parsed row of the ID sheet or the
' mask sheet. IDSheetCols and MaskSheetCols give the 1-based column position of each field in
' those sheets. The string constants name the cell types, the file and the XML elements, so the
' writer and the reader must use the same values. OpenErrorTypes is the outcome code that LoadXml
' works through.
Imports Microsoft.Office.Interop
Imports System.ComponentModel
Imports System.Xml
Imports Belsara.Utilitys

Partial Public Class ExcelLayoutManager
    ''' <summary>
    ''' One row of the ID sheet, keyed by CellKey; LoadIDWorkSheet fills it, and LoadWorkSheet reads
    ''' it to build the control for every layout cell carrying that key.
    ''' </summary>
    Protected Class IdRowInformation

        Public Sub New()
            MyBase.New()
            ' Items is created here and never replaced, so LoadIDWorkSheet can add to it directly.
            _items = New List(Of String)
        End Sub

        Public Property CellKey As Integer = 0
        Public Property DataComment As String = ""
        Public Property CellType As ExcelCellTypes = ExcelCellTypes.None
        Public Property PrintCancel As Boolean = False
        Public Property Group As Integer = 0
        Public Property ParentID As Integer = 0
        Public Property LinkParentID As Integer = 0
        Public Property MaxLen As Integer = 0
        Public Property Editable As Boolean = False
        Public Property IsReadOnly As Boolean = False
        Public Property MasterInput As Boolean = False

        Protected _items As List(Of String) = Nothing
        Public ReadOnly Property Items() As List(Of String)
            Get
                Return _items
            End Get
        End Property

        Public Property Note As String = ""

    End Class
    ''' <summary>
    ''' One row of the mask sheet; CreateMaskRangeGroups turns consecutive rows that share a
    ''' MaskGroupID into one mask range group.
    ''' </summary>
    Protected Class MaskRowInformation
        Public Sub New()
            MyBase.New()

        End Sub
        Public Property MaskGroupID As Integer = 0
        Public Property ConditionID As Integer = 0
        Public Property DataType As MaskConditionTypes = MaskConditionTypes.None
        Public Property DataID As Integer = 0
        Public Property ConditionOperator As MaskConditionOperators = MaskConditionOperators.None
        Public Property Values As String = ""
        Public Property LogicalCondition As LogicConditions = LogicConditions.None
        Public Property RangeID As Integer = 0
        Public Property RangeLeftTop As String = ""
        Public Property RangeRightBottom As String = ""
        Public Property Note As String = ""

        Public Property GroupKey As Integer = 0

    End Class

    ''' <summary>
    ''' XML書込の必要情報
    ''' </summary>
    ''' <remarks></remarks>
    Public Class XmlIOArgs

        ''' <summary>
        ''' Only the path is stored; SaveDocumentXml passes the output file path here, and
        ''' LoadDocument passes the loaded file path.
        ''' </summary>
        Public Sub New(folderPath As String)
            MyBase.New()
            _folderPath = folderPath
        End Sub

        Private _folderPath As String = ""
        Public ReadOnly Property FolderPath As String
            Get
                Return _folderPath
            End Get
        End Property

    End Class

    ''' <summary>
    ''' The type names written in the ID sheet's CellType column; LoadIDWorkSheet compares them
    ''' after LCase on both sides, so case does not matter.
    ''' </summary>
    Protected NotInheritable Class CellTypeNames
        Public Shared ReadOnly CheckBoxCell As String = "CheckBox"
        Public Shared ReadOnly TextBoxCell As String = "TextBox"
        Public Shared ReadOnly LabelCell As String = "Label"
        Public Shared ReadOnly ComboBoxCell As String = "ComboBox"
        Public Shared ReadOnly DatePickerCell As String = "DatePicker"

        Private Sub New() : End Sub


    End Class

    Public Class FileConstants
        Public Shared ReadOnly FileExtension As String = ".erikt20"
        Public Shared ReadOnly XmlDataFileName As String = "Data.xml"

        ''' <summary>
        ''' Written as the root's DataID attribute on save; LoadXml rejects any file whose DataID
        ''' differs from it.
        ''' </summary>
        Public Shared ReadOnly XmlFileID As String = "ERIKT"

    End Class

    ''' <summary>
    ''' 入力一覧XMLファイルバージョン
    ''' </summary>
    ''' <remarks></remarks>
    Public Class XmlFileVersions

        ''' <summary>[Version 2.0.0.0]</summary>
        Public Shared ReadOnly Version2_0_0_0 As New Version(2, 0, 0, 0)

        ''' <summary>
        ''' Saving always stamps this version, and LoadXml and LoadDocument refuse files that carry
        ''' a newer one.
        ''' </summary>
        Public Shared ReadOnly LatestVersion As Version = Version2_0_0_0

    End Class
    Public Class XmlNodeName
        Public Shared ReadOnly General As String = "General"
        Public Shared ReadOnly Datas As String = "Datas"

        Public Shared ReadOnly Cells As String = "Cells"
        Public Shared ReadOnly Borders As String = "Borders"
        Public Shared ReadOnly MaskGroups As String = "MaskGroups"
        Public Shared ReadOnly ControlConfigs As String = "ControlConfigs"

        Public Shared ReadOnly Conditions As String = "Conditions"
        Public Shared ReadOnly Ranges As String = "Ranges"
        Public Shared ReadOnly Items As String = "Items"

        ''' <summary>
        ''' Element name of each entry inside the Cells, Borders and MaskGroups sections;
        ''' SaveDocumentXmlOfData writes the same text as a literal.
        ''' </summary>
        Public Shared ReadOnly Item As String = "Item"

    End Class


    ''' <summary>
    ''' 1-based column indexes into the ID sheet's UsedRange array: ID 1 through LinkParentID 11, so
    ''' reordering members moves the columns that are read.
    ''' </summary>
    Protected Enum IDSheetCols
        ID = 1         'IDシート内でのキーのカラム位置
        DataComment
        CellType
        PrintCancel
        Group
        ParentID
        MaxLen 'セルのタイプによってつかわれ方が異なる。
        Editable 'セルのタイプによってつかわれ方が異なる。
        Items
        Note
        LinkParentID
    End Enum

    ''' <summary>
    ''' Mask sheet columns 1 to 12; LoadMaskWorkSheet loops from ConditionID to GroupKey in this
    ''' order, so GroupKey has to stay last.
    ''' </summary>
    Protected Enum MaskSheetCols
        MaskGroupID = 1
        ConditionID
        DataType
        DataID
        [Operator]
        Values
        LogicalCondition
        RangeID
        RangeLeftTop
        RangeRightBottom
        Note

        GroupKey

    End Enum
    ''' <summary>
    ''' Success must stay 0; LoadXml records the first failing step as one of these codes and
    ''' returns True only for Success.
    ''' </summary>
    Public Enum OpenErrorTypes
        Success = 0
        NonExistsFile
        NonAppFile
        NonLoad
        OtherProcessUsing

        NonCreateTemporary
    End Enum

End Class
