Imports System.Globalization
Imports System.Runtime.InteropServices
Imports System.Xml

' Stand-in for the Office interop assembly Microsoft.Office.Interop.Excel (not served here): a plain Excel
' application kept in memory. CreateObject("Excel.Application") finds it by its ProgId where no real Excel is
' registered. Workbooks are saved as plain XML holding the sheets' names and cell values (not as .xlsx).
<ComVisible(True), ProgId("Excel.Application")>
Public Class Application
    Private ReadOnly _workbooks As New Workbooks(Me)
    Private ReadOnly _window As New Window
    Friend BookNumber As Integer = 0

    Public Property DisplayAlerts As Object = True
    Public Property UserControl As Object = False
    Public Property Visible As Object = False
    Public Property ScreenUpdating As Object = True
    Public Property CutCopyMode As Object = False
    Public Property PrintCommunication As Object = True

    ''' <summary>The stand-in has no window.</summary>
    Public ReadOnly Property Hwnd As Integer
        Get
            Return 0
        End Get
    End Property

    Public ReadOnly Property Version As String
        Get
            Return "16.0"
        End Get
    End Property

    ''' <summary>The stand-in has no printer.</summary>
    Public ReadOnly Property ActivePrinter As String
        Get
            Return ""
        End Get
    End Property

    Public ReadOnly Property ActiveWindow As Window
        Get
            Return _window
        End Get
    End Property

    Public ReadOnly Property Workbooks As Workbooks
        Get
            Return _workbooks
        End Get
    End Property

    Public Function ExecuteExcel4Macro([String] As Object) As Object
        Throw New NotSupportedException("The Excel stand-in does not run Excel 4 macros.")
    End Function

    ''' <summary>Closes every workbook without saving.</summary>
    Public Sub Quit()
        While _workbooks.List.Count > 0
            _workbooks.List(0).Close()
        End While
    End Sub
End Class

Public Class Window
    Public Property View As Object = 1              ' xlNormalView
End Class

Public Class Workbooks
    Private ReadOnly _application As Application
    Friend ReadOnly List As New List(Of Workbook)

    Friend Sub New(application As Application)
        _application = application
    End Sub

    Public ReadOnly Property Count As Integer
        Get
            Return List.Count
        End Get
    End Property

    ''' <summary>By position (1-based) or by name.</summary>
    Public ReadOnly Property Item(Index As Object) As Workbook
        Get
            If TypeOf Index Is String Then Return List.First(Function(b) String.Equals(b.Name, CStr(Index), StringComparison.OrdinalIgnoreCase))
            Return List(CInt(Index) - 1)
        End Get
    End Property

    ''' <summary>A new workbook "BookN" with one sheet.</summary>
    Public Function Add() As Workbook
        _application.BookNumber += 1
        Dim book As New Workbook(Me, "Book" & _application.BookNumber)
        book.SheetList.Add(New Worksheet(book, "Sheet1"))
        book.ActiveSheet = book.SheetList(0)
        book.Saved = True
        List.Add(book)
        Return book
    End Function

    ''' <summary>A new, unsaved workbook holding a copy of the template file's sheets.</summary>
    Public Function Add(Template As Object) As Workbook
        _application.BookNumber += 1
        Dim book As New Workbook(Me, System.IO.Path.GetFileNameWithoutExtension(CStr(Template)) & _application.BookNumber)
        book.Load(CStr(Template))
        List.Add(book)
        Return book
    End Function

    ''' <summary>Opens a file that this stand-in's SaveAs wrote.</summary>
    Public Function Open(Filename As Object) As Workbook
        Return Open(Filename, Nothing, Nothing, Nothing, Nothing)
    End Function

    ''' <summary>The stand-in's files carry no password, so Password is not checked.</summary>
    Public Function Open(Filename As Object, UpdateLinks As Object, [ReadOnly] As Object, Format As Object, Password As Object) As Workbook
        Dim path As String = System.IO.Path.GetFullPath(CStr(Filename))
        Dim book As New Workbook(Me, System.IO.Path.GetFileName(path))
        book.Load(path)
        book.FullName = path
        List.Add(book)
        Return book
    End Function
End Class

