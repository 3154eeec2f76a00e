' Color numbers for PDF output, numbered 1 to 13; with no zero member, a default-initialized value
' names no color.
Namespace ExcelToWPF
''' <summary>
''' PDF出力の色番号
''' </summary>
''' <remarks></remarks>
Public Enum PDF_ColorNumbers
    LC_BLACK = 1
    LC_RED = 2
    LC_YELLOW = 3
    LC_GREEN = 4
    LC_CYAN = 5
    LC_BLUE = 6
    LC_MAGENTA = 7
    LC_WHITE = 8
    LC_GRAY = 9
    LC_SILVER = 10
    LC_LIGHTSKYBLUE = 11
    LC_DARKBLUE = 12
    LC_ORANGE = 13
End Enum
End Namespace
