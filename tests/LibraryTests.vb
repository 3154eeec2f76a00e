Imports Belsara.BaseCollections
Imports Belsara.Utilitys
Imports XL = Belnedex.ExcelLateBinding

''' <summary>003: the example's path through the late-bound classes (Excel here is the stand-in in stubs/).</summary>
Public Class ExcelLateBindingTests

    <Fact>
    Public Sub CellsWrittenAndSavedComeBackWhenTheBookIsOpened()
        ' The GUID keeps the workbook path unique under the temp folder.
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), "LibraryTests" & Guid.NewGuid().ToString("N") & ".xlsx")
        ' Finally deletes the workbook even when an assert fails. File.Delete does not throw when
        ' the file was never written.
        Try
            ' Each late-bound object is released by a Using. In a multi-resource Using, resources
            ' are disposed in reverse order, so children go before the object that handed them
            ' out.
            Using excel As New XL.Excel(), books As XL.WorkBooks = excel.WorkBooks()
                ' Sheets are indexed from 0 here, while cells below are indexed from 1.
                Using book As XL.WorkBook = books.Add(), sheets As XL.WorkSheets = book.WorkSheets(), sheet As XL.WorkSheet = sheets.Item(0)
                    sheet.Name = "Prices"
                    ' Cells take row then column, so (1, 2) is B1.
                    Using a1 As XL.Range = sheet.Cells(1, 1), b1 As XL.Range = sheet.Cells(1, 2)
                        a1.Value = "Apple"
                        b1.Value = 120
                    End Using
                    ' The font and border are set on the whole A1:B2... no, on Range(1, 1, 1, 2),
                    ' which is A1:B1; the checks after it read B1 alone, showing the formatting
                    ' reached each cell.
                    Using header As XL.Range = sheet.Range(1, 1, 1, 2), font As XL.Font = header.Font(), borders As XL.Borders = header.Borders()
                        font.Size = 14
                        borders(XL.XlBordersIndex.xlEdgeBottom).LineStyle = XL.XlLineStyle.xlContinuous
                    End Using
                    Using b1 As XL.Range = sheet.Cells(1, 2), font As XL.Font = b1.Font(), borders As XL.Borders = b1.Borders()
                        Assert.Equal(14.0, font.Size)
                        Assert.Equal(XL.XlLineStyle.xlContinuous, borders(XL.XlBordersIndex.xlEdgeBottom).LineStyle)
                    End Using
                    ' Add hands back the new condition itself.
                    Using b1 As XL.Range = sheet.Cells(1, 2), conditions As XL.FormatConditions = b1.FormatConditions(),
                          condition As XL.FormatCondition = conditions.Add(XL.FormatConditions.XlFormatConditionTypeEnum.xlCellValue, XL.FormatConditions.XlFormatConditionOperatorEnum.xlLess, "100", Nothing)
                        ' Formula1 returns the same text that was passed to Add.
                        Assert.Equal("100", condition.Formula1)
                    End Using
                    ' SaveAs runs while the book is still open, before its Using disposes it.
                    book.SaveAs(path)
                End Using

                ' The saved file is opened again through the same WorkBooks object.
                Using book As XL.WorkBook = books.Open(path), sheets As XL.WorkSheets = book.WorkSheets(), sheet As XL.WorkSheet = sheets.Item(0)
                    Assert.Equal("Prices", sheet.Name)
                    Using a1 As XL.Range = sheet.Cells(1, 1), b1 As XL.Range = sheet.Cells(1, 2)
                        Assert.Equal("Apple", a1.Value)
                        ' The integer 120 comes back from the saved file as the Double 120.0.
                        Assert.Equal(120.0, b1.Value)
                    End Using
                End Using
                ' Quit runs before the Using disposes the Excel object.
                excel.Quit()
            End Using
        Finally
            File.Delete(path)
        End Try
    End Sub

End Class

''' <summary>005 XmlTools: the attribute rules every saved file rests on.</summary>
Public Class XmlToolsTests

    <Fact>
    Public Sub EmptyValuesAreLeftOutUnlessForcedAndMissingOnesReadAsTheDefault()
        Dim text As New Text.StringBuilder
        ' The writer is closed at End Using, which flushes it; reading the StringBuilder before
        ' that could miss buffered output.
        Using writer As XmlWriter = XmlWriter.Create(text)
            writer.WriteStartElement("Item")
            XmlTools.WriteAttribute(writer, "Empty", "")
            XmlTools.WriteAttribute(writer, "Forced", "", True)
            ' An empty string, an integer 0 and False are each left out; only the forced attribute
            ' and Count survive, as the check below shows.
            XmlTools.WriteAttribute(writer, "Zero", 0)
            XmlTools.WriteAttribute(writer, "Off", False)
            XmlTools.WriteAttribute(writer, "Count", 3)
            writer.WriteEndElement()
        End Using
        Dim doc As New XmlDocument
        doc.LoadXml(text.ToString())
        Dim item As XmlElement = doc.DocumentElement

        Assert.Equal({"Forced", "Count"}, item.Attributes.Cast(Of XmlAttribute).Select(Function(a) a.Name))
        Assert.Equal("", XmlTools.GetAttributeValueString(item, "Forced"))
        Assert.Equal(3, XmlTools.GetAttributeValueInteger(item, "Count"))
        ' A missing attribute reads as 0, or as the default passed to the overload, which returns
        ' 7 here.
        Assert.Equal(0, XmlTools.GetAttributeValueInteger(item, "Zero"))
        Assert.Equal(7, XmlTools.GetAttributeValue(item, "Zero", 7))
        ' A missing attribute reads as False.
        Assert.False(XmlTools.GetAttributeValueBoolean(item, "Off"))
    End Sub

