Imports Belsara.BaseCollections

Namespace WELDATIA

''' <summary>
''' One work page of a document: the page form for its key, hosted in the work page pane.
''' </summary>
Public Class WorkPage
    Inherits FixedKeyObjectItemBase(Of WorkPages, WorkPageKeys, WorkPage)

    Protected _workPageForm As WorkPageFormBase = Nothing

    Public Sub New(ByVal ownerCollection As WorkPages, ByVal key As WorkPageKeys)
        MyBase.New(ownerCollection, key)
        Dim root = ownerCollection.Document.Root
        Try
            Select Case key
                Case WorkPageKeys.申請物件概要
                    _workPageForm = New AboutBuildingWorkPage(root, key)
                Case WorkPageKeys.申請者等の概要
                    _workPageForm = New AboutPersonsWorkPage()
                Case WorkPageKeys.BELS_申請書, WorkPageKeys.BELS_設計内容説明書, WorkPageKeys.BELS_掲載承諾書, _
                     WorkPageKeys.BELS_ゼロエネ相当計算書, WorkPageKeys.BELS_ZEB計算書
                    _workPageForm = New DesignContentWorkPage(root, key)
                Case WorkPageKeys.PDF出力
                    _workPageForm = New OutputPDFWorkPage(root, key)
                Case WorkPageKeys.申請ファイル作成
                    _workPageForm = New OutputXMLWorkPage(root, key)
                Case WorkPageKeys.変更設計の開始
                    _workPageForm = New StartModifyWorkPage(root, key)
                Case Else
                    _workPageForm = New WorkPageFormBase(root, key)
            End Select
        Catch ex As Exception When TypeOf ex Is TypeLoadException OrElse TypeOf ex Is TypeInitializationException
            ' A page built on WPF can't be built or loaded where WPF is missing (Mono); it stays
            ' empty, and the other pages remain usable.
            MessageBox.Show(ex.GetBaseException().Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            _workPageForm = New WorkPageFormBase(root, key)
        End Try
        _workPageForm.Attach(root, ownerCollection.Document, key)
        WorkPageFormBase.InitializeControlDesignSettings(_workPageForm)
        _workPageForm.Visible = False
        ownerCollection.Pane.Controls.Add(_workPageForm)
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If Not _disposed Then
            If disposing AndAlso _workPageForm IsNot Nothing Then
                If _workPageForm.Parent IsNot Nothing Then _workPageForm.Parent.Controls.Remove(_workPageForm)
                _workPageForm.Dispose()
            End If
            _workPageForm = Nothing
        End If
        MyBase.Dispose(disposing)
    End Sub

    Public ReadOnly Property WorkPageForm As WorkPageFormBase
        Get
            Return _workPageForm
        End Get
    End Property

    ''' <summary>
    ''' Shows this page in the pane in place of the active one and loads it from the document. An
    ''' already active page is loaded again only when forced.
    ''' </summary>
    Public Sub Activate(ByVal force As Boolean)
        Dim pages = OwnerCollection
        If pages.ActiveItem Is Me AndAlso Not force Then Return
        If pages.ActiveItem IsNot Nothing AndAlso pages.ActiveItem IsNot Me Then
            pages.ActiveItem.WorkPageForm.Visible = False
        End If
        pages.ActiveItem = Me
        pages.SelectedWorkPageKey = Key
        Try
            _workPageForm.RefreshPage()
        Catch ex As Exception When TypeOf ex Is TypeLoadException OrElse TypeOf ex Is TypeInitializationException
            ' As in the constructor: a page built on WPF stays empty where WPF is missing.
            MessageBox.Show(ex.GetBaseException().Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
        _workPageForm.Visible = True
        _workPageForm.BringToFront()
        Dim first = _workPageForm.GetFirstActiveControl(_workPageForm)
        If first IsNot Nothing AndAlso first IsNot _workPageForm Then first.Focus()
        _workPageForm.PageActivated()
    End Sub

    Public Sub RefreshPage()
        _workPageForm.RefreshPage()
    End Sub

    Public Sub StorePage()
        _workPageForm.StorePage()
    End Sub

    Public Function CanLeave() As Boolean
        Return _workPageForm.CanLeave()
    End Function

    Public Function CanNext() As Boolean
        Return _workPageForm.CanNext()
    End Function

    Public Sub WorkPageClosing()
        _workPageForm.WorkPageClosing()
    End Sub

    Public Function Validate() As Boolean
        Return _workPageForm.Validate()
    End Function

    Public Sub Refresh()
        _workPageForm.Refresh()
    End Sub

End Class

End Namespace
