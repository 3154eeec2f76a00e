' Turns the template pages for the current document into tab pages. Each tab is a WinForms TabPage
' that hosts a WPF ScrollViewer and Canvas through an ElementHost, and a WorkPageWindow draws on
' that Canvas. The nested TabInformation class owns one tab's controls, lets the user pan by
' dragging and zoom with Ctrl plus the wheel, and is reached again through TabPage.Tag.
' GenerateTabPages builds all tabs, the refresh methods dispose them and build them again, and
' ReleasePageData frees them when the page closes. The selection handler shows buttons for some
' tab titles; those buttons write document values and reload the visible tab.
Imports WELDATIA
Imports System.Windows
Imports WELDATIA.Utility
Imports System.Windows.Input

Namespace WELDATIA
Public Partial Class AutoGenerateWorkPageBase

#Region "Classes"
    ''' <summary>
    ''' タブページに対応するTabInformationを入れるクラス
    ''' </summary>
    ''' <remarks></remarks>
    Public Class TabInformation
        Implements IDisposable

#Region "Fields"
        ''' <summary>
        ''' The tab page this object creates and owns; its Tag points back to this object.
        ''' </summary>
        Protected Property _tab As TabPage = Nothing
        ''' <summary>
        ''' Embeds the WPF ScrollViewer in the WinForms tab; it is docked to fill the tab.
        ''' </summary>
        Protected _elementHost As Forms.Integration.ElementHost = Nothing
        ''' <summary>
        ''' Declared WithEvents so the Ctrl+wheel zoom handler can attach to it.
        ''' </summary>
        Protected WithEvents _scrollViewer As Controls.ScrollViewer = Nothing
        ''' <summary>
        ''' Drawing surface given to the WorkPageWindow; WithEvents so the pan handlers receive its
        ''' mouse events.
        ''' </summary>
        Protected WithEvents _canvas As Controls.Canvas = Nothing
        ''' <summary>
        ''' Only stored and exposed through IsEllipseDrawn here; nothing in this class reads it.
        ''' </summary>
        Protected Property _isEllipseDrawn As Boolean = False
        ''' <summary>
        ''' Created in the constructor on this tab's canvas; callers must dispose it on their own,
        ''' because Dispose below does not.
        ''' </summary>
        Protected _workPageWindow As ExcelToWPF.WorkPageWindow = Nothing
        ''' <summary>
        ''' Supplies Root both to the WorkPageWindow and to the zoom commands fired from the wheel
        ''' handler.
        ''' </summary>
        Protected _parentForm As AutoGenerateWorkPageBase = Nothing
#End Region

#Region "Properties"
        ''' <summary>
        ''' The tab to add to the form's TabControl.
        ''' </summary>
        Public ReadOnly Property Tab() As TabPage
            Get
                Return Me._tab
            End Get
        End Property

        ''' <summary>
        ''' Host control that links the WinForms tab to the WPF content.
        ''' </summary>
        Public ReadOnly Property ElementHost() As Forms.Integration.ElementHost
            Get
                Return Me._elementHost
            End Get
        End Property

        ''' <summary>
        ''' Used for focus and for the scroll offsets during drag panning.
        ''' </summary>
        Public ReadOnly Property ScrollViewer() As Controls.ScrollViewer
            Get
                Return Me._scrollViewer
            End Get
        End Property

        ''' <summary>
        ''' Canvas that ScaleValue gives a LayoutTransform.
        ''' </summary>
        Public ReadOnly Property Canvas() As Controls.Canvas
            Get
                Return Me._canvas
            End Get
        End Property

        ''' <summary>
        ''' Used by the form to reload data and to build layouts and title rows.
        ''' </summary>
        Public ReadOnly Property WorkPageWindow() As ExcelToWPF.WorkPageWindow
            Get
                Return Me._workPageWindow
            End Get
        End Property

        ''' <summary>
        ''' Read/write flag with no side effects.
        ''' </summary>
        Public Property IsEllipseDrawn() As Boolean
            Get
                Return Me._isEllipseDrawn
            End Get
            Set(ByVal value As Boolean)
                Me._isEllipseDrawn = value
            End Set
        End Property

#End Region

