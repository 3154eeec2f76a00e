' Builds a lookup of template files keyed by a numeric ID taken from each file name.
' TemplateManager scans the folder and all subfolders for .xml files, wraps each one in a
' TemplateItem and keeps only items with a positive ID. When two files give the same ID, the first
' one enumerated wins.
Imports System.IO

Namespace WELDATIA
Public Class TemplateManager
    Protected _templates As Dictionary(Of TemplateKeys, TemplateItem) = Nothing
    Protected _templateFolder As String = ""
    Public ReadOnly Property Templates As Dictionary(Of TemplateKeys, TemplateItem)
        Get
            Return _templates
        End Get
    End Property

    Public ReadOnly Property TemplateFolder As String
        Get
            Return _templateFolder
        End Get
    End Property

    Public Sub New(ByVal templateFolder As String)
        _templateFolder = templateFolder
        Dim files = Directory.GetFiles(Me.TemplateFolder, "*.xml", SearchOption.AllDirectories)
        _templates = New Dictionary(Of TemplateKeys, TemplateItem)
        For Each templatePath In files
            Dim item As TemplateItem = New TemplateItem(templatePath)
            If item.ID > 0 Then
                If Not Me.Templates.ContainsKey(item.ID) Then
                    Me.Templates.Add(item.ID, item)
                End If
            End If
        Next
    End Sub

    Public Class TemplateItem
        Public ID As TemplateKeys = TemplateKeys.None
        Public FileName As String = ""
        Public Path As String = ""
        Public Sub New(ByVal templatePath As String)
            Me.Path = templatePath
            Me.FileName = System.IO.Path.GetFileName(templatePath)
            Dim fileNameBody = System.IO.Path.GetFileNameWithoutExtension(Me.FileName)
            Dim index = fileNameBody.LastIndexOf("+")
            Dim isId = index > 0
            If isId Then
                ' For "Bead+12.xml" the body is "Bead+12" and the last "+" is at index 4, so "12"
                ' becomes the ID. A missing or leading "+" leaves ID at None, and a non-numeric
                ' suffix makes TryParse store 0, which the ID > 0 check rejects.
                Dim idStr = fileNameBody.Substring(index + 1, fileNameBody.Length - index - 1)
                Integer.TryParse(idStr, Me.ID)
            End If
        End Sub
    End Class

End Class
End Namespace
