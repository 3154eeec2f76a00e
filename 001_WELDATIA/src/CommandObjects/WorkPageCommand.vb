' Defines a menu or button command that switches the main window to one fixed work page. Enabled
' depends on whether a document is open and, for the two change-start pages, whether the matching
' XML has been created. Checked compares the active page's key with the stored key. Click first
' asks the current page whether it may be left, then saves and closes it, syncs design data for
' design pages, and selects and activates the target page. When leaving is refused, Click restores
' the menu mode that matches the page that stays active.
Imports System
Imports System.Windows.Forms
Imports System.Drawing
Imports WELDATIA
Imports Belsara.FixedDataObjects
Imports ExcelElements

Namespace CommandObjects

    ''' <summary>
    ''' ワークページへ移動するためのメニュー、ボタンに共通な操作が定義されます。
    ''' </summary>
    ''' <remarks>
    ''' Document.CurrentWorkPageが変化したときには、RefleshButtonCheckedを起こさないと
    ''' 制御するButtonのカレントワークページを表すButtonのCheckedが更新されない
    ''' </remarks>
    Public Class WorkPageCommand
        Inherits Command
        ''' <summary>
        ''' Page this command targets; Key and Checked read it directly, while Click goes through
        ''' the overridable GetActiveKey.
        ''' </summary>
        Protected key1 As WorkPageKeys = WorkPageKeys.None
        Protected _text As String = ""

        Public Sub New(ByVal ownerCollection As Commands, ByVal image As Image, ByVal key1 As WorkPageKeys, ByVal text As String)
            MyBase.New(ownerCollection, image)
            Me.key1 = key1
            _text = text
        End Sub
        ''' <summary>
        ''' With no caption given, the text is looked up from FixedDatas.DisplayItemTypes for the
        ''' key.
        ''' </summary>
        Public Sub New(ByVal ownerCollection As Commands, ByVal image As Image, ByVal key1 As WorkPageKeys)
            MyBase.New(ownerCollection, image)
            Me.key1 = key1
            _text = (FixedDatas.DisplayItemTypes(key1).Text)
        End Sub
        Public ReadOnly Property Key() As WorkPageKeys
            Get
                Return key1
            End Get
        End Property
        Public Overrides ReadOnly Property Text() As String
            Get
                Return _text
            End Get
        End Property
        Public Overrides ReadOnly Property Visible() As Boolean
            Get
                Return True
            End Get
        End Property

        Public Overrides ReadOnly Property Enabled() As Boolean
            Get
                Dim ret As Boolean = False
                ' With no open document every page command is disabled; otherwise only the two
                ' change-start pages are gated, on whether the design or long-term XML has been
                ' created.
                If Not (Root.ActiveDocument Is Nothing) Then
                    Select Case key1
                        Case WorkPageKeys.変更設計の開始
                            ret = Root.ActiveDocument.Properties.IsDesignCreatedXML
                        Case WorkPageKeys.変更長期の開始
                            ret = Root.ActiveDocument.Properties.IsLongTermCreatedXML
                        Case Else
                            ret = True
                    End Select
                End If
                Return ret
            End Get
        End Property

        Public Overrides ReadOnly Property Checked() As Boolean
            Get
                Dim ret As Boolean = False
                If Not Root.ActiveDocument Is Nothing Then
                    ' False when there is no document or no active page, so no button is then
                    ' marked as current.
                    Dim wp As WorkPage = Root.ActiveDocument.ActiveWorkPage
                    If Not wp Is Nothing Then
                        If wp.Key = key1 Then ret = True
                    End If
                End If
                Return ret
            End Get
        End Property

        '親クラスでもってる
        Public Overridable ReadOnly Property GetActiveKey() As WorkPageKeys
            Get
                ' Click uses this value for every step, so a subclass that overrides it changes
                ' which page opens while Key and Checked still report key1.
                Return key1
            End Get
        End Property

        Public Overrides Sub Click()
            Dim okay As Boolean = True '各ワークページを離脱する時の戻り値

            '各ワークページから離脱できるか
            If Not IsNothing(Root.ActiveDocument.ActiveWorkPage) Then
                ' CanLeave gives the first verdict; when the current page is the application
                ' summary and the target key's value is above 200, CanNext replaces that verdict
                ' entirely.
                okay = Root.ActiveDocument.ActiveWorkPage.CanLeave()
                Select Case Root.ActiveDocument.ActiveWorkPage.Key
                    '申請概要の場合のみ、離脱できるかの判定をくわえる
                    Case Is = WorkPageKeys.申請物件概要
                        If Me.GetActiveKey > 200 Then  '変更申請の時
                            okay = Root.ActiveDocument.ActiveWorkPage.CanNext()
                        End If
                End Select
            End If

            ' Work happens only when the target is not already the active page and leaving was
            ' allowed; clicking the page already shown does nothing.
            If Not Checked AndAlso okay Then
                Root.MainWindow.Cursor = Cursors.WaitCursor

                Const WAIT_MESSAGE As String = "画面読み込み中..."
                With Root.MainWindow.StatusLabel
                    .ForeColor = SystemColors.ControlText
                    .Text = WAIT_MESSAGE
                    ' Refresh paints the wait message at once, before the page switch runs on the
                    ' same thread.
                    .Refresh()

                    If Not Root.ActiveDocument.WorkPages.ActiveItem Is Nothing Then
                        ' The outgoing page stores its input before it is told it is closing, and
                        ' its ActiveControl is then cleared so no control of the old form keeps
                        ' focus.
                        Root.ActiveDocument.WorkPages.ActiveItem.StorePage()
                        Root.ActiveDocument.WorkPages.ActiveItem.WorkPageClosing()
                        Root.ActiveDocument.WorkPages.ActiveItem.WorkPageForm.ActiveControl = Nothing
                    End If

                    Select Case Me.GetActiveKey
                        Case WorkPageKeys.変更設計の開始, _
                             WorkPageKeys.設計住戸仕様入力, _
                             WorkPageKeys.設計外皮計算入力, _
                             WorkPageKeys.設計内観計算入力, _
                             WorkPageKeys.設計一次エネ計算入力
                            ' SyncDesign runs only for these five design-related targets, and it
                            ' runs before the selected page key changes.
                            Root.ActiveDocument.TemplateDesign.SyncDesign(Me.GetActiveKey)
                        Case Else
                    End Select

                    Root.ActiveDocument.WorkPages.SelectedWorkPageKey = Me.GetActiveKey
                    ' Assigning MenuMode its own value runs the property setter again, after the
                    ' selected page key has changed.
                    Root.MainWindow.MenuMode = Root.MainWindow.MenuMode
                    Root.ActiveDocument.WorkPages(Me.GetActiveKey).Activate(False)
                    Root.MainWindow.MainWindowState = MainWindow.MainWindowStateKeys.ワークページコンテナ

                    '２．２．２．ワークページを操作したときのメインウィンドウのテキストボックスの表示変更　ガイダンスBOX
                    Root.MainWindow.RefreshOperationMode(Root.ActiveDocument.WorkPages(Me.GetActiveKey))

                    ' The label is cleared only if it still shows the wait message, so any text
                    ' set during activation stays visible.
                    If .Text = WAIT_MESSAGE Then
                        .Text = ""
                    End If
                End With

                Root.MainWindow.Cursor = Cursors.Default
            Else '変更がないとき、もしくは各ワークページから離れることができないとき
                ' A refused leave puts the menu mode back to the one for the page that remains
                ' active, and RefreshButtonChecked recomputes the buttons' checked states.
                If Not okay Then
                    'メニューモードを前の状態にする
                    If Not IsNothing(Root.ActiveWorkPage) Then
                        Dim mode As MainWindow.MenuModeKeys = Root.MainWindow.GetMenuMode(Root.ActiveWorkPage.Key)
                        If mode <> Root.MainWindow.MenuMode Then
                            Root.MainWindow.MenuMode = mode
                        End If
                        Root.MainWindow.RefreshButtonChecked(Nothing)
                    End If
                End If
            End If

        End Sub
    End Class

End Namespace
