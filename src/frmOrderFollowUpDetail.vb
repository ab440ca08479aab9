' Shows one order as a tree and, for the selected tree node, lists that object's fields in a
' two-column list. On load the form sets its captions, builds the tree from the public order
' field, and fixes the minimum size. Every tree node keeps its domain object in Tag; selecting a
' node sends that Tag to LoadProperties, which branches on the object's runtime type to fill the
' list. Node icons are ObjectImage values chosen from the object's type and success flag. The
' list's context menu copies a row's value, or saves the contact photo as JPEG when the row is
' tagged with CONTACT_PHOTO.
Option Explicit On

Imports System.IO
Imports System.Drawing.Imaging
Imports System.Windows.Forms
Imports GBasicCS.Tool
Imports GBasic
Imports GDta
Imports GDta.GDTAPersist
Imports GData
Imports Microsoft.VisualBasic.CompilerServices
Imports GHandShake
Imports GdtaSale

Public Class frmOrderFollowUpDetail

    ''' <summary>
    ''' Must be assigned by the caller before the form loads, because LoadTree leaves the tree empty
    ''' when it is Nothing. Its PartnerKey.CompanyCode is also used for the item-level contact
    ''' lookups, and LoadProperties passes it to the label lookups.
    ''' </summary>
    Public order As GDta.GDTAPersist.Order
    ''' <summary>
    ''' ETitle is the message id that LoadMessages passes to FindMessage to get the window title.
    ''' </summary>
    Private Enum EfrmDetail
        ETitle = 0
    End Enum
    ''' <summary>
    ''' These values are used directly as indices into the tree's image list. SetImageIndex replaces
    ''' None with NoneWithoutChild on nodes that have no children.
    ''' </summary>
    Private Enum ObjectImage
        None = 0
        NoneWithoutChild = 1
        Success = 2
        Failure = 3
        B2CContact = 4
        B2BContact = 5
        Product = 6
        Order = 7
    End Enum
    ''' <summary>
    ''' Tag placed on the "With photo" row of the property list. ContextMenuStrip1_Opening compares
    ''' the selected row's tag with this value to choose between Save As and Copy.
    ''' </summary>
    Private Const CONTACT_PHOTO As String = "CONTACT_PHOTO_TAG"

    Private Sub cmdOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Me.Close()
    End Sub

    Private Sub frmDetail_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        LoadMessages()
        LoadTree()
        ' Taken after the tree is built, so the user can enlarge the window but not shrink it
        ' below its designed size.
        Me.MinimumSize = Me.Size
    End Sub

    Private Sub LoadMessages()
        ' The title comes from the message catalog of the Managing program, and the OK caption
        ' comes from the global translator.
        Me.Text = GGlobal.MMessage.FindMessage(GUI.GErrorMessage.EProgram.Managing, EfrmDetail.ETitle)
        Me.cmdOK.Text = GGlobal.GUIGUIGlobal_definst.GU.Translator.GetGlobalMessage(GUI.GDeclaration.EGGUIDglobalMessages.EOK)
    End Sub

    ''' <summary>
    ''' Builds a single "Order" root node. When the order is Nothing, or no partner is found for its
    ''' PartnerKey, the tree stays empty. Under the root the nodes come in this order: the kept
    ''' contact, the attributes group, then each order item with its direct sub-items. Sub-items are
    ''' attached after GetOrderItemNode has already set the parent item's image.
    ''' </summary>
    Private Sub LoadTree()
        Dim partner As GDta.GPartner = Nothing

        ' initialisation
        TreeViewOrder.Nodes.Clear()
        If Not Me.order Is Nothing Then
            partner = GDta.GDataProxy.GetPartner(Me.order.PartnerKey)
        End If
        If Not partner Is Nothing Then
            ' arbre Gestion
            Dim mainNode As New TreeNode("Order")
            ' With the order in the root's Tag, selecting the root shows the order fields.
            mainNode.Tag = order

            'Contact node
            If order.ContactId <> "" Then
                Dim contact As GContact = GContact.GetContact(partner.CompanyCode, New GBString(order.ContactId))
                ' IsContactKept drops contacts that were not found and the partner's anonymous
                ' contact.
                If IsContactKept(contact, partner) Then
                    mainNode.Nodes.Add(GetContactNode(contact))
                End If
            End If

            'Attributes node
            Dim attributesNode As TreeNode = GetAttributesNode(order.Attributes)
            If Not attributesNode Is Nothing Then
                mainNode.Nodes.Add(attributesNode)
            End If

            'OrderItems Node
            For Each orderItem As GDta.GDTAPersist.AbstractOrderItem In order.OrderItems
                Dim orderItemNode As TreeNode = GetOrderItemNode(orderItem, partner)
                mainNode.Nodes.Add(orderItemNode)
                'Sub OrderItem Node
                For Each subOrderItem As GDta.GDTAPersist.AbstractOrderItem In orderItem.OrderItems
                    orderItemNode.Nodes.Add(GetOrderItemNode(subOrderItem, partner))
                Next
            Next

            'Add
            Me.TreeViewOrder.Nodes.Add(mainNode)
            ' Called after all children are attached, so the root keeps None. It would become
            ' NoneWithoutChild only for an order with no contact, no attributes and no items.
            SetImageIndex(mainNode, ObjectImage.None)
            mainNode.Expand()
            ' Setting SelectedNode raises AfterSelect, so the property list shows the order fields
            ' as soon as the form opens.
            Me.TreeViewOrder.SelectedNode = mainNode
        End If
    End Sub

    Private Function GetAttributesNode(ByVal attributes As System.Collections.Generic.List(Of GDta.GDTAPersist.AbstractAttribute)) As TreeNode
        Dim result As TreeNode

        ' An empty list returns Nothing so callers add no group. Otherwise the label carries the
        ' count, e.g. three attributes give "Attributes (3)".
        If attributes.Count > 0 Then
            Dim node As New TreeNode("Attributes (" & attributes.Count & ")")

            For Each attribute As GDta.GDTAPersist.AbstractAttribute In attributes
                node.Nodes.Add(GetAttributeNode(attribute))
            Next
            result = node
        Else
            result = Nothing
        End If
        Return result
    End Function

    ''' <summary>
    ''' The label depends on the contact type, tested in the order B2B, group, B2C. The first match
    ''' sets the text, and a contact of any other type keeps an empty label. For a B2C contact with
    ''' first name "A" and an empty last name, Trim removes the trailing space and gives "B2CContact
    ''' (A)".
    ''' </summary>
    Private Function GetContactNode(ByVal contact As GDta.GContact) As TreeNode
        Dim contactNode As New TreeNode
        If TypeOf contact Is GDta.GB2BContact Then
            With CType(contact, GDta.GB2BContact)
                contactNode.Text = String.Format("B2BContact ({0})", .Name.Value)
            End With
        ElseIf TypeOf contact Is GDta.GGroupContact Then
            'Displaying a custom label for the group contacts
            With CType(contact, GDta.GGroupContact)
                contactNode.Text = String.Format("GroupContact ({0})", .Name.Value)
            End With
        ElseIf TypeOf contact Is GDta.GB2CContact Then
            With CType(contact, GDta.GB2CContact)
                contactNode.Text = String.Format("B2CContact ({0})", Trim(.FirstName.Value & " " & .LastName.Value))
            End With
        End If

        contactNode.Tag = contact
        'GetAllAddresses
        Dim addresses As New GDta.GCollectionGAddress
        ' GetAllAddresses fills the collection and reports success. Address children are added
        ' only when it returns True, and the same applies to GetAllAttributes below.
        If contact.GetAllAddresses(addresses) Then
            For Each address As GDta.GAddress In addresses
                contactNode.Nodes.Add(GetAddressNode(address))
            Next
        End If
        'GetAllAttributes
        Dim attributes As New List(Of GDta.GContactAttribute)
        If contact.GetAllAttributes(attributes) Then
            For Each attribute As GDta.GContactAttribute In attributes
                contactNode.Nodes.Add(GetAttributeNode(attribute))
            Next
        End If
        ' Runs after the children are added. A group contact gets None from GetImageIndex, so it
        ' shows NoneWithoutChild only when it has no addresses and no attributes.
        SetImageIndex(contactNode, GetImageIndex(contact))
        Return contactNode
    End Function

    Private Function GetAddressNode(ByVal address As GDta.GAddress) As TreeNode
        ' The label is the address position, e.g. "Address (2)". With no children, None becomes
        ' NoneWithoutChild.
        Dim adressNode As New TreeNode(String.Format("Address ({0})", address.Position))
        adressNode.Tag = address
        SetImageIndex(adressNode, ObjectImage.None)
        Return adressNode
    End Function

    Private Function GetAttributeNode(ByVal attribute As GDta.GContactAttribute) As TreeNode
        ' Overload for contact attributes: the label uses AKey.Value. Which overload runs is
        ' decided by the argument's declared type.
        Dim attributeNode As New TreeNode(String.Format("Attribute ({0})", attribute.AKey.Value))
        attributeNode.Tag = attribute
        SetImageIndex(attributeNode, ObjectImage.None)
        Return attributeNode
    End Function

    Private Function GetAttributeNode(ByVal attribute As GDta.GDTAPersist.AbstractAttribute) As TreeNode
        ' Overload for order attributes: the label is the runtime class name plus the key, so an
        ' ImageAttribute with key K reads "ImageAttribute (K)".
        Dim attributeNode As New TreeNode(String.Format("{0} ({1})", attribute.GetType.Name, attribute.Key))
        attributeNode.Tag = attribute
        SetImageIndex(attributeNode, ObjectImage.None)
        Return attributeNode
    End Function

    ''' <summary>
    ''' Child nodes are added in the order contact, attributes, then ticket items. The text is set
    ''' by subtype, and a subtype other than TicketOrderItem or OrderItem keeps an empty label. The
    ''' node is expanded so its contents show as soon as its parent is opened.
    ''' </summary>
    Private Function GetOrderItemNode(ByVal abstractOrderItem As GDta.GDTAPersist.AbstractOrderItem, ByVal partner As GDta.GPartner) As TreeNode
        Dim orderItemNode As New TreeNode
        Dim contact As GContact

        ' The contact is looked up with the company code from the order's partner key, not from
        ' the partner object.
        If abstractOrderItem.ContactId <> "" Then
            contact = GContact.GetContact(New GBString(Me.order.PartnerKey.CompanyCode), New GBString(abstractOrderItem.ContactId))
            If IsContactKept(contact, partner) = True Then
                orderItemNode.Nodes.Add(GetContactNode(contact))
            End If
        End If

        'Attributes node
        Dim attributesNode As TreeNode = GetAttributesNode(abstractOrderItem.Attributes)
        If Not attributesNode Is Nothing Then
            orderItemNode.Nodes.Add(attributesNode)
        End If

        If TypeOf (abstractOrderItem) Is GDta.GDTAPersist.TicketOrderItem Then
            Dim ticketOrderItem As GDTAPersist.TicketOrderItem = CType(abstractOrderItem, GDTAPersist.TicketOrderItem)

            With ticketOrderItem
                ' Ticket order items show only the product id, e.g. "TicketOrderItem (P1)". Each
                ' ticket item becomes a child node.
                orderItemNode.Text = String.Format("TicketOrderItem ({0})", .ProductId)
                For Each ticketItem As GDTAPersist.TicketItem In ticketOrderItem.TicketItems
                    orderItemNode.Nodes.Add(GetTicketItemNode(ticketItem, partner))
                Next
            End With

        ElseIf TypeOf (abstractOrderItem) Is GDta.GDTAPersist.OrderItem Then
            Dim orderItem As GDTAPersist.OrderItem = CType(abstractOrderItem, GDTAPersist.OrderItem)

            With orderItem
                ' Plain items show the product id and quantity, e.g. product P1 with quantity 2
                ' gives "OrderItem (P1) x 2".
                orderItemNode.Text = String.Format("OrderItem ({0}) x {1}", .ProductId, .Quantity)
            End With
        End If
        ' The image is set after every child is added. Only OrderItem gets Success or Failure;
        ' other subtypes get None, which becomes NoneWithoutChild when the node has no children.
        SetImageIndex(orderItemNode, GetImageIndex(abstractOrderItem))
        orderItemNode.Tag = abstractOrderItem
        orderItemNode.Expand()
        Return orderItemNode
    End Function

    ''' <summary>
    ''' The base text "TicketItem" is extended with the identification, or with "Without
    ''' identification" when there is none. The contact and attributes children follow the same
    ''' rules as for order items.
    ''' </summary>
    Private Function GetTicketItemNode(ByVal ticketItem As GDta.GDTAPersist.TicketItem, ByVal partner As GDta.GPartner) As TreeNode
        Dim ticketItemNode As New TreeNode("TicketItem")
        Dim contact As GContact

        If ticketItem.ContactId <> "" Then
            contact = GContact.GetContact(New GBString(Me.order.PartnerKey.CompanyCode), New GBString(ticketItem.ContactId))
            If IsContactKept(contact, partner) Then
                ticketItemNode.Nodes.Add(GetContactNode(contact))
            End If
        End If

        'Attributes node
        Dim attributesNode As TreeNode = GetAttributesNode(ticketItem.Attributes)
        If Not attributesNode Is Nothing Then
            ticketItemNode.Nodes.Add(attributesNode)
        End If

        With ticketItemNode
            If Not (ticketItem.Identification Is Nothing) Then
                .Text &= " (" & ticketItem.Identification.ToString & ")"
            Else
                .Text &= " (Without identification)"
            End If
            .Tag = ticketItem
        End With
        ' A ticket item always shows Success or Failure, taken from its SuccessfulFlag.
        SetImageIndex(ticketItemNode, GetImageIndex(ticketItem))
        ticketItemNode.Expand()
        Return ticketItemNode
    End Function

    ''' <summary>
    ''' The same index is written to the normal, state and selected images, so the icon does not
    ''' change on selection. The swap from None to NoneWithoutChild depends on the current child
    ''' count, so callers set the image after attaching children. For example, an address node with
    ''' 0 children and None gets index 1.
    ''' </summary>
    Private Sub SetImageIndex(node As TreeNode, imageIndex As Integer)
        If node.Nodes.Count = 0 And imageIndex = ObjectImage.None Then
            imageIndex = ObjectImage.NoneWithoutChild
        End If
        node.ImageIndex = imageIndex
        node.StateImageIndex = imageIndex
        node.SelectedImageIndex = imageIndex

    End Sub
    ''' <summary>
    ''' B2B contacts map to 5 and B2C contacts to 4. Any other contact type, group contacts
    ''' included, maps to None.
    ''' </summary>
    Private Function GetImageIndex(ByVal contact As GDta.GContact) As Integer
        If TypeOf (contact) Is GDta.GB2BContact Then
            Return ObjectImage.B2BContact
        ElseIf TypeOf (contact) Is GDta.GB2CContact Then
            Return ObjectImage.B2CContact
        Else
            Return ObjectImage.None
        End If
    End Function
    ''' <summary>
    ''' Only OrderItem is judged by SuccessfulFlag. Every other order item subtype, TicketOrderItem
    ''' included, maps to None.
    ''' </summary>
    Private Function GetImageIndex(ByVal abstractOrderItem As GDta.GDTAPersist.AbstractOrderItem) As Integer
        If TypeOf (abstractOrderItem) Is GDta.GDTAPersist.OrderItem Then
            If CType(abstractOrderItem, GDta.GDTAPersist.OrderItem).SuccessfulFlag = True Then
                Return ObjectImage.Success
            Else
                Return ObjectImage.Failure
            End If
        Else
            Return ObjectImage.None
        End If
    End Function
    Private Function GetImageIndex(ByVal ticketItem As GDta.GDTAPersist.TicketItem) As Integer
        If ticketItem.SuccessfulFlag = True Then
            Return ObjectImage.Success
        Else
            Return ObjectImage.Failure
        End If
    End Function


    Private Function IsContactKept(ByVal contact As GDta.GContact, ByVal partner As GDta.GPartner) As Boolean

        ' AndAlso keeps ContactID from being read on a contact that was not found. The partner's
        ' anonymous contact is compared by value and hidden. Callers reach this only after a
        ' partner has been found.
        Return ((Not contact Is Nothing) AndAlso (contact.ContactID.Value <> partner.Anonymous_ContactID.Value))
    End Function
    