End Class

''' <summary>005 ConvertValue: the one-way rounding that the design page's energy figures rest on.</summary>
Public Class ConvertValueTests

    <Fact>
    Public Sub RoundingKeepsAValueThatAlreadyHasTheDigits()
        ' RoundUp leaves 0.07 at two digits instead of pushing it to 0.08 through binary
        ' representation error, but raises 0.071 to 0.08. RoundDown keeps 0.29 and lowers 0.289 to
        ' 0.28.
        Assert.Equal(0.07, ConvertValue.RoundUp(0.07, 2))
        Assert.Equal(0.08, ConvertValue.RoundUp(0.071, 2))
        Assert.Equal(0.29, ConvertValue.RoundDown(0.29, 2))
        Assert.Equal(0.28, ConvertValue.RoundDown(0.289, 2))
    End Sub

End Class

''' <summary>004: keyed collections saved as Item/Key/Text/Note (the common-data form), and temporary files.</summary>
Public Class BaseCollectionsTests

    ''' <summary>
    ''' Both types pass themselves as type arguments, so the base classes can return and store the
    ''' concrete collection and item types.
    ''' </summary>
    Public Class Companies
        Inherits DataCountKeyCollectionBase(Of Companies, Company)
    End Class

    Public Class Company
        Inherits DataCountKeyObjectItemBase(Of Companies, Company)

        Public Sub New(ownerCollection As Companies, key As Integer)
            MyBase.New(ownerCollection, key)
        End Sub
    End Class

    <Fact>
    Public Sub ItemsKeepKeyTextAndNoteThroughXml()
        Dim source As New Companies
        ' On an empty collection, Add with text alone gives key 1. Add(5, ...) sets the key
        ' explicitly.
        source.Add("設計事務所").Note = "本社"
        source.Add(5, "工務店")
        Dim doc As New XmlDocument
        Dim root As XmlElement = doc.AppendChild(doc.CreateElement("Companies"))
        source.AppendXml(root)
        ' The second item has no Note attribute, so an empty note is not written.
        Assert.Equal("<Companies><Item Key=""1"" Text=""設計事務所"" Note=""本社"" /><Item Key=""5"" Text=""工務店"" /></Companies>", root.OuterXml)

        Dim loaded As New Companies
        loaded.LoadXml(root)
        Assert.Equal(2, loaded.Count)
        Assert.Equal("設計事務所", loaded(1).Text)
        Assert.Equal("本社", loaded(1).Note)
        ' A missing Note attribute loads as the empty string.
        Assert.Equal("", loaded(5).Note)
        ' New keys continue after the highest key loaded.
        Assert.Equal(6, loaded.Add("設計者").Key)
    End Sub

    <Fact>
    Public Sub DisposeDeletesTheTemporaryFilesAndFolders()
        Dim files As New TemporaryFiles()
        Dim folder As TemporaryFile = files.AddFolder()
        ' The third file is created inside the temporary folder, so disposing must also remove
        ' nested content.
        Dim paths As String() = {files.AddFile().FullPath, folder.FullPath, files.AddFile(folder, "part").FullPath}
        Assert.All(paths, Sub(p) Assert.True(File.Exists(p) OrElse Directory.Exists(p), p))

        files.Dispose()

        Assert.All(paths, Sub(p) Assert.False(File.Exists(p) OrElse Directory.Exists(p), p))
    End Sub

