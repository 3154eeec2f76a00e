' Holds one registered company or person record as an item in a keyed collection, and saves it to
' and loads it from the attributes of an XML element. All of the record's data sits in a nested
' CompanyStructClass instance. Every field in it is a string except the role type and the index.
' AppendXml writes the base item's data and then one attribute per field. LoadXml reads the base
' data and then the same attribute names back, so the names used in the two methods must stay
' paired. ReferenceTypes lists the roles a record can have.
Imports Belsara.Utilitys

Namespace CommonDataObjects
Public Class RegisteredCompany
    Inherits Belsara.BaseCollections.DataCountKeyObjectItemBase(Of RegisteredCompanyCollection, RegisteredCompany)

    Public Sub New(ByVal ownerCollection As RegisteredCompanyCollection, ByVal key As Integer)
        MyBase.New(ownerCollection, key)
        ' Created here so that LoadXml and AppendXml can set and read fields without checking for
        ' Nothing.
        CompanyData = New CompanyStructClass
    End Sub

    Public Property CompanyData As CompanyStructClass

    Public Overrides Sub LoadXml(ByVal parent As System.Xml.XmlElement)
        ' The base item's own data is read first, and it does not depend on the "Type" check
        ' below.
        MyBase.LoadXml(parent)
        ' The fields are read only when the text "Type" appears somewhere in the element's outer
        ' XML. This is a substring search over the whole element, including attribute values and
        ' child elements. If it fails, the defaults from CompanyStructClass stay in place.
        If 0 <= parent.OuterXml.IndexOf("Type") Then
            ' AppendXml stores Type as its integer value, so an element saved for 設計者 holds "4"
            ' here.
            CompanyData.Type = XmlTools.GetAttributeValueString(parent, "Type")
            CompanyData.Index = XmlTools.GetAttributeValueString(parent, "Index")
            CompanyData.会社名カナ = XmlTools.GetAttributeValueString(parent, "companyKana")
            CompanyData.会社名 = XmlTools.GetAttributeValueString(parent, "company")
            CompanyData.氏名カナ = XmlTools.GetAttributeValueString(parent, "nameKana")
            CompanyData.氏名 = XmlTools.GetAttributeValueString(parent, "name")
            CompanyData.郵便番号 = XmlTools.GetAttributeValueString(parent, "postal")
            CompanyData.都道府県 = XmlTools.GetAttributeValueString(parent, "pref")
            CompanyData.市区郡 = XmlTools.GetAttributeValueString(parent, "city")
            CompanyData.区町村 = XmlTools.GetAttributeValueString(parent, "town")
            CompanyData.番地 = XmlTools.GetAttributeValueString(parent, "number")
            CompanyData.電話番号 = XmlTools.GetAttributeValueString(parent, "telephone")
            CompanyData.建築士資格 = XmlTools.GetAttributeValueString(parent, "architectLicense")
            CompanyData.建築士登録 = XmlTools.GetAttributeValueString(parent, "architectDestination")
            CompanyData.建築士登録番号 = XmlTools.GetAttributeValueString(parent, "architectNumber")
            CompanyData.事務所資格 = XmlTools.GetAttributeValueString(parent, "officeLicense")
            CompanyData.事務所登録 = XmlTools.GetAttributeValueString(parent, "officeDestination")
            CompanyData.事務所登録番号 = XmlTools.GetAttributeValueString(parent, "officeNumber")
            CompanyData.許可登録 = XmlTools.GetAttributeValueString(parent, "permitDestination")
            CompanyData.許可登録番号 = XmlTools.GetAttributeValueString(parent, "permitNumber")
        End If
    End Sub

    Public Overrides Sub AppendXml(parent As System.Xml.XmlElement)
        ' Base attributes are written before the company fields, matching the order LoadXml reads
        ' them.
        MyBase.AppendXml(parent)
        ' CInt stores the role by number, not by name; for example, 工事監理者 becomes 5.
        XmlTools.AppendAttribute(parent, "Type", CInt(CompanyData.Type))
        XmlTools.AppendAttribute(parent, "Index", CompanyData.Index)
        XmlTools.AppendAttribute(parent, "companyKana", CompanyData.会社名カナ)
        XmlTools.AppendAttribute(parent, "company", CompanyData.会社名)
        XmlTools.AppendAttribute(parent, "nameKana", CompanyData.氏名カナ)
        XmlTools.AppendAttribute(parent, "name", CompanyData.氏名)
        XmlTools.AppendAttribute(parent, "postal", CompanyData.郵便番号)
        XmlTools.AppendAttribute(parent, "pref", CompanyData.都道府県)
        XmlTools.AppendAttribute(parent, "city", CompanyData.市区郡)
        XmlTools.AppendAttribute(parent, "town", CompanyData.区町村)
        XmlTools.AppendAttribute(parent, "number", CompanyData.番地)
        XmlTools.AppendAttribute(parent, "telephone", CompanyData.電話番号)
        XmlTools.AppendAttribute(parent, "architectLicense", CompanyData.建築士資格)
        XmlTools.AppendAttribute(parent, "architectDestination", CompanyData.建築士登録)
        XmlTools.AppendAttribute(parent, "architectNumber", CompanyData.建築士登録番号)
        XmlTools.AppendAttribute(parent, "officeLicense", CompanyData.事務所資格)
        XmlTools.AppendAttribute(parent, "officeDestination", CompanyData.事務所登録)
        XmlTools.AppendAttribute(parent, "officeNumber", CompanyData.事務所登録番号)
        XmlTools.AppendAttribute(parent, "permitDestination", CompanyData.許可登録)
        XmlTools.AppendAttribute(parent, "permitNumber", CompanyData.許可登録番号)
    End Sub

    ''' <summary>
    ''' Plain data holder whose field names appear only in code. Their XML names are fixed by the
    ''' attribute strings in LoadXml and AppendXml.
    ''' </summary>
    Public Class CompanyStructClass

        ''' <summary>
        ''' Every string starts empty rather than Nothing. Type starts at 0, which matches no
        ''' ReferenceTypes member, so a record that was never loaded has no role.
        ''' </summary>
        Public Sub New()
            Type = 0
            Index = 0
            会社名カナ = ""
            会社名 = ""
            氏名カナ = ""
            氏名 = ""
            郵便番号 = ""
            都道府県 = ""
            市区郡 = ""
            区町村 = ""
            番地 = ""
            電話番号 = ""
            建築士資格 = ""
            建築士登録 = ""
            建築士登録番号 = ""
            事務所資格 = ""
            事務所登録 = ""
            事務所登録番号 = ""
            許可登録 = ""
            許可登録番号 = ""
        End Sub

        Public Property Type As ReferenceTypes

        Public Property Index As Integer

        Public Property 会社名カナ As String

        Public Property 会社名 As String

        Public Property 氏名カナ As String

        Public Property 氏名 As String

        Public Property 郵便番号 As String

        Public Property 都道府県 As String

        Public Property 市区郡 As String

        Public Property 区町村 As String

        Public Property 番地 As String

        Public Property 電話番号 As String

        Public Property 建築士資格 As String

        Public Property 建築士登録 As String

        Public Property 建築士登録番号 As String

        Public Property 事務所資格 As String

        Public Property 事務所登録 As String

        Public Property 事務所登録番号 As String

        Public Property 許可登録 As String

        Public Property 許可登録番号 As String

    End Class

    ''' <summary>
    ''' Roles are saved by their numbers 1 to 7, so renumbering a member changes how previously
    ''' saved XML is read back.
    ''' </summary>
    Public Enum ReferenceTypes As Integer
        申請者 = 1
        代理者 = 2
        建築主 = 3
        設計者 = 4
        工事監理者 = 5
        工事施工者 = 6
        依頼者 = 7     'テスト用
    End Enum

End Class
End Namespace
