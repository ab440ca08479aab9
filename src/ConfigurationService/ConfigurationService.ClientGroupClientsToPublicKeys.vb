' Calls a remote SOAP configuration service for client groups, points of sale, messages,
' notifications and public-key lists, and defines the authentication header that goes with each
' request. Each operation has three parts that work together. A blocking method passes its
' arguments to Invoke in declaration order and casts the first result. Two Async overloads cache a
' completion delegate and start InvokeAsync. A private callback wraps the outcome in an event-args
' object and raises the operation's Completed event. The userState passed to an Async call comes
' back in that event, and CancelAsync uses it to pick the pending call to cancel.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ConfigurationService

    Partial Public Class ConfigurationService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        ''' <summary>
        ''' Completion callback for the asynchronous GetClientGroupTypes call; InvokeAsync hands it
        ''' the outcome as a plain Object, which is why the cast below is needed.
        ''' </summary>
        Private Sub OnGetClientGroupTypesOperationCompleted(ByVal arg As Object)
            ' GetClientGroupTypesCompletedEvent is the delegate behind the
            ' GetClientGroupTypesCompleted event; when no handler is attached it is Nothing, and
            ' the finished call's result or error is silently discarded.
            If (Not (Me.GetClientGroupTypesCompletedEvent) Is Nothing) Then
                ' The Object argument is always an InvokeCompletedEventArgs here, because this
                ' method is only handed to InvokeAsync as the completion callback.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed through unchanged, so a
                ' handler can tell a fault or a cancellation apart from a normal result and match
                ' it to its request.
                RaiseEvent GetClientGroupTypesCompleted(Me, New GetClientGroupTypesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The member named AuthenticationHeaderValue is written as a SOAP header on this request.
        ''' With the Wrapped, Literal style both arguments become children of one
        ''' SetAssignedClientsOfClientGroupRequest element. The XmlElement attribute on ClientId
        ''' writes each array item as its own ClientId element, with no enclosing list element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.torvozo.com/dta/management/v7/configurationmsg/SetAssignedClientsOfClientGroup", RequestElementName:="SetAssignedClientsOfClientGroupRequest", RequestNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", ResponseNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetAssignedClientsOfClientGroup(ByVal ClientGroupId As String, <System.Xml.Serialization.XmlElementAttribute("ClientId")> ByVal ClientId() As String) As <System.Xml.Serialization.XmlElementAttribute("Result")> Boolean
            ' Invoke serializes the array in order, so it must match the parameter order declared
            ' above. It blocks until the reply arrives and throws a SoapException when the service
            ' returns a fault. For example, group "G1" with clients {"A","B"} sends G1 followed by
            ' two ClientId elements.
            Dim results() As Object = Me.Invoke("SetAssignedClientsOfClientGroup", New Object() {ClientGroupId, ClientId})
            ' The Result element is the first and only item in the returned array; if it is
            ' Nothing, CType gives False rather than throwing.
            Return CType(results(0), Boolean)
        End Function

        ''' <summary>
        ''' Passes Nothing as userState, so the completion event of this call carries no state to
        ''' tell it apart from other stateless calls to the same operation.
        ''' </summary>
        Public Overloads Sub SetAssignedClientsOfClientGroupAsync(ByVal ClientGroupId As String, ByVal ClientId() As String)
            Me.SetAssignedClientsOfClientGroupAsync(ClientGroupId, ClientId, Nothing)
        End Sub

        ''' <summary>
        ''' The completion delegate is created on the first call only and cached in the field, so
        ''' later calls reuse the same delegate instance.
        ''' </summary>
        Public Overloads Sub SetAssignedClientsOfClientGroupAsync(ByVal ClientGroupId As String, ByVal ClientId() As String, ByVal userState As Object)
            If (Me.SetAssignedClientsOfClientGroupOperationCompleted Is Nothing) Then
                Me.SetAssignedClientsOfClientGroupOperationCompleted = AddressOf Me.OnSetAssignedClientsOfClientGroupOperationCompleted
            End If
            ' Returns at once; when the call ends, the callback cached above runs and userState
            ' comes back in the event args, so a caller with several outstanding calls can pair
            ' each completion with its request.
            Me.InvokeAsync("SetAssignedClientsOfClientGroup", New Object() {ClientGroupId, ClientId}, Me.SetAssignedClientsOfClientGroupOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Raises SetAssignedClientsOfClientGroupCompleted only when a handler is attached;
        ''' otherwise the outcome is dropped.
        ''' </summary>
        Private Sub OnSetAssignedClientsOfClientGroupOperationCompleted(ByVal arg As Object)
            If (Not (Me.SetAssignedClientsOfClientGroupCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' On success, Results(0) holds the Boolean read from the Result element.
                RaiseEvent SetAssignedClientsOfClientGroupCompleted(Me, New SetAssignedClientsOfClientGroupCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Sends a single group id inside a GetAssignedClientsOfClientGroupRequest element; the
        ''' response's repeated Clients elements are gathered into one Client array.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.torvozo.com/dta/management/v7/configurationmsg/GetAssignedClientsOfClientGroup", RequestElementName:="GetAssignedClientsOfClientGroupRequest", RequestNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", ResponseNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAssignedClientsOfClientGroup(ByVal ClientGroupId As String) As <System.Xml.Serialization.XmlElementAttribute("Clients")> Client()
            ' The id is the only argument, so the object array has one item.
            Dim results() As Object = Me.Invoke("GetAssignedClientsOfClientGroup", New Object() {ClientGroupId})
            ' If results(0) is Nothing, the cast returns Nothing rather than an empty array, so
            ' callers should check before iterating.
            Return CType(results(0), Client())
        End Function

        Public Overloads Sub GetAssignedClientsOfClientGroupAsync(ByVal ClientGroupId As String)
            ' Overload without state; forwards Nothing as userState.
            Me.GetAssignedClientsOfClientGroupAsync(ClientGroupId, Nothing)
        End Sub

        Public Overloads Sub GetAssignedClientsOfClientGroupAsync(ByVal ClientGroupId As String, ByVal userState As Object)
            ' Lazily binds the completion callback once per proxy instance, as in the other Async
            ' methods.
            If (Me.GetAssignedClientsOfClientGroupOperationCompleted Is Nothing) Then
                Me.GetAssignedClientsOfClientGroupOperationCompleted = AddressOf Me.OnGetAssignedClientsOfClientGroupOperationCompleted
            End If
            ' The result reaches OnGetAssignedClientsOfClientGroupOperationCompleted when the call
            ' ends, along with the userState given here.
            Me.InvokeAsync("GetAssignedClientsOfClientGroup", New Object() {ClientGroupId}, Me.GetAssignedClientsOfClientGroupOperationCompleted, userState)
        End Sub

        Private Sub OnGetAssignedClientsOfClientGroupOperationCompleted(ByVal arg As Object)
            ' Without a subscribed handler the retrieved clients are discarded.
            If (Not (Me.GetAssignedClientsOfClientGroupCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAssignedClientsOfClientGroupCompleted(Me, New GetAssignedClientsOfClientGroupCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The SOAP action string is split over two source lines and joined with &amp;; the joined
        ''' text must stay exactly as the service expects. SharingType is serialized by its enum
        ''' member name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.torvozo.com/dta/management/v7/configurationmsg/CreateDataSharingForClient" & _
            "Group", RequestElementName:="CreateDataSharingForClientGroupRequest", RequestNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", ResponseNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateDataSharingForClientGroup(ByVal ClientGroupId As String, ByVal SharingType As SalesChannelSharingTypeEnum) As <System.Xml.Serialization.XmlElementAttribute("Result")> Boolean
            ' Arguments go out in the order group id, then sharing type; reordering them would
            ' send each value under the wrong element.
            Dim results() As Object = Me.Invoke("CreateDataSharingForClientGroup", New Object() {ClientGroupId, SharingType})
            Return CType(results(0), Boolean)
        End Function

        Public Overloads Sub CreateDataSharingForClientGroupAsync(ByVal ClientGroupId As String, ByVal SharingType As SalesChannelSharingTypeEnum)
            ' Forwards Nothing as userState.
            Me.CreateDataSharingForClientGroupAsync(ClientGroupId, SharingType, Nothing)
        End Sub

        Public Overloads Sub CreateDataSharingForClientGroupAsync(ByVal ClientGroupId As String, ByVal SharingType As SalesChannelSharingTypeEnum, ByVal userState As Object)
            ' Same one-time delegate caching as the other Async overloads.
            If (Me.CreateDataSharingForClientGroupOperationCompleted Is Nothing) Then
                Me.CreateDataSharingForClientGroupOperationCompleted = AddressOf Me.OnCreateDataSharingForClientGroupOperationCompleted
            End If
            ' Starts the call without blocking; the outcome arrives through
            ' OnCreateDataSharingForClientGroupOperationCompleted.
            Me.InvokeAsync("CreateDataSharingForClientGroup", New Object() {ClientGroupId, SharingType}, Me.CreateDataSharingForClientGroupOperationCompleted, userState)
        End Sub

        Private Sub OnCreateDataSharingForClientGroupOperationCompleted(ByVal arg As Object)
            ' Raises the event only when a handler is attached.
            If (Not (Me.CreateDataSharingForClientGroupCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CreateDataSharingForClientGroupCompleted(Me, New CreateDataSharingForClientGroupCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Sends the whole PointOfSale object as one element and reads back the Id element as a
        ''' string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.torvozo.com/dta/management/v7/configurationmsg/SavePointOfSale", RequestElementName:="SavePointOfSaleRequest", RequestNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", ResponseNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SavePointOfSale(ByVal PointOfSale As PointOfSale) As <System.Xml.Serialization.XmlElementAttribute("Id")> String
            ' The object is serialized at call time, so changes made to it after this call returns
            ' do not reach the service.
            Dim results() As Object = Me.Invoke("SavePointOfSale", New Object() {PointOfSale})
            ' A missing Id comes back as Nothing, because CType of Nothing to String gives
            ' Nothing.
            Return CType(results(0), String)
        End Function

        Public Overloads Sub SavePointOfSaleAsync(ByVal PointOfSale As PointOfSale)
            Me.SavePointOfSaleAsync(PointOfSale, Nothing)
        End Sub

        Public Overloads Sub SavePointOfSaleAsync(ByVal PointOfSale As PointOfSale, ByVal userState As Object)
            ' The delegate is cached on first use, so later calls skip the AddressOf.
            If (Me.SavePointOfSaleOperationCompleted Is Nothing) Then
                Me.SavePointOfSaleOperationCompleted = AddressOf Me.OnSavePointOfSaleOperationCompleted
            End If
            ' The PointOfSale is serialized when the request is sent, and the Id string arrives
            ' later in SavePointOfSaleCompleted.
            Me.InvokeAsync("SavePointOfSale", New Object() {PointOfSale}, Me.SavePointOfSaleOperationCompleted, userState)
        End Sub

        Private Sub OnSavePointOfSaleOperationCompleted(ByVal arg As Object)
            ' The saved Id is lost if nothing is subscribed to SavePointOfSaleCompleted.
            If (Not (Me.SavePointOfSaleCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SavePointOfSaleCompleted(Me, New SavePointOfSaleCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Fetches one point of sale by id; the response element PointOfSale is deserialized into a
        ''' PointOfSale instance.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.torvozo.com/dta/management/v7/configurationmsg/GetPointOfSale", RequestElementName:="GetPointOfSaleRequest", RequestNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", ResponseNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPointOfSale(ByVal Id As String) As <System.Xml.Serialization.XmlElementAttribute("PointOfSale")> PointOfSale
            Dim results() As Object = Me.Invoke("GetPointOfSale", New Object() {Id})
            ' The result is Nothing when results(0) is Nothing, so callers should test it before
            ' use.
            Return CType(results(0), PointOfSale)
        End Function

        Public Overloads Sub GetPointOfSaleAsync(ByVal Id As String)
            Me.GetPointOfSaleAsync(Id, Nothing)
        End Sub

        Public Overloads Sub GetPointOfSaleAsync(ByVal Id As String, ByVal userState As Object)
            If (Me.GetPointOfSaleOperationCompleted Is Nothing) Then
                ' Lazily binds the callback, as in the other Async overloads.
                Me.GetPointOfSaleOperationCompleted = AddressOf Me.OnGetPointOfSaleOperationCompleted
            End If
            ' The id travels as the single child of GetPointOfSaleRequest.
            Me.InvokeAsync("GetPointOfSale", New Object() {Id}, Me.GetPointOfSaleOperationCompleted, userState)
        End Sub

        Private Sub OnGetPointOfSaleOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetPointOfSaleCompletedEvent) Is Nothing) Then
                ' Forwards the deserialized point of sale, or the error, to
                ' GetPointOfSaleCompleted handlers.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetPointOfSaleCompleted(Me, New GetPointOfSaleCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The action string is split over two lines and must rejoin to the exact action text. One
        ''' search-criteria object is sent, and the repeated PointOfSales elements come back as an
        ''' array.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.torvozo.com/dta/management/v7/configurationmsg/GetPointOfSalesOfSalesChanne" & _
            "l", RequestElementName:="GetPointOfSalesOfSalesChannelRequest", RequestNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", ResponseNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPointOfSalesOfSalesChannel(ByVal SearchCriteria As PointOfSaleSearchCriteria) As <System.Xml.Serialization.XmlElementAttribute("PointOfSales")> PointOfSale()
            ' The criteria object is the only argument; its serialized form sets which points of
            ' sale the service returns.
            Dim results() As Object = Me.Invoke("GetPointOfSalesOfSalesChannel", New Object() {SearchCriteria})
            ' When results(0) is Nothing the cast yields Nothing rather than an empty array.
            Return CType(results(0), PointOfSale())
        End Function

        Public Overloads Sub GetPointOfSalesOfSalesChannelAsync(ByVal SearchCriteria As PointOfSaleSearchCriteria)
            Me.GetPointOfSalesOfSalesChannelAsync(SearchCriteria, Nothing)
        End Sub

        Public Overloads Sub GetPointOfSalesOfSalesChannelAsync(ByVal SearchCriteria As PointOfSaleSearchCriteria, ByVal userState As Object)
            ' Same lazy delegate binding as elsewhere.
            If (Me.GetPointOfSalesOfSalesChannelOperationCompleted Is Nothing) Then
                Me.GetPointOfSalesOfSalesChannelOperationCompleted = AddressOf Me.OnGetPointOfSalesOfSalesChannelOperationCompleted
            End If
            ' The array of points of sale reaches GetPointOfSalesOfSalesChannelCompleted handlers
            ' when the call ends.
            Me.InvokeAsync("GetPointOfSalesOfSalesChannel", New Object() {SearchCriteria}, Me.GetPointOfSalesOfSalesChannelOperationCompleted, userState)
        End Sub

        Private Sub OnGetPointOfSalesOfSalesChannelOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetPointOfSalesOfSalesChannelCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetPointOfSalesOfSalesChannelCompleted(Me, New GetPointOfSalesOfSalesChannelCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Deletes by id and reads back the Boolean Result element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.torvozo.com/dta/management/v7/configurationmsg/DeletePointOfSale", RequestElementName:="DeletePointOfSaleRequest", RequestNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", ResponseNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeletePointOfSale(ByVal Id As String) As <System.Xml.Serialization.XmlElementAttribute("Result")> Boolean
            Dim results() As Object = Me.Invoke("DeletePointOfSale", New Object() {Id})
            ' A Nothing result converts to False.
            Return CType(results(0), Boolean)
        End Function

        Public Overloads Sub DeletePointOfSaleAsync(ByVal Id As String)
            Me.DeletePointOfSaleAsync(Id, Nothing)
        End Sub

        Public Overloads Sub DeletePointOfSaleAsync(ByVal Id As String, ByVal userState As Object)
            ' The callback delegate is created once per instance.
            If (Me.DeletePointOfSaleOperationCompleted Is Nothing) Then
                Me.DeletePointOfSaleOperationCompleted = AddressOf Me.OnDeletePointOfSaleOperationCompleted
            End If
            ' The Boolean outcome reaches DeletePointOfSaleCompleted asynchronously, along with
            ' the given userState.
            Me.InvokeAsync("DeletePointOfSale", New Object() {Id}, Me.DeletePointOfSaleOperationCompleted, userState)
        End Sub

        Private Sub OnDeletePointOfSaleOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeletePointOfSaleCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeletePointOfSaleCompleted(Me, New DeletePointOfSaleCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' The SOAP action here sits under the notification message path, while the request and
        ''' response elements stay in the configuration message namespace; the two are set
        ''' independently, so changing one does not change the other.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.torvozo.com/dta/management/v7/notificationmsg/SaveMessage", RequestElementName:="SaveMessageRequest", RequestNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", ResponseNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveMessage(ByVal Notification As Notification) As <System.Xml.Serialization.XmlElementAttribute("Id")> String
            ' The Notification object is serialized as the only child of SaveMessageRequest, and
            ' the Id element comes back as a string.
            Dim results() As Object = Me.Invoke("SaveMessage", New Object() {Notification})
            Return CType(results(0), String)
        End Function

        Public Overloads Sub SaveMessageAsync(ByVal Notification As Notification)
            Me.SaveMessageAsync(Notification, Nothing)
        End Sub

        Public Overloads Sub SaveMessageAsync(ByVal Notification As Notification, ByVal userState As Object)
            If (Me.SaveMessageOperationCompleted Is Nothing) Then
                Me.SaveMessageOperationCompleted = AddressOf Me.OnSaveMessageOperationCompleted
            End If
            ' The returned Id reaches SaveMessageCompleted handlers.
            Me.InvokeAsync("SaveMessage", New Object() {Notification}, Me.SaveMessageOperationCompleted, userState)
        End Sub

        Private Sub OnSaveMessageOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveMessageCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveMessageCompleted(Me, New SaveMessageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Uses the same split between a notification action and a configuration namespace; one
        ''' criteria object goes out and the repeated Notifications elements come back as an array.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.torvozo.com/dta/management/v7/notificationmsg/GetMessages", RequestElementName:="GetMessagesRequest", RequestNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", ResponseNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMessages(ByVal SearchCriteria As NotificationSearchCriteria) As <System.Xml.Serialization.XmlElementAttribute("Notifications")> Notification()
            Dim results() As Object = Me.Invoke("GetMessages", New Object() {SearchCriteria})
            ' If results(0) is Nothing the cast yields Nothing, not an empty array.
            Return CType(results(0), Notification())
        End Function

        Public Overloads Sub GetMessagesAsync(ByVal SearchCriteria As NotificationSearchCriteria)
            Me.GetMessagesAsync(SearchCriteria, Nothing)
        End Sub

        Public Overloads Sub GetMessagesAsync(ByVal SearchCriteria As NotificationSearchCriteria, ByVal userState As Object)
            If (Me.GetMessagesOperationCompleted Is Nothing) Then
                Me.GetMessagesOperationCompleted = AddressOf Me.OnGetMessagesOperationCompleted
            End If
            ' The notifications array arrives through OnGetMessagesOperationCompleted.
            Me.InvokeAsync("GetMessages", New Object() {SearchCriteria}, Me.GetMessagesOperationCompleted, userState)
        End Sub

        Private Sub OnGetMessagesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMessagesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMessagesCompleted(Me, New GetMessagesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Each item of Id becomes its own Id element; an empty array sends a request element with
        ''' no Id children.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.torvozo.com/dta/management/v7/notificationmsg/DeleteMessages", RequestElementName:="DeleteMessagesRequest", RequestNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", ResponseNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteMessages(<System.Xml.Serialization.XmlElementAttribute("Id")> ByVal Id() As String) As <System.Xml.Serialization.XmlElementAttribute("Result")> Boolean
            ' The whole array is passed as one argument, so it is wrapped in a one-item object
            ' array.
            Dim results() As Object = Me.Invoke("DeleteMessages", New Object() {Id})
            Return CType(results(0), Boolean)
        End Function

        Public Overloads Sub DeleteMessagesAsync(ByVal Id() As String)
            Me.DeleteMessagesAsync(Id, Nothing)
        End Sub

        Public Overloads Sub DeleteMessagesAsync(ByVal Id() As String, ByVal userState As Object)
            If (Me.DeleteMessagesOperationCompleted Is Nothing) Then
                Me.DeleteMessagesOperationCompleted = AddressOf Me.OnDeleteMessagesOperationCompleted
            End If
            ' The Boolean outcome arrives later in DeleteMessagesCompleted.
            Me.InvokeAsync("DeleteMessages", New Object() {Id}, Me.DeleteMessagesOperationCompleted, userState)
        End Sub

        Private Sub OnDeleteMessagesOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteMessagesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteMessagesCompleted(Me, New DeleteMessagesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' TimeStamp is a value type and is serialized as an XML dateTime, so it can never be
        ''' omitted; an unset Date is sent as its minimum value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.torvozo.com/dta/management/v7/notificationmsg/GetNotifications", RequestElementName:="GetNotificationsRequest", RequestNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", ResponseNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetNotifications(ByVal TimeStamp As Date) As <System.Xml.Serialization.XmlElementAttribute("Notifications")> Notification()
            ' The Date is boxed into the argument array and serialized when the request is built.
            Dim results() As Object = Me.Invoke("GetNotifications", New Object() {TimeStamp})
            Return CType(results(0), Notification())
        End Function

        Public Overloads Sub GetNotificationsAsync(ByVal TimeStamp As Date)
            Me.GetNotificationsAsync(TimeStamp, Nothing)
        End Sub

        Public Overloads Sub GetNotificationsAsync(ByVal TimeStamp As Date, ByVal userState As Object)
            If (Me.GetNotificationsOperationCompleted Is Nothing) Then
                Me.GetNotificationsOperationCompleted = AddressOf Me.OnGetNotificationsOperationCompleted
            End If
            ' The notifications array reaches GetNotificationsCompleted handlers along with
            ' userState.
            Me.InvokeAsync("GetNotifications", New Object() {TimeStamp}, Me.GetNotificationsOperationCompleted, userState)
        End Sub

        Private Sub OnGetNotificationsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetNotificationsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetNotificationsCompleted(Me, New GetNotificationsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Each KeyListElement becomes its own PublicKeys element. The response element here is
        ''' lowercase result, unlike the Result used elsewhere, and it must match exactly because
        ''' XML names are case-sensitive.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.torvozo.com/dta/management/v7/notificationmsg/SavePublicKeyList", RequestElementName:="SavePublicKeyListRequest", RequestNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", ResponseNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SavePublicKeyList(<System.Xml.Serialization.XmlElementAttribute("PublicKeys")> ByVal PublicKeys() As KeyListElement) As <System.Xml.Serialization.XmlElementAttribute("result")> Boolean
            Dim results() As Object = Me.Invoke("SavePublicKeyList", New Object() {PublicKeys})
            ' A missing result element converts to False.
            Return CType(results(0), Boolean)
        End Function

        Public Overloads Sub SavePublicKeyListAsync(ByVal PublicKeys() As KeyListElement)
            Me.SavePublicKeyListAsync(PublicKeys, Nothing)
        End Sub

        Public Overloads Sub SavePublicKeyListAsync(ByVal PublicKeys() As KeyListElement, ByVal userState As Object)
            If (Me.SavePublicKeyListOperationCompleted Is Nothing) Then
                Me.SavePublicKeyListOperationCompleted = AddressOf Me.OnSavePublicKeyListOperationCompleted
            End If
            ' The whole key array goes out as one argument, and the Boolean outcome arrives
            ' through SavePublicKeyListCompleted.
            Me.InvokeAsync("SavePublicKeyList", New Object() {PublicKeys}, Me.SavePublicKeyListOperationCompleted, userState)
        End Sub

        Private Sub OnSavePublicKeyListOperationCompleted(ByVal arg As Object)
            If (Not (Me.SavePublicKeyListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SavePublicKeyListCompleted(Me, New SavePublicKeyListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Looks up keys by an external id and collects the repeated PublicKeys elements into an
        ''' array.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.torvozo.com/dta/management/v7/notificationmsg/GetPublicKeyList", RequestElementName:="GetPublicKeyListRequest", RequestNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", ResponseNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPublicKeyList(ByVal ExternalId As String) As <System.Xml.Serialization.XmlElementAttribute("PublicKeys")> KeyListElement()
            Dim results() As Object = Me.Invoke("GetPublicKeyList", New Object() {ExternalId})
            ' If results(0) is Nothing the cast returns Nothing.
            Return CType(results(0), KeyListElement())
        End Function

        Public Overloads Sub GetPublicKeyListAsync(ByVal ExternalId As String)
            Me.GetPublicKeyListAsync(ExternalId, Nothing)
        End Sub

        Public Overloads Sub GetPublicKeyListAsync(ByVal ExternalId As String, ByVal userState As Object)
            If (Me.GetPublicKeyListOperationCompleted Is Nothing) Then
                Me.GetPublicKeyListOperationCompleted = AddressOf Me.OnGetPublicKeyListOperationCompleted
            End If
            ' The key array reaches GetPublicKeyListCompleted handlers along with userState.
            Me.InvokeAsync("GetPublicKeyList", New Object() {ExternalId}, Me.GetPublicKeyListOperationCompleted, userState)
        End Sub

        Private Sub OnGetPublicKeyListOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetPublicKeyListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetPublicKeyListCompleted(Me, New GetPublicKeyListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Shadows hides the base method but only forwards to it; the pending call started with the
        ''' same userState is cancelled, and its completion event then reports Cancelled as True.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub

        ''' <summary>
        ''' Returns True only for an absolute URL whose host is localhost, in any letter case, and
        ''' whose port is 1024 or higher.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing returns False here, before the Uri constructor, which would throw on it.
            If ((url Is Nothing) OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed string makes the Uri constructor throw UriFormatException,
            ' so such input raises an exception instead of returning False.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' The port is the explicit one or the scheme default. An http URL on host localhost
            ' with port 8080 gives True, while the same URL with no port uses 80 and gives False.
            ' Only the host name text is compared, so a loopback IP address does not match.
            If ((wsUri.Port >= 1024) AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class

    ''' <summary>
    ''' Serialized as a SOAP header element in its own soapheader namespace, separate from the
    ''' message namespace; IsNullable False means the root element is never written with a nil
    ''' marker.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.torvozo.com/dta/management/v7/soapheader"),  _
     System.Xml.Serialization.XmlRootAttribute([Namespace]:="http://www.torvozo.com/dta/management/v7/soapheader", IsNullable:=false)>  _
    Public Class AuthenticationHeader
        Inherits System.Web.Services.Protocols.SoapHeader

        ''' <summary>
        ''' The XML serializer writes the header through the public properties below, one element
        ''' per property; a property left as Nothing is omitted from the header.
        ''' </summary>
        Private clientNameField As String

        ''' <summary>
        ''' Kept apart from ClientName, and each is sent exactly as assigned, without checks.
        ''' </summary>
        Private workingClientNameField As String

        ''' <summary>
        ''' Sent as its own element in every request that carries this header.
        ''' </summary>
        Private userNameField As String

        ''' <summary>
        ''' Held and sent as plain element text, so the assigned value appears as written in each
        ''' request envelope that includes the header.
        ''' </summary>
        Private passwordField As String

        ''' <summary>
        ''' None of these properties validates or trims its value; what is set is what the service
        ''' receives.
        ''' </summary>
        Public Property ClientName() As String
            Get
                Return Me.clientNameField
            End Get
            Set
                Me.clientNameField = value
            End Set
        End Property

        Public Property WorkingClientName() As String
            Get
                Return Me.workingClientNameField
            End Get
            Set
                Me.workingClientNameField = value
            End Set
        End Property

        Public Property UserName() As String
            Get
                Return Me.userNameField
            End Get
            Set
                Me.userNameField = value
            End Set
        End Property

        ''' <summary>
        ''' Setting this to Nothing drops the Password element from the serialized header.
        ''' </summary>
        Public Property Password() As String
            Get
                Return Me.passwordField
            End Get
            Set
                Me.passwordField = value
            End Set
        End Property
    End Class

End Namespace
