Imports System.Drawing
Imports System.Windows.Forms
Imports Belsara.Utilitys
Imports WELDATIA

Public Class ConfigFileTests
    Implements IDisposable

    ''' <summary>
    ''' A GUID keeps each test's folder apart; the Exists check lets Dispose pass when a test wrote
    ''' nothing there.
    ''' </summary>
    Private ReadOnly _folder As String = Path.Combine(Path.GetTempPath(), "ConfigFileTests" & Guid.NewGuid().ToString("N"))
    Private ReadOnly _path As String = Path.Combine(_folder, "Program.config")

    Public Sub Dispose() Implements IDisposable.Dispose
        If Directory.Exists(_folder) Then Directory.Delete(_folder, True)
    End Sub

    <Fact>
    Public Sub ValuesAndAttrsSurviveSaveAndReopen()
        ' KeySeparator nests MainWindow under ControlConfigs, which is why
        ' DeleteKey("ControlConfigs") in DeletesRemoveKeysAndValues also removes this attribute.
        Dim key As String = "ControlConfigs" & ConfigFile.KeySeparator & "MainWindow"
        ' False lets Save write the file; NextInstanceDoesNotWrite shows that True stops it.
        Using config As New ConfigFile(_path, False)
            config.SetValue("GeneralOption", "CurrentFolderPath", "C:\文書")
            config.SetValue("AutoBackup", "Enabled", False)
            config.SetValue("AutoBackup", "Interval", 25)
            config.SetAttr(key, "FormBounds", "Width", 800)
            ' AddValueAttr appends rather than replacing, so two calls give a count of 2, and
            ' index 1 (zero-based) is "b.tmp".
            config.AddValueAttr("TemporaryFiles", "Item", {New ConfigFile.AttrItem("Path", "a.tmp")})
            config.AddValueAttr("TemporaryFiles", "Item", {New ConfigFile.AttrItem("Path", "b.tmp")})
            config.Save()
        End Using

        ' A second instance reads the file from disk, so these checks show that Save wrote each
        ' value and that the Boolean and Integer values come back as those types.
        Using config As New ConfigFile(_path, False)
            Assert.Equal("C:\文書", config.GetValue("GeneralOption", "CurrentFolderPath", ""))
            Assert.False(config.GetValue("AutoBackup", "Enabled", True))
            Assert.Equal(25, config.GetValue("AutoBackup", "Interval", 10))
            Assert.Equal(800, config.GetAttr(key, "FormBounds", "Width", 0))
            Assert.Equal(2, config.GetValueCount("TemporaryFiles"))
            ' CType(Nothing, String) makes the default, and so the result, a String.
            Assert.Equal("b.tmp", config.GetAttr("TemporaryFiles", 1, "Path", CType(Nothing, String)))
        End Using
    End Sub

    <Fact>
    Public Sub MissingOrUnreadableValueGivesDefault()
        Using config As New ConfigFile(_path, False)
            ' "abc" cannot be read as an integer, so the Integer default 10 is returned.
            config.SetValue("AutoBackup", "Interval", "abc")
            Assert.Equal(10, config.GetValue("AutoBackup", "Interval", 10))
            Assert.True(config.GetValue("AutoBackup", "Enabled", True))
            Assert.Equal("x", config.GetValue("NoKey", "NoValue", "x"))
            ' A missing key gives the default even for an indexed attribute.
            Assert.Equal(7, config.GetAttr("NoKey", 0, "Path", 7))
            Assert.Equal(0, config.GetValueCount("NoKey"))
        End Using
    End Sub

    <Fact>
    Public Sub DeletesRemoveKeysAndValues()
        Using config As New ConfigFile(_path, False)
            config.SetAttr("ControlConfigs" & ConfigFile.KeySeparator & "MainWindow", "FormBounds", "X", 5)
            config.SetValue("ControlConfigs", "Other", 1)
            config.DeleteKey("ControlConfigs")
            Assert.Equal(0, config.GetAttr("ControlConfigs" & ConfigFile.KeySeparator & "MainWindow", "FormBounds", "X", 0))
            Assert.Equal(0, config.GetValueCount("ControlConfigs"))

            For Each p As String In {"a", "b", "c"}
                config.AddValueAttr("TemporaryFiles", "Item", {New ConfigFile.AttrItem("Path", p)})
            Next
            ' Removing index 0 ("a") shifts the rest down, so "b" is at index 0 afterwards.
            config.DeleteValue("TemporaryFiles", 0)
            Assert.Equal(2, config.GetValueCount("TemporaryFiles"))
            Assert.Equal("b", config.GetAttr("TemporaryFiles", 0, "Path", ""))

            config.SetValue("GeneralOption", "CommonFilePath", "d")
            config.DeleteValue("GeneralOption", "CommonFilePath")
            Assert.Equal("def", config.GetValue("GeneralOption", "CommonFilePath", "def"))
        End Using
    End Sub

    <Fact>
    Public Sub NextInstanceDoesNotWrite()
        Using config As New ConfigFile(_path, True)
            config.SetValue("GeneralOption", "PersonName", "x")
            config.Save()
        End Using
        Assert.False(File.Exists(_path))
    End Sub

    <Fact>
    Public Sub AppConfigKeepsHistoryOptionsAndWindowBounds()
        Dim config As New AppConfig(_folder, False)
        ' Entry 1 of the file history is expected back from the same slot after reopening.
        config.SetFileAccessHistry(1, "C:\a.weldatia")
        config.CurrentFolderPath = "C:\docs"
        config.UseSystemDefaultExternalCharacterFontFile = False
        config.ExternalCharacterFontFileName = "C:\gaiji.tte"
        Using form As New Form With {.Name = "MainWindow", .StartPosition = FormStartPosition.Manual, .Bounds = New Rectangle(40, 50, 600, 400)}
            form.Show()
            ' Bounds are set again after Show, so the saved rectangle is 40, 50, 600, 400 even if
            ' showing the window moved or resized it.
            form.Bounds = New Rectangle(40, 50, 600, 400)
            config.SaveFormBounds(form)
        End Using
        config.Dispose()

        ' A new AppConfig over the same folder must find what the first one held once it was
        ' disposed.
        config = New AppConfig(_folder, False)
        Assert.Equal("C:\a.weldatia", config.GetFileAccessHistry(1))
        Assert.Equal("C:\docs", config.CurrentFolderPath)
        Assert.Equal("C:\gaiji.tte", config.ExternalCharacterFontFileName)
        Using form As New Form With {.Name = "MainWindow"}
            Assert.Equal(New Size(600, 400), config.LoadFormSize(form))
            Assert.Equal(New Point(40, 50), config.LoadFormLocation(form))
            ' Maximized is only the default; the saved window was normal, so Normal comes back.
            Assert.Equal(FormWindowState.Normal, config.LoadFormWindowState(form, FormWindowState.Maximized))
        End Using
        config.Dispose()
    End Sub
End Class
