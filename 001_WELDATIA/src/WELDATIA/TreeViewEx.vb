Namespace WELDATIA

''' <summary>
''' The tree of the PDF output page.
''' </summary>
Public Class TreeViewEx
    Inherits TreeView

End Class

End Namespace
