Imports WELDATIA

''' <summary>
''' The start job: Root's real classes under the virtual display, with the settings in a
''' temporary data folder.
''' </summary>
Public Class StartTests

    ''' <summary>
    ''' Runs the program as Program.Main does, calls check once the main window is up, then exits
    ''' through the window's close. Message boxes on the way are answered Yes, or OK.
    ''' </summary>
    Friend Shared Sub RunProgram(ByVal dataHome As String, ByVal check As Action(Of Root))
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", dataHome)
        Dim root As New Root(New String() {})
        Dim failure As Exception = Nothing
        Dim timer As New Timer() With {.Interval = 500}
        Dim answer As New Timer() With {.Interval = 300}
        AddHandler answer.Tick, Sub() ClickDialogButton(DialogResult.Yes)
        AddHandler timer.Tick, Sub()
                                   If root.MainWindow Is Nothing OrElse root.ActiveDocument Is Nothing Then Return
                                   timer.Stop()
                                   answer.Start()
                                   Try
                                       check(root)
                                   Catch ex As Exception
                                       failure = ex
                                   End Try
                                   ' The user's exit: 終了 asks, and the answer is Yes.
                                   root.MainWindow.Close()
                               End Sub
        timer.Start()
        root.Run()
        timer.Dispose()
        answer.Dispose()
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    ''' <summary>
    ''' Answers an open message box as a user would, with the result of one of its buttons.
    ''' </summary>
    Friend Shared Sub ClickDialogButton(ByVal result As DialogResult)
        For Each form As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Not form.GetType().Name.Contains("MessageBox") Then Continue For
            ' A box without that button (a plain message) is answered with its OK.
            Dim hasButton = form.Controls.OfType(Of Button).Any(Function(b) b.Text = result.ToString())
            form.DialogResult = If(hasButton, result, DialogResult.OK)
            Return
        Next
    End Sub

    <Fact>
    Public Sub StartOpensNewDocumentOnOverviewAndKeepsSettings()
        Dim dataHome = Path.Combine(Path.GetTempPath(), "weldatia-start-" & Guid.NewGuid().ToString("N"))
        Dim shown As WorkPageKeys = WorkPageKeys.None
        Dim subject = ""
        RunProgram(dataHome, Sub(root)
                                 shown = root.ActiveWorkPage.Key
                                 subject = root.ActiveDocument.Text
                                 Assert.True(root.MainWindow.Visible)
                                 Assert.True(root.ActiveWorkPage.WorkPageForm.Visible)
                                 Assert.Same(root.MainWindow.WorkPagePane, root.ActiveWorkPage.WorkPageForm.Parent)
                                 root.MainWindow.Bounds = New Rectangle(40, 30, 900, 640)
                             End Sub)
        Assert.Equal(WorkPageKeys.申請物件概要, shown)
        Assert.Equal("物件1", subject)
        Dim folder = Path.Combine(dataHome, "WELDATIA")
        Assert.True(File.Exists(Path.Combine(folder, "Program.config")))
        Assert.True(File.Exists(Path.Combine(folder, "WELDATIA Common File.eriasu")))
        ' The next start puts the window where it was left.
        Dim bounds As Rectangle
        RunProgram(dataHome, Sub(root) bounds = root.MainWindow.Bounds)
        Assert.Equal(New Rectangle(40, 30, 900, 640), bounds)
    End Sub

    <Fact>
    Public Sub WorkPageCommandSwitchesPages()
        Dim dataHome = Path.Combine(Path.GetTempPath(), "weldatia-start-" & Guid.NewGuid().ToString("N"))
        Dim keys As New List(Of WorkPageKeys)
        RunProgram(dataHome, Sub(root)
                                 Dim pages = root.ActiveDocument.WorkPages
                                 ' The persons page asks nothing when it is left.
                                 pages(WorkPageKeys.申請者等の概要).Activate(False)
                                 keys.Add(root.ActiveWorkPage.Key)
                                 root.Commands.GetWorkPageCommandFromWorkPageKey(WorkPageKeys.申請物件概要).Click()
                                 keys.Add(root.ActiveWorkPage.Key)
                                 Assert.True(pages(WorkPageKeys.申請物件概要).WorkPageForm.Visible)
                                 Assert.False(pages(WorkPageKeys.申請者等の概要).WorkPageForm.Visible)
                                 ' The other WinForms pages of the left menu.
                                 For Each key In {WorkPageKeys.申請ファイル作成, WorkPageKeys.変更設計の開始}
                                     pages(key).Activate(False)
                                     keys.Add(root.ActiveWorkPage.Key)
                                 Next
                             End Sub)
        Assert.Equal(New WorkPageKeys() {WorkPageKeys.申請者等の概要, WorkPageKeys.申請物件概要, WorkPageKeys.申請ファイル作成, WorkPageKeys.変更設計の開始}, keys.ToArray())
    End Sub

    ''' <summary>
    ''' Under Mono the template form pages can't be built: clicking one shows the error once and
    ''' leaves an empty page, and the other pages stay usable.
    ''' </summary>
    <Fact>
    Public Sub PagesThatNeedWpfShowTheErrorAndTheOthersStayUsable()
        Dim root As New TestRoot(Path.Combine(Path.GetTempPath(), "weldatia-start-" & Guid.NewGuid().ToString("N")))
        Try
            root.MainWindow.Show()
            root.ActiveDocument.WorkPages(WorkPageKeys.申請者等の概要).Activate(False)
            For Each key In {WorkPageKeys.BELS_申請書, WorkPageKeys.BELS_設計内容説明書, WorkPageKeys.BELS_掲載承諾書}
                Dim messages = DialogAnswerer.Answering(Sub() root.Commands.GetWorkPageCommandFromWorkPageKey(key).Click(), DialogResult.OK)
                Assert.Equal(1, messages.Count)
                Assert.Equal(key, root.ActiveWorkPage.Key)
                Assert.True(root.ActiveWorkPage.WorkPageForm.Visible)
                Assert.Equal(GetType(WorkPageFormBase), root.ActiveWorkPage.WorkPageForm.GetType())
            Next
            For Each key In {WorkPageKeys.申請者等の概要, WorkPageKeys.申請ファイル作成}
                ' 申請ファイル作成 lists what the document still lacks.
                DialogAnswerer.Answering(Sub() root.Commands.GetWorkPageCommandFromWorkPageKey(key).Click(), DialogResult.OK)
                Assert.Equal(key, root.ActiveWorkPage.Key)
            Next
        Finally
            root.Close()
        End Try
    End Sub

End Class
