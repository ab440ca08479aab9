' Stand-in for the GDta library's persisted order tree (not the real library): an order with its
' items, sub-items, ticket items and attributes, read from WebOrder, WebOrderItem, WebTicketItem
' and WebAttribute.
Imports GBasic
Imports GData

Namespace GDta.GDTAPersist

    ' How much of the tree is read: Full (0, the only depth the callers ask for) reads everything.
    Public Enum PersistenceDepthEnum
        Full = 0
    End Enum

    Public Enum DeliveryModeEnum
        EMail = 0
        EPrintAtHome = 1
        EPickUp = 2
    End Enum

    Public Class Order
        Public Property InternalRef As String = ""
        Public Property Id As String = ""
        Public Property ConfirmationNumber As String = ""
        Public Property PaymentTransactionCode As String = ""
        Public Property VoucherNumber As String = ""
        Public Property DeliveryMode As DeliveryModeEnum
        Public Property TicketSellerId As String = ""
        Public Property TicketSellerName As String = ""
        Public Property [Date] As Date
        Public Property InsertDate As New GBDate
        Public Property CanceledId As String = ""
        Public Property AccountingDate As Date
        Public Property IsIntegrated As Boolean
        Public Property ContactId As String = ""
        Public Property PartnerKey As New GCodeAndCompany
        Public Property ContractKey As New GCodeAndCompany
        Public Property Attributes As New List(Of AbstractAttribute)
        Public Property OrderItems As New List(Of AbstractOrderItem)

        ' Nothing (with the shared error set) when no order has this reference.
        Public Shared Function RetrieveOrderByInternalRef(ByVal internalRef As String, ByVal depth As PersistenceDepthEnum) As Order
            Dim table As DataTable = GDatabase.GetTable("SELECT * FROM WebOrder WHERE InternalRef=@p0", internalRef)
            If table.Rows.Count = 0 Then
                GPersistBase.SetError("Order " & internalRef & " not found.", "Order", "RetrieveOrderByInternalRef")
                Return Nothing
            End If
            Dim row As DataRow = table.Rows(0)
            Dim result As New Order
            GPersistBase.Fill(result, row)
            result.Date = CDate(GPersistBase.FromSQL(row("OrderDate"), GetType(Date)))
            result.IsIntegrated = Not IsDBNull(row("IntegrationDate"))
            result.PartnerKey = New GCodeAndCompany(CStr(row("Partner_Code")), CStr(row("Partner_CompanyCode")))
            result.ContractKey = New GCodeAndCompany(CStr(row("Contract_Code")), CStr(row("Contract_CompanyCode")))
            result.LoadTree()
            Return result
        End Function

        Private Sub LoadTree()
            Dim attributes As DataTable = GDatabase.GetTable("SELECT * FROM WebAttribute WHERE InternalRef=@p0 ORDER BY rowid", InternalRef)
            Me.Attributes = AbstractAttribute.Select(attributes, "O", "")

            Dim items As New Dictionary(Of String, AbstractOrderItem)
            For Each row As DataRow In GDatabase.GetTable("SELECT * FROM WebOrderItem WHERE InternalRef=@p0 ORDER BY rowid", InternalRef).Rows
                Dim item As AbstractOrderItem
                If CStr(row("ItemType")) = "T" Then item = New TicketOrderItem Else item = New OrderItem
                GPersistBase.Fill(item, row)
                item.Attributes = AbstractAttribute.Select(attributes, "I", item.Id)
                items(item.Id) = item
                Dim parent As String = CStr(GPersistBase.FromSQL(row("ParentId"), GetType(String)))
                If parent <> "" AndAlso items.ContainsKey(parent) Then
                    items(parent).OrderItems.Add(item)
                Else
                    OrderItems.Add(item)
                End If
            Next

            For Each row As DataRow In GDatabase.GetTable("SELECT * FROM WebTicketItem WHERE InternalRef=@p0 ORDER BY rowid", InternalRef).Rows
                Dim ticket As New TicketItem
                GPersistBase.Fill(ticket, row)
                Dim code As String = CStr(GPersistBase.FromSQL(row("IdentificationCode"), GetType(String)))
                If code <> "" Then ticket.Identification = New BarcodeIdentification(code, CStr(GPersistBase.FromSQL(row("Symbology"), GetType(String))))
                ticket.Attributes = AbstractAttribute.Select(attributes, "T", ticket.Id)
                Dim owner As AbstractOrderItem = Nothing
                If items.TryGetValue(CStr(row("OrderItemId")), owner) AndAlso TypeOf owner Is TicketOrderItem Then
                    DirectCast(owner, TicketOrderItem).TicketItems.Add(ticket)
                End If
            Next
        End Sub
    End Class

    Public MustInherit Class AbstractOrderItem
        Public Property Id As String = ""
        Public Property ProductId As Integer
        Public Property PriceCategoryId As Integer
        Public Property ConsumerCategoryId As Integer
        Public Property Quantity As Integer
        Public Property TicketPrice As Decimal
        Public Property CurrencyCode As String = ""
        Public Property OrderType As GDeclaration.EOrderType
        Public Property OperationType As GDeclaration.EOperationType
        Public Property ContactId As String = ""
        Public Property Attributes As New List(Of AbstractAttribute)
        ' Items of a pack.
        Public Property OrderItems As New List(Of AbstractOrderItem)
    End Class

    Public Class OrderItem
        Inherits AbstractOrderItem

        Public Property SuccessfulFlag As Boolean
        Public Property CanceledQuantity As Integer
        Public Property IsCanceled As Boolean
        Public Property ReservationNumber As String = ""
        Public Property ErrorCode As Integer
        Public Property ErrorMessage As String = ""
    End Class

    ' An item that produces tickets, one TicketItem each.
    Public Class TicketOrderItem
        Inherits AbstractOrderItem

        Public Property TicketItems As New List(Of TicketItem)
        Public Property IsDepotTicket As Boolean
        Public Property ValidFrom As Date
    End Class

    Public Class TicketItem
        Public Property Id As String = ""
        Public Property ContactId As String = ""
        Public Property Attributes As New List(Of AbstractAttribute)
        Public Property Identification As AbstractIdentification
        Public Property SuccessfulFlag As Boolean
        Public Property PermissionSerialNumber As String = ""
        Public Property ReservationNumber As String = ""
        Public Property ACReservationNumber As String = ""
        Public Property TicketNumber As Long
        Public Property IsCanceled As Boolean
        Public Property ErrorCode As Integer
        Public Property ErrorMessage As String = ""
        Public Property IsBookingWithoutIdentification As Boolean
    End Class

    Public MustInherit Class AbstractAttribute
        Public Property Key As String = ""

        ' The attributes of one owner (O order, I item, T ticket item) among the order's rows.
        Friend Shared Function [Select](ByVal rows As DataTable, ByVal ownerType As String, ByVal ownerId As String) As List(Of AbstractAttribute)
            Dim result As New List(Of AbstractAttribute)
            For Each row As DataRow In rows.Rows
                If CStr(row("OwnerType")) <> ownerType OrElse CStr(GPersistBase.FromSQL(row("OwnerId"), GetType(String))) <> ownerId Then Continue For
                If IsDBNull(row("Image")) Then
                    result.Add(New StringAttribute With {.Key = CStr(row("AKey")), .Value = CStr(GPersistBase.FromSQL(row("AValue"), GetType(String)))})
                Else
                    result.Add(New ImageAttribute With {.Key = CStr(row("AKey")), .Value = CType(row("Image"), Byte())})
                End If
            Next
            Return result
        End Function
    End Class

    Public Class StringAttribute
        Inherits AbstractAttribute

        Public Property Value As String = ""

        Public Overrides Function ToString() As String
            Return Value
        End Function
    End Class

    Public Class ImageAttribute
        Inherits AbstractAttribute

        Public Property Value As Byte()
    End Class

    Public MustInherit Class AbstractIdentification
    End Class

    Public Class BarcodeIdentification
        Inherits AbstractIdentification

        Public Property Code As String = ""
        Public Property Symbology As String = ""

        Public Sub New(ByVal code As String, ByVal symbology As String)
            Me.Code = code
            Me.Symbology = symbology
        End Sub

        Public Overrides Function ToString() As String
            Return Code
        End Function
    End Class

End Namespace