#Region "Constructor"

        ''' <summary>
        ''' Builds the chain TabPage &gt; ElementHost &gt; ScrollViewer &gt; Canvas, then the
        ''' WorkPageWindow. parentForm must not be Nothing, because its Root is read at the end and
        ''' a Nothing value throws there.
        ''' </summary>
        Public Sub New(ByVal parentForm As AutoGenerateWorkPageBase)
            '=======================================================================================
            ' Purpose     : コンストラクタ
            ' Parameters  : ParentFormがNothingの場合は親画面を指定する必要あり
            '=======================================================================================
            Me._parentForm = parentForm

            ' TabPage作成
            Me._tab = New TabPage
            ' No padding, so the hosted content fills the whole tab.
            Me._tab.Padding = New Forms.Padding(0)
            ' The back-reference that ScaleValue, the selection handler and PageActivated use to
            ' get from a TabPage to its TabInformation.
            Me._tab.Tag = Me

            ' ScrollViewer作成
            Me._scrollViewer = New Controls.ScrollViewer

            '表のエリアの色
            Me._scrollViewer.Background = Media.Brushes.WhiteSmoke

            ' The later White background assignment replaces the WhiteSmoke one set above.
            Me._scrollViewer.Padding = New Thickness(0)
            ' Scroll bars appear only when the scaled canvas is larger than the visible area.
            Me._scrollViewer.HorizontalScrollBarVisibility = Windows.Controls.ScrollBarVisibility.Auto
            Me._scrollViewer.VerticalScrollBarVisibility = Windows.Controls.ScrollBarVisibility.Auto
            ' The zero BorderThickness set below keeps this brush from showing.
            Me._scrollViewer.BorderBrush = Media.Brushes.Black
            ' Stretch fills the ElementHost.
            Me._scrollViewer.HorizontalAlignment = HorizontalAlignment.Stretch
            Me._scrollViewer.VerticalAlignment = VerticalAlignment.Stretch

            ' No border or margin, so the scroll area lines up with the tab edges.
            Me._scrollViewer.BorderThickness = New Thickness(0)
            Me._scrollViewer.Margin = New Thickness(0)

            ' This is the background that takes effect.
            Me._scrollViewer.Background = Media.Brushes.White

            ' Canvas作成
            Me._canvas = New Controls.Canvas
            ' Pinned to the top-left, so the canvas grows right and down and the scroll offsets
            ' start from that corner.
            Me._canvas.HorizontalAlignment = HorizontalAlignment.Left
            Me._canvas.VerticalAlignment = VerticalAlignment.Top
            ' Leaves a 10-unit white gap between the canvas content and the scroll area edge.
            Me._canvas.Margin = New Thickness(10)
            ' A solid background makes the empty parts of the canvas hit-testable, so drags that
            ' start there reach the mouse handlers.
            Me._canvas.Background = Media.Brushes.White

            ' ローカル変数唯一のUriオブジェクトを作成している
            Dim resourceLocater As Uri = New Uri("/presentationframework.Aero;component/themes/aero.normalcolor.xaml", UriKind.Relative)
            ' 目的のXAMLファイルをアセンンブリから探し出してロードしてからResourceDictionaryにインスタンスをキャスト
            Dim resourceDictionary As ResourceDictionary = CType(Application.LoadComponent(resourceLocater), ResourceDictionary)

            'テーマを適用
            Me._canvas.Resources = resourceDictionary

            ' ScrollViewerにCanvasを追加
            Me._scrollViewer.Content = Me._canvas

            '文字のエッジ
            Media.TextOptions.SetTextFormattingMode(Me._canvas, Media.TextFormattingMode.Display)
            ' Display formatting with ClearType renders the canvas text snapped to pixels.
            Media.TextOptions.SetTextRenderingMode(Me._canvas, Media.TextRenderingMode.ClearType)

            'アンチエイリアスに変更
            Canvas.UseLayoutRounding = True

            ' ElementHost作成
            Me._elementHost = New Forms.Integration.ElementHost
            ' The ScrollViewer becomes the WPF root inside the WinForms host.
            Me._elementHost.Child = Me._scrollViewer
            ' No padding or margin, so the docked host fills the tab exactly.
            Me._elementHost.Padding = New Forms.Padding(0)
            Me._elementHost.Margin = New Forms.Padding(0)
            ' Setting Parent adds the host to the tab's Controls.
            Me._elementHost.Parent = Me._tab
            ' Fill docking makes the host resize with the tab.
            Me._elementHost.Dock = DockStyle.Fill

            ' WorkPageWindow作成
            Me._workPageWindow = New ExcelToWPF.WorkPageWindow(Me._parentForm.Root, Me._canvas, 41)

        End Sub

#End Region

#Region "IDisposable Implementation"

        ''' <summary>
        ''' Set after the first call, so later Dispose calls do nothing.
        ''' </summary>
        Private disposedValue As Boolean        ' 重複する呼び出しを検出するには

        ' IDisposable
        Protected Overridable Sub Dispose(ByVal disposing As Boolean)
            ' Runs cleanup once; disposedValue is set at the end of every call, including
            ' finalizer-path calls where disposing is False.
            If Not Me.disposedValue Then
                ' Managed cleanup runs only on an explicit Dispose. It empties the canvas, drops
                ' the WPF references and disposes the host, but leaves the TabPage and
                ' WorkPageWindow to the caller.
                If disposing Then
                    ' Removes children one at a time from index 0 until none remain, which avoids
                    ' changing the collection while enumerating it.
                    While Me._canvas.Children.Count > 0
                        ' The child is cast to FrameworkElement, so a child that is not one would
                        ' throw here.
                        Dim element As FrameworkElement = Me._canvas.Children(0)
                        Me._canvas.Children.Remove(element)
                        element = Nothing
                    End While

                    ' After this the Canvas and ScrollViewer properties return Nothing, so
                    ' PageActivated and the selection handler must not reach a disposed
                    ' TabInformation.
                    Me._canvas = Nothing
                    Me._scrollViewer = Nothing

                    ' Disposing the host releases the WPF tree it was hosting.
                    Me._elementHost.Dispose()
                    Me._elementHost = Nothing

                    ' Forces a full collection right after the tab's visual tree is released.
                    GC.Collect()

                End If

            End If
            ' Set outside the If, so this object is marked disposed after any call.
            Me.disposedValue = True
        End Sub

#Region " IDisposable Support "
        ' このコードは、破棄可能なパターンを正しく実装できるように Visual Basic によって追加されました。
        Public Sub Dispose() Implements IDisposable.Dispose
            ' このコードを変更しないでください。クリーンアップ コードを上の Dispose(ByVal disposing As Boolean) に記述します。
            Dispose(True)
            ' The object is already cleaned up, so finalization is skipped.
            GC.SuppressFinalize(Me)
        End Sub
#End Region

#End Region

#Region "Methods"

