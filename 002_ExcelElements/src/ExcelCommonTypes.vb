''' <summary> エクセル関連定数 </summary>
Public Enum XlConstants
    ''' <summary>
    ''' These are Excel's own constant values and are passed through unchanged, so they must not
    ''' be renumbered.
    ''' </summary>
    xlTop = (-4160)
    xlBottom = (-4107)
    xlCenter = (-4108)
    xlLeft = (-4131)
    xlRight = (-4152)
    xlDistributed = (-4117)
    xlJustify = (-4130)
    xlNormal = 1
End Enum

''' <summary> セルの種類 </summary>
Public Enum ExcelCellTypes As Integer
    None = -1
    Label = 0
    TextBox = 1
    CheckBox = 2
    ComboBox = 3
    DatePicker = 4
    FrameLabel = 5
    ''' <summary>The text box as the PDF writer names it.</summary>
    TextInput = TextBox
    Print = 6
    Merged = 7
End Enum

''' <summary> 縦位置の列挙定句 </summary>
Public Enum ExcelVerticalAlignTypes
    None = -1
    Top = 0
    Center = 1
    Middle = Center
    Bottom = 2
    Distributed = 3
    Justify = 4
End Enum

''' <summary> 横位置の列挙定句 </summary>
Public Enum ExcelHorizontalAlignTypes
    None = -1
    Left = 0
    Center = 1
    Right = 2
    Distributed = 3
    Justify = 4
    Center_Selection = 5
End Enum

''' <summary> 一時領域の種類 </summary>
Public Enum TemporaryType As Integer
    File = 0
    Folder = 1
End Enum

''' <summary>
''' Excel's border index, weight and line style numbers; listing order is not numeric order.
''' </summary>
Public Enum XlBordersIndexTypes As Integer
    xlDiagonalDown = 5
    xlDiagonalUp = 6
    xlEdgeBottom = 9
    xlEdgeLeft = 7
    xlEdgeRight = 10
    xlEdgeTop = 8
    xlInsideHorizontal = 12
    xlInsideVertical = 11
End Enum

Public Enum XlBorderWeightTypes As Integer
    xlHairLine = 1
    xlMedium = -4138
    xlThick = 4
    xlThin = 2
End Enum

Public Enum XlLineStyleTypes As Integer
    xlContinuous = 1
    xlDash = -4115
    xlDashDot = 4
    xlDashDotDot = 5
    xlDot = -4118
    xlDouble = -4119
    xlLineStyleNone = -4142
    xlSlantDashDot = 13
End Enum
