Imports System.Windows.Forms
Imports DocumentObjects
Imports WELDATIA

''' <summary>
''' The document jobs: save, open (the way the menu, recent files, a drop and the command line open a file), the version checks, and
''' the import of an application .xml.
''' </summary>
Public Class DocumentTests
    Implements IDisposable

    ''' <summary>
    ''' Each test gets a new instance of this class, so each test has its own folder, root and
    ''' answerer. The GUID in "N" form has no dashes, which keeps the folder name apart from other
    ''' runs.
    ''' </summary>
    Private ReadOnly _folder As String = Path.Combine(Path.GetTempPath(), "DocumentTests" & Guid.NewGuid().ToString("N"))
    Private ReadOnly _root As TestRoot
    ''' <summary>
    ''' While a test runs, a message box is closed with OK and its text kept, and a save dialog gets
    ''' _savePath typed in and its save button clicked.
    ''' </summary>
    Private ReadOnly _dialogs As DialogAnswerer
    ''' <summary>
    ''' TypeSavePath reads this when the save dialog opens, so a test that clicks Save As must set
    ''' it first. The empty start is never typed by the tests shown.
    ''' </summary>
    Private _savePath As String = ""

    ''' <summary>
    ''' The answerer is started last, after the main window is shown. From then until Dispose, its
    ''' timer answers each modal dialog the test raises.
    ''' </summary>
    Public Sub New()
        _root = New TestRoot(_folder)
        _root.MainWindow.Show()
        ' OK closes every message box. A modal form without the msgbox_text field, which here
        ' means the save dialog, is not answered but handed to TypeSavePath.
        _dialogs = New DialogAnswerer(DialogResult.OK, AddressOf TypeSavePath)
    End Sub

    ''' <summary>
    ''' The timer is disposed before the root closes, so no tick inspects forms while the program
    ''' shuts down.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        _dialogs.Dispose()
        _root.Close()
    End Sub

    ''' <summary>
    ''' Finds the file-name box as the first combo box whose text ends with the document extension,
    ''' then clicks the first visible button whose DialogResult is None. OK or Cancel buttons carry
    ''' a result, so this picks the dialog's own save button. First throws if no control matches.
    ''' </summary>
    Private Sub TypeSavePath(ByVal dialog As Form)
        dialog.Controls.OfType(Of ComboBox)().First(Function(c) c.Text.EndsWith(Document.DefaultFileExtension)).Text = _savePath
        dialog.Controls.OfType(Of Button)().First(Function(b) b.Visible AndAlso b.DialogResult = DialogResult.None).PerformClick()
    End Sub

    ''' <summary>
    ''' Saves a document with a value on each of five data pages, then opens it again as the
    ''' program's open paths do, and checks the values, the recent-file lists and the file lock.
    ''' </summary>
    <Fact>
    Public Sub SavedDocumentOpensWithItsValuesLockedAndInRecentFiles()
        ' The non-ASCII file name makes the round trip cover a Unicode path as well as Unicode
        ' values.
        Dim filePath = Path.Combine(_folder, "物件A.weldatia")
        Dim doc As Document = _root.Documents.Add()
        doc.Properties.SubjectName = "物件A"
        doc.Overview.SetValue(DocumentOverviewKeys.地名市区郡, "千代田区")
        doc.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者_会社名, "株式会社A")
        doc.TemplateDesign.SetValue(DocumentDesignKeys.第三面_新築竣工時期, "2025/04")
        doc.Alteration.SetValue(DocumentAlterationKeys.設計_回数, "2")
        doc.FilePath = filePath
        Assert.True(doc.Save())
        ' The saved document is closed, so the open below must read the file into a new object,
        ' which NotSame checks.
        doc.Close(False)

        ' The way the open command, a recent-files item, a dropped file and the command line open it.
        Dim temporaryFiles = Directory.GetFiles(Path.GetTempPath(), "*.tmp")
        Assert.True(_root.MainWindow.OpenDocument(filePath, False))
        Dim opened = _root.ActiveDocument
        Assert.NotSame(doc, opened)
        Assert.Equal(filePath, opened.FilePath)
        Assert.Equal("物件A", opened.Properties.SubjectName)
        Assert.Equal("千代田区", opened.Overview.GetValue(DocumentOverviewKeys.地名市区郡))
        Assert.Equal("株式会社A", opened.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者_会社名))
        Assert.Equal("2025/04", opened.TemplateDesign.GetValue(DocumentDesignKeys.第三面_新築竣工時期))
        ' The value was stored as the text "2" and comes back through GetIntValue as the integer
        ' 2.
        Assert.Equal(2, opened.Alteration.GetIntValue(DocumentAlterationKeys.設計_回数))
        Assert.True(opened.Saved)
        ' The two histories count differently: the document list's newest entry is at index 0,
        ' while AppConfig's is read at index 1.
        Assert.Equal(filePath, _root.Documents.FileAccessHistrys(0))
        Assert.Equal(filePath, _root.AppConfig.GetFileAccessHistry(1))
        ' The opened document keeps a handle on its file, so any other attempt to write it fails
        ' with IOException.
        Assert.Throws(Of IOException)(Function() File.OpenWrite(filePath))

        ' Save writes to the same file again and keeps it locked.
        opened.ApplicationSummary.SetValue(DocumentApplicationSummaryKeys.設計_申請者_会社名, "株式会社C")
        ' Any SetValue marks the document unsaved until the next Save.
        Assert.False(opened.Saved)
        _root.Commands.Save.Click()
        Assert.True(opened.Saved)
        Assert.Contains("株式会社C", File.ReadAllText(filePath))
        Assert.Throws(Of IOException)(Function() File.OpenWrite(filePath))
        ' Opening and saving showed no message box at all.
        Assert.Empty(_dialogs.Texts)
        ' The temporary copies made to open, save and compare are gone.
        Assert.Equal(temporaryFiles, Directory.GetFiles(Path.GetTempPath(), "*.tmp"))

        ' Dropping a file that is gone keeps the open document with its menu and its lock.
        _root.MainWindow.PostOpenDocument(Path.Combine(_folder, "gone.weldatia"))
        ' PostOpenDocument only queues the open, so messages must be pumped before the checks can
        ' see its result.
        Application.DoEvents()
        Assert.Same(opened, _root.ActiveDocument)
        ' The mode staying BELS申請 shows the open document's menu is still in place after the
        ' failed open.
        Assert.Equal(MainWindow.OperationModeKeys.BELS申請, _root.MainWindow.OperationMode)
        Assert.Throws(Of IOException)(Function() File.OpenWrite(filePath))
    End Sub

    ''' <summary>
    ''' Another process holds the file, so it opens read-only; Save is refused, and Save As moves
    ''' the document to a new, writable file.
    ''' </summary>
    <Fact>
    Public Sub FileHeldElsewhereOpensReadOnlyAndIsSavedAsAnotherFile()
        Dim filePath = Path.Combine(_folder, "物件C.weldatia")
        Dim doc As Document = _root.Documents.Add()
        doc.Properties.SubjectName = "物件C"
        doc.FilePath = filePath
        Assert.True(doc.Save())
        doc.Close(False)

        ' FileShare.Read lets the program read the file but not write it, which is what makes it
        ' open read-only. The stream stays open until End Using.
        Using other As New FileStream(filePath, FileMode.Open, FileAccess.Read, FileShare.Read)
            _root.Documents.ActiveItem = _root.Documents.Open(filePath)
            Assert.True(_root.ActiveDocument.IsReadOnly)
            ' Comparing with a one-element array checks that exactly one message box was shown,
            ' and its text.
            Assert.Equal({"物件ファイルは既に他プロセスで開かれているため、" & vbCrLf & "読み取り専用で開きます。"}, _dialogs.Texts)
            ' Cleared so that the next check sees only the message raised by Save.
            _dialogs.Texts.Clear()
            _root.Commands.Save.Click()
            Assert.Equal({"'" & filePath & "' は読み取り専用ですので、保存できません。" & Environment.NewLine & "「名前を付けて保存」で新しいファイル名で保存してください。"}, _dialogs.Texts)
        End Using

        ' Save As writes another file, which is then the document's own: Save writes to it.
        _dialogs.Texts.Clear()
        _savePath = Path.Combine(_folder, "物件D.weldatia")
        ' Save As shows a dialog that is not a message box, so the answerer passes it to
        ' TypeSavePath, which types _savePath.
        _root.Commands.SaveAs.Click()
        Assert.Equal(_savePath, _root.ActiveDocument.FilePath)
        ' After Save As, the read-only state is dropped and the new path heads the recent files.
        Assert.False(_root.ActiveDocument.IsReadOnly)
        Assert.Equal(_savePath, _root.Documents.FileAccessHistrys(0))
        _root.ActiveDocument.Properties.SubjectName = "物件D"
        _root.Commands.Save.Click()
        Assert.Empty(_dialogs.Texts)
        Assert.Contains("SubjectName=""物件D""", File.ReadAllText(_savePath))
        ' The old file still holds the earlier name, so Save wrote only to the new file.
        Assert.Contains("SubjectName=""物件C""", File.ReadAllText(filePath))
    End Sub

    ''' <summary>
    ''' A file with the wrong root element, or with a major version outside the supported range, is
    ''' refused with a message and never reaches the recent files.
    ''' </summary>
    <Fact>
    Public Sub FileOfAnotherKindOrMajorVersionIsRefused()
        Dim otherPath = Path.Combine(_folder, "other.weldatia")
        File.WriteAllText(otherPath, "<Other><Datas /></Other>")
        ' Open returns Nothing on refusal rather than throwing.
        Assert.Null(_root.Documents.Open(otherPath))
        Assert.EndsWith("のファイルではありません。" & Environment.NewLine & Environment.NewLine & "ファイル名: '" & otherPath & "'", Assert.Single(_dialogs.Texts))

        ' One version is above the supported major and one below, and both get the same message.
        ' That message breaks its line with vbCr alone.
        For Each version In {"2.00.0000", "0.90.0000"}
            Dim filePath = Path.Combine(_folder, "v" & version & ".weldatia")
            File.WriteAllText(filePath, "<Document DataID=""WELDATIA"" DataVersion=""" & version & """><Datas><Properties SubjectName=""X"" /></Datas></Document>")
            _dialogs.Texts.Clear()
            Assert.Null(_root.Documents.Open(filePath))
            Assert.Equal({"ファイルバージョン" & version & "のファイルはサポートされていないため、" & vbCr & "このプログラムからは開けません。"}, _dialogs.Texts)
        Next
        Assert.Empty(_root.Documents.FileAccessHistrys)
    End Sub

    ''' <summary>
    ''' An application .xml goes through the same OpenDocument path as a document file, but it
    ''' becomes a new document with no file.
    ''' </summary>
    <Fact>
    Public Sub ApplicationXmlIsImportedAsNewUnsavedDocument()
        Dim xmlPath = Path.Combine(_folder, "申請.xml")
        File.WriteAllText(xmlPath, "<bels><shinsei><basic_info><ken>1</ken><t_name>物件B</t_name></basic_info>" &
                          "<shinsei_gaiyou><shinseisya><kaisya>株式会社B</kaisya></shinseisya></shinsei_gaiyou>" &
                          "<sheet3><syozaichi><address2>港区</address2></syozaichi><chiiki>6</chiiki><new_dt>2025/04</new_dt></sheet3>" &
                          "</shinsei></bels>")
        Assert.True(_root.MainWindow.OpenDocument(xmlPath, False))
        Dim doc = _root.ActiveDocument
        ' An empty FilePath means the imported document has no file of its own yet.
        Assert.Equal("", doc.FilePath)
        Assert.Equal("物件B", doc.Properties.SubjectName)
        Assert.Equal("株式会社B", doc.ApplicationSummary.GetValue(DocumentApplicationSummaryKeys.設計_申請者_会社名))
        Assert.Equal("港区", doc.Overview.GetValue(DocumentOverviewKeys.地名市区郡))
        ' The area code 6 in chiiki is stored as the text "6地域".
        Assert.Equal("6地域", doc.Overview.GetValue(DocumentOverviewKeys.温熱環境地域区分))
        Assert.Equal("2025/04", doc.TemplateDesign.GetValue(DocumentDesignKeys.第三面_新築竣工時期))
        ' An imported .xml is not added to the recent files.
        Assert.Empty(_root.Documents.FileAccessHistrys)
        Assert.Empty(_dialogs.Texts)
    End Sub

End Class