End Class

''' <summary>002 without WPF: its own temporary files, and the conditions of mask groups as a layout file holds them.</summary>
Public Class ExcelElementsTests

    <Fact>
    Public Sub ClearDeletesTheLayoutsTemporaryFiles()
        ' This class deletes its files on Clear, where the library's class deletes them on
        ' Dispose.
        Dim files As New ExcelElements.TemporaryFiles()
        Dim paths As String() = {files.AddFile().FullPath, files.AddFolder().FullPath}
        Assert.All(paths, Sub(p) Assert.True(File.Exists(p) OrElse Directory.Exists(p), p))

        files.Clear()

        Assert.All(paths, Sub(p) Assert.False(File.Exists(p) OrElse Directory.Exists(p), p))
    End Sub

    Private Shared Function LoadCondition(xml As String, dataValue As Object) As ExcelElements.MaskCondition
        Dim doc As New XmlDocument
        doc.LoadXml(xml)
        Dim condition As New ExcelElements.MaskCondition
        condition.LoadXml(doc.DocumentElement)
        ' DataValue is the value under test; IsFulFill compares it with each loaded Value.
        condition.DataValue = dataValue
        Return condition
    End Function

    ' ConditionType 1 Numeric / 3 Boolean; ConditionOperator 1 =, 6 >=; ValuesLogicCondition 1 AND, 2 OR.
    <Theory>
    <InlineData("<Item ConditionType=""1"" ConditionOperator=""6"" ValuesLogicCondition=""2""><Values><Value Value=""10"" /><Value Value=""3"" /></Values></Item>", "5", True)>
    <InlineData("<Item ConditionType=""1"" ConditionOperator=""6"" ValuesLogicCondition=""1""><Values><Value Value=""10"" /><Value Value=""3"" /></Values></Item>", "5", False)>
    <InlineData("<Item ConditionType=""1"" ConditionOperator=""6""><Values><Value Value=""3"" /></Values></Item>", "abc", False)>
    <InlineData("<Item ConditionType=""3"" ConditionOperator=""1""><Values><Value Value=""False"" /></Values></Item>", "", True)>
    <InlineData("<Item ConditionType=""3"" ConditionOperator=""1""><Values><Value Value=""False"" /></Values></Item>", "True", False)>
    Public Sub ConditionComparesTheDataWithEachValue(xml As String, dataValue As String, expected As Boolean)
        ' With OR, 5 >= 10 or 5 >= 3 holds; with AND it fails. "abc" is not numeric and fails. For
        ' Boolean, "" equals False, while "True" does not.
        Assert.Equal(expected, LoadCondition(xml, dataValue).IsFulFill)
    End Sub

    <Fact>
    Public Sub StringConditionRejectsAnOrderingOperator()
        Dim condition = LoadCondition("<Item ConditionType=""2"" ConditionOperator=""3"" DataKey=""7""><Values><Value Value=""a"" /></Values></Item>", "a")
        ' The Function lambda is needed because IsFulFill is a property. It throws only when read.
        Assert.Throws(Of ApplicationException)(Function() condition.IsFulFill)
    End Sub

End Class
