' A keyed collection of RegisteredCompany items that reports a fixed limit of 30 records per type
' through MaxRecordOfType.
Namespace CommonDataObjects

Public Class RegisteredCompanyCollection
    Inherits Belsara.BaseCollections.DataCountKeyCollectionBase(Of RegisteredCompanyCollection, RegisteredCompany)
    Private Const _maxRecordOfType As Integer = 30

    Public Sub New(ByVal document As CommonData)

    End Sub

    Public ReadOnly Property MaxRecordOfType() As Integer
        Get
            Return _maxRecordOfType
        End Get
    End Property

End Class

End Namespace
