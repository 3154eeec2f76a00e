Namespace WELDATIA

''' <summary>
''' The colour table of the tool strips' CustomizedRenderer: the professional colours, without the
''' system colour scheme.
''' </summary>
Public Class CustomizedColorTable
    Inherits ProfessionalColorTable

    Public Sub New()
        MyBase.New()
        Me.UseSystemColors = False
    End Sub

End Class

End Namespace