#Region "TabPage CanvasでMouseWheelしてCanvasScroll"

        ''' <summary>
        ''' Pointer position, relative to the ScrollViewer, when a pan drag starts.
        ''' </summary>
        Protected _mouseDownLocation As Point = New Point
        ''' <summary>
        ''' Scroll offsets when a pan drag starts; each move is measured against this fixed origin,
        ''' not the previous move.
        ''' </summary>
        Protected _mouseDownScrollViewerPosition As Point = New Point
        ''' <summary>
        ''' True from a drag-starting left press until the left button is released.
        ''' </summary>
        Protected _mouseDown As Boolean = False

        ''' <summary>
        ''' Pans while dragging by moving the offsets opposite to the pointer. For example, with the
        ''' press at (100,50), offsets (200,0) and the pointer now at (130,40), the delta is
        ''' (30,-10) and the new offsets are (170,10), so the content follows the pointer.
        ''' </summary>
        Private Sub _canvas_MouseMove(ByVal sender As Object, ByVal e As Input.MouseEventArgs) _
                Handles _canvas.MouseMove
            ' Also checks the live button state, so a release that is never seen cannot leave
            ' panning stuck on.
            If Me._mouseDown AndAlso e.LeftButton = MouseButtonState.Pressed Then
                ' Measured against the ScrollViewer, not the canvas, because the canvas moves as
                ' it scrolls and canvas coordinates would feed back into the delta.
                Dim positionInScrollViewer As Point = e.GetPosition(Me._scrollViewer)
                Dim deltaPosition As Point = New Point( _
                        positionInScrollViewer.X - Me._mouseDownLocation.X, _
                        positionInScrollViewer.Y - Me._mouseDownLocation.Y)
                ' ScrollViewer clamps out-of-range offsets, so dragging past an edge stops at that
                ' edge.
                Me._scrollViewer.ScrollToHorizontalOffset(Me._mouseDownScrollViewerPosition.X - deltaPosition.X)
                Me._scrollViewer.ScrollToVerticalOffset(Me._mouseDownScrollViewerPosition.Y - deltaPosition.Y)
            End If
        End Sub

        ''' <summary>
        ''' Decides whether a left press starts a pan drag. Preview (tunneling) lets it decide
        ''' before child controls handle the press, and returning early leaves the click to the
        ''' control.
        ''' </summary>
        Private Sub _canvas_PreviewMouseLeftButtonDown(ByVal sender As Object, ByVal e As Input.MouseButtonEventArgs) _
                Handles _canvas.PreviewMouseLeftButtonDown
            ' Hit-tests against the children's canvas rectangles rather than WPF hit testing, so
            ' the point must be in canvas coordinates.
            Dim currentElem As FrameworkElement = FindUIControl(e.GetPosition(Me._canvas))
            If currentElem IsNot Nothing Then
                ' Enabled editable controls keep the click for input; disabled ones fall through,
                ' so a drag can start on them.
                If TypeOf currentElem Is Controls.CheckBox _
                        OrElse TypeOf currentElem Is Controls.TextBox _
                        OrElse TypeOf currentElem Is Controls.ComboBox _
                        OrElse TypeOf currentElem Is DatePickerEx Then
                    If currentElem.IsEnabled = True Then
                        Return
                    End If
                End If
            End If
            ' Scans every canvas child, not only the one under the pointer. Any open DatePickerEx
            ' or ComboBox drop-down, or any TextBlock whose first inline is a Hyperlink, blocks
            ' drag start anywhere on the canvas.
            For Each child As FrameworkElement In Me._canvas.Children
                Select Case True
                    Case TypeOf child Is DatePickerEx
                        Dim dtp As DatePickerEx = CType(child, DatePickerEx)
                        ' Reads the inner _datePicker of DatePickerEx, so that member must stay
                        ' reachable from here.
                        If dtp._datePicker.IsDropDownOpen = True Then
                            Return
                        End If
                    Case TypeOf child Is Controls.ComboBox
                        Dim cbx As Controls.ComboBox = CType(child, Controls.ComboBox)
                        If cbx.IsDropDownOpen = True Then
                            Return
                        End If
                    Case TypeOf child Is Controls.TextBlock
                        ' Only TextBlocks with at least one inline reach the type-name check.
                        If IsNothing(CType(child, Controls.TextBlock).Inlines(0)) = False Then
                            ' Compares the type name that ToString returns, so only a plain
                            ' Hyperlink matches and a subclass does not.
                            If CType(child, Controls.TextBlock).Inlines(0).ToString = "System.Windows.Documents.Hyperlink" Then
                                Return
                            End If
                        End If
                End Select
            Next

            ' Records the drag origin in ScrollViewer coordinates, to match the position read in
            ' MouseMove.
            Me._mouseDown = True
            Me._mouseDownLocation = e.GetPosition(Me._scrollViewer)
            Me._mouseDownScrollViewerPosition = New Point(Me._scrollViewer.HorizontalOffset, Me._scrollViewer.VerticalOffset)
            ' Capture keeps MouseMove and the button release coming to the canvas even when the
            ' pointer leaves it or the window.
            Me._canvas.CaptureMouse()
            ' The ScrollAll cursor shows that a pan drag is active until release.
            Me._canvas.Cursor = Cursors.ScrollAll
        End Sub

        ''' <summary>
        ''' Runs on every left release, drag or not, so the reset is harmless when no drag started.
        ''' </summary>
        Private Sub _canvas_PreviewMouseLeftButtonUp(ByVal sender As Object, ByVal e As Input.MouseButtonEventArgs) _
                Handles _canvas.PreviewMouseLeftButtonUp
            Me._mouseDown = False
            Me._mouseDownLocation = New Point()
            Me._mouseDownScrollViewerPosition = New Point()
            ' Releases the capture taken at drag start; this handler also restores the arrow
            ' cursor.
            Me._canvas.ReleaseMouseCapture()
            Me._canvas.Cursor = Cursors.Arrow
        End Sub

        ''' <summary>
        ''' Returns the first child in Children order whose rectangle contains pt, or Nothing.
        ''' Shapes and TextBlocks are skipped, so drawn lines and labels never block a drag.
        ''' </summary>
        Private Function FindUIControl(ByVal pt As Point) As FrameworkElement
            Dim retVal As FrameworkElement = Nothing
            For Each child As FrameworkElement In Me._canvas.Children
                ' Skips non-interactive elements so only input controls can claim the point.
                If TypeOf child Is Shapes.Shape _
                        OrElse TypeOf child Is Controls.TextBlock Then
                    Continue For
                End If
                ' Uses the first match, so with overlapping rectangles the earlier child wins,
                ' whatever the visual stacking.
                If GetControlRect(child).Contains(pt) Then
                    retVal = child
                    Exit For
                End If
            Next
            Return retVal
        End Function

        ''' <summary>
        ''' Builds the element's canvas rectangle from its attached Canvas.Left/Top and its explicit
        ''' Width/Height. It depends on these being set, because ActualWidth and ActualHeight are
        ''' not used.
        ''' </summary>
        Friend Function GetControlRect(ByVal ctrl As FrameworkElement) As Rect

            ' Canvas here is the TabInformation property, but GetLeft and GetTop are shared
            ' members, so the call goes to the WPF Canvas class.
            Return New Rect(New Point(Canvas.GetLeft(ctrl), Canvas.GetTop(ctrl)), New Size(ctrl.Width, ctrl.Height))
        End Function


        ''' <summary>
        ''' Earliest Environment.TickCount value at which the next Ctrl+wheel zoom may fire; this
        ''' spaces zoom steps at least 120 ms apart.
        ''' </summary>
        Protected _nextTickCount As Int32 = 0
        ''' <summary>
        ''' With either Ctrl key held, the wheel fires the root ZoomIn or ZoomOut command instead of
        ''' scrolling. Steps are limited by a tick count that stays correct when the Int32 tick
        ''' counter wraps.
        ''' </summary>
        Private Sub _canvas_PreviewMouseWheel(ByVal sender As Object, _
                ByVal e As System.Windows.Input.MouseWheelEventArgs) _
                Handles _scrollViewer.PreviewMouseWheel
            ' GetKeyStates returns flags; masking with Down tests only the pressed bit and ignores
            ' the toggle bit.
            If (Keyboard.GetKeyStates(Key.LeftCtrl) And Input.KeyStates.Down) > 0 _
                    OrElse (Keyboard.GetKeyStates(Key.RightCtrl) And Input.KeyStates.Down) > 0 Then
                Dim tickCount As Int32 = Environment.TickCount
                ' The difference between tick counts, reduced modulo 2^32, so wraparound does not
                ' break it. The sum inside Mod is never negative, because the two counts differ by
                ' less than 2^32.
                Dim elapsed As Int64 = (CLng(tickCount) - CLng(_nextTickCount) + 4294967296L) Mod 4294967296L
                ' Inside the throttle window the tick is 1 to 120 ms before _nextTickCount, which
                ' gives elapsed values from 2^32-120 upward, so those are rejected. For example,
                ' with the last zoom at 1000, the next allowed tick is 1120: 1050 gives 2^32-70
                ' and is rejected, 1200 gives 80 and is accepted, and exactly 1120 gives 0 and is
                ' rejected.
                If elapsed > 0 AndAlso elapsed < 4294967296L - 120L Then
                    ' The wheel direction picks the command; a Delta of zero does nothing but
                    ' still moves the throttle forward.
                    If e.Delta > 0 Then
                        _parentForm.Root.Commands.ZoomIn.Click()
                    ElseIf e.Delta < 0 Then
                        _parentForm.Root.Commands.ZoomOut.Click()
                    End If
                    ' Stores tick+120 wrapped back into Int32 range. For example, tick 2147483600
                    ' gives 2147483720, which wraps to -2147483576.
                    _nextTickCount = CInt((CLng(tickCount) + 120L + 2147483648L) Mod 4294967296L - 2147483648L)
                End If
                ' Marked handled whenever Ctrl is held, including throttled events, so Ctrl+wheel
                ' never scrolls the view.
                e.Handled = True
            End If
        End Sub

#End Region

#End Region

    End Class
#End Region

#Region "Properties"
        ''' <summary>
        ''' オリジナル縮小拡大GUI対応（横幅）
        ''' </summary>
        Protected _scaleValue As Double = 1.0
        ''' <summary>
        ''' オリジナル縮小拡大GUI対応
        ''' </summary>
        ''' <value>倍率</value>
        Public Property ScaleValue() As Double
            Get
                ' The last applied factor, which GenerateTabPages takes from the main window.
                Return Me._scaleValue
            End Get
            Set(ByVal value As Double)
                ' Setting the value also applies it at once to every tab whose Tag holds a
                ' TabInformation.
                Me._scaleValue = value
                ' Only pages already in _mainTabControl are scaled, so tabs built later need the
                ' value assigned again.
                For Each tabPage As TabPage In Me._mainTabControl.TabPages
                    If TypeOf tabPage.Tag Is TabInformation Then
                        Dim ti As TabInformation = CType(tabPage.Tag, TabInformation)
                        ' The same factor on both axes (1.5 scales width and height by 1.5). A
                        ' LayoutTransform, unlike a RenderTransform, changes the measured size, so
                        ' the ScrollViewer's scroll range follows the zoom.
                        ti.Canvas.LayoutTransform = New Media.ScaleTransform(Me._scaleValue, Me._scaleValue)
                    End If
                Next
            End Set
        End Property

        ''' <summary>
        ''' One entry per generated tab, in page order. Only the two-argument constructor creates
        ''' the list; the parameterless one leaves it Nothing.
        ''' </summary>
        Private _tabInformations As List(Of TabInformation) = Nothing
        Public ReadOnly Property TabInformations() As List(Of TabInformation)
            Get
                Return Me._tabInformations
            End Get
        End Property

        ''' <summary>
        ''' Template pages and items for the current sheet; GenerateTabPages replaces it and
        ''' ReleasePageData disposes it.
        ''' </summary>
        Protected _templateWorkPageInfo As TemplateWorkPageInfo = Nothing
        Public ReadOnly Property TemplateWorkPageInfo() As TemplateWorkPageInfo
            Get
                Return Me._templateWorkPageInfo
            End Get
        End Property

