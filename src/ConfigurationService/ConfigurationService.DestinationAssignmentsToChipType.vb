' Client proxy for a SOAP configuration service over HTTP. Each remote operation is a blocking
' call plus an event-based asynchronous pair. A blocking call passes the operation name and an
' object array of arguments to the base class Invoke, which serializes them into the wrapped
' request element named in the method attribute and returns the response parts, the first being
' the return value. An asynchronous call lazily creates one completion delegate per operation,
' keeps it on the instance for reuse, and hands it to InvokeAsync with the caller's state. On
' completion the delegate's target unpacks InvokeCompletedEventArgs and raises the matching
' Completed event only when a handler is attached.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ConfigurationService
    
    Partial Public Class ConfigurationService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Overloads Sub GetAssignedCatalogsOfDestinationCatalogAsync(ByVal DestinationCatalogId As String, ByVal userState As Object)
            ' The completion delegate is created only on the first asynchronous call for this
            ' operation and then kept on the instance, so later calls reuse the same delegate
            ' instead of allocating a new one each time.
            If (Me.GetAssignedCatalogsOfDestinationCatalogOperationCompleted Is Nothing) Then
                ' The delegate targets this instance's handler, which turns the base class's
                ' generic completion argument into the operation's typed event arguments.
                Me.GetAssignedCatalogsOfDestinationCatalogOperationCompleted = AddressOf Me.OnGetAssignedCatalogsOfDestinationCatalogOperationCompleted
            End If
            ' The string must match the name of the synchronous proxy method exactly, because
            ' InvokeAsync finds the SOAP action, header and element names through that name. A
            ' non-Nothing userState identifies this call to the base class, for example for
            ' CancelAsync, so it should differ between calls pending at the same time.
            Me.InvokeAsync("GetAssignedCatalogsOfDestinationCatalog", New Object() {DestinationCatalogId}, Me.GetAssignedCatalogsOfDestinationCatalogOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the queued call finishes, with the outcome carried in arg. Under the
        ''' event-based asynchronous pattern it is posted to the synchronization context captured
        ''' when InvokeAsync was called.
        ''' </summary>
        Private Sub OnGetAssignedCatalogsOfDestinationCatalogOperationCompleted(ByVal arg As Object)
            ' In Visual Basic the hidden field named after the event plus "Event" holds its
            ' subscribed handlers. When it is Nothing, nobody is listening, so the result is
            ' dropped without building event arguments.
            If (Not (Me.GetAssignedCatalogsOfDestinationCatalogCompletedEvent) Is Nothing) Then
                ' The base class always supplies InvokeCompletedEventArgs here, so this cast
                ' relies on that contract rather than on a type check.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed through unchanged. A SOAP
                ' fault or transport failure therefore reaches the handler in Error instead of
                ' being thrown from this method.
                RaiseEvent GetAssignedCatalogsOfDestinationCatalogCompleted(Me, New GetAssignedCatalogsOfDestinationCatalogCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.dta-vendor.example/dta/management/v7/configurationmsg/SetAssignedSalesChanne"& _ 
            "lsOfDestination", RequestElementName:="SetAssignedSalesChannelsOfDestinationRequest", RequestNamespace:="http://www.dta-vendor.example/dta/management/v7/configurationmsg", ResponseNamespace:="http://www.dta-vendor.example/dta/management/v7/configurationmsg", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetAssignedSalesChannelsOfDestination(ByVal DestinationId As String, <System.Xml.Serialization.XmlElementAttribute("SalesChannelId")> ByVal SalesChannelId() As String) As <System.Xml.Serialization.XmlElementAttribute("Result")> Boolean
            ' Blocks until the response arrives. The single id and the id array become two child
            ' elements of the wrapped request. Because of the XmlElement attribute on the array
            ' parameter, each array entry is written as its own repeated SalesChannelId element
            ' with no enclosing array element. A SOAP fault from the service surfaces here as an
            ' exception thrown by Invoke.
            Dim results() As Object = Me.Invoke("SetAssignedSalesChannelsOfDestination", New Object() {DestinationId, SalesChannelId})
            ' results(0) is the deserialized Result element. If it came back as Nothing, CType
            ' yields False, so a False return does not by itself distinguish a refused change from
            ' an absent value.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SetAssignedSalesChannelsOfDestinationAsync(ByVal DestinationId As String, ByVal SalesChannelId() As String)
            ' Convenience overload that passes Nothing as userState. Several such calls may
            ' therefore be pending together without unique state objects.
            Me.SetAssignedSalesChannelsOfDestinationAsync(DestinationId, SalesChannelId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SetAssignedSalesChannelsOfDestinationAsync(ByVal DestinationId As String, ByVal SalesChannelId() As String, ByVal userState As Object)
            ' Same lazy, once-per-instance delegate setup as the other asynchronous methods. The
            ' field being Nothing only means no asynchronous call of this operation has been made
            ' yet.
            If (Me.SetAssignedSalesChannelsOfDestinationOperationCompleted Is Nothing) Then
                Me.SetAssignedSalesChannelsOfDestinationOperationCompleted = AddressOf Me.OnSetAssignedSalesChannelsOfDestinationOperationCompleted
            End If
            ' The argument array must keep the same order and count as the synchronous method's
            ' parameters, destination first and ids second, because the serializer maps array
            ' positions onto the declared parameters.
            Me.InvokeAsync("SetAssignedSalesChannelsOfDestination", New Object() {DestinationId, SalesChannelId}, Me.SetAssignedSalesChannelsOfDestinationOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion target for the asynchronous set of a destination's sales channels. It only
        ''' forwards the outcome and never reads Results itself.
        ''' </summary>
        Private Sub OnSetAssignedSalesChannelsOfDestinationOperationCompleted(ByVal arg As Object)
            If (Not (Me.SetAssignedSalesChannelsOfDestinationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed event arguments receive the raw Results array. A handler should check
                ' Error and Cancelled before reading any result, since Results carries no answer
                ' when the call failed.
                RaiseEvent SetAssignedSalesChannelsOfDestinationCompleted(Me, New SetAssignedSalesChannelsOfDestinationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.dta-vendor.example/dta/management/v7/configurationmsg/GetAssignedSalesChannel"& _ 
            "sOfDestination", RequestElementName:="GetAssignedSalesChannelsOfDestinationRequest", RequestNamespace:="http://www.dta-vendor.example/dta/management/v7/configurationmsg", ResponseNamespace:="http://www.dta-vendor.example/dta/management/v7/configurationmsg", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAssignedSalesChannelsOfDestination(ByVal DestinationId As String) As <System.Xml.Serialization.XmlElementAttribute("SalesChannels")> SalesChannel()
            ' Sends one DestinationId element inside the wrapped request and waits for the reply.
            ' The response's SalesChannels elements are gathered into one array in results(0).
            Dim results() As Object = Me.Invoke("GetAssignedSalesChannelsOfDestination", New Object() {DestinationId})
            ' The cast holds because the serializer builds results(0) from the SalesChannel()
            ' return type declared on this method. Changing that declared type without changing
            ' this line would fail at run time.
            Return CType(results(0),SalesChannel())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetAssignedSalesChannelsOfDestinationAsync(ByVal DestinationId As String)
            ' Delegates to the two-argument overload with no user state, so the completion event's
            ' UserState will be Nothing.
            Me.GetAssignedSalesChannelsOfDestinationAsync(DestinationId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetAssignedSalesChannelsOfDestinationAsync(ByVal DestinationId As String, ByVal userState As Object)
            ' The delegate field stays Nothing until the first asynchronous lookup of a
            ' destination's sales channels on this instance.
            If (Me.GetAssignedSalesChannelsOfDestinationOperationCompleted Is Nothing) Then
                Me.GetAssignedSalesChannelsOfDestinationOperationCompleted = AddressOf Me.OnGetAssignedSalesChannelsOfDestinationOperationCompleted
            End If
            ' Queued on the base class's asynchronous machinery. The method returns at once, and
            ' the result only arrives through the completion handler and event.
            Me.InvokeAsync("GetAssignedSalesChannelsOfDestination", New Object() {DestinationId}, Me.GetAssignedSalesChannelsOfDestinationOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAssignedSalesChannelsOfDestinationOperationCompleted(ByVal arg As Object)
            ' Skips all work when no handler is subscribed to
            ' GetAssignedSalesChannelsOfDestinationCompleted.
            If (Not (Me.GetAssignedSalesChannelsOfDestinationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The original userState comes back in the event arguments, letting a handler
                ' match this completion to the call that started it.
                RaiseEvent GetAssignedSalesChannelsOfDestinationCompleted(Me, New GetAssignedSalesChannelsOfDestinationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.dta-vendor.example/dta/management/v7/configurationmsg/SetAssignedContractors"& _ 
            "OfDestination", RequestElementName:="SetAssignedContractorsOfDestinationRequest", RequestNamespace:="http://www.dta-vendor.example/dta/management/v7/configurationmsg", ResponseNamespace:="http://www.dta-vendor.example/dta/management/v7/configurationmsg", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetAssignedContractorsOfDestination(ByVal DestinationId As String, <System.Xml.Serialization.XmlElementAttribute("ContractorId")> ByVal ContractorId() As String) As <System.Xml.Serialization.XmlElementAttribute("Result")> Boolean
            ' Same request shape as the sales-channel setter: the destination id, then each
            ' contractor id as a repeated ContractorId element. Nothing and an empty array both
            ' produce no ContractorId elements.
            Dim results() As Object = Me.Invoke("SetAssignedContractorsOfDestination", New Object() {DestinationId, ContractorId})
            ' Returns the service's Boolean Result. A Nothing value converts to False under CType.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SetAssignedContractorsOfDestinationAsync(ByVal DestinationId As String, ByVal ContractorId() As String)
            ' Forwards with Nothing user state; see the three-argument overload for how the call
            ' is queued.
            Me.SetAssignedContractorsOfDestinationAsync(DestinationId, ContractorId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SetAssignedContractorsOfDestinationAsync(ByVal DestinationId As String, ByVal ContractorId() As String, ByVal userState As Object)
            ' The delegate is shared by every asynchronous contractor assignment on this instance,
            ' so concurrent calls are told apart only through their userState.
            If (Me.SetAssignedContractorsOfDestinationOperationCompleted Is Nothing) Then
                Me.SetAssignedContractorsOfDestinationOperationCompleted = AddressOf Me.OnSetAssignedContractorsOfDestinationOperationCompleted
            End If
            ' Argument order matches SetAssignedContractorsOfDestination: destination id at index
            ' 0, contractor ids at index 1.
            Me.InvokeAsync("SetAssignedContractorsOfDestination", New Object() {DestinationId, ContractorId}, Me.SetAssignedContractorsOfDestinationOperationCompleted, userState)
        End Sub
        
        Private Sub OnSetAssignedContractorsOfDestinationOperationCompleted(ByVal arg As Object)
            ' Reads the hidden backing field of the SetAssignedContractorsOfDestinationCompleted
            ' event to see whether any handler is attached.
            If (Not (Me.SetAssignedContractorsOfDestinationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the generic completion data in the operation's own event-args type, which
                ' is where the Boolean result is exposed to handlers.
                RaiseEvent SetAssignedContractorsOfDestinationCompleted(Me, New SetAssignedContractorsOfDestinationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.dta-vendor.example/dta/management/v7/configurationmsg/GetAssignedContractors"& _ 
            "OfDestination", RequestElementName:="GetAssignedContractorsOfDestinationRequest", RequestNamespace:="http://www.dta-vendor.example/dta/management/v7/configurationmsg", ResponseNamespace:="http://www.dta-vendor.example/dta/management/v7/configurationmsg", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAssignedContractorsOfDestination(ByVal DestinationId As String) As <System.Xml.Serialization.XmlElementAttribute("Contractors")> Contractor()
            ' Synchronous lookup. The Contractors elements of the response become a Contractor
            ' array in results(0).
            Dim results() As Object = Me.Invoke("GetAssignedContractorsOfDestination", New Object() {DestinationId})
            ' The cast matches the Contractor() return type declared on the method, from which
            ' Invoke built its result.
            Return CType(results(0),Contractor())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetAssignedContractorsOfDestinationAsync(ByVal DestinationId As String)
            ' No user state is attached, so a handler cannot tell overlapping calls of this
            ' operation apart by UserState.
            Me.GetAssignedContractorsOfDestinationAsync(DestinationId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetAssignedContractorsOfDestinationAsync(ByVal DestinationId As String, ByVal userState As Object)
            ' First use on this instance creates the completion delegate, and later uses reuse it.
            If (Me.GetAssignedContractorsOfDestinationOperationCompleted Is Nothing) Then
                Me.GetAssignedContractorsOfDestinationOperationCompleted = AddressOf Me.OnGetAssignedContractorsOfDestinationOperationCompleted
            End If
            ' The operation name must equal the synchronous method's name, or the base class
            ' cannot find the SOAP metadata to serialize the request.
            Me.InvokeAsync("GetAssignedContractorsOfDestination", New Object() {DestinationId}, Me.GetAssignedContractorsOfDestinationOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAssignedContractorsOfDestinationOperationCompleted(ByVal arg As Object)
            ' Does nothing unless GetAssignedContractorsOfDestinationCompleted has at least one
            ' subscriber.
            If (Not (Me.GetAssignedContractorsOfDestinationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards errors and cancellation unchanged. The contractor array is only
                ' meaningful when Error is Nothing and Cancelled is False.
                RaiseEvent GetAssignedContractorsOfDestinationCompleted(Me, New GetAssignedContractorsOfDestinationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.dta-vendor.example/dta/management/v7/configurationmsg/SetAssignedSalesChanne"& _ 
            "lsOfOrganization", RequestElementName:="SetAssignedSalesChannelsOfOrganizationRequest", RequestNamespace:="http://www.dta-vendor.example/dta/management/v7/configurationmsg", ResponseNamespace:="http://www.dta-vendor.example/dta/management/v7/configurationmsg", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetAssignedSalesChannelsOfOrganization(ByVal OrganizationId As String, <System.Xml.Serialization.XmlElementAttribute("SalesChannelId")> ByVal SalesChannelId() As String) As <System.Xml.Serialization.XmlElementAttribute("Result")> Boolean
            ' The organization counterpart of the destination setter: OrganizationId first, then
            ' one SalesChannelId element per array entry inside the wrapped request.
            Dim results() As Object = Me.Invoke("SetAssignedSalesChannelsOfOrganization", New Object() {OrganizationId, SalesChannelId})
            ' A Nothing Result converts to False, the same as an explicit False from the service.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SetAssignedSalesChannelsOfOrganizationAsync(ByVal OrganizationId As String, ByVal SalesChannelId() As String)
            ' Passes Nothing as userState to the full overload.
            Me.SetAssignedSalesChannelsOfOrganizationAsync(OrganizationId, SalesChannelId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SetAssignedSalesChannelsOfOrganizationAsync(ByVal OrganizationId As String, ByVal SalesChannelId() As String, ByVal userState As Object)
            ' Lazily builds the completion delegate for asynchronous organization sales-channel
            ' assignment, once per proxy instance.
            If (Me.SetAssignedSalesChannelsOfOrganizationOperationCompleted Is Nothing) Then
                Me.SetAssignedSalesChannelsOfOrganizationOperationCompleted = AddressOf Me.OnSetAssignedSalesChannelsOfOrganizationOperationCompleted
            End If
            ' Two-element argument array in parameter order: the organization id, then the id
            ' array passed as a single object.
            Me.InvokeAsync("SetAssignedSalesChannelsOfOrganization", New Object() {OrganizationId, SalesChannelId}, Me.SetAssignedSalesChannelsOfOrganizationOperationCompleted, userState)
        End Sub
        
        Private Sub OnSetAssignedSalesChannelsOfOrganizationOperationCompleted(ByVal arg As Object)
            ' An unsubscribed event means the completion is discarded silently, including any
            ' error it carries.
            If (Not (Me.SetAssignedSalesChannelsOfOrganizationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed event arguments carry Results, Error, Cancelled and UserState straight
                ' from the base class.
                RaiseEvent SetAssignedSalesChannelsOfOrganizationCompleted(Me, New SetAssignedSalesChannelsOfOrganizationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.dta-vendor.example/dta/management/v7/configurationmsg/GetAssignedSalesChannel"& _ 
            "sOfOrganization", RequestElementName:="GetAssignedSalesChannelsOfOrganizationRequest", RequestNamespace:="http://www.dta-vendor.example/dta/management/v7/configurationmsg", ResponseNamespace:="http://www.dta-vendor.example/dta/management/v7/configurationmsg", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAssignedSalesChannelsOfOrganization(ByVal OrganizationId As String) As <System.Xml.Serialization.XmlElementAttribute("SalesChannels")> SalesChannel()
            ' Sends the organization id and collects the returned SalesChannels elements into one
            ' array.
            Dim results() As Object = Me.Invoke("GetAssignedSalesChannelsOfOrganization", New Object() {OrganizationId})
            ' Converts the first response part to the SalesChannel array type declared on the
            ' method.
            Return CType(results(0),SalesChannel())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetAssignedSalesChannelsOfOrganizationAsync(ByVal OrganizationId As String)
            ' Forwards with no user state.
            Me.GetAssignedSalesChannelsOfOrganizationAsync(OrganizationId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetAssignedSalesChannelsOfOrganizationAsync(ByVal OrganizationId As String, ByVal userState As Object)
            ' One delegate per operation is kept, so this field is separate from the
            ' destination-level sales-channel delegate.
            If (Me.GetAssignedSalesChannelsOfOrganizationOperationCompleted Is Nothing) Then
                Me.GetAssignedSalesChannelsOfOrganizationOperationCompleted = AddressOf Me.OnGetAssignedSalesChannelsOfOrganizationOperationCompleted
            End If
            ' Starts the lookup without blocking the caller. The outcome comes back only through
            ' the completion event.
            Me.InvokeAsync("GetAssignedSalesChannelsOfOrganization", New Object() {OrganizationId}, Me.GetAssignedSalesChannelsOfOrganizationOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAssignedSalesChannelsOfOrganizationOperationCompleted(ByVal arg As Object)
            ' Checks for subscribers of GetAssignedSalesChannelsOfOrganizationCompleted before
            ' building any event arguments.
            If (Not (Me.GetAssignedSalesChannelsOfOrganizationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers should read Error before the result, since a failed call carries no
                ' sales-channel array.
                RaiseEvent GetAssignedSalesChannelsOfOrganizationCompleted(Me, New GetAssignedSalesChannelsOfOrganizationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.dta-vendor.example/dta/management/v7/configurationmsg/SetAssignedContractors"& _ 
            "OfOrganization", RequestElementName:="SetAssignedContractorsOfOrganizationRequest", RequestNamespace:="http://www.dta-vendor.example/dta/management/v7/configurationmsg", ResponseNamespace:="http://www.dta-vendor.example/dta/management/v7/configurationmsg", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetAssignedContractorsOfOrganization(ByVal OrganizationId As String, <System.Xml.Serialization.XmlElementAttribute("ContractorId")> ByVal ContractorId() As String) As <System.Xml.Serialization.XmlElementAttribute("Result")> Boolean
            ' Organization id at index 0 and contractor ids at index 1. Each contractor id is
            ' written as its own ContractorId element.
            Dim results() As Object = Me.Invoke("SetAssignedContractorsOfOrganization", New Object() {OrganizationId, ContractorId})
            ' Returns the Boolean Result, with Nothing converted to False.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SetAssignedContractorsOfOrganizationAsync(ByVal OrganizationId As String, ByVal ContractorId() As String)
            ' Convenience overload with Nothing as user state.
            Me.SetAssignedContractorsOfOrganizationAsync(OrganizationId, ContractorId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SetAssignedContractorsOfOrganizationAsync(ByVal OrganizationId As String, ByVal ContractorId() As String, ByVal userState As Object)
            ' Creates the completion delegate on first asynchronous use and keeps it for this
            ' instance's later calls.
            If (Me.SetAssignedContractorsOfOrganizationOperationCompleted Is Nothing) Then
                Me.SetAssignedContractorsOfOrganizationOperationCompleted = AddressOf Me.OnSetAssignedContractorsOfOrganizationOperationCompleted
            End If
            ' The operation name and argument order must match
            ' SetAssignedContractorsOfOrganization exactly.
            Me.InvokeAsync("SetAssignedContractorsOfOrganization", New Object() {OrganizationId, ContractorId}, Me.SetAssignedContractorsOfOrganizationOperationCompleted, userState)
        End Sub
        
        Private Sub OnSetAssignedContractorsOfOrganizationOperationCompleted(ByVal arg As Object)
            ' Reads the backing field of SetAssignedContractorsOfOrganizationCompleted, and
            ' proceeds only when a handler is attached.
            If (Not (Me.SetAssignedContractorsOfOrganizationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The completion data is forwarded unchanged in the operation-specific event
                ' arguments.
                RaiseEvent SetAssignedContractorsOfOrganizationCompleted(Me, New SetAssignedContractorsOfOrganizationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.dta-vendor.example/dta/management/v7/configurationmsg/GetAssignedContractors"& _ 
            "OfOrganization", RequestElementName:="GetAssignedContractorsOfOrganizationRequest", RequestNamespace:="http://www.dta-vendor.example/dta/management/v7/configurationmsg", ResponseNamespace:="http://www.dta-vendor.example/dta/management/v7/configurationmsg", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAssignedContractorsOfOrganization(ByVal OrganizationId As String) As <System.Xml.Serialization.XmlElementAttribute("Contractors")> Contractor()
            ' Synchronous call that sends one OrganizationId element and receives repeated
            ' Contractors elements.
            Dim results() As Object = Me.Invoke("GetAssignedContractorsOfOrganization", New Object() {OrganizationId})
            ' The cast matches the Contractor() return type declared on the method.
            Return CType(results(0),Contractor())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetAssignedContractorsOfOrganizationAsync(ByVal OrganizationId As String)
            ' Forwards with Nothing user state.
            Me.GetAssignedContractorsOfOrganizationAsync(OrganizationId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetAssignedContractorsOfOrganizationAsync(ByVal OrganizationId As String, ByVal userState As Object)
            ' Lazily creates and caches the completion delegate for this operation.
            If (Me.GetAssignedContractorsOfOrganizationOperationCompleted Is Nothing) Then
                Me.GetAssignedContractorsOfOrganizationOperationCompleted = AddressOf Me.OnGetAssignedContractorsOfOrganizationOperationCompleted
            End If
            ' Returns immediately, and the contractor list arrives later through the completion
            ' event.
            Me.InvokeAsync("GetAssignedContractorsOfOrganization", New Object() {OrganizationId}, Me.GetAssignedContractorsOfOrganizationOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAssignedContractorsOfOrganizationOperationCompleted(ByVal arg As Object)
            ' Without a subscriber the result is dropped.
            If (Not (Me.GetAssignedContractorsOfOrganizationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the caller's userState back so a handler can match the completion to its
                ' request.
                RaiseEvent GetAssignedContractorsOfOrganizationCompleted(Me, New GetAssignedContractorsOfOrganizationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.dta-vendor.example/dta/management/v7/configurationmsg/SaveUser", RequestElementName:="SaveUserRequest", RequestNamespace:="http://www.dta-vendor.example/dta/management/v7/configurationmsg", ResponseNamespace:="http://www.dta-vendor.example/dta/management/v7/configurationmsg", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveUser(ByVal User As User) As <System.Xml.Serialization.XmlElementAttribute("Id")> String
            ' Serializes the whole User object as the single child of SaveUserRequest. The
            ' response's Id element is the returned value.
            Dim results() As Object = Me.Invoke("SaveUser", New Object() {User})
            ' CType on a Nothing result yields Nothing for String, so a handler should not assume
            ' an id is always present.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveUserAsync(ByVal User As User)
            ' Forwards with no user state.
            Me.SaveUserAsync(User, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveUserAsync(ByVal User As User, ByVal userState As Object)
            ' The SaveUser completion delegate is created on first asynchronous save and reused
            ' for later saves.
            If (Me.SaveUserOperationCompleted Is Nothing) Then
                Me.SaveUserOperationCompleted = AddressOf Me.OnSaveUserOperationCompleted
            End If
            ' The User object is placed in the argument array by reference and serialized when the
            ' request is sent.
            Me.InvokeAsync("SaveUser", New Object() {User}, Me.SaveUserOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveUserOperationCompleted(ByVal arg As Object)
            ' Checks for SaveUserCompleted subscribers before doing any work.
            If (Not (Me.SaveUserCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The saved id is reached through the typed event arguments built here from
                ' Results.
                RaiseEvent SaveUserCompleted(Me, New SaveUserCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.dta-vendor.example/dta/management/v7/configurationmsg/GetUser", RequestElementName:="GetUserRequest", RequestNamespace:="http://www.dta-vendor.example/dta/management/v7/configurationmsg", ResponseNamespace:="http://www.dta-vendor.example/dta/management/v7/configurationmsg", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetUser(ByVal Id As String) As <System.Xml.Serialization.XmlElementAttribute("User")> User
            ' Sends a single Id element and expects a User element back, deserialized into
            ' results(0).
            Dim results() As Object = Me.Invoke("GetUser", New Object() {Id})
            ' A Nothing response part casts to Nothing, so callers should check for it before
            ' using the user.
            Return CType(results(0),User)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetUserAsync(ByVal Id As String)
            ' Forwards with no user state.
            Me.GetUserAsync(Id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetUserAsync(ByVal Id As String, ByVal userState As Object)
            ' Lazily creates the GetUser completion delegate, once per instance.
            If (Me.GetUserOperationCompleted Is Nothing) Then
                Me.GetUserOperationCompleted = AddressOf Me.OnGetUserOperationCompleted
            End If
            ' Single-element argument array holding the requested user id.
            Me.InvokeAsync("GetUser", New Object() {Id}, Me.GetUserOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetUserOperationCompleted(ByVal arg As Object)
            ' Skips event creation when GetUserCompleted has no handlers.
            If (Not (Me.GetUserCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled must be checked before the user result is used.
                RaiseEvent GetUserCompleted(Me, New GetUserCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.dta-vendor.example/dta/management/v7/configurationmsg/GetUsers", RequestElementName:="GetUsersRequest", RequestNamespace:="http://www.dta-vendor.example/dta/management/v7/configurationmsg", ResponseNamespace:="http://www.dta-vendor.example/dta/management/v7/configurationmsg", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetUsers(ByVal SearchCriteria As UserSearchCriteria) As <System.Xml.Serialization.XmlElementAttribute("Users")> User()
            ' The search criteria object is serialized as the request's only child. Matching users
            ' return as repeated Users elements gathered into an array.
            Dim results() As Object = Me.Invoke("GetUsers", New Object() {SearchCriteria})
            ' Casts the first response part to the User array type declared on the method.
            Return CType(results(0),User())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetUsersAsync(ByVal SearchCriteria As UserSearchCriteria)
            ' Forwards with Nothing user state.
            Me.GetUsersAsync(SearchCriteria, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetUsersAsync(ByVal SearchCriteria As UserSearchCriteria, ByVal userState As Object)
            ' Creates the search completion delegate on first asynchronous use.
            If (Me.GetUsersOperationCompleted Is Nothing) Then
                Me.GetUsersOperationCompleted = AddressOf Me.OnGetUsersOperationCompleted
            End If
            ' Queues the search, so the method returns before any user is retrieved.
            Me.InvokeAsync("GetUsers", New Object() {SearchCriteria}, Me.GetUsersOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetUsersOperationCompleted(ByVal arg As Object)
            ' Without subscribers to GetUsersCompleted the search outcome is discarded.
            If (Not (Me.GetUsersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the raw results and status into the search-specific event arguments.
                RaiseEvent GetUsersCompleted(Me, New GetUsersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.dta-vendor.example/dta/management/v7/configurationmsg/DeleteUser", RequestElementName:="DeleteUserRequest", RequestNamespace:="http://www.dta-vendor.example/dta/management/v7/configurationmsg", ResponseNamespace:="http://www.dta-vendor.example/dta/management/v7/configurationmsg", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteUser(ByVal UserId As String) As <System.Xml.Serialization.XmlElementAttribute("Result")> Boolean
            ' Sends the user id and waits for the service's Boolean Result.
            Dim results() As Object = Me.Invoke("DeleteUser", New Object() {UserId})
            ' A Nothing Result converts to False under CType.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteUserAsync(ByVal UserId As String)
            ' Forwards with no user state.
            Me.DeleteUserAsync(UserId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteUserAsync(ByVal UserId As String, ByVal userState As Object)
            ' Builds the delete completion delegate once and reuses it afterwards.
            If (Me.DeleteUserOperationCompleted Is Nothing) Then
                Me.DeleteUserOperationCompleted = AddressOf Me.OnDeleteUserOperationCompleted
            End If
            ' Argument array holds only the id of the user to delete.
            Me.InvokeAsync("DeleteUser", New Object() {UserId}, Me.DeleteUserOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteUserOperationCompleted(ByVal arg As Object)
            ' Checks for DeleteUserCompleted handlers before building arguments.
            If (Not (Me.DeleteUserCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Boolean outcome and any error travel to the handler in the typed event
                ' arguments.
                RaiseEvent DeleteUserCompleted(Me, New DeleteUserCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.dta-vendor.example/dta/management/v7/configurationmsg/SaveChipType", RequestElementName:="SaveChipTypeRequest", RequestNamespace:="http://www.dta-vendor.example/dta/management/v7/configurationmsg", ResponseNamespace:="http://www.dta-vendor.example/dta/management/v7/configurationmsg", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveChipType(ByVal ChipType As ChipType) As <System.Xml.Serialization.XmlElementAttribute("result")> Boolean
            ' Unlike the other Boolean operations, the response element is the lowercase "result",
            ' and XML element names are case-sensitive, so the attribute must match the service's
            ' reply for results(0) to be filled.
            Dim results() As Object = Me.Invoke("SaveChipType", New Object() {ChipType})
            ' A Nothing result converts to False under CType.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveChipTypeAsync(ByVal ChipType As ChipType)
            ' Forwards with Nothing as user state.
            Me.SaveChipTypeAsync(ChipType, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveChipTypeAsync(ByVal ChipType As ChipType, ByVal userState As Object)
            ' Follows the same lazy delegate pattern: the field is assigned on the first
            ' asynchronous save of a chip type.
            If (Me.SaveChipTypeOperationCompleted Is Nothing) Then
                Me.SaveChipTypeOperationCompleted = AddressOf Me.OnSaveChipTypeOperationCompleted
            End If
            ' Queues the save with the ChipType object as the single argument, and the completion
            ' delegate assigned just above receives the outcome.
            Me.InvokeAsync("SaveChipType", New Object() {ChipType}, Me.SaveChipTypeOperationCompleted, userState)
        End Sub
        
    End Class
    

End Namespace
