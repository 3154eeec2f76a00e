' Base for the application's dialogs. The root constructor sets the main window to a wait cursor,
' keeps the root and its active document, and hooks Load so the cursor is restored once the dialog
' appears. Subclasses call InitializeForm after InitializeComponent, because it reads the designed
' size and border style.
Imports System.Windows.Forms
Imports WELDATIA
Imports Belsara
Imports Belsara.FixedDataObjects
Imports DocumentObjects

Namespace Global.DialogObjects
    Public Class DialogBase
        Private _disposed As Boolean = False
        Private _root As Root = Nothing
        Private _document As Document = Nothing

        ''' <summary>
        ''' Skips all root setup, so Root and Document stay Nothing and no Load or FormClosed
        ''' handlers are attached.
        ''' </summary>
        Public Sub New()
            MyBase.New()
        End Sub

        Public Sub New(ByVal root As Root)
            MyBase.New()

            ' The cursor returns to default only in this_Load, so a dialog built this way must be
            ' shown to undo the wait cursor.
            root.MainWindow.Cursor = Cursors.WaitCursor
            Me._root = root
            ' Captures the active document at construction, so a later change of active document
            ' is not seen through Document.
            Me._document = root.ActiveDocument

            AddHandler Me.Load, AddressOf Me.this_Load
            AddHandler Me.FormClosed, AddressOf Me.this_FormClosed
        End Sub

        Public ReadOnly Property Root() As Root
            Get
                Return Me._root
            End Get
        End Property

        Public ReadOnly Property Document() As Document
            Get
                Return Me._document
            End Get
        End Property

        Public Sub InitializeForm()
            ' Locks the minimum size to the designed size, so the user cannot shrink a sizable
            ' dialog below its layout.
            Me.MinimumSize = Me.Size
            If Me.FormBorderStyle = FormBorderStyle.Sizable OrElse Me.FormBorderStyle = FormBorderStyle.SizableToolWindow Then
                ' Only sizable dialogs are handed to the app config for placement on screen; fixed
                ' ones keep their default position.
                Me._root.AppConfig.SetFormPosInScreen(Me)
            End If
        End Sub

        Private Sub this_Load(ByVal sender As Object, ByVal e As System.EventArgs)
            Me._root.MainWindow.Cursor = Cursors.Default
        End Sub

        Private Sub this_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs)
            If Me.FormBorderStyle = FormBorderStyle.Sizable OrElse Me.FormBorderStyle = FormBorderStyle.SizableToolWindow Then
            End If
        End Sub

        Private Sub editMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs)
            ' The sender must be a ToolStripItem, because CType fails otherwise; items whose Tag
            ' is not a Command do nothing.
            Dim item As ToolStripItem = CType(sender, ToolStripItem)
            Dim command As CommandObjects.Command = TryCast(item.Tag, CommandObjects.Command)
            If command IsNot Nothing Then
                command.Click()
            End If
        End Sub

    End Class

End Namespace
