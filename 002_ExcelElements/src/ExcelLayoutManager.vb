' Creates the manager's empty collections and offers the two ways to fill them, from Excel
' worksheets or from a saved XML data file. It also re-evaluates the mask groups against a
' supplied set of values.
Imports Microsoft.Office.Interop
Imports Belsara.Utilitys

Partial Public Class ExcelLayoutManager
    ''' <summary>
    ''' 入力シート表示処理
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
        MyBase.New()
        _cells = New List(Of CellBase)
        _borders = New List(Of ExcelBorder)
        _idInformations = New Dictionary(Of Integer, IdRowInformation)
        _maskInformations = New Dictionary(Of Integer, MaskRowInformation)
        _temporaryFiles = New TemporaryFiles
        _maskRangeGroups = New List(Of MaskRangeGroup)
    End Sub

    ''' <summary>
    ''' シートの読み込み
    ''' </summary>
    ''' <param name="sheet"></param>
    ''' <param name="idSheet"></param>
    ''' <remarks></remarks>
    Public Sub LoadData(sheet As Microsoft.Office.Interop.Excel.Worksheet, idSheet As Microsoft.Office.Interop.Excel.Worksheet, sheetID As Integer, Optional maskSheet As Microsoft.Office.Interop.Excel.Worksheet = Nothing)
        ' SheetID is set first because data keys depend on it. The ID and mask sheets are read
        ' before the layout sheet, since LoadWorkSheet looks cells up in _idInformations and
        ' builds mask groups from _maskInformations.
        Me.SheetID = sheetID
        LoadIDWorkSheet(idSheet)

        If maskSheet IsNot Nothing Then
            LoadMaskWorkSheet(maskSheet)
        End If

        LoadWorkSheet(sheet)
    End Sub


    ''' <summary>
    ''' XML形式のデータファイルを読み込み、シートのデータを構築します。
    ''' </summary>
    ''' <param name="fileName"></param>
    ''' <remarks></remarks>
    Public Sub LoadData(fileName As String)
        ' LoadXml's Boolean result is not passed on; callers that need to know whether the file
        ' loaded can call LoadXml directly.
        LoadXml(fileName)
    End Sub


    Public Sub RefreshMaskConditions(doc As Dictionary(Of Integer, String))
        For Each maskRangeGroup As MaskRangeGroup In Me._maskRangeGroups
            maskRangeGroup.RefreshData(doc, True)
        Next
    End Sub

End Class
