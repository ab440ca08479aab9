' Stand-in for the GDta library's partners and contracts (not the real library): rows of the tables
' Partner, Contract, PartnerContract, PartnerB2B and ConfigOCC, read and written through GPersistBase.
Imports GBasic
Imports GData

Namespace GDta

    ' A web-sales partner of a company.
    Public Class GPartner
        Inherits GPersistBase

        Protected Overrides ReadOnly Property TableName As String = "Partner"
        Protected Overrides ReadOnly Property KeyColumns As String() = {"CompanyCode", "Code"}

        Public Property CompanyCode As New GBString
        Public Property Code As New GBString
        Public Property Label As New GBString
        ' Position in the partner type combo: 0 GSM, 1 partner.
        Public Property Type As Integer
        Public Property CashDeskCode As New GBString
        Public Property CashDeskCompanyCode As New GBString
        Public Property UserCode As New GBString
        Public Property UserCompanyCode As New GBString
        ' The contact that stands for anonymous buyers of this partner.
        Public Property Anonymous_ContactID As New GBString

        Public Function Find(ByVal companyCode As GBString, ByVal code As GBString) As Boolean
            Return FindByKey(companyCode.Value, code.Value)
        End Function

        Private ReadOnly Property PartnerWhere As String
            Get
                Return " WHERE Partner_CompanyCode=@p0 AND Partner_Code=@p1"
            End Get
        End Property

        Public Function GetContracts() As List(Of GPartnerContract)
            Return LoadList(Of GPartnerContract)("SELECT * FROM PartnerContract" & PartnerWhere & " ORDER BY Contract_CompanyCode, Contract_Code", CompanyCode.Value, Code.Value)
        End Function

        Public Function GetB2Bs() As GCollectionGPartnerB2B
            Dim result As New GCollectionGPartnerB2B
            result.AddRange(LoadList(Of GPartnerB2B)("SELECT * FROM PartnerB2B" & PartnerWhere & " ORDER BY ContractCustomer_Code", CompanyCode.Value, Code.Value))
            Return result
        End Function

        ' True when a sale was made through this partner.
        Public Function ExistSales() As Boolean
            Return CInt(GDatabase.Scalar("SELECT COUNT(*) FROM Sale" & PartnerWhere, CompanyCode.Value, Code.Value)) > 0
        End Function

        ' Each Delete* is True when nothing is left to delete.
        Public Function DeleteContracts(Optional ByVal ownTransaction As Boolean = True) As Boolean
            Return Run(ownTransaction, "GPartner", "DeleteContracts", Sub() GDatabase.Execute("DELETE FROM PartnerContract" & PartnerWhere, CompanyCode.Value, Code.Value))
        End Function

        Public Function DeleteB2Bs(Optional ByVal ownTransaction As Boolean = True) As Boolean
            Return Run(ownTransaction, "GPartner", "DeleteB2Bs", Sub() GDatabase.Execute("DELETE FROM PartnerB2B" & PartnerWhere, CompanyCode.Value, Code.Value))
        End Function

        ' Removes the published tickets and properties of contracts no longer linked to the partner.
        Public Function CollectUnlinkedData(Optional ByVal ownTransaction As Boolean = True) As Boolean
            Return Run(ownTransaction, "GPartner", "CollectUnlinkedData",
                Sub()
                    Dim unlinked As String = " AND NOT EXISTS (SELECT 1 FROM PartnerContract C WHERE C.Partner_CompanyCode=@p0 AND C.Partner_Code=@p1" &
                                             " AND C.Contract_CompanyCode={0}.Contract_CompanyCode AND C.Contract_Code={0}.Contract_Code)"
                    GDatabase.Execute("DELETE FROM PublishedProperty" & PartnerWhere & String.Format(unlinked, "PublishedProperty"), CompanyCode.Value, Code.Value)
                    GDatabase.Execute("DELETE FROM PublishedTicket" & PartnerWhere & String.Format(unlinked, "PublishedTicket"), CompanyCode.Value, Code.Value)
                End Sub)
        End Function

        ' The partner with its contract links, B2B links, OCC settings and published tickets.
        Public Function DeleteCascade(Optional ByVal ownTransaction As Boolean = True) As Boolean
            Return Run(ownTransaction, "GPartner", "DeleteCascade",
                Sub()
                    For Each table As String In {"PublishedProperty", "PublishedTicket", "PartnerContract", "PartnerB2B", "ConfigOCC"}
                        GDatabase.Execute("DELETE FROM " & table & PartnerWhere, CompanyCode.Value, Code.Value)
                    Next
                    DeleteRow()
                End Sub)
        End Function
    End Class

    ' A contract (catalogue) of a company.
    Public Class GContract
        Inherits GPersistBase

        Protected Overrides ReadOnly Property TableName As String = "Contract"
        Protected Overrides ReadOnly Property KeyColumns As String() = {"CompanyCode", "Code"}

        Public Property CompanyCode As New GBString
        Public Property Code As New GBString
        Public Property Label As New GBString
        Public Property CashDeskModelCode As New GBString
        Public Property CashDeskModelCompanyCode As New GBString

        Public Function Find(ByVal companyCode As GBString, ByVal code As GBString) As Boolean
            Return FindByKey(companyCode.Value, code.Value)
        End Function

        Private ReadOnly Property ContractWhere As String
            Get
                Return " WHERE Contract_CompanyCode=@p0 AND Contract_Code=@p1"
            End Get
        End Property

        Public Function GetPartnerContracts() As List(Of GPartnerContract)
            Return LoadList(Of GPartnerContract)("SELECT * FROM PartnerContract" & ContractWhere & " ORDER BY Partner_CompanyCode, Partner_Code", CompanyCode.Value, Code.Value)
        End Function

        Public Function ExistSales() As Boolean
            Return CInt(GDatabase.Scalar("SELECT COUNT(*) FROM Sale" & ContractWhere, CompanyCode.Value, Code.Value)) > 0
        End Function

        ' The contract with its partner links and published tickets.
        Public Function DeleteCascade(Optional ByVal ownTransaction As Boolean = True) As Boolean
            Return Run(ownTransaction, "GContract", "DeleteCascade",
                Sub()
                    For Each table As String In {"PublishedProperty", "PublishedTicket", "PartnerContract"}
                        GDatabase.Execute("DELETE FROM " & table & ContractWhere, CompanyCode.Value, Code.Value)
                    Next
                    DeleteRow()
                End Sub)
        End Function
    End Class

    Public Class GCollectionGContract
        Inherits List(Of GContract)
    End Class

    ' The link of a partner to a contract, with the credentials the platform knows it by.
    Public Class GPartnerContract
        Inherits GPersistBase

        Protected Overrides ReadOnly Property TableName As String = "PartnerContract"
        Protected Overrides ReadOnly Property KeyColumns As String() = {"Partner_CompanyCode", "Partner_Code", "Contract_CompanyCode", "Contract_Code"}

        Public Property Partner_CompanyCode As New GBString
        Public Property Partner_Code As New GBString
        Public Property Contract_CompanyCode As New GBString
        Public Property Contract_Code As New GBString
        Public Property ClientID As New GBString
        Public Property Login As New GBString
        Public Property Password As New GBString
        Public Property LastPublishDate As New GBDate
        Public Property LastPublishState As GDeclaration.ELastPublishState
        Public Property PublishType As GDeclaration.EPublishType
        Public Property DepotAllowed As New GBBoolean
        ' SDCompanyId of the favourite ski domain, 0 for none.
        Public Property FavouriteDomain As Integer

        Public Function Find(ByVal partnerCompanyCode As GBString, ByVal partnerCode As GBString, ByVal contractCompanyCode As GBString, ByVal contractCode As GBString) As Boolean
            Return FindByKey(partnerCompanyCode.Value, partnerCode.Value, contractCompanyCode.Value, contractCode.Value)
        End Function

        ' The order of this partner and contract with this order id.
        Public Function GetOrder(ByVal orderId As GBString, ByRef order As GOrder) As Boolean
            Dim table As DataTable = GDatabase.GetTable("SELECT * FROM WebOrder WHERE Partner_CompanyCode=@p0 AND Partner_Code=@p1 AND Contract_CompanyCode=@p2 AND Contract_Code=@p3 AND Id=@p4",
                                                        Partner_CompanyCode.Value, Partner_Code.Value, Contract_CompanyCode.Value, Contract_Code.Value, orderId.Value)
            If table.Rows.Count = 0 Then
                SetError("Order " & orderId.Value & " not found.", "GPartnerContract", "GetOrder")
                Return False
            End If
            If order Is Nothing Then order = New GOrder
            order.Load(table.Rows(0))
            Return True
        End Function

        ' Appends the tickets published for this link.
        Public Function GetAllPublishedTicket(ByVal tickets As GCollectionGPublishedTicket) As Boolean
            tickets.AddRange(LoadList(Of GPublishedTicket)("SELECT * FROM PublishedTicket WHERE Partner_CompanyCode=@p0 AND Partner_Code=@p1 AND Contract_CompanyCode=@p2 AND Contract_Code=@p3 ORDER BY InternalRef",
                                                           Partner_CompanyCode.Value, Partner_Code.Value, Contract_CompanyCode.Value, Contract_Code.Value))
            Return True
        End Function

        ' The catalogue and contractor as last published (the platform stand-in's XML files).
        Public Function GetTicketCatalogue(ByVal catalogue As GTicketCatalogue, ByVal contractor As GContractor) As Boolean
            Dim folder As String = GPublisherBase.PlatformFolder(Me)
            Try
                catalogue.Catalogue.Value = IO.File.ReadAllText(IO.Path.Combine(folder, "catalogue.xml"))
                contractor.Contractor.Value = IO.File.ReadAllText(IO.Path.Combine(folder, "contractor.xml"))
                Return True
            Catch ex As Exception
                SetError("Contract " & Contract_Code.Value & " of partner " & Partner_Code.Value & " is not on the platform: " & ex.Message, "GPartnerContract", "GetTicketCatalogue")
                Return False
            End Try
        End Function
    End Class

    ' A collection keyed VB Collection style: Add(item, key), ExistItem(key).
    Public Class GCollectionGPartnerContract
        Implements IEnumerable(Of GPartnerContract)

        Private ReadOnly mItems As New List(Of GPartnerContract)
        Private ReadOnly mKeys As New HashSet(Of String)

        Public Sub Add(ByVal item As GPartnerContract, Optional ByVal key As String = Nothing)
            If key IsNot Nothing AndAlso Not mKeys.Add(key) Then Throw New ArgumentException("Key already in the collection: " & key)
            mItems.Add(item)
        End Sub

        Public Function ExistItem(ByVal key As String) As Boolean
            Return mKeys.Contains(key)
        End Function

        Public ReadOnly Property Count As Integer
            Get
                Return mItems.Count
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator(Of GPartnerContract) Implements IEnumerable(Of GPartnerContract).GetEnumerator
            Return mItems.GetEnumerator()
        End Function

        Private Function GetEnumerator1() As IEnumerator Implements IEnumerable.GetEnumerator
            Return mItems.GetEnumerator()
        End Function
    End Class

    ' A partner's link to a contract customer (B2B buyer) with its ticket seller id.
    Public Class GPartnerB2B
        Inherits GPersistBase

        Protected Overrides ReadOnly Property TableName As String = "PartnerB2B"
        Protected Overrides ReadOnly Property KeyColumns As String() = {"Partner_CompanyCode", "Partner_Code", "ContracCustomer_CompanyCode", "ContractCustomer_Code"}

        Public Property Partner_CompanyCode As New GBString
        Public Property Partner_Code As New GBString
        Public Property ContracCustomer_CompanyCode As New GBString
        Public Property ContractCustomer_Code As New GBString
        Public Property TicketSellerID As New GBString
    End Class

    Public Class GCollectionGPartnerB2B
        Inherits List(Of GPartnerB2B)
    End Class

    ' The partner's credentials on the platform's configuration web service (OCC).
    Public Class GConfigOCC
        Inherits GPersistBase

        Protected Overrides ReadOnly Property TableName As String = "ConfigOCC"
        Protected Overrides ReadOnly Property KeyColumns As String() = {"Partner_CompanyCode", "Partner_Code"}

        Public Property Partner_CompanyCode As New GBString
        Public Property Partner_Code As New GBString
        Public Property URL As New GBString
        Public Property ClientName As New GBString
        Public Property UserName As New GBString
        Public Property Password As New GBString

        Public Function Find(ByVal companyCode As GBString, ByVal partnerCode As GBString) As Boolean
            Return FindByKey(companyCode.Value, partnerCode.Value)
        End Function
    End Class

End Namespace
