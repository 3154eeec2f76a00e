Namespace WELDATIA

''' <summary>
''' The base of every work page form. A page is hosted inside MainWindow.WorkPagePane by its
''' WorkPage, and the page's data comes from the document that owns that WorkPage.
''' </summary>
Public Class WorkPageFormBase
    Inherits Form

    Protected _root As Root = Nothing
    Protected _document As DocumentObjects.Document = Nothing

    Public Sub New()
    End Sub

    Public Sub New(ByVal root As Root, ByVal workpageKeyValue As WorkPageKeys)
        Attach(root, root.ActiveDocument, workpageKeyValue)
    End Sub

    Public Property DisplayItemKey As WorkPageKeys = WorkPageKeys.None

    ''' <summary>
    ''' Binds the page to its root and document. WorkPage calls it for every page it creates, so a
    ''' page made with the parameterless constructor gets the same fields.
    ''' </summary>
    Friend Sub Attach(ByVal root As Root, ByVal document As DocumentObjects.Document, ByVal workpageKeyValue As WorkPageKeys)
        _root = root
        _document = document
        DisplayItemKey = workpageKeyValue
    End Sub

    ''' <summary>
    ''' Makes a page form fit for hosting in the work page pane: no frame, no caption, not a
    ''' top-level window, filling its container.
    ''' </summary>
    Public Shared Sub InitializeControlDesignSettings(ByVal form As Form)
        form.TopLevel = False
        form.FormBorderStyle = FormBorderStyle.None
        form.ControlBox = False
        form.ShowInTaskbar = False
        form.Dock = DockStyle.Fill
    End Sub

    Public Overridable Sub RefreshPage()
    End Sub

    Public Overridable Sub StorePage()
    End Sub

    Public Overridable Function CanLeave() As Boolean
        Return True
    End Function

    Public Overridable Function CanNext() As Boolean
        Return True
    End Function

    Public Overridable Sub WorkPageClosing()
    End Sub

    Public Overridable Sub OperationModeChanged(ByVal mode As MainWindow.OperationModeKeys)
    End Sub

    ''' <summary>
    ''' The control that gets the focus when the page becomes active.
    ''' </summary>
    Public Overridable Function GetFirstActiveControl(ByVal topControl As Control) As Control
        Return topControl
    End Function

    Public Overridable Sub PageActivated()
    End Sub

    Public Overridable Sub RefreshSelectedTabPage()
    End Sub

End Class

End Namespace
