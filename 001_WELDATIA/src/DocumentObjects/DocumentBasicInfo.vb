' Holds the per-application identifiers of a document, namely the application, branch, file and
' user ids, and moves them to and from XML. LoadXml reads matching child elements of a parent
' element, and AppendXml writes all four back as children, so the element names in both must stay
' the same. The object keeps a back reference to its owning document, which is left out of
' serialization and dropped on dispose.
Imports System
Imports System.Xml

Imports WELDATIA
Imports Belsara.FixedDataObjects
Imports Belsara.Utilitys
Imports Belsara.BaseCollections

Namespace DocumentObjects
    ''' <summary>
    ''' 確認申請に係る基本情報を保持します。
    ''' </summary>
    ''' <remarks></remarks>
    <Serializable()> _
    Public Class DocumentBasicInfo
        Implements IDisposable
        Protected disposed As Boolean = False
        ''' <summary>
        ''' NonSerialized keeps the owning document out of binary serialization, so after
        ''' deserialization this field is Nothing.
        ''' </summary>
        <NonSerialized()> Protected document As Document = Nothing

#Region " 申請書単位の情報 "
        Public Property application_id() As String = ""
        Public Property branch_id() As String = ""
        Public Property application_file_id() As String = ""
        Public Property user_id() As String = ""
#End Region

        Public Sub New(ByVal document As Document)
            ' Initialize is overridable and runs before document is assigned, so an override sees
            ' document as Nothing.
            Me.Initialize()
            Me.document = document
        End Sub

        ''' <summary>
        ''' デストラクタ
        ''' </summary>
        ''' <remarks></remarks>
        Protected Overrides Sub Finalize()
            Dispose(False)
            MyBase.Finalize()
        End Sub

        Public Overloads Sub Dispose() Implements IDisposable.Dispose
            Dispose(True)
            GC.SuppressFinalize(Me) 'Finalizeの呼び出しを抑制する。高負荷時にメモリリークするバグ対応
        End Sub

        Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)
            ' A second Dispose call returns at once; the document reference is cleared on both the
            ' explicit and the finalizer path.
            If disposed Then Return
            If disposing Then
                '解放するリソース
            End If
            document = Nothing
            disposed = True
        End Sub

        Public Overridable Sub Initialize()

        End Sub

        Public Overridable Sub LoadXml(ByVal parent As XmlElement)
            ' Children with other names are ignored, and a missing element leaves its property
            ' unchanged, which is an empty string by default.
            For Each child As XmlElement In parent.ChildNodes
                Select Case child.Name
                    Case "application_id"
                        application_id = child.InnerText
                    Case "branch_id"
                        branch_id = child.InnerText
                    Case "application_file_id"
                        application_file_id = child.InnerText
                    Case "user_id"
                        user_id = child.InnerText
                End Select
            Next
        End Sub

        Public Overridable Sub AppendXml(ByVal parent As XmlElement)
            ' These element names match the ones LoadXml looks for, so a block written here reads
            ' back into the same properties.
            XmlTools.AppendElement(parent, "application_id", Me.application_id, True)
            XmlTools.AppendElement(parent, "branch_id", Me.branch_id, True)
            XmlTools.AppendElement(parent, "application_file_id", Me.application_file_id, True)
            XmlTools.AppendElement(parent, "user_id", Me.user_id, True)
        End Sub
    End Class

End Namespace
