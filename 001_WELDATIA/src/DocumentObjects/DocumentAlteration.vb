' Holds the change-history values of a document as a SimpleDocumentBase, shown under the 変更項目 work
' page without a description. Each typed accessor passes a DocumentAlterationKeys key straight to
' the base class's generic getter or setter.
Imports WELDATIA

Namespace DocumentObjects
    ''' <summary>
    ''' 変更履歴を管理するオブジェクトです。
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Partial Public Class DocumentAlteration
        Inherits SimpleDocumentBase
        Public Sub New(ByVal document As Document)
            MyBase.New(document)
            UseDescription = False
            DisplayItemKey = WorkPageKeys.変更項目
        End Sub
        Public Function GetValue(ByVal key As DocumentAlterationKeys) As String
            Return MyBase.BaseGetValue(key)
        End Function
        Public Function GetIntValue(ByVal key As DocumentAlterationKeys) As Integer
            Return MyBase.BaseGetIntValue(key)
        End Function
        Public Function GetBoolValue(ByVal key As DocumentAlterationKeys) As Boolean
            Return MyBase.BaseGetBoolValue(key)
        End Function
        Public Sub SetValue(ByVal key As DocumentAlterationKeys, ByVal value As String)
            MyBase.BaseSetValue(key, value)
        End Sub
    End Class
End Namespace
