' Constructs a DialogBase dialog, builds its controls and form state, then expands every node of
' its target tree.
Namespace DialogObjects
Public Class PdfDialog
    Inherits DialogBase
    Public Sub New(ByVal root As WELDATIA.Root)
        MyBase.New(root)
        InitializeComponent()
        ' この呼び出しは、Windows フォーム デザイナで必要です。

        InitializeForm()
        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        _targetTreeView.ExpandAll()
    End Sub


End Class
End Namespace