#Region "property grid"
    ''' <summary>
    ''' Chargement colonne property ou value
    ''' </summary>
    Private Sub LoadProperties(ByVal obj As Object)
        ' The first branch that matches the runtime type fills the rows and sets title, which
        ' becomes the left column header. An object that matches no branch leaves the list empty
        ' and the header blank.
        Dim title As String = ""

        ' Clearing first makes the list show only the newly selected object.
        ListViewProperties.Items.Clear()

        If TypeOf (obj) Is GDta.GDTAPersist.AbstractAttribute Then
            Dim attribute As GDTAPersist.AbstractAttribute

            title = obj.GetType.Name
            attribute = CType(obj, GDTAPersist.AbstractAttribute)
            With attribute
                AddProperty("Key", .Key.ToString)
                ' GetAttributeValue shows image attributes as a byte count instead of their raw
                ' value.
                AddProperty("Value", GetAttributeValue(attribute))
            End With
        ElseIf TypeOf (obj) Is GDta.GContactAttribute Then
            Dim attribut As GContactAttribute
            title = "Attribute"
            attribut = CType(obj, GContactAttribute)

            With attribut
                AddProperty("Key", .AKey.Value.ToString)
                AddProperty("Value", .StringValue.Value.ToString)
            End With
        ElseIf TypeOf (obj) Is GDta.GAddress Then
            Dim gaddress As GAddress

            title = "Address"
            gaddress = CType(obj, GAddress)
            With gaddress
                AddProperty("Position", .Position.ToString)
                AddProperty("FirstAddress", .FirstAddress.Value.ToString)
                AddProperty("SecondAddress", .SecondAddress.Value.ToString)
                AddProperty("ThirdAddress", .ThirdAddress.Value.ToString)
                AddProperty("FourthAddress", .FourthAddress.Value.ToString)
                AddProperty("Region", .Region.Value.ToString)
                AddProperty("PostalCode", .PostalCode.Value.ToString)
                AddProperty("City", .City.Value.ToString)
                AddProperty("Country", .Country.Value.ToString)
            End With
        ElseIf TypeOf (obj) Is GDta.GDTAPersist.Order Then
            Dim gorder As GDTAPersist.Order

            title = "Order"
            gorder = CType(obj, GDTAPersist.Order)

            'Display additional information on subscription order in OrderFollowUpDetail
            ' Insert of Order generic informations
            With CType(obj, GDTAPersist.Order)
                AddProperty("Id", .Id)
                AddProperty("ConfirmationNumber", .ConfirmationNumber)
                AddProperty("PaymentTransactionCode", .PaymentTransactionCode)
                AddProperty("VoucherNumber", .VoucherNumber)
                AddProperty("DeliveryMode", .DeliveryMode.ToString)
                AddProperty("TicketSellerId", .TicketSellerId)
                AddProperty("TicketSellerName", .TicketSellerName)
                ' GetDateString turns a null date into an empty cell, while InsertDate uses its
                ' own format.
                AddProperty("Date", GetDateString(.Date))
                AddProperty("InsertDate", .InsertDate.DateTimeFormatString)
                AddProperty("CanceledId", .CanceledId)
                ' The accounting date is shown only for integrated orders; otherwise a waiting
                ' text appears.
                If .IsIntegrated Then
                    AddProperty("Accounting date", GetDateString(.AccountingDate))
                Else
                    AddProperty("Accounting date", "Waiting for integration")
                End If
                ' The "In CRM" row appears only when some ticket item, at any depth, is a booking
                ' without identification. Its production status is then asked for by confirmation
                ' number.
                If isCRMOrder(gorder) Then
                    If isOrderProduced(.ConfirmationNumber) Then
                        AddProperty("In CRM", "produced")
                    Else
                        AddProperty("In CRM", "waiting for production")
                    End If

                End If
            End With

        ElseIf TypeOf (obj) Is GDta.GDTAPersist.AbstractOrderItem Then
            Dim abstractOrderItem As GDta.GDTAPersist.AbstractOrderItem
            abstractOrderItem = CType(obj, GDta.GDTAPersist.AbstractOrderItem)

            ' Rows common to every order item come first, then subtype-specific rows. Each id is
            ' followed by its looked-up label, e.g. "P1  (label)", or by nothing when the lookup
            ' fails.
            With CType(obj, GDta.GDTAPersist.AbstractOrderItem)
                AddProperty("Id", .Id)
                AddProperty("ProductId", .ProductId.ToString & GetProductLabel(order, abstractOrderItem))
                AddProperty("PriceCategoryId", .PriceCategoryId.ToString & GetPriceCategoryLabel(order, abstractOrderItem))
                AddProperty("ConsumerCategoryId", .ConsumerCategoryId.ToString & GetConsumerCategoryLabel(order, abstractOrderItem))
                AddProperty("Quantity", .Quantity.ToString)
                AddProperty("TicketPrice", .TicketPrice.ToString & " " & .CurrencyCode.ToString)
                ' Substring(1) drops the first character of the enum member name, so a member
                ' named EX shows as "X".
                AddProperty("OrderType", .OrderType.ToString.Substring(1))
                AddProperty("OperationType", .OperationType.ToString.Substring(1))
            End With

            ' title is set only in these subtype branches. An order item of any other subtype gets
            ' the common rows under a blank header.
            If TypeOf (obj) Is GDta.GDTAPersist.OrderItem Then
                Dim orderItem As GDta.GDTAPersist.OrderItem
                title = "OrderItem"
                orderItem = CType(obj, GDta.GDTAPersist.OrderItem)

                With orderItem
                    AddProperty("CanceledQuantity", .CanceledQuantity.ToString)
                    AddProperty("IsCanceled", .IsCanceled.ToString)
                    AddProperty("ReservationNumber", .ReservationNumber)
                    AddProperty("ErrorCode", .ErrorCode.ToString)
                    AddProperty("ErrorMessage", .ErrorMessage)
                End With
            ElseIf TypeOf (obj) Is GDta.GDTAPersist.TicketOrderItem Then
                Dim ticketOrderItem As GDta.GDTAPersist.TicketOrderItem
                title = "TicketOrderItem"
                ticketOrderItem = CType(obj, GDta.GDTAPersist.TicketOrderItem)

                With ticketOrderItem
                    AddProperty("IsDepotTicket", .IsDepotTicket.ToString)
                    AddProperty("ValidFrom", GetDateString(.ValidFrom))
                End With
            End If
        ElseIf TypeOf (obj) Is GDta.GDTAPersist.TicketItem Then
            Dim ticketItem As GDta.GDTAPersist.TicketItem
            title = "TicketItem"
            ticketItem = CType(obj, GDta.GDTAPersist.TicketItem)

            With ticketItem
                AddProperty("Id", .Id)
                ' GetIdentification returns "Without" for a missing identification. The type row
                ' is added only when one exists, because GetIdentificationType calls GetType on
                ' it.
                AddProperty("Identification", GetIdentification(.Identification))
                If Not (.Identification Is Nothing) Then
                    AddProperty("IdentificationType", GetIdentificationType(.Identification))
                End If
                AddProperty("PermissionSerialNumber", .PermissionSerialNumber)
                AddProperty("ReservationNumber", .ReservationNumber)
                AddProperty("ACReservationNumber", .ACReservationNumber)
                AddProperty("TicketNumber", .TicketNumber.ToString)
                AddProperty("IsCanceled", .IsCanceled.ToString)
                AddProperty("ErrorCode", .ErrorCode.ToString)
                AddProperty("ErrorMessage", .ErrorMessage)
            End With
        ElseIf TypeOf (obj) Is GDta.GContact Then
            With CType(obj, GDta.GContact)
                ' Every contact gets its Id first, then its type-specific rows, and finally the
                ' shared contact rows at the end of this branch.
                AddProperty("Id", .ContactID.Value)
            End With

            If TypeOf (obj) Is GDta.GB2BContact Then
                Dim b2bContact As GDta.GB2BContact
                title = "B2BContact"
                b2bContact = CType(obj, GDta.GB2BContact)

                With b2bContact
                    AddProperty("Name", .Name.Value)
                    AddProperty("AdditionalName", .AdditionalName.Value)
                    AddProperty("Description", .Description.Value)
                    AddProperty("Iban", .Iban.Value)
                    AddProperty("UID", .Unique_Id.Value)
                    ' The contract customer code is followed by the customer name when it can be
                    ' looked up.
                    AddProperty("ContractCustomer", .ContractCustomer_Code.Value & GetContractCustomerLabel(b2bContact))
                End With
                'Displaying a custom label for the group contacts
            ElseIf TypeOf (obj) Is GDta.GGroupContact Then
                Dim groupContact As GDta.GGroupContact
                title = "GroupContact"
                groupContact = CType(obj, GDta.GGroupContact)

                With groupContact
                    AddProperty("Name", .Name.Value)
                    AddProperty("Description", .Description.Value)
                End With

            ElseIf TypeOf (obj) Is GDta.GB2CContact Then
                Dim b2cContact As GDta.GB2CContact
                title = "B2CContact"
                b2cContact = CType(obj, GDta.GB2CContact)

                With b2cContact
                    AddProperty("Title", .Title.Value)
                    AddProperty("FirstName", .FirstName.Value)
                    AddProperty("MiddleName", .MiddleName.Value)
                    AddProperty("LastName", .LastName.Value)
                    AddProperty("AdditionalFirstName", .AdditionalFirstName.Value)
                    AddProperty("AdditionalLastName", .AdditionalLastName.Value)
                    AddProperty("Gender", .Gender.ToString)
                    AddProperty("BirthDate", GetDateString(.BirthDate.Value))
                    AddProperty("Nationality", .Nationality.ToString)
                    AddProperty("AcceptsMailing", .AcceptsMailing.Value.ToString)
                    ' The third argument tags this row, which lets the context menu offer Save As
                    ' for the photo. The value reads "Null" or "Image (n bytes)".
                    AddProperty("With photo", GetImageString(.Photo), CONTACT_PHOTO)
                    AddProperty("Client", .ClientCode.ToString)
                End With
            End If
            With CType(obj, GDta.GContact)
                AddProperty("Phone", .Phone.Value)
                AddProperty("MobilePhone", .MobilePhone.Value)
                AddProperty("Fax", .Fax.Value)
                AddProperty("EMail", .EMail.Value)
                AddProperty("Website", .Website.Value)
                AddProperty("Salutation", .Salutation.Value)
                AddProperty("Abbreviation", .Abbreviation.Value)
                AddProperty("DTAContactID", .DTAContactID.Value)
            End With
        End If

        ListViewProperties.Columns.Item(0).Text = title                             'Title of left column
        ListViewProperties.Columns.Item(1).Text = ""                                'Title of right column
    End Sub

    ''' <summary>
    ''' An order counts as CRM when any ticket item, at any depth, is a booking without
    ''' identification.
    ''' </summary>
    Private Function isCRMOrder(ByVal order As GDTAPersist.Order) As Boolean
        Return isAnyBookingWithoutIdentification(order.OrderItems)
    End Function

    ''' <summary>
    ''' Checks the ticket items of each TicketOrderItem, then recurses into an item's sub-items only
    ''' while no match has been found, and stops at the first match. For example, a top item without
    ''' a match whose sub-item holds one gets True from the recursion, and the loop exits.
    ''' </summary>
    Private Function isAnyBookingWithoutIdentification(ByVal orderItems As List(Of GDTAPersist.AbstractOrderItem)) As Boolean
        Dim bResult As Boolean = False

        For Each aoi As GDTAPersist.AbstractOrderItem In orderItems
            If TypeOf (aoi) Is GDTAPersist.TicketOrderItem Then
                With CType(aoi, GDTAPersist.TicketOrderItem)
                    For Each ti As GDTAPersist.TicketItem In .TicketItems
                        If ti.IsBookingWithoutIdentification Then
                            bResult = True
                        End If
                    Next
                End With
            End If
            If aoi.OrderItems IsNot Nothing AndAlso aoi.OrderItems.Count > 0 And bResult = False Then
                bResult = isAnyBookingWithoutIdentification(aoi.OrderItems)
            End If
            If bResult = True Then
                Exit For
            End If
        Next
        Return bResult
    End Function

    Private Function isOrderProduced(ByVal reference As String) As Boolean
        ' Uses the company code of the current UI, not the company code of the order's partner.
        Return GGDtaSale.IsOrderProduced(GGlobal.UI.Company.Code.Value, reference)
    End Function

    ''' <summary>
    ''' Follows the chain published ticket, then ticket, then label. In Monitoring running mode no
    ''' lookup is made, and any missing link returns an empty string. A found label comes back with
    ''' two leading spaces, "  (label)", so it can be appended directly after the id.
    ''' </summary>
    Private Function GetProductLabel(ByVal order As GDTAPersist.Order, ByVal oi As GDTAPersist.AbstractOrderItem) As String
        Dim publishedTicket As GDta.GPublishedTicket = Nothing
        Dim ticket As GData.GTicket

        If GGlobal.UI.RunningMode <> GGUIDTA.RunningModeEnum.Monitoring Then
            publishedTicket = GDta.GDataProxy.GetPublishedTicket(order.PartnerKey, order.ContractKey, oi.ProductId, oi.ConsumerCategoryId, oi.PriceCategoryId)
        End If

        If Not (publishedTicket Is Nothing) Then
            ticket = GData.GDataProxy.GetTicket(publishedTicket.TicketCompanyCode, publishedTicket.TicketCode, publishedTicket.TicketMinUnit)
            If Not (ticket Is Nothing) Then
                Return String.Format("  ({0})", ticket.Label.Value)
            End If
        End If
        Return String.Empty
    End Function

    Private Function GetPriceCategoryLabel(ByVal order As GDTAPersist.Order, ByVal oi As GDTAPersist.AbstractOrderItem) As String
        Dim publishedTicket As GDta.GPublishedTicket
        Dim ticket As GData.GTicket
        Dim priceGroup As GData.GPriceGroup

        If GGlobal.UI.RunningMode <> GGUIDTA.RunningModeEnum.Monitoring Then
            publishedTicket = GDta.GDataProxy.GetPublishedTicket(order.PartnerKey, order.ContractKey, oi.ProductId, oi.ConsumerCategoryId, oi.PriceCategoryId)

            If Not (publishedTicket Is Nothing) Then
                ticket = GData.GDataProxy.GetTicket(publishedTicket.TicketCompanyCode, publishedTicket.TicketCode, publishedTicket.TicketMinUnit)
                If Not (ticket Is Nothing) Then
                    ' The price group key comes from the published ticket, but the ticket must
                    ' still exist for the label to be returned.
                    priceGroup = GData.GDataProxy.GetPriceGroup(publishedTicket.PriceGroupCompanyCode, publishedTicket.PriceGroupCode)
                    If Not (priceGroup Is Nothing) Then
                        Return String.Format("  ({0})", priceGroup.Label.Value)
                    End If
                End If
            End If
        End If

        Return ""
    End Function

    Private Function GetConsumerCategoryLabel(ByVal order As GDTAPersist.Order, ByVal oi As GDTAPersist.AbstractOrderItem) As String
        Dim publishedTicket As GDta.GPublishedTicket
        Dim ticket As GData.GTicket
        Dim customerType As GData.GCustomerType

        If GGlobal.UI.RunningMode <> GGUIDTA.RunningModeEnum.Monitoring Then
            publishedTicket = GDta.GDataProxy.GetPublishedTicket(order.PartnerKey, order.ContractKey, oi.ProductId, oi.ConsumerCategoryId, oi.PriceCategoryId)

            If Not (publishedTicket Is Nothing) Then
                ticket = GData.GDataProxy.GetTicket(publishedTicket.TicketCompanyCode, publishedTicket.TicketCode, publishedTicket.TicketMinUnit)
                If Not (ticket Is Nothing) Then
                    ' The customer type key comes from the ticket itself, not from the published
                    ' ticket.
                    customerType = GData.GDataProxy.GetCustomerType(ticket.CustomerType_CompanyCode, ticket.CustomerType_Code)
                    If Not (customerType Is Nothing) Then
                        Return String.Format("  ({0})", customerType.Label.Value)
                    End If
                End If
            End If
        End If

        Return ""
    End Function

    ''' <summary>
    ''' Returns the contract customer name as "  (name)". In Monitoring mode, or when no contract
    ''' customer is found, it returns an empty string.
    ''' </summary>
    Private Function GetContractCustomerLabel(ByVal contact As GB2BContact) As String
        Dim contractCustomer As GData.GContractCustomer

        If GGlobal.UI.RunningMode <> GGUIDTA.RunningModeEnum.Monitoring Then
            contractCustomer = GData.GDataProxy.GetContractCustomer(contact.ContractCustomer_CompanyCode, contact.ContractCustomer_Code)
            If Not (contractCustomer Is Nothing) Then
                Return String.Format("  ({0})", contractCustomer.Name.Value)
            End If
        End If

        Return ""
    End Function

    Private Function GetIdentification(ByVal identification As GDta.GDTAPersist.AbstractIdentification) As String
        If Not (identification Is Nothing) Then
            Return identification.ToString
        Else
            Return "Without"
        End If
    End Function

    ''' <summary>
    ''' Barcode identifications add their symbology, e.g. "BarcodeIdentification (S)". All other
    ''' types show only their class name. The identification must not be Nothing.
    ''' </summary>
    Private Function GetIdentificationType(ByVal identification As GDta.GDTAPersist.AbstractIdentification) As String
        If TypeOf (identification) Is GDTAPersist.BarcodeIdentification Then
            Dim barcodeIdentification As GDTAPersist.BarcodeIdentification = CType(identification, GDTAPersist.BarcodeIdentification)
            Return String.Format("{0} ({1})", identification.GetType.Name, barcodeIdentification.Symbology)
        Else
            Return identification.GetType.Name
        End If
    End Function

    ''' <summary>
    ''' Reports the photo size instead of its content, e.g. a 2048-byte array gives "Image (2048
    ''' bytes)", and Nothing gives "Null".
    ''' </summary>
    Private Function GetImageString(ByVal image As Byte()) As String
        If image Is Nothing Then
            Return "Null"
        Else
            Return String.Format("Image ({0} bytes)", image.Length)
        End If
    End Function

    ''' <summary>
    ''' GBDate decides whether the date counts as null. A null date shows as an empty string instead
    ''' of a formatted value.
    ''' </summary>
    Private Function GetDateString(ByVal d As Date) As String
        Dim dd As New GBDate(d)

        If dd.DateIsNull Then
            Return ""
        Else
            Return dd.DateFormatString
        End If
    End Function

    Private Function GetAttributeValue(ByVal attribute As GDTAPersist.AbstractAttribute) As String
        ' The exact runtime type is compared, so only ImageAttribute itself is shown as a byte
        ' count. Every other attribute uses its ToString.
        If attribute.GetType Is GetType(GDTAPersist.ImageAttribute) Then
            Return GetImageString(CType(attribute, GDTAPersist.ImageAttribute).Value)
        Else
            Return attribute.ToString
        End If
    End Function

#End Region

    ''' <summary>
    ''' Expands nodes recursively but skips contact nodes, so a contact's addresses and attributes
    ''' keep their current expanded state.
    ''' </summary>
    Private Sub ExpandAll(ByVal nodes As TreeNodeCollection)
        For Each treeNode As TreeNode In nodes
            If Not TypeOf treeNode.Tag Is GDta.GContact Then
                treeNode.Expand()
                ExpandAll(treeNode.Nodes)
            End If
        Next
    End Sub
    Private Sub AddProperty(ByVal Name As String, ByVal Value As String, ByVal tag As Object)
        ListViewProperties.Items.Add(GetItem(Name, Value, tag))
    End Sub
    Private Sub AddProperty(ByVal Name As String, ByVal Value As String)
        ListViewProperties.Items.Add(GetItem(Name, Value, Nothing))
    End Sub
    ''' <summary>
    ''' Builds one row with the name in the first column and the value as the second column. The tag
    ''' is used only to mark the photo row.
    ''' </summary>
    Private Function GetItem(ByVal Name As String, ByVal Value As String, ByVal tag As Object) As ListViewItem
        Dim item As New ListViewItem(Name)
        item.Tag = tag
        item.SubItems.Add(Value)
        Return item
    End Function
    Private Sub TreeViewOrder_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeViewOrder.AfterSelect
        ' The selected node's Tag alone decides what the list shows.
        LoadProperties(Me.TreeViewOrder.SelectedNode.Tag)
    End Sub

    Private Sub ListViewProperties_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListViewProperties.SizeChanged
        ' Keeps the value column filling the remaining width, with a 5-pixel margin, whenever the
        ' list is resized.
        ListViewProperties.Columns(1).Width = ListViewProperties.Width - ListViewProperties.Columns(0).Width - 5
    End Sub

    Private Sub CopyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CopyToolStripMenuItem.Click
        ' ContextMenuStrip1_Opening cancels the menu when no row is selected, so a first selected
        ' item exists here. The True argument keeps the copied text on the clipboard after the
        ' application exits.
        System.Windows.Forms.Clipboard.SetDataObject(Me.ListViewProperties.SelectedItems(0).SubItems(1).Text, True)
    End Sub

    ''' <summary>
    ''' This menu entry is shown only for the photo row, which LoadProperties builds only for B2C
    ''' contacts, so the selected node's Tag is cast to GB2CContact. The photo bytes are turned into
    ''' a bitmap and saved as JPEG. Errors during conversion or saving go through GErrorMessage,
    ''' while the outer handler reports other failures in a message box.
    ''' </summary>
    Private Sub SaveAsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SaveAsToolStripMenuItem.Click
        Try
            Dim dlog As New SaveFileDialog()
            dlog.DefaultExt = "xml"
            dlog.FileName = ""
            dlog.Filter = "JPEG (*.jpg;*.jpeg)|*.jpg;*.jpeg"

            If dlog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Try
                    Dim b2cContact As GDta.GB2CContact = CType(TreeViewOrder.SelectedNode.Tag, GDta.GB2CContact)
                    Dim file As String = dlog.FileName
                    Dim bm As Bitmap

                    bm = GBasicCS.Tool.BitmapFromByteArray(b2cContact.Photo)
                    bm.Save(file, ImageFormat.Jpeg)
                Catch exc As Exception
                    Dim err As New GError
                    err.InitWithString("Saving photo failed", GBasic.GDeclaration.EErrorLevel.EError,
                                       "frmOrderFollowDeatil", "SaveAsToolStripMenuItem.Click", "",
                                        exc.ToString, 0, "")
                    GUI.GErrorMessage.Display(err, True, "", "", Nothing)

                End Try
            End If

        Catch exc As Exception
            MsgBox(exc.ToString(), MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Cancels the menu when no row is selected. The TypeOf test comes before the cast, so rows
    ''' whose tag is Nothing simply count as non-image rows. The photo row shows only Save As, and
    ''' every other row shows only Copy.
    ''' </summary>
    Private Sub ContextMenuStrip1_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening
        If ListViewProperties.SelectedItems.Count = 0 Then
            e.Cancel = True
            Exit Sub
        End If
        Dim item As ListViewItem = ListViewProperties.SelectedItems(0)
        Dim isImage As Boolean = TypeOf (item.Tag) Is String AndAlso CType(item.Tag, String) = CONTACT_PHOTO

        SaveAsToolStripMenuItem.Visible = isImage
        CopyToolStripMenuItem.Visible = Not (isImage)
    End Sub
End Class
