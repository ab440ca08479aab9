' Stand-in for the GDta library's contacts (not the real library): the buyers of web orders, rows of
' Contact (ContactType B2B, GROUP or B2C), ContactAddress and ContactAttribute.
Imports GBasic
Imports GData

Namespace GDta

    Public Class GContact
        Public Property CompanyCode As New GBString
        Public Property ContactID As New GBString
        Public Property Phone As New GBString
        Public Property MobilePhone As New GBString
        Public Property Fax As New GBString
        Public Property EMail As New GBString
        Public Property Website As New GBString
        Public Property Salutation As New GBString
        Public Property Abbreviation As New GBString
        Public Property DTAContactID As New GBString

        ' The contact of its type, or Nothing when the company has no such contact.
        Public Shared Function GetContact(ByVal companyCode As GBString, ByVal contactId As GBString) As GContact
            Dim table As DataTable = GDatabase.GetTable("SELECT * FROM Contact WHERE CompanyCode=@p0 AND ContactID=@p1", companyCode.Value, contactId.Value)
            If table.Rows.Count = 0 Then Return Nothing
            Dim contact As GContact
            Select Case CStr(table.Rows(0)("ContactType")).ToUpperInvariant()
                Case "B2B" : contact = New GB2BContact
                Case "GROUP" : contact = New GGroupContact
                Case Else : contact = New GB2CContact
            End Select
            GPersistBase.Fill(contact, table.Rows(0))
            Return contact
        End Function

        Public Function GetAllAddresses(ByVal addresses As GCollectionGAddress) As Boolean
            addresses.AddRange(GPersistBase.LoadList(Of GAddress)("SELECT * FROM ContactAddress WHERE CompanyCode=@p0 AND ContactID=@p1 ORDER BY Position", CompanyCode.Value, ContactID.Value))
            Return True
        End Function

        Public Function GetAllAttributes(ByVal attributes As List(Of GContactAttribute)) As Boolean
            attributes.AddRange(GPersistBase.LoadList(Of GContactAttribute)("SELECT * FROM ContactAttribute WHERE CompanyCode=@p0 AND ContactID=@p1 ORDER BY AKey", CompanyCode.Value, ContactID.Value))
            Return True
        End Function
    End Class

    ' A business buyer, linked to a back-office contract customer.
    Public Class GB2BContact
        Inherits GContact

        Public Property Name As New GBString
        Public Property AdditionalName As New GBString
        Public Property Description As New GBString
        Public Property Iban As New GBString
        Public Property Unique_Id As New GBString
        Public Property ContractCustomer_CompanyCode As New GBString
        Public Property ContractCustomer_Code As New GBString
    End Class

    Public Class GGroupContact
        Inherits GContact

        Public Property Name As New GBString
        Public Property Description As New GBString
    End Class

    ' A private buyer.
    Public Class GB2CContact
        Inherits GContact

        Public Property Title As New GBString
        Public Property FirstName As New GBString
        Public Property MiddleName As New GBString
        Public Property LastName As New GBString
        Public Property AdditionalFirstName As New GBString
        Public Property AdditionalLastName As New GBString
        Public Property Gender As String = ""
        Public Property BirthDate As New GBDate
        Public Property Nationality As String = ""
        Public Property AcceptsMailing As New GBBoolean
        Public Property Photo As Byte()
        Public Property ClientCode As New GBString
    End Class

    Public Class GAddress
        Public Property Position As Integer
        Public Property FirstAddress As New GBString
        Public Property SecondAddress As New GBString
        Public Property ThirdAddress As New GBString
        Public Property FourthAddress As New GBString
        Public Property Region As New GBString
        Public Property PostalCode As New GBString
        Public Property City As New GBString
        Public Property Country As New GBString
    End Class

    Public Class GCollectionGAddress
        Inherits List(Of GAddress)
    End Class

    Public Class GContactAttribute
        Public Property AKey As New GBString
        Public Property StringValue As New GBString
    End Class

End Namespace
