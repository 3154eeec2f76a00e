' Holds the manager's shared state and the small calculations over it. This state is the cell,
' border and mask-group lists that the loaders fill, the ID and mask row tables used while
' converting a sheet, the grid size, the sheet extents and the temporary files. GetDataKey turns
' sheet-local cell keys into keys unique across sheets. RefreshMaxRowsAndMaxCols recomputes the
' extents from the cells and borders after each load.
Imports Microsoft.Office.Interop
Imports System.ComponentModel
Imports Belsara.Utilitys

Partial Public Class ExcelLayoutManager
    Implements IDisposable
    ''' <summary>
    ''' PropertyChangedイベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="text"></param>
    ''' <remarks></remarks>
    Public Event PropertyChanged(ByVal sender As Object, ByVal text As String)


    Protected _maskBrush As Windows.Media.SolidColorBrush = Windows.Media.Brushes.LightGray
    ''' <summary>
    ''' Keyed by the ID sheet's CellKey and filled by LoadIDWorkSheet; LoadWorkSheet looks up each
    ''' '#key' here.
    ''' </summary>
    Protected _idInformations As Dictionary(Of Integer, IdRowInformation) = Nothing
    ''' <summary>
    ''' Keyed by load order 0, 1, 2 and so on, so index order equals the mask sheet's row order.
    ''' </summary>
    Protected _maskInformations As Dictionary(Of Integer, MaskRowInformation) = Nothing
    ''' <summary>
    ''' 0 means no bottom row is known; a positive value overrides what MaxRows reports.
    ''' </summary>
    Protected _bottomRow As Integer = 0
    Protected _cells As List(Of CellBase) = Nothing
    Protected _borders As List(Of ExcelBorder) = Nothing
    Protected _checkGroups As Dictionary(Of Integer, List(Of CellBase)) = Nothing
    Protected _temporaryFiles As TemporaryFiles = Nothing

    ''' <summary>
    ''' すべてのシートのIDの計算に使用するオフセット値です。
    ''' </summary>
    ''' <remarks></remarks>
    Protected Readonly _sheetIDOffset As Integer = 100000

    ''' <summary>
    ''' シートの「終わり」を意味するIDです。
    ''' </summary>
    ''' <remarks></remarks>
    Protected Readonly _endOfSheet As Integer = 99999

    ''' <summary>
    ''' 開始位置
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property StartUpPositionX() As Double = 0
    Public Property StartUpPositionY() As Double = 0

    ''' <summary>
    ''' ロード処理が行う処理中プロセス文字列
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property InformationText() As String = ""

    ''' <summary>
    ''' Must be set before sheet conversion, because GetDataKey and checkbox group keys are derived
    ''' from it.
    ''' </summary>
    Public Property SheetID() As Integer = 0

    ''' <summary>
    ''' 行数（rowArray）
    ''' </summary>
    ''' <remarks></remarks>
    Protected _maxRows As Integer = 0
    ''' <summary>
    ''' The getter returns _bottomRow whenever that is positive and only otherwise _maxRows; the
    ''' setter always writes _maxRows.
    ''' </summary>
    Public Property MaxRows() As Integer
        Get
            If _bottomRow > 0 Then
                Return _bottomRow
            Else
                Return _maxRows
            End If
        End Get
        Set(ByVal value As Integer)
            _maxRows = value
        End Set
    End Property

    ''' <summary>
    ''' 列数（columnArray)
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property MaxCols() As Integer = 0

    Private Readonly CellWidthBasePixel As Decimal = 13
    ''' <summary>
    ''' LoadWorkSheet multiplies cell A1's width and height in points by this factor to get the grid
    ''' step in pixels.
    ''' </summary>
    Private Readonly CellHeightBasePixel As Decimal = 1.33333333333333D

    Public Property BaseCellWidth As Decimal = 1
    ''' <summary>
    ''' Defaults only; LoadWorkSheet overwrites both with the size of cell A1.
    ''' </summary>
    Public Property BaseCellHeight As Decimal = 13.5

    ''' <summary>
    ''' Nullな行があったら空行のはずとし処理を終了する
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property BreakStraightEmptyRows As Boolean = False

    Public Property BottomRow As Integer
        Get
            Return _bottomRow
        End Get
        Set(value As Integer)
            _bottomRow = value
        End Set
    End Property

    ''' <summary>
    ''' セル幅
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Protected _cellWidth As Integer = 21
    ''' <summary>
    ''' Pixel step for border X coordinates; LoadGeneral restores it from a saved file.
    ''' </summary>
    Public Property CellWidth() As Integer
        Get
            Return _cellWidth
        End Get
        Set(ByVal value As Integer)
            _cellWidth = value
        End Set
    End Property

    ''' <summary>
    ''' セル高さ
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Protected _cellHeight As Integer = 21
    ''' <summary>
    ''' Pixel step for border Y coordinates; RefreshMaxRowsAndMaxCols divides by it, so it must not
    ''' be zero there.
    ''' </summary>
    Public Property CellHeight() As Integer
        Get
            Return _cellHeight
        End Get
        Set(ByVal value As Integer)
            _cellHeight = value
        End Set
    End Property

    Public ReadOnly Property Cells() As List(Of CellBase)
        Get
            Return _cells
        End Get
    End Property

    Public ReadOnly Property Borders() As List(Of ExcelBorder)
        Get
            Return _borders
        End Get
    End Property

    ''' <summary>
    ''' テンポラリファイル
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property TemporaryFiles() As TemporaryFiles
        Get
            Return _temporaryFiles
        End Get
    End Property

    Protected _maskRangeGroups As List(Of MaskRangeGroup) = Nothing
    Public ReadOnly property MaskRangeGroups() As List(Of MaskRangeGroup)
        Get
            Return _maskRangeGroups
        End Get
    End Property

    ''' <summary>
    ''' シート間でのデータキーを一意に保つための関数
    ''' </summary>
    ''' <param name="cellKey">IDシートに定義されているセルキー</param>
    ''' <returns></returns>
    ''' <remarks>セルキーにシートID * オフセット単位の加算を行い一意にする。</remarks>
    Protected Function GetDataKey(cellKey As Integer) As Integer
        ' Keys of 100000 or more are treated as already global and returned unchanged. Otherwise,
        ' SheetID 3 with key 25 gives 300025, and passing 300025 again still gives 300025.
        If cellKey >= _sheetIDOffset Then
            Return cellKey
        Else
            Return Me.SheetID * _sheetIDOffset + cellKey
        End If
    End Function

    ''' <summary>
    ''' MaxColsおよびMaxRowsの再計算
    ''' </summary>
    ''' <remarks></remarks>
    Protected Sub RefreshMaxRowsAndMaxCols()
        Dim row2 As Integer
        Dim bry As Decimal

        ' Resets both values, then takes the largest Col2 and Row2 over all cells. Because MaxRows
        ' reads _bottomRow whenever that is positive, the row comparisons then run against
        ' _bottomRow, and the setter only changes _maxRows.
        Me.MaxCols = 0
        Me.MaxRows = 0

        For Each cell As CellBase In Me.Cells
            If cell.Col2 > Me.MaxCols Then
                Me.MaxCols = cell.Col2
            End If
            If cell.Row2 > Me.MaxRows Then
                Me.MaxRows = cell.Row2
            End If
        Next cell

        '罫線から最下行を算出
        bry = 0
        For Each excelLine As ExcelBorder In Me.Borders
            If excelLine.Y1 > bry Then
                bry = excelLine.Y1
            End If
            If excelLine.Y2 > bry Then
                bry = excelLine.Y2
            End If
        Next
        'セルバージョンに変換
        row2 = Convert.ToInt64(bry) \ CellHeight
        If row2 > Me.MaxRows Then
            Me.MaxRows = row2
        End If

    End Sub

End Class
