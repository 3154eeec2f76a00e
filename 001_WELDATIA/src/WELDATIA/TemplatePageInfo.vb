' Describes the contents of one page. Each TemplateItem is either a single title row or a template
' whose layout supplies its row count. TemplatePageInfo keeps these items in order, and AddLayout
' only ever raises MaxTemplateRows, which starts at 62. Both row totals add up the items, and
' disposing the page disposes every item along with its layout.
Namespace WELDATIA
Public Class TemplateItem
    Implements IDisposable

    Public Enum ItemType
        None = -1
        タイトル行 = 0
        テンプレート = 1
    End Enum

    Public ReadOnly Property Rows As Integer
        Get
            ' Title rows and items without a layout count as one row; otherwise the layout's
            ' MaxRows is used.
            If Me.Layout Is Nothing Then
                Return 1
            Else
                Return Me.Layout.MaxRows
            End If
        End Get
    End Property

    Public Property Type As ItemType = ItemType.None
    Public Property TemlatePath As String = ""
    Public Property Layout As ExcelElements.ExcelLayoutManager = Nothing
    Public Property Text As String = ""
    Public Sub New(ByVal typeValue As ItemType)
        Me.Type = typeValue
    End Sub
#Region "IDisposable Support"
    Private disposedValue As Boolean ' 重複する呼び出しを検出するには

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
                If Me.Layout IsNot Nothing Then
                    Me.Layout.Dispose()
                End If
            End If
        End If
        Me.disposedValue = True
    End Sub

    ' このコードは、破棄可能なパターンを正しく実装できるように Visual Basic によって追加されました。
    Public Sub Dispose() Implements IDisposable.Dispose
        ' このコードを変更しないでください。クリーンアップ コードを上の Dispose(ByVal disposing As Boolean) に記述します。
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class

Public Class TemplatePageInfo
    Implements IDisposable

    ''' <summary>
    ''' Declared before the two fields below because instance initializers run in declaration order,
    ''' so both of those fields start at 62.
    ''' </summary>
    Protected ReadOnly MinimumMaxRows As Integer = 62
    Protected _maxRows As Integer = MinimumMaxRows
    Protected _maxTemplateRows As Integer = MinimumMaxRows
    Protected _templateItems As List(Of TemplateItem) = Nothing

    Public Property MaxRows As Integer
        Get
            Return _maxRows
        End Get
        Set(ByVal value As Integer)
            _maxRows = value
        End Set
    End Property

    Public Property MaxTemplateRows As Integer
        Get
            Return _maxTemplateRows
        End Get
        Set(ByVal value As Integer)
            _maxTemplateRows = value
        End Set
    End Property

    Public ReadOnly Property TemplateItems As List(Of TemplateItem)
        Get
            Return _templateItems
        End Get
    End Property

    Public Property PageTitle As String = ""
    Public Sub New()
        _templateItems = New List(Of TemplateItem)
    End Sub

    ''' <summary>
    ''' A template item must have its Layout set before it is added, or reading MaxRows throws.
    ''' Starting from 62, adding a 40-row template leaves the value at 62, while a 70-row template
    ''' raises it to 70.
    ''' </summary>
    Public Sub AddLayout(ByVal ti As TemplateItem)
        Me.TemplateItems.Add(ti)
        If ti.Type = TemplateItem.ItemType.テンプレート Then
            If ti.Layout.MaxRows > _maxTemplateRows Then
                _maxTemplateRows = ti.Layout.MaxRows
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unlike Rows, this counts every non-title item, including type None, through Layout.MaxRows,
    ''' so each such item needs a layout. One title row plus a 20-row template gives 21.
    ''' </summary>
    Public Function GetRows() As Integer
        Dim result As Integer = 0
        For Each ti In Me.TemplateItems
            If ti.Type = TemplateItem.ItemType.タイトル行 Then
                result += 1
            Else
                result += ti.Layout.MaxRows
            End If
        Next
        Return result
    End Function


    Public ReadOnly Property Rows As Integer
        Get
            Dim totalRows As Integer = 0
            ' Each item's own Rows is used, so an item without a layout adds 1 instead of
            ' throwing.
            For Each item In _templateItems
                totalRows += item.Rows
            Next
            Return totalRows
        End Get
    End Property
    Public Property PageNumber As Integer = 0
    Public Property MaxPageNumber As Integer = 0
    Public Property ParentWorkPageKey As WorkPageKeys
#Region "IDisposable Support"
    Private disposedValue As Boolean ' 重複する呼び出しを検出するには

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then
            If disposing Then
                ' Each item is removed from the list before it is disposed, so the list ends empty
                ' and this loop disposes no item twice.
                While Me._templateItems.Count > 0
                    Dim item = _templateItems.Item(0)
                    _templateItems.Remove(item)
                    item.Dispose()
                End While
            End If
        End If
        Me.disposedValue = True
    End Sub

    ' このコードは、破棄可能なパターンを正しく実装できるように Visual Basic によって追加されました。
    Public Sub Dispose() Implements IDisposable.Dispose
        ' このコードを変更しないでください。クリーンアップ コードを上の Dispose(ByVal disposing As Boolean) に記述します。
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region
End Class
End Namespace