#End Region

#Region "Constructor"

        ''' <summary>
        ''' Designer constructor: it runs only InitializeComponent, so _tabInformations stays
        ''' Nothing.
        ''' </summary>
        Public Sub New()

            ' この呼び出しは、Windows フォーム デザイナで必要です。
            InitializeComponent()

            ' InitializeComponent() 呼び出しの後で初期化を追加します。

        End Sub

        ''' <summary>
        ''' The root passed to the base constructor; each TabInformation reads it to build its
        ''' window and fire zoom commands.
        ''' </summary>
        Public ReadOnly Property Root() As Root
            Get
                Return _root
            End Get
        End Property
        ''' <summary>
        ''' Runtime constructor; it creates the TabInformations list that the generate, refresh and
        ''' release methods use.
        ''' </summary>
        Public Sub New(ByVal root As Root, ByVal workpageKeyValue As WorkPageKeys)
            MyBase.New(root, workpageKeyValue)

            ' この呼び出しは、Windows フォーム デザイナで必要です。
            InitializeComponent()

            ' InitializeComponent() 呼び出しの後で初期化を追加します。
            Me._tabInformations = New List(Of TabInformation)
        End Sub

#End Region

#Region "Methods"

        ''' <summary>
        ''' ワークページを移動するときに呼び出される
        ''' </summary>
        ''' <returns>False: 移動を中止する</returns>
        ''' <remarks></remarks>
        Public Overrides Function CanLeave() As Boolean
            ' Nothing changes this value, so leaving is never blocked; the method exists to store
            ' the active page before leaving.
            Dim retVal As Boolean = True
            '--ページデータを格納
            Me._root.ActiveWorkPage.StorePage()
            ' This Select has one empty case, so it has no effect.
            Select Case Me._root.ActiveWorkPage.Key
                Case WorkPageKeys.BELS_申請書
            End Select
            Return retVal
        End Function

        ''' <summary>
        ''' Runs when a tab is selected and is also called by hand from Shown and GenerateTabPages.
        ''' It focuses the tab's ScrollViewer, hides all optional buttons, then acts on the tab
        ''' title.
        ''' </summary>
        Private Sub _mainTabControl_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles _mainTabControl.SelectedIndexChanged
            If Me._mainTabControl.SelectedTab IsNot Nothing AndAlso _
                    Me._mainTabControl.SelectedTab.Tag IsNot Nothing AndAlso _
                    TypeOf Me._mainTabControl.SelectedTab.Tag Is TabInformation Then

                ' Only tabs tagged with a TabInformation get here, so the ones built by
                ' GenerateTabPages.
                Dim ti As TabInformation = CType(Me._mainTabControl.SelectedTab.Tag, TabInformation)
                If ti.ScrollViewer IsNot Nothing Then
                    ' Focusing the ScrollViewer lets the wheel and keyboard reach the WPF content
                    ' without a click first.
                    ti.ScrollViewer.Focus()
                End If

                ' All three buttons are hidden first, so a button shows only on the tab title that
                ' turns it on below.
                Me._extendFunction.Visible = False
                btnCopy1.Visible = False
                btnCopy2.Visible = False
                Select Case ti.Tab.Text
                    Case "第四面参考情報"
                        ' Makes two checkbox design values agree before the tab is shown.
                        CngChkValue(ti)

                    Case "第四面-2"
                        ' With ZEH_Oriented on, each 戸建 design flag becomes True only when its
                        ' Overview value is exactly "1". For example, 都市部狭小地 "1" and 多雪地域 "0" give
                        ' True and False. With ZEH_Oriented off, both flags are set to False.
                        Dim zehOriented As Boolean = _document.TemplateDesign.GetBoolValue(DocumentObjects.DocumentDesignKeys.第四面_ゼロエネ_ZEH_Oriented)
                        If zehOriented = True Then
                            Me._document.TemplateDesign.SetValue(DocumentObjects.DocumentDesignKeys.第四面_戸建_都市部狭小地, If(zehOriented = True AndAlso Me._document.Overview.GetValue(DocumentObjects.DocumentOverviewKeys.ZEHOriented_都市部狭小地) = "1", True, False))
                            Me._document.TemplateDesign.SetValue(DocumentObjects.DocumentDesignKeys.第四面_戸建_多雪地域, If(zehOriented = True AndAlso Me._document.Overview.GetValue(DocumentObjects.DocumentOverviewKeys.ZEHOriented_多雪地域) = "1", True, False))
                        Else
                            Me._document.TemplateDesign.SetValue(DocumentObjects.DocumentDesignKeys.第四面_戸建_都市部狭小地, False)
                            Me._document.TemplateDesign.SetValue(DocumentObjects.DocumentDesignKeys.第四面_戸建_多雪地域, False)
                        End If
                        ' Reloads the window so the changed flags show on the canvas.
                        ti.WorkPageWindow.LoadData(_root.ActiveDocument.TemplateDesign.DataDictionary)
                    Case "H28基準", "H28基準V2.6"
                        ' The button is moved onto this form and placed at a fixed point above the
                        ' hosted content.
                        Me._extendFunction.Parent = Me
                        Me._extendFunction.Visible = True
                        Me._extendFunction.BringToFront()
                        Me._extendFunction.Location = New System.Drawing.Point(780, 40)

                    Case "第一面"
                        ' The copy buttons show only when the selected work page is BELS_掲載承諾書,
                        ' even on other 第一面 tabs.
                        If Me.Root.ActiveDocument.WorkPages.SelectedWorkPageKey.Equals(WorkPageKeys.BELS_掲載承諾書) Then
                            btnCopy1.Parent = Me
                            btnCopy1.Visible = True
                            btnCopy1.BringToFront()
                            btnCopy1.Location = New System.Drawing.Point(800, 40)
                            btnCopy2.Parent = Me
                            btnCopy2.Visible = True
                            btnCopy2.BringToFront()
                            btnCopy2.Location = New System.Drawing.Point(800, 80)
                        End If

                End Select

            End If
        End Sub

        ''' <summary>
        ''' Copies the first flag onto 第四面参考情報_参考情報Chk only when they differ, and reloads only then,
        ''' so equal values cause no redraw.
        ''' </summary>
        Private Sub CngChkValue(ByVal ti As TabInformation)
            Dim value26 As Boolean = _document.TemplateDesign.GetBoolValue(DocumentObjects.DocumentDesignKeys.第四面_二次エネルギー消費量等に関する項目以外の情報_別紙による)
            Dim value28 As Boolean = _document.TemplateDesign.GetBoolValue(DocumentObjects.DocumentDesignKeys.第四面参考情報_参考情報Chk)

            If Not value26.Equals(value28) Then
                _document.TemplateDesign.SetValue(DocumentObjects.DocumentDesignKeys.第四面参考情報_参考情報Chk, value26)
                ti.WorkPageWindow.LoadData(_root.ActiveDocument.TemplateDesign.DataDictionary)
                Return
            End If

        End Sub

        ''' <summary>
        ''' Selecting the first tab while building the control does not run the handler, so it is
        ''' called once here when the form is shown.
        ''' </summary>
        Private Sub AutoGenerateWorkPage_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
            If Me._mainTabControl.TabPages.Count > 0 Then
                _mainTabControl_SelectedIndexChanged(Me._mainTabControl.SelectedTab, New EventArgs)
            End If
        End Sub

        ''' <summary>
        ''' After a Yes, clears one set of H28 design fields to empty strings through
        ''' SyncDesignRealtime, then redraws the selected tab.
        ''' </summary>
        Private Sub _extendFunction_Click(sender As System.Object, e As System.EventArgs) Handles _extendFunction.Click

            If System.Windows.Forms.MessageBox.Show("入力値をクリアしてよろしいですか？", System.Windows.Forms.Application.ProductName, _
            MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then

                ' Select Case "1" picks the first Overview flag equal to "1". If both are "1",
                ' only the ゼロエネH28 fields are cleared; if neither is, nothing is cleared but the
                ' tab is still reloaded.
                Select Case "1"
                    Case Me._document.Overview.GetValue(DocumentObjects.DocumentOverviewKeys.ゼロエネ_H28基準)

                        Me._document.TemplateDesign.SyncDesignRealtime(DocumentObjects.DocumentDesignKeys.ゼロエネH28_UA値_設計値, "")
                        Me._document.TemplateDesign.SyncDesignRealtime(DocumentObjects.DocumentDesignKeys.ゼロエネH28_ηAC値_設計値, "")
                        Me._document.TemplateDesign.SyncDesignRealtime(DocumentObjects.DocumentDesignKeys.ゼロエネH28_暖房_設計, "")
                        Me._document.TemplateDesign.SyncDesignRealtime(DocumentObjects.DocumentDesignKeys.ゼロエネH28_暖房_基準, "")
                        Me._document.TemplateDesign.SyncDesignRealtime(DocumentObjects.DocumentDesignKeys.ゼロエネH28_冷房_設計, "")
                        Me._document.TemplateDesign.SyncDesignRealtime(DocumentObjects.DocumentDesignKeys.ゼロエネH28_冷房_基準, "")
                        Me._document.TemplateDesign.SyncDesignRealtime(DocumentObjects.DocumentDesignKeys.ゼロエネH28_換気_設計, "")
                        Me._document.TemplateDesign.SyncDesignRealtime(DocumentObjects.DocumentDesignKeys.ゼロエネH28_換気_基準, "")
                        Me._document.TemplateDesign.SyncDesignRealtime(DocumentObjects.DocumentDesignKeys.ゼロエネH28_給湯_設計, "")
                        Me._document.TemplateDesign.SyncDesignRealtime(DocumentObjects.DocumentDesignKeys.ゼロエネH28_給湯_基準, "")
                        Me._document.TemplateDesign.SyncDesignRealtime(DocumentObjects.DocumentDesignKeys.ゼロエネH28_照明_設計, "")
                        Me._document.TemplateDesign.SyncDesignRealtime(DocumentObjects.DocumentDesignKeys.ゼロエネH28_照明_基準, "")
                        Me._document.TemplateDesign.SyncDesignRealtime(DocumentObjects.DocumentDesignKeys.ゼロエネH28_太陽光_発電量, "")
                        Me._document.TemplateDesign.SyncDesignRealtime(DocumentObjects.DocumentDesignKeys.ゼロエネH28_発電量_コジェネ, "")
                        Me._document.TemplateDesign.SyncDesignRealtime(DocumentObjects.DocumentDesignKeys.ゼロエネH28_発電量_太陽光発電, "")
                        Me._document.TemplateDesign.SyncDesignRealtime(DocumentObjects.DocumentDesignKeys.ゼロエネH28_一次エネ消費量_再生エネ含_基準GJ, "")
                        Me._document.TemplateDesign.SyncDesignRealtime(DocumentObjects.DocumentDesignKeys.ゼロエネH28_一次エネ消費量_再生エネ含_設計GJ, "")
                        Me._document.TemplateDesign.SyncDesignRealtime(DocumentObjects.DocumentDesignKeys.ゼロエネH28_BEI, "")

                    Case Me._document.Overview.GetValue(DocumentObjects.DocumentOverviewKeys.ゼロエネ_H28V26基準)

                        Me._document.TemplateDesign.SyncDesignRealtime(DocumentObjects.DocumentDesignKeys.ゼロエネH28V26_UA値_設計値, "")
                        Me._document.TemplateDesign.SyncDesignRealtime(DocumentObjects.DocumentDesignKeys.ゼロエネH28V26_ηAC値_設計値, "")
                        Me._document.TemplateDesign.SyncDesignRealtime(DocumentObjects.DocumentDesignKeys.ゼロエネH28V26_暖房_設計, "")
                        Me._document.TemplateDesign.SyncDesignRealtime(DocumentObjects.DocumentDesignKeys.ゼロエネH28V26_暖房_基準, "")
                        Me._document.TemplateDesign.SyncDesignRealtime(DocumentObjects.DocumentDesignKeys.ゼロエネH28V26_冷房_設計, "")
                        Me._document.TemplateDesign.SyncDesignRealtime(DocumentObjects.DocumentDesignKeys.ゼロエネH28V26_冷房_基準, "")
                        Me._document.TemplateDesign.SyncDesignRealtime(DocumentObjects.DocumentDesignKeys.ゼロエネH28V26_換気_設計, "")
                        Me._document.TemplateDesign.SyncDesignRealtime(DocumentObjects.DocumentDesignKeys.ゼロエネH28V26_換気_基準, "")
                        Me._document.TemplateDesign.SyncDesignRealtime(DocumentObjects.DocumentDesignKeys.ゼロエネH28V26_給湯_設計, "")
                        Me._document.TemplateDesign.SyncDesignRealtime(DocumentObjects.DocumentDesignKeys.ゼロエネH28V26_給湯_基準, "")
                        Me._document.TemplateDesign.SyncDesignRealtime(DocumentObjects.DocumentDesignKeys.ゼロエネH28V26_照明_設計, "")
                        Me._document.TemplateDesign.SyncDesignRealtime(DocumentObjects.DocumentDesignKeys.ゼロエネH28V26_照明_基準, "")
                        Me._document.TemplateDesign.SyncDesignRealtime(DocumentObjects.DocumentDesignKeys.ゼロエネH28V26_自家消費分_発電量, "")
                        Me._document.TemplateDesign.SyncDesignRealtime(DocumentObjects.DocumentDesignKeys.ゼロエネH28V26_控除量, "")
                        Me._document.TemplateDesign.SyncDesignRealtime(DocumentObjects.DocumentDesignKeys.ゼロエネH28V26_発電量_コジェネ, "")
                        Me._document.TemplateDesign.SyncDesignRealtime(DocumentObjects.DocumentDesignKeys.ゼロエネH28V26_発電量_太陽光発電, "")
                        Me._document.TemplateDesign.SyncDesignRealtime(DocumentObjects.DocumentDesignKeys.ゼロエネH28V26_売電量_コジェネ, "")
                        Me._document.TemplateDesign.SyncDesignRealtime(DocumentObjects.DocumentDesignKeys.ゼロエネH28V26_一次エネ消費量_再生エネ含_基準GJ, "")
                        Me._document.TemplateDesign.SyncDesignRealtime(DocumentObjects.DocumentDesignKeys.ゼロエネH28V26_一次エネ消費量_再生エネ含_設計GJ, "")
                        Me._document.TemplateDesign.SyncDesignRealtime(DocumentObjects.DocumentDesignKeys.ゼロエネH28V26_BEI, "")

                End Select

                ' A tab must be selected and tagged with a TabInformation; otherwise ti is Nothing
                ' and the next line throws.
                Dim ti As TabInformation = CType(Me._mainTabControl.SelectedTab.Tag, TabInformation)
                ti.WorkPageWindow.LoadData(_root.ActiveDocument.TemplateDesign.DataDictionary)
            End If

        End Sub

        ''' <summary>
        ''' Copies the 設計_申請者 values into the three 掲載承諾書第一面 keys, then reloads the selected tab.
        ''' </summary>
        Private Sub btnCopy1_Click(sender As System.Object, e As System.EventArgs) Handles btnCopy1.Click

            Dim value As String = String.Empty
            ' The 都道府県, 市区郡, 区町村 and 番地 values are joined with no separator; "A", "B", "C" and "D"
            ' give "ABCD".
            value = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者_都道府県)
            value = value & _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者_市区郡)
            value = value & _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者_区町村)
            value = value & _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者_番地)
            _document.TemplateDesign.SetValue(DocumentObjects.DocumentDesignKeys.掲載承諾書第一面_住所又は所在地, value)

            value = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者_会社名)
            _document.TemplateDesign.SetValue(DocumentObjects.DocumentDesignKeys.掲載承諾書第一面_氏名又は名称_1行目, value)
            value = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_申請者_氏名)
            _document.TemplateDesign.SetValue(DocumentObjects.DocumentDesignKeys.掲載承諾書第一面_氏名又は名称_2行目, value)

            ' Redraws the selected tab from the changed data dictionary so the copied text
            ' appears.
            Dim ti As TabInformation = CType(Me._mainTabControl.SelectedTab.Tag, TabInformation)
            ti.WorkPageWindow.LoadData(_root.ActiveDocument.TemplateDesign.DataDictionary)
        End Sub

        ''' <summary>
        ''' Same as btnCopy1 but with the 設計_代理者 values; both buttons write the same target keys, so
        ''' the last one clicked wins.
        ''' </summary>
        Private Sub btnCopy2_Click(sender As System.Object, e As System.EventArgs) Handles btnCopy2.Click
            Dim value As String = String.Empty
            value = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_代理者_都道府県)
            value = value & _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_代理者_市区郡)
            value = value & _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_代理者_区町村)
            value = value & _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_代理者_番地)
            _document.TemplateDesign.SetValue(DocumentObjects.DocumentDesignKeys.掲載承諾書第一面_住所又は所在地, value)

            value = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_代理者_会社名)
            _document.TemplateDesign.SetValue(DocumentObjects.DocumentDesignKeys.掲載承諾書第一面_氏名又は名称_1行目, value)
            value = _document.ApplicationSummary.GetValue(DocumentObjects.DocumentApplicationSummaryKeys.設計_代理者_氏名)
            _document.TemplateDesign.SetValue(DocumentObjects.DocumentDesignKeys.掲載承諾書第一面_氏名又は名称_2行目, value)

            Dim ti As TabInformation = CType(Me._mainTabControl.SelectedTab.Tag, TabInformation)
            ti.WorkPageWindow.LoadData(_root.ActiveDocument.TemplateDesign.DataDictionary)
        End Sub

#Region "PageClose"

        ''' <summary>
        ''' ワークページが閉じられる時に呼び出し
        ''' </summary>
        ''' <remarks></remarks>
        Public Overrides Sub WorkPageClosing()
            ' The base closing runs first, then this page frees its tabs and template data.
            MyBase.WorkPageClosing()

            Me.ReleasePageData()

        End Sub

        ''' <summary>
        ''' ページデータを解放する
        ''' </summary>
        ''' <remarks></remarks>
        Public Overridable Sub ReleasePageData()

            ' Each window is disposed before its TabInformation, while the canvas it draws on is
            ' still attached.
            For Each ti As TabInformation In Me.TabInformations
                ti.WorkPageWindow.Dispose()
                ti.Dispose()
            Next
            ' The tab pages stay in _mainTabControl; only the list is cleared.
            Me.TabInformations.Clear()

            ' Expects GenerateTabPages to have run; before that this field is Nothing.
            Me._templateWorkPageInfo.Dispose()

        End Sub

#End Region

        ''' <summary>
        ''' ワークページがアクティブになったときに適切なコントロールを返す
        ''' </summary>
        ''' <param name="topControl"></param>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Overrides Function GetFirstActiveControl(ByVal topControl As Control) As System.Windows.Forms.Control
            ' Returns the selected tab, or the TabControl itself when no tab is selected.
            If Me._mainTabControl.SelectedTab IsNot Nothing Then
                Return Me._mainTabControl.SelectedTab
            Else
                Return Me._mainTabControl
            End If
        End Function

        ''' <summary>
        ''' ワークページがアクティブになったときに必要な処理
        ''' </summary>
        ''' <remarks></remarks>
        Public Overrides Sub PageActivated()
            ' The same focus step as the selection handler, without the button and data handling.
            If Me._mainTabControl.SelectedTab IsNot Nothing AndAlso _
                    Me._mainTabControl.SelectedTab.Tag IsNot Nothing AndAlso _
                    TypeOf Me._mainTabControl.SelectedTab.Tag Is TabInformation Then
                Dim ti As TabInformation = CType(Me._mainTabControl.SelectedTab.Tag, TabInformation)
                If ti.ScrollViewer IsNot Nothing Then
                    ti.ScrollViewer.Focus()
                End If
            End If
        End Sub

#Region "Draw Ellipse"

        ''' <summary>
        ''' すべてのタブページを再生成
        ''' </summary>
        ''' <remarks></remarks>
        Public Overrides Sub RefreshPage()
            ' Disposes each window, its TabInformation and its TabPage, then clears the list and
            ' the control so GenerateTabPages starts empty.
            For Each ti As TabInformation In Me._tabInformations
                ti.WorkPageWindow.Dispose()
                ti.Dispose()
                ti.Tab.Dispose()
            Next
            Me._tabInformations.Clear()

            ' GenerateTabPages clears only the list, so the old pages are removed here before
            ' rebuilding.
            Me._mainTabControl.TabPages.Clear()

            Me.GenerateTabPages()
        End Sub

        ''' <summary>
        ''' 選択していたページを再生成
        ''' </summary>
        ''' <remarks></remarks>
        Public Overrides Sub RefreshSelectedTabPage()

            '' すべてのTabPageを削除
            For Each ti As TabInformation In Me.TabInformations
                ' Rebuilds every tab, not only the selected one, with the same dispose order as
                ' RefreshPage.
                ti.WorkPageWindow.Dispose()
                ti.Dispose()
                ti.Tab.Dispose()
            Next
            Me.TabInformations.Clear()
            Me._mainTabControl.TabPages.Clear()

            '① TabPage 再生成
            Me.GenerateTabPages()

        End Sub

        ''' <summary>
        ''' TemplateWorkPageInfo用の新しいシートに対応するメソッド
        ''' </summary>
        ''' <remarks></remarks>
        Protected Overridable Sub GenerateTabPages()
            '--Tab情報をクリア
            Me.TabInformations.Clear()

            '--現在のシートで必要なラベルの種類、テキストの位置を取得する
            If Me._templateWorkPageInfo IsNot Nothing Then
                ' The previous template info is disposed before being replaced, so repeated
                ' generation does not keep old instances.
                Me._templateWorkPageInfo.Dispose()
            End If
            ' Loads the pages for the current document and DisplayItemKey, using the 画面 purpose.
            Me._templateWorkPageInfo = New TemplateWorkPageInfo(Me._document, Me.DisplayItemKey, WELDATIA.TemplateWorkPageInfo.TemplateWorkPageInfoPurposeKeys.画面)

            '--ページ情報の数だけループ
            For Each page As TemplatePageInfo In Me._templateWorkPageInfo.Pages
                ' Each template page becomes one TabInformation, which also creates its TabPage,
                ' canvas and window.
                Dim ti As New TabInformation(Me)
                ' The tab is added before the window is filled, so its title and layouts go onto a
                ' page already in the control.
                Me._mainTabControl.TabPages.Add(ti.Tab)

                ti.Tab.Text = page.PageTitle


                '--アイテムの数だけループ
                For Each item As TemplateItem In page.TemplateItems
                    'タイトル行の場合はExtraItemとしてタイトル行を挿入する
                    If item.Type = TemplateItem.ItemType.タイトル行 Then
                        ' Items are drawn in template order: title rows go through InsertTitleRow,
                        ' all others through AddLayout.
                        ti.WorkPageWindow.InsertTitleRow(item.Text)
                    Else
                        'タイトル行でない場合
                        ti.WorkPageWindow.AddLayout(item.Layout)
                    End If
                Next

                '--罫線の追加
                ti.WorkPageWindow.AddOutline()
                ' Added to the list only after the outline is drawn, so the list holds only
                ' finished tabs.
                Me._tabInformations.Add(ti)
            Next

            ' ScaleValue設定
            Me.ScaleValue = Me._root.MainWindow.ScaleValue

            ' 初期状態のタブページが表示されないため
            If Me._mainTabControl.TabPages.Count > 0 Then
                ' The initial selection does not fire the change event, so the handler is called
                ' here to focus the tab and set the buttons.
                Me._mainTabControl_SelectedIndexChanged(Me._mainTabControl.SelectedTab, New EventArgs)
            End If
        End Sub

#End Region

#End Region

End Class
End Namespace