Public Class Workbook
    Private ReadOnly _owner As Workbooks
    Friend ReadOnly SheetList As New List(Of Worksheet)
    Friend ActiveSheet As Worksheet
    Friend FullName As String = ""

    Public ReadOnly Property Name As String
    Public Property Saved As Object = True

    Friend Sub New(owner As Workbooks, name As String)
        _owner = owner
        _Name = name
    End Sub

    Public ReadOnly Property WorkSheets As Sheets
        Get
            Return New Sheets(Me)
        End Get
    End Property

    ''' <summary>Saves to the file it came from, or as "Name.xlsx" in the current folder when new.</summary>
    Public Sub Save()
        SaveAs(If(FullName.Length > 0, FullName, Name & ".xlsx"))
    End Sub

    Public Sub SaveAs(Filename As Object)
        SaveAs(Filename, Nothing)
    End Sub

    ''' <summary>Writes every sheet's name and non-empty cell values as XML, whatever FileFormat asks for.</summary>
    Public Sub SaveAs(Filename As Object, FileFormat As Object)
        Dim path As String = System.IO.Path.GetFullPath(CStr(Filename))
        Dim settings As New XmlWriterSettings With {.Indent = True}
        Using w As XmlWriter = XmlWriter.Create(path, settings)
            w.WriteStartElement("Workbook")
            For Each sheet As Worksheet In SheetList
                w.WriteStartElement("Worksheet")
                w.WriteAttributeString("Name", sheet.Name)
                For Each kv As KeyValuePair(Of Long, CellData) In sheet.Data.OrderBy(Function(x) x.Key)
                    Dim v As Object = kv.Value.Value
                    If v Is Nothing Then Continue For
                    w.WriteStartElement("Cell")
                    w.WriteAttributeString("Row", (kv.Key \ (Worksheet.MaxColumns + 1)).ToString(CultureInfo.InvariantCulture))
                    w.WriteAttributeString("Column", (kv.Key Mod (Worksheet.MaxColumns + 1)).ToString(CultureInfo.InvariantCulture))
                    w.WriteAttributeString("Type", v.GetType().Name)
                    w.WriteString(If(TypeOf v Is Date, CDate(v).ToString("o", CultureInfo.InvariantCulture), Convert.ToString(v, CultureInfo.InvariantCulture)))
                    w.WriteEndElement()
                Next
                w.WriteEndElement()
            Next
            w.WriteEndElement()
        End Using
        FullName = path
        _Name = System.IO.Path.GetFileName(path)
        Saved = True
    End Sub

    Friend Sub Load(path As String)
        Dim doc As New XmlDocument
        doc.Load(path)
        For Each sheetNode As XmlElement In doc.DocumentElement.SelectNodes("Worksheet")
            Dim sheet As New Worksheet(Me, sheetNode.GetAttribute("Name"))
            For Each cell As XmlElement In sheetNode.SelectNodes("Cell")
                Dim text As String = cell.InnerText
                Dim v As Object
                Select Case cell.GetAttribute("Type")
                    Case "Double" : v = Double.Parse(text, CultureInfo.InvariantCulture)
                    Case "Boolean" : v = Boolean.Parse(text)
                    Case "DateTime" : v = Date.Parse(text, CultureInfo.InvariantCulture, DateTimeStyles.RoundtripKind)
                    Case Else : v = text
                End Select
                sheet.GetData(Integer.Parse(cell.GetAttribute("Row")), Integer.Parse(cell.GetAttribute("Column")), True).Value = v
            Next
            SheetList.Add(sheet)
        Next
        ActiveSheet = SheetList(0)
        Saved = True
    End Sub

    ''' <summary>Closes without saving, as Excel does with alerts off.</summary>
    Public Sub Close()
        _owner.List.Remove(Me)
    End Sub

    ''' <summary>The stand-in cannot write PDF or XPS.</summary>
    Public Sub ExportAsFixedFormat(Type As Object, Optional Filename As Object = Nothing, Optional Quality As Object = Nothing, Optional IncludeDocProperties As Object = Nothing,
                                   Optional IgnorePrintAreas As Object = Nothing, Optional From As Object = Nothing, Optional [To] As Object = Nothing, Optional OpenAfterPublish As Object = Nothing)
        Throw New NotSupportedException("The Excel stand-in cannot export PDF or XPS.")
    End Sub
End Class

''' <summary>The worksheets of a workbook, in order.</summary>
Public Class Sheets
    Private ReadOnly _book As Workbook

    Friend Sub New(book As Workbook)
        _book = book
    End Sub

    Public ReadOnly Property Count As Integer
        Get
            Return _book.SheetList.Count
        End Get
    End Property

    ''' <summary>By position (1-based) or by name.</summary>
    Public ReadOnly Property Item(Index As Object) As Worksheet
        Get
            If TypeOf Index Is String Then Return _book.SheetList.First(Function(s) String.Equals(s.Name, CStr(Index), StringComparison.OrdinalIgnoreCase))
            Return _book.SheetList(CInt(Index) - 1)
        End Get
    End Property

    ''' <summary>Where a sheet goes: before Before, after After, or else before the active sheet.</summary>
    Friend Shared Function Position(book As Workbook, before As Object, after As Object) As Integer
        If TypeOf before Is Worksheet Then Return book.SheetList.IndexOf(DirectCast(before, Worksheet))
        If TypeOf after Is Worksheet Then Return book.SheetList.IndexOf(DirectCast(after, Worksheet)) + 1
        Return Math.Max(0, book.SheetList.IndexOf(book.ActiveSheet))
    End Function

    ''' <summary>A new sheet "SheetN" (the next free number), which becomes the active sheet.</summary>
    Public Function Add(Optional Before As Object = Nothing, Optional After As Object = Nothing) As Worksheet
        Dim n As Integer = 1
        While _book.SheetList.Any(Function(s) String.Equals(s.Name, "Sheet" & n, StringComparison.OrdinalIgnoreCase))
            n += 1
        End While
        Dim sheet As New Worksheet(_book, "Sheet" & n)
        _book.SheetList.Insert(Position(_book, Before, After), sheet)
        _book.ActiveSheet = sheet
        _book.Saved = False
        Return sheet
    End Function

    ''' <summary>There is no printer behind this stand-in.</summary>
    Public Sub PrintOut()
        Throw New NotSupportedException("The Excel stand-in cannot print.")
    End Sub

    Public Sub PrintPreview(EnableChanges As Object)
        PrintOut()
    End Sub
End Class
