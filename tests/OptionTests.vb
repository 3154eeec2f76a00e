Imports WELDATIA
Imports DialogObjects

''' <summary>
''' ツール>オプション, ヘルプ>バージョン情報 and the zoom buttons, run in the program as a user would.
''' </summary>
Public Class OptionTests

    ''' <summary>
    ''' Only a path is made here, with a GUID written as hex without hyphens, so each test gets a
    ''' data home of its own; nothing is created on disk.
    ''' </summary>
    Private Shared Function NewFolder() As String
        Return Path.Combine(Path.GetTempPath(), "weldatia-option-" & Guid.NewGuid().ToString("N"))
    End Function

    ''' <summary>
    ''' Runs open, which shows a modal form of type T; once the form is up, answer works it.
    ''' Message boxes opened meanwhile are answered with messageAnswer.
    ''' </summary>
    Private Shared Sub ShowAndAnswer(Of T As Form)(ByVal open As Action, ByVal answer As Action(Of T), Optional ByVal messageAnswer As DialogResult = DialogResult.None)
        ' An exception thrown inside a timer tick would surface in the message loop rather than in
        ' the test, so it is kept here and thrown again after open returns.
        Dim failure As Exception = Nothing
        ' Forms timers tick on the UI thread, so they keep firing inside the modal loop that open
        ' enters; this one polls until the form of type T exists.
        Dim timer As New Timer() With {.Interval = 300}
        Dim boxes As New Timer() With {.Interval = 300}
        ' This timer starts only once the form is found, and then clicks messageAnswer on every
        ' tick until both timers are disposed.
        AddHandler boxes.Tick, Sub() StartTests.ClickDialogButton(messageAnswer)
        AddHandler timer.Tick, Sub()
                                   Dim form = Application.OpenForms.OfType(Of T)().FirstOrDefault()
                                   If form Is Nothing Then Return
                                   ' Stopped before answer runs: answer's clicks can open message
                                   ' boxes whose own modal loops keep dispatching ticks, and a
                                   ' running timer would hand the same form to answer a second
                                   ' time.
                                   timer.Stop()
                                   boxes.Start()
                                   Try
                                       answer(form)
                                   Catch ex As Exception
                                       failure = ex
                                       ' Closing the form ends the modal loop, so open returns and
                                       ' the failure can be rethrown.
                                       form.Close()
                                   End Try
                               End Sub
        timer.Start()
        open()
        ' Disposing stops both timers, so no late tick clicks a dialog of a later step.
        timer.Dispose()
        boxes.Dispose()
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    ''' <summary>
    ''' The user types a folder into the common-data box and leaves it, as LostFocus expects.
    ''' </summary>
    Private Shared Sub EnterCommonFolder(ByVal dlg As OptionDialog, ByVal folder As String)
        ' Focus goes to the box first so that moving it to another control is a real change of
        ' focus; setting Text alone raises no LostFocus.
        Find(dlg, "_localAppDataPathTextBox").Focus()
        Find(dlg, "_localAppDataPathTextBox").Text = folder
        Find(dlg, "currentFolderPathTextBox").Focus()
    End Sub

    ''' <summary>
    ''' The dialog's controls are private; a test reaches them by the names the designer gave.
    ''' </summary>
    Private Shared Function Find(ByVal dlg As Form, ByVal name As String) As Control
        ' Searches nested containers too; Single throws when the name is missing or used twice, so
        ' a renamed designer control fails the test at once.
        Return dlg.Controls.Find(name, True).Single()
    End Function

    <Fact>
    Public Sub OptionsMoveCommonDataAndAreKeptInProgramConfig()
        ' The same folder is the program's data home in both runs and is typed in as the current
        ' folder.
        Dim dataHome = NewFolder()
        Dim shared_ = Path.Combine(dataHome, "shared")
        Directory.CreateDirectory(shared_)
        StartTests.RunProgram(dataHome, Sub(root)
                                            ' One registered company marks the common data, so the
                                            ' second run can tell it was carried to the new
                                            ' folder.
                                            root.CommonData.RegisteredCompanies.Add()
                                            ' A history entry gives the clear button something to
                                            ' remove.
                                            root.Documents.AddFileAccessHistry(Path.Combine(dataHome, "a.weldatia"))
                                            ' The Option command's Click opens the dialog modally;
                                            ' message boxes raised once the dialog is up,
                                            ' including those from the OK click, are answered Yes.
                                            ShowAndAnswer(Of OptionDialog)(AddressOf root.Commands.Option.Click,
                                                Sub(dlg)
                                                    ' Set directly, with no change of focus, and read
                                                    ' back as CurrentFolderPath after the restart.
                                                    Find(dlg, "currentFolderPathTextBox").Text = dataHome
                                                    EnterCommonFolder(dlg, shared_)
                                                    ' Clicking into the box again keeps the folder just entered.
                                                    Find(dlg, "_localAppDataPathTextBox").Focus()
                                                    Find(dlg, "_evaluationOrganizationNameTextBox").Text = "試験評価機関"
                                                    Find(dlg, "_personNameTextBox").Text = "代表 花子"
                                                    ' The cleared access history is checked right after
                                                    ' the dialog and again after the restart.
                                                    CType(Find(dlg, "clearFileAccessHistrysButton"), Button).PerformClick()
                                                    CType(Find(dlg, "_okButton"), Button).PerformClick()
                                                End Sub, DialogResult.Yes)
                                            Assert.Empty(root.Documents.FileAccessHistrys)
                                        End Sub)
        ' The next start reads the options back and opens the common data in its new folder.
        StartTests.RunProgram(dataHome, Sub(root)
                                            ' CommonFilePath holds the folder, not the path of the
                                            ' file inside it.
                                            Assert.Equal(shared_, root.AppConfig.CommonFilePath)
                                            Assert.Equal(dataHome, root.AppConfig.CurrentFolderPath)
                                            Assert.Equal("試験評価機関", root.AppConfig.EvaluationOrganizationName)
                                            Assert.Equal("代表 花子", root.AppConfig.PersonName)
                                            Assert.Empty(root.Documents.FileAccessHistrys)
                                            ' The one company added in the first run is read from
                                            ' the file in the new folder.
                                            Assert.Equal(1, root.CommonData.RegisteredCompanies.Count)
                                        End Sub)
        ' Checked once the program has closed: the common file, under its fixed name, sits in the
        ' folder chosen in the dialog.
        Assert.True(File.Exists(Path.Combine(shared_, "WELDATIA Common File.eriasu")))
    End Sub

    <Fact>
    Public Sub MovingToFolderWithCommonDataOpensThatData()
        Dim dataHome = NewFolder()
        Dim shared_ = Path.Combine(dataHome, "shared")
        Directory.CreateDirectory(shared_)
        ' The file name the program gives its common file, placed in the folder that will be
        ' chosen.
        Dim existing = Path.Combine(shared_, "WELDATIA Common File.eriasu")
        ' Read inside the run and asserted after it, once the program has closed.
        Dim count = 0
        StartTests.RunProgram(dataHome, Sub(root)
                                            ' The shared folder holds a read-only common file with one company.
                                            root.CommonData.RegisteredCompanies.Add()
                                            ' Saving and copying gives the target folder a real
                                            ' common file holding the one company added so far.
                                            root.CommonData.Save()
                                            File.Copy(root.CommonData.FilePath, existing)
                                            File.SetAttributes(existing, FileAttributes.ReadOnly)
                                            ' This second company exists only in the running data,
                                            ' so a count of one afterwards shows that the file
                                            ' found in the folder was loaded rather than the
                                            ' current data carried over it.
                                            root.CommonData.RegisteredCompanies.Add()
                                            ' The program asks whether to use the data there; the answer is OK.
                                            ShowAndAnswer(Of OptionDialog)(AddressOf root.Commands.Option.Click,
                                                Sub(dlg)
                                                    EnterCommonFolder(dlg, shared_)
                                                    CType(Find(dlg, "_okButton"), Button).PerformClick()
                                                End Sub, DialogResult.OK)
                                            Assert.Equal(shared_, root.AppConfig.CommonFilePath)
                                            count = root.CommonData.RegisteredCompanies.Count
                                        End Sub)
        Assert.Equal(1, count)
        ' The mask keeps only the ReadOnly flag; zero means the program cleared it on the file it
        ' took over.
        Assert.Equal(0, CInt(File.GetAttributes(existing) And FileAttributes.ReadOnly))
    End Sub

    <Fact>
    Public Sub AboutShowsSplashImageAndVersion()
        Dim version = ""
        Dim image As Image = Nothing
        StartTests.RunProgram(NewFolder(), Sub(root)
                                               ShowAndAnswer(Of AboutDialog)(AddressOf root.Commands.About.Click,
                                                   Sub(dlg)
                                                       ' The label and picture box are reached as fields of
                                                       ' the dialog rather than through Find.
                                                       version = dlg._versionLabel.Text
                                                       image = dlg._mainImagePictureBox.Image
                                                       CType(Find(dlg, "_okButton"), Button).PerformClick()
                                                   End Sub)
                                           End Sub)
        ' The label holds the fixed prefix and the product version, nothing more.
        Assert.Equal("Version : " & Application.ProductVersion, version)
        Assert.NotNull(image)
    End Sub

    <Fact>
    Public Sub ZoomStepsTheScaleFrom50To300InDetailMode()
        Dim steps As New List(Of String)
        StartTests.RunProgram(NewFolder(), Sub(root)
                                               Dim combo = root.MainWindow.ZoomComboBox
                                               ' Before detail mode is chosen the zoom-in command
                                               ' is hidden.
                                               Assert.False(root.Commands.ZoomIn.Visible)
                                               root.MainWindow.MenuMode = MainWindow.MenuModeKeys.Detail
                                               ' The starting scale is 100%; one zoom-in click
                                               ' moves it to 110%.
                                               steps.Add(combo.Text)
                                               root.MainWindow._zoomInToolStripButton.PerformClick()
                                               steps.Add(combo.Text)
                                               ' From the second entry one zoom-out click reaches
                                               ' 50%, the lowest scale, which disables ZoomOut.
                                               combo.SelectedIndex = 1
                                               root.MainWindow._zoomOutToolStripButton.PerformClick()
                                               steps.Add(combo.Text)
                                               Assert.False(root.Commands.ZoomOut.Enabled)
                                               ' Selecting the last entry by index alone gives 300%
                                               ' and disables ZoomIn, so the commands follow the
                                               ' combo box selection as well as the buttons.
                                               combo.SelectedIndex = combo.Items.Count - 1
                                               steps.Add(combo.Text)
                                               Assert.False(root.Commands.ZoomIn.Enabled)
                                           End Sub)
        Assert.Equal(New String() {"100%", "110%", "50%", "300%"}, steps.ToArray())
    End Sub

End Class
