' Holds one shared, read-only instance of each fixed lookup collection. Each collection fills
' itself in its constructor, and Load touches every field so that all of them exist before work
' starts.
Namespace Belsara.FixedDataObjects

    ''' <summary>
    ''' 固定データ
    ''' </summary>
    <Serializable()> Public NotInheritable Class FixedDatas

        Public Shared ReadOnly AssessItemTypes As New AssessItemTypes
        Public Shared ReadOnly DisplayItemTypes As New DisplayItemTypes
        Public Shared ReadOnly PrefectureTypes As New PrefectureTypes
        Public Shared ReadOnly ConstructionDetailTypes As New ConstructionDetailTypes
        Public Shared ReadOnly GovernmentOfficeTypes As New GovernmentOfficeTypes
        Public Shared ReadOnly ArchitectQualificationTypes As New ArchitectQualificationTypes
        Public Shared ReadOnly EnergySavingRegionTypes As New EnergySavingRegionTypes

        ''' <summary>
        ''' The private constructor means the class is never instantiated, so all use goes through
        ''' the shared fields.
        ''' </summary>
        Private Sub New()
        End Sub

        ''' <summary>
        ''' 固定データを読み込みます。
        ''' </summary>
        Public Shared Sub Load()
            ' Reading each field forces the shared initializers to run, so each collection's cost
            ' is paid here rather than on first use.
            Dim oData As Object = Nothing
            oData = AssessItemTypes
            oData = DisplayItemTypes
            oData = PrefectureTypes
            oData = ConstructionDetailTypes
            oData = GovernmentOfficeTypes
            oData = ArchitectQualificationTypes
            oData = EnergySavingRegionTypes
        End Sub

    End Class

End Namespace
