Imports WELDATIA

''' <summary>
''' Checks that TemplateManager keys the .xml files under a folder, subfolders included, by the
''' number after the last plus, and that the shipped template folders hold each ID the work pages
''' use.
''' </summary>
Public Class TemplateTests
    Implements IDisposable

    Private ReadOnly _folder As String = Path.Combine(Path.GetTempPath(), "TemplateTests" & Guid.NewGuid().ToString("N"))

    Public Sub Dispose() Implements IDisposable.Dispose
        ' xUnit makes a new instance for each test, so each test's own folder is removed whole
        ' here.
        If Directory.Exists(_folder) Then Directory.Delete(_folder, True)
    End Sub

    <Fact>
    Public Sub ManagerIndexesXmlFilesByTheNumberAfterTheLastPlus()
        Directory.CreateDirectory(Path.Combine(_folder, "sub"))
        ' Expected: a+b+12 gives 12 from its last plus and the sub file gives 120, while +5,
        ' x+abc, y+0 and the .txt file give no entry.
        For Each name In {"第二面P1_R6_04+30.xml", "a+b+12.xml", "+5.xml", "x+abc.xml", "y+0.xml", "z+7.txt", Path.Combine("sub", "第四面参考情報+120.xml")}
            File.WriteAllText(Path.Combine(_folder, name), "<x/>")
        Next

        Dim manager As New TemplateManager(_folder)

        Assert.Equal({12, 30, 120}, manager.Templates.Keys.Select(Function(k) CInt(k)).OrderBy(Function(k) k).ToArray())
        Assert.Equal("a+b+12.xml", manager.Templates(12).FileName)
        Assert.Equal(Path.Combine(_folder, "sub", "第四面参考情報+120.xml"), manager.Templates(120).Path)
    End Sub

    ''' <summary>
    ''' Every template ID that TemplateWorkPageInfo names is found in the folder it scans for that
    ''' work page: Templates\申請書, Templates\設計内容説明書, or the program's folder.
    ''' </summary>
    <Fact>
    Public Sub ShippedTemplatesCoverEveryIdTheWorkPagesName()
        Dim startup As String = AppDomain.CurrentDomain.BaseDirectory
        ' IDs 110 and 112 appear under two folders; each scan builds its own manager, so that is
        ' no clash.
        Dim scans As New Dictionary(Of String, Integer()) From {
            {Path.Combine(startup, "Templates", "申請書"), {10, 30, 31, 40, 50, 60, 65, 70, 71, 80, 81, 82, 110, 111, 112, 120, 200, 230}},
            {Path.Combine(startup, "Templates", "設計内容説明書"), {300, 310, 320, 330, 340}},
            {startup, {110, 112, 140, 150, 500, 510, 520, 530}}}
        For Each scan In scans
            Dim manager As New TemplateManager(scan.Key)
            For Each id In scan.Value
                Assert.True(manager.Templates.ContainsKey(id), "no template for ID " & id & " in " & scan.Key)
            Next
        Next
    End Sub

End Class
