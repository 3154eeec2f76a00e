' Defines two commands for the main window, each reading its state from Root.MainWindow.
' StartModifyCommand shows only in Result menu mode, and its caption depends on the operation mode
' given when it is built. ZoomCommand shows only in Detail menu mode. It moves the ZoomComboBox
' selection one step in either direction and then refreshes the tool strip items so the enabled
' states are read again.
Imports WELDATIA
Imports WELDATIA.DBAccess.CommonDBAccess
Imports System.Windows.Forms

Namespace CommandObjects
    Public Class StartModifyCommand
        Inherits WorkPageCommand

        'Key:依存モード
        Protected _mode As MainWindow.OperationModeKeys = MainWindow.OperationModeKeys.None

        ''' <summary>
        ''' The mode is fixed for this instance's lifetime and only selects the caption text.
        ''' </summary>
        Public Sub New(ByVal ownerCollection As Commands, ByVal image As Image, ByVal key1 As WorkPageKeys, ByVal mode As MainWindow.OperationModeKeys)
            MyBase.New(ownerCollection, image, key1)

            _mode = mode
        End Sub

        Public Overrides ReadOnly Property Text() As String
            Get
                ' Any mode other than the three handled, including None, leaves the caption empty.
                Dim s As String = ""
                Select Case _mode
                    Case MainWindow.OperationModeKeys.設計評価
                        s = "変更設計の開始"
                    Case MainWindow.OperationModeKeys.建設評価
                        s = "変更建設の開始"
                    Case MainWindow.OperationModeKeys.長期優良
                        s = "変更技術的審査の開始"
                End Select

                Return s
            End Get
        End Property

        ''' <summary>
        ''' Returns True in every case, so only Visible decides whether the command can be used.
        ''' </summary>
        Public Overrides ReadOnly Property Enabled() As Boolean
            Get
                Dim ret As Boolean = True
                Return ret
            End Get
        End Property

        Public Overrides ReadOnly Property Visible() As Boolean
            Get
                Dim ret As Boolean = False
                ' With no main window yet, the command stays hidden instead of failing.
                If Root.MainWindow Is Nothing = False Then
                    If Root.MainWindow.MenuMode = MainWindow.MenuModeKeys.Result Then
                        ret = True
                    End If
                End If
                Return ret
            End Get
        End Property

    End Class

    Public Class ZoomCommand
        Inherits Command

        Protected _isZoomOut As Boolean = False

        Public Sub New(ByVal ownerCollection As Commands, ByVal image As Image, ByVal isZoomOut As Boolean)
            MyBase.New(ownerCollection, image)
            _isZoomOut = isZoomOut
        End Sub

        Public Overrides ReadOnly Property Text As String
            Get
                Return If(_isZoomOut, "縮小", "拡大")
            End Get
        End Property

        Public Overrides ReadOnly Property Enabled As Boolean
            Get
                ' Zooming out needs an index above 0, and zooming in needs an index below the last
                ' one. For example, with 5 items at index 4, zoom in is disabled and zoom out is
                ' enabled. At index -1, zoom in is enabled and zoom out is not.
                Dim ret As Boolean = False
                If _isZoomOut Then
                    If Root.MainWindow.ZoomComboBox.SelectedIndex > 0 Then ret = True
                Else
                    If Root.MainWindow.ZoomComboBox.SelectedIndex < Root.MainWindow.ZoomComboBox.Items.Count - 1 Then ret = True
                End If
                Return ret
            End Get
        End Property

        Public Overrides ReadOnly Property Visible As Boolean
            Get
                Dim ret As Boolean = False
                If Root.MainWindow Is Nothing = False Then
                    If Root.MainWindow.MenuMode = MainWindow.MenuModeKeys.Detail Then ret = True
                End If
                Return ret
            End Get
        End Property

        Public Overrides Sub Click()
            If _isZoomOut Then
                ' Click checks the same bounds again, so a call while disabled leaves the
                ' selection unchanged.
                If Root.MainWindow.ZoomComboBox.SelectedIndex > 0 Then Root.MainWindow.ZoomComboBox.SelectedIndex -= 1
            Else
                If Root.MainWindow.ZoomComboBox.SelectedIndex < Root.MainWindow.ZoomComboBox.Items.Count - 1 Then Root.MainWindow.ZoomComboBox.SelectedIndex += 1
            End If
            ' The refresh re-reads Enabled for both zoom directions against the new index.
            Root.MainWindow.RefreshToolStripItems()
        End Sub
    End Class
End Namespace
