Namespace WELDATIA

''' <summary>
''' Shows and hides the person tabs of the 申請者等の概要 pages. A TabPage cannot be hidden in place,
''' so a hidden page is taken out of the TabControl and put back at its design position when it is
''' shown again.
''' </summary>
Public Class TabPageManager

    Private ReadOnly _tabControl As TabControl
    ''' <summary>Every page in design order, shown or not.</summary>
    Private ReadOnly _tabPages As New List(Of TabPage)

    Public Sub New(ByVal tabControl As TabControl)
        _tabControl = tabControl
        For Each page As TabPage In tabControl.TabPages
            _tabPages.Add(page)
        Next
    End Sub

    ''' <summary>
    ''' Shows the pages from design position tabIndex on that the application forms of the style
    ''' have a sheet for, and hides the others. The person tabs stand in the order of
    ''' DocumentObjects.PersonPages: 代表以外の申請者, 建築主 and 設計者 always have one; 代表以外の工事施工者 has
    ''' none under 新制度2404; 工事監理者 and 依頼者 have none (nothing on them is stored).
    ''' </summary>
    Public Sub ChangeTabPageVisible(ByVal tabIndex As Integer, ByVal style As DocumentObjects.ApplicationDtStyle)
        For index As Integer = tabIndex To _tabPages.Count - 1
            Dim visible As Boolean
            Select Case CType(index, DocumentObjects.PersonPages)
                Case DocumentObjects.PersonPages.代表以外の工事監理者, DocumentObjects.PersonPages.代表以外の依頼者
                    visible = False
                Case DocumentObjects.PersonPages.代表以外の工事施工者
                    visible = (style <> DocumentObjects.ApplicationDtStyle.新制度2404)
                Case Else
                    visible = True
            End Select
            SetTabPageVisible(index, visible)
        Next
    End Sub

    Private Sub SetTabPageVisible(ByVal index As Integer, ByVal visible As Boolean)
        Dim page As TabPage = _tabPages(index)
        If visible = _tabControl.TabPages.Contains(page) Then Return
        If visible Then
            ' Put back after the shown pages that come before it in design order.
            Dim position As Integer = 0
            For i As Integer = 0 To index - 1
                If _tabControl.TabPages.Contains(_tabPages(i)) Then position += 1
            Next
            _tabControl.TabPages.Insert(position, page)
        Else
            _tabControl.TabPages.Remove(page)
        End If
    End Sub

End Class

End Namespace
