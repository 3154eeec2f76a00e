Imports Belsara.BaseCollections

Namespace WELDATIA

''' <summary>
''' The work pages of one document. A page is created the first time its key is asked for, and
''' its form is hosted in the pane given here.
''' </summary>
Public Class WorkPages
    Inherits FixedKeyCollectionBase(Of WorkPages, WorkPageKeys, WorkPage)

    ''' <summary>
    ''' WorkPage's constructor reads this through Document and takes Document.Root from it to build
    ''' the page form.
    ''' </summary>
    Protected _document As DocumentObjects.Document = Nothing
    ''' <summary>
    ''' Each WorkPage adds its form to this panel's controls, so the panel ends up hosting every
    ''' page created so far.
    ''' </summary>
    Protected _pane As Panel = Nothing

    Public Sub New(ByVal document As DocumentObjects.Document, ByVal pane As Panel)
        MyBase.New()
        _document = document
        _pane = pane
    End Sub

    ''' <summary>
    ''' Called when Add creates the item for a key. Building a WorkPage also builds its form and
    ''' adds it to the pane, so creating an item has a visible side effect.
    ''' </summary>
    Protected Overrides Function CreateItem(ByVal key As WorkPageKeys, ByVal args As ObjectCreateItemArgs) As Object
        Return New WorkPage(Me, key)
    End Function

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If Not _disposed Then
            ' The active page is dropped and both references are cleared before the base disposes
            ' the items.
            ActiveItem = Nothing
            _document = Nothing
            _pane = Nothing
        End If
        MyBase.Dispose(disposing)
    End Sub

    Public ReadOnly Property Document As DocumentObjects.Document
        Get
            Return _document
        End Get
    End Property

    Public ReadOnly Property Pane As Panel
        Get
            Return _pane
        End Get
    End Property

    Default Public Overrides ReadOnly Property Item(ByVal key As WorkPageKeys) As WorkPage
        Get
            ' Pages are created lazily. The first read of a key adds its page, so merely indexing
            ' a key builds that page's form.
            Dim page = TryItem(key)
            If page Is Nothing Then page = Add(key)
            Return page
        End Get
    End Property

    Public Overrides Function Remove(ByVal item As WorkPage) As Boolean
        ' Keeps a removed page from staying active, since Activate would otherwise try to hide the
        ' removed page's form.
        If item Is ActiveItem Then ActiveItem = Nothing
        Return MyBase.Remove(item)
    End Function

    ''' <summary>
    ''' WorkPage.Activate sets this and hides the previous item's form first.
    ''' </summary>
    Public Property ActiveItem As WorkPage

    ''' <summary>
    ''' Stays None until a page is activated, and Remove does not reset it.
    ''' </summary>
    Public Property SelectedWorkPageKey As WorkPageKeys = WorkPageKeys.None

End Class

End Namespace
