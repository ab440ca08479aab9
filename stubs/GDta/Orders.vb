' Stand-in for the GDta library's order and published-ticket objects (not the real library): web
' orders of the tables WebOrder, WebOrderItem and WebTicketItem, and the tickets a partner contract
' published (PublishedTicket, PublishedProperty).
Imports GBasic
Imports GData

Namespace GDta

    ' A web order as the sale generation and the order reports see it.
    Public Class GOrder
        Public Property InternalRef As New GBString
        Public Property OrderID As New GBString
        Public Property CompanyCode As New GBString

        Friend Sub Load(ByVal row As DataRow)
            GPersistBase.Fill(Me, row)
            OrderID.SQLToVB(row("Id"))
        End Sub

        ' The order's items (sub-items of packs included).
        Public Function GetAllOrderItems(ByVal items As GCollectionGOrderItem) As Boolean
            For Each row As DataRow In GDatabase.GetTable("SELECT * FROM WebOrderItem WHERE InternalRef=@p0 ORDER BY rowid", InternalRef.Value).Rows
                Dim item As New GOrderItem
                GPersistBase.Fill(item, row)
                item.OrderItemID.SQLToVB(row("Id"))
                items.Add(item)
            Next
            Return True
        End Function
    End Class

    Public Class GOrderItem
        Public Property InternalRef As New GBString
        Public Property OrderItemID As New GBString
        Public Property ProductID As New GBString
        Public Property TicketPrice As New GBDouble
        Public Property Quantity As Integer
        Public Property ErrorMessage As New GBString

        Public Function GetAllTicketItems(ByVal ticketItems As GGenericCollection(Of GTicketItem)) As Boolean
            For Each row As DataRow In GDatabase.GetTable("SELECT * FROM WebTicketItem WHERE InternalRef=@p0 AND OrderItemId=@p1 ORDER BY Id", InternalRef.Value, OrderItemID.Value).Rows
                Dim ticket As New GTicketItem
                GPersistBase.Fill(ticket, row)
                ticket.TicketItemID.SQLToVB(row("Id"))
                ticket.Identification.SQLToVB(row("IdentificationCode"))
                ticketItems.Add(ticket)
            Next
            Return True
        End Function
    End Class

    Public Class GCollectionGOrderItem
        Inherits List(Of GOrderItem)
    End Class

    Public Class GTicketItem
        Public Property TicketItemID As New GBString
        Public Property Identification As New GBString
        Public Property PermissionSerialNumber As New GBString
        Public Property ErrorMessage As New GBString
    End Class

    ' A ticket (product, consumer and price category) that a partner contract published.
    Public Class GPublishedTicket
        Public Property InternalRef As New GBString
        Public Property CompanyCode As New GBString
        Public Property Partner_CompanyCode As New GBString
        Public Property Partner_Code As New GBString
        Public Property Contract_CompanyCode As New GBString
        Public Property Contract_Code As New GBString
        Public Property ProductID As New GBString
        Public Property ConsumerCategoryID As New GBString
        Public Property PriceCategoryID As New GBString
        Public Property TicketCompanyCode As New GBString
        Public Property TicketCode As New GBString
        Public Property TicketMinUnit As Integer
        Public Property TicketUsage As Short
        Public Property PriceGroupCompanyCode As New GBString
        Public Property PriceGroupCode As New GBString
        ' Checked by the access-control system.
        Public Property IsControlled As New GBBoolean

        ' The key/value properties the partner published for this ticket; Nothing after an error.
        Public Function GetProperties() As GCollectionGPublishedProperty
            Try
                Dim result As New GCollectionGPublishedProperty
                result.AddRange(GPersistBase.LoadList(Of GPublishedProperty)("SELECT * FROM PublishedProperty WHERE InternalRef=@p0 ORDER BY PKey", InternalRef.Value))
                Return result
            Catch ex As Exception
                GPersistBase.SetError(ex.Message, "GPublishedTicket", "GetProperties")
                Return Nothing
            End Try
        End Function
    End Class

    Public Class GCollectionGPublishedTicket
        Inherits List(Of GPublishedTicket)
    End Class

    Public Class GPublishedProperty
        Public Property PKey As New GBString
        Public Property PValue As New GBString
    End Class

    Public Class GCollectionGPublishedProperty
        Inherits List(Of GPublishedProperty)
    End Class

End Namespace
