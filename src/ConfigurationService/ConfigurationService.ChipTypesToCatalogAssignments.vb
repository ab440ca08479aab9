' Client-side SOAP proxy operations for chip types, identification issuers, sales channels, and
' the links between catalogs and sales channels, built on the framework's SoapHttpClientProtocol.
' Each operation has a blocking method and two async overloads. The blocking method passes the
' operation name and an argument array to Invoke and casts the first returned element to the
' declared type. The async overloads go through InvokeAsync with a callback delegate that is
' created on first use and kept in a field, one field per operation. That callback wraps the
' framework's completion data in an operation-specific event args object and raises the matching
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
        
        ''' <summary>
        ''' Completion callback for the save-chip-type async call. InvokeAsync runs it once a
        ''' response, a SOAP fault or a cancellation has been processed, passing the framework's
        ''' completion data as the single Object argument.
        ''' </summary>
        Private Sub OnSaveChipTypeOperationCompleted(ByVal arg As Object)
            ' SaveChipTypeCompletedEvent is the hidden backing delegate that VB creates for the
            ' SaveChipTypeCompleted event. It is Nothing while no handler is subscribed, and in
            ' that case the completion, including any error, is dropped silently.
            If (Not (Me.SaveChipTypeCompletedEvent) Is Nothing) Then
                ' The parameter is typed Object to fit the SendOrPostCallback signature that
                ' InvokeAsync expects. The cast relies on the base class handing over
                ' InvokeCompletedEventArgs.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are forwarded unchanged. A fault or a
                ' cancellation therefore reaches the handler through these args, not as an
                ' exception thrown to the code that started the call.
                RaiseEvent SaveChipTypeCompleted(Me, New SaveChipTypeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' SoapHeaderAttribute sends whatever the member named AuthenticationHeaderValue holds at
        ''' call time as a SOAP header. The document attribute fixes the SOAPAction, wraps the
        ''' parameters in a GetChipTypeRequest element and selects literal encoding. These names and
        ''' namespaces must match the service contract exactly, or the server will not recognise the
        ''' request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.torvozo.com/dta/management/v7/configurationmsg/GetChipType", RequestElementName:="GetChipTypeRequest", RequestNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", ResponseNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetChipType(ByVal Code As String) As <System.Xml.Serialization.XmlElementAttribute("ChipType")> ChipType
            ' Invoke blocks until the reply is parsed. It serializes Code as the only child of the
            ' request element, and a SOAP fault or transport failure surfaces as a thrown
            ' exception rather than a return value.
            Dim results() As Object = Me.Invoke("GetChipType", New Object() {Code})
            ' The results array holds the return value at index 0, followed by any out parameters,
            ' of which there are none here. An absent ChipType element comes back as Nothing.
            Return CType(results(0),ChipType)
        End Function
        
        ''' <summary>
        ''' This overload passes Nothing as userState, so its completion carries no state to tell it
        ''' apart from other pending GetChipType calls on the same proxy.
        ''' </summary>
        Public Overloads Sub GetChipTypeAsync(ByVal Code As String)
            Me.GetChipTypeAsync(Code, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState is returned in the event args so a handler can match the completion to its
        ''' request. It is also the key the base class CancelAsync uses to find this call.
        ''' </summary>
        Public Overloads Sub GetChipTypeAsync(ByVal Code As String, ByVal userState As Object)
            ' The delegate is built on the first async GetChipType call and reused by every later
            ' one on this proxy instance, which avoids allocating a new delegate per request.
            If (Me.GetChipTypeOperationCompleted Is Nothing) Then
                Me.GetChipTypeOperationCompleted = AddressOf Me.OnGetChipTypeOperationCompleted
            End If
            ' InvokeAsync returns at once. It captures the caller's synchronization context, and
            ' the stored callback is posted back through that context, so on a UI thread the
            ' Completed handlers run on that thread.
            Me.InvokeAsync("GetChipType", New Object() {Code}, Me.GetChipTypeOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Same guard as the save-chip-type callback: with no GetChipTypeCompleted subscriber,
        ''' nothing is raised.
        ''' </summary>
        Private Sub OnGetChipTypeOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetChipTypeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The raw results array is handed over whole, and GetChipTypeCompletedEventArgs
                ' reads the ChipType out of it.
                RaiseEvent GetChipTypeCompleted(Me, New GetChipTypeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Search variant: the ChipTypeSearchCriteria object becomes the single child of
        ''' GetChipTypesRequest. The attribute on the return type makes each ChipTypes element in
        ''' the response one item of the array, with no wrapper element around them.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.torvozo.com/dta/management/v7/configurationmsg/GetChipTypes", RequestElementName:="GetChipTypesRequest", RequestNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", ResponseNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetChipTypes(ByVal SearchCriteria As ChipTypeSearchCriteria) As <System.Xml.Serialization.XmlElementAttribute("ChipTypes")> ChipType()
            ' Invoke sends the criteria object as-is. Any filtering happens on the server, not in
            ' this proxy.
            Dim results() As Object = Me.Invoke("GetChipTypes", New Object() {SearchCriteria})
            ' Callers should treat Nothing and a zero-length array alike when no chip types match.
            Return CType(results(0),ChipType())
        End Function
        
        Public Overloads Sub GetChipTypesAsync(ByVal SearchCriteria As ChipTypeSearchCriteria)
            ' Delegates to the overload below with no user state.
            Me.GetChipTypesAsync(SearchCriteria, Nothing)
        End Sub
        
        Public Overloads Sub GetChipTypesAsync(ByVal SearchCriteria As ChipTypeSearchCriteria, ByVal userState As Object)
            ' GetChipTypesOperationCompleted is a separate field from the single-item GetChipType
            ' one, so the two operations' completions are routed to their own events and never
            ' cross over.
            If (Me.GetChipTypesOperationCompleted Is Nothing) Then
                Me.GetChipTypesOperationCompleted = AddressOf Me.OnGetChipTypesOperationCompleted
            End If
            ' The operation name given to InvokeAsync selects the serialization mapping declared
            ' on the blocking GetChipTypes method. The async overloads carry no SOAP attributes of
            ' their own.
            Me.InvokeAsync("GetChipTypes", New Object() {SearchCriteria}, Me.GetChipTypesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetChipTypesOperationCompleted(ByVal arg As Object)
            ' Raises GetChipTypesCompleted only when a handler is attached. Otherwise the
            ' completed call has no further effect.
            If (Not (Me.GetChipTypesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetChipTypesCompleted(Me, New GetChipTypesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Delete reports its outcome in a Result Boolean element of the response rather than an
        ''' empty reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.torvozo.com/dta/management/v7/configurationmsg/DeleteChipType", RequestElementName:="DeleteChipTypeRequest", RequestNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", ResponseNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteChipType(ByVal Code As String) As <System.Xml.Serialization.XmlElementAttribute("Result")> Boolean
            ' The chip type is addressed by the same Code string that GetChipType takes.
            Dim results() As Object = Me.Invoke("DeleteChipType", New Object() {Code})
            ' CType of Nothing to Boolean gives False. A response without a Result element
            ' therefore reads the same as a delete the server refused.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub DeleteChipTypeAsync(ByVal Code As String)
            Me.DeleteChipTypeAsync(Code, Nothing)
        End Sub
        
        ''' <summary>
        ''' Follows the same lazy-delegate pattern, using the DeleteChipType field.
        ''' </summary>
        Public Overloads Sub DeleteChipTypeAsync(ByVal Code As String, ByVal userState As Object)
            If (Me.DeleteChipTypeOperationCompleted Is Nothing) Then
                Me.DeleteChipTypeOperationCompleted = AddressOf Me.OnDeleteChipTypeOperationCompleted
            End If
            ' Once started, a cancellation or fault is reported only through
            ' DeleteChipTypeCompleted, so without a handler the caller never learns the outcome.
            Me.InvokeAsync("DeleteChipType", New Object() {Code}, Me.DeleteChipTypeOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteChipTypeOperationCompleted(ByVal arg As Object)
            ' Guard against raising an event with no subscribers.
            If (Not (Me.DeleteChipTypeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteChipTypeCompleted(Me, New DeleteChipTypeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The SOAPAction text is split across two lines and joined with &amp;. An edit must keep
        ''' both pieces so that the joined string still ends in SaveIdentificationIssuer, matching
        ''' RequestElementName.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.torvozo.com/dta/management/v7/configurationmsg/SaveIdentificationIssue"& _ 
            "r", RequestElementName:="SaveIdentificationIssuerRequest", RequestNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", ResponseNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveIdentificationIssuer(ByVal IdentificationIssuer As IdentificationIssuer) As <System.Xml.Serialization.XmlElementAttribute("Id")> String
            ' The whole IdentificationIssuer object is serialized as one child of the request. The
            ' reply's Id element is returned as a String of the same kind that
            ' GetIdentificationIssuer accepts.
            Dim results() As Object = Me.Invoke("SaveIdentificationIssuer", New Object() {IdentificationIssuer})
            ' CType of Nothing to String stays Nothing, so an absent Id element yields Nothing,
            ' not an empty string.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveIdentificationIssuerAsync(ByVal IdentificationIssuer As IdentificationIssuer)
            ' Shorthand for the overload below with a Nothing user state.
            Me.SaveIdentificationIssuerAsync(IdentificationIssuer, Nothing)
        End Sub
        
        Public Overloads Sub SaveIdentificationIssuerAsync(ByVal IdentificationIssuer As IdentificationIssuer, ByVal userState As Object)
            ' Creates the callback once per proxy instance and stores it for later save calls.
            If (Me.SaveIdentificationIssuerOperationCompleted Is Nothing) Then
                Me.SaveIdentificationIssuerOperationCompleted = AddressOf Me.OnSaveIdentificationIssuerOperationCompleted
            End If
            ' The single-element argument array mirrors the one parameter of the blocking
            ' SaveIdentificationIssuer, and order matters because arguments are mapped by
            ' position.
            Me.InvokeAsync("SaveIdentificationIssuer", New Object() {IdentificationIssuer}, Me.SaveIdentificationIssuerOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveIdentificationIssuerOperationCompleted(ByVal arg As Object)
            ' Skips raising SaveIdentificationIssuerCompleted when nothing is listening.
            If (Not (Me.SaveIdentificationIssuerCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveIdentificationIssuerCompleted(Me, New SaveIdentificationIssuerCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Single-issuer lookup by Id. The response element IdentificationIssuer is deserialized
        ''' into the return value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.torvozo.com/dta/management/v7/configurationmsg/GetIdentificationIssuer", RequestElementName:="GetIdentificationIssuerRequest", RequestNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", ResponseNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetIdentificationIssuer(ByVal Id As String) As <System.Xml.Serialization.XmlElementAttribute("IdentificationIssuer")> IdentificationIssuer
            ' The Id string is sent unchanged, and an unknown Id is handled by whatever the server
            ' returns or faults with.
            Dim results() As Object = Me.Invoke("GetIdentificationIssuer", New Object() {Id})
            ' Returns Nothing when the response holds no IdentificationIssuer element.
            Return CType(results(0),IdentificationIssuer)
        End Function
        
        Public Overloads Sub GetIdentificationIssuerAsync(ByVal Id As String)
            Me.GetIdentificationIssuerAsync(Id, Nothing)
        End Sub
        
        Public Overloads Sub GetIdentificationIssuerAsync(ByVal Id As String, ByVal userState As Object)
            ' Lazily sets up the shared completion delegate for this operation.
            If (Me.GetIdentificationIssuerOperationCompleted Is Nothing) Then
                Me.GetIdentificationIssuerOperationCompleted = AddressOf Me.OnGetIdentificationIssuerOperationCompleted
            End If
            ' Starts the call and returns immediately. The result only arrives through
            ' GetIdentificationIssuerCompleted.
            Me.InvokeAsync("GetIdentificationIssuer", New Object() {Id}, Me.GetIdentificationIssuerOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetIdentificationIssuerOperationCompleted(ByVal arg As Object)
            ' No subscriber means no event for this completion.
            If (Not (Me.GetIdentificationIssuerCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetIdentificationIssuerCompleted(Me, New GetIdentificationIssuerCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Search variant for issuers: the criteria object is sent whole, and each
        ''' IdentificationIssuers element in the reply becomes one array item.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.torvozo.com/dta/management/v7/configurationmsg/GetIdentificationIssuers", RequestElementName:="GetIdentificationIssuersRequest", RequestNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", ResponseNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetIdentificationIssuers(ByVal SearchCriteria As IdentificationIssuerSearchCriteria) As <System.Xml.Serialization.XmlElementAttribute("IdentificationIssuers")> IdentificationIssuer()
            ' Blocks until the search response is parsed, or throws on a fault.
            Dim results() As Object = Me.Invoke("GetIdentificationIssuers", New Object() {SearchCriteria})
            ' Check for Nothing before iterating, since no matching elements can mean no array at
            ' all.
            Return CType(results(0),IdentificationIssuer())
        End Function
        
        Public Overloads Sub GetIdentificationIssuersAsync(ByVal SearchCriteria As IdentificationIssuerSearchCriteria)
            Me.GetIdentificationIssuersAsync(SearchCriteria, Nothing)
        End Sub
        
        Public Overloads Sub GetIdentificationIssuersAsync(ByVal SearchCriteria As IdentificationIssuerSearchCriteria, ByVal userState As Object)
            ' A separate delegate field from the single-issuer lookup keeps the two completions
            ' apart.
            If (Me.GetIdentificationIssuersOperationCompleted Is Nothing) Then
                Me.GetIdentificationIssuersOperationCompleted = AddressOf Me.OnGetIdentificationIssuersOperationCompleted
            End If
            ' Positional argument array with the criteria as its only item.
            Me.InvokeAsync("GetIdentificationIssuers", New Object() {SearchCriteria}, Me.GetIdentificationIssuersOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetIdentificationIssuersOperationCompleted(ByVal arg As Object)
            ' Raises GetIdentificationIssuersCompleted only for attached handlers.
            If (Not (Me.GetIdentificationIssuersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetIdentificationIssuersCompleted(Me, New GetIdentificationIssuersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same request shape as SaveIdentificationIssuer: a whole SalesChannel object goes in, and
        ''' an Id string comes back.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.torvozo.com/dta/management/v7/configurationmsg/SaveSalesChannel", RequestElementName:="SaveSalesChannelRequest", RequestNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", ResponseNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveSalesChannel(ByVal SalesChannel As SalesChannel) As <System.Xml.Serialization.XmlElementAttribute("Id")> String
            ' Invoke throws on a fault, so a returned value means the server answered normally.
            Dim results() As Object = Me.Invoke("SaveSalesChannel", New Object() {SalesChannel})
            ' Nothing here means the response carried no Id element.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveSalesChannelAsync(ByVal SalesChannel As SalesChannel)
            Me.SaveSalesChannelAsync(SalesChannel, Nothing)
        End Sub
        
        Public Overloads Sub SaveSalesChannelAsync(ByVal SalesChannel As SalesChannel, ByVal userState As Object)
            ' Delegate created on the first async save and reused afterward.
            If (Me.SaveSalesChannelOperationCompleted Is Nothing) Then
                Me.SaveSalesChannelOperationCompleted = AddressOf Me.OnSaveSalesChannelOperationCompleted
            End If
            ' The sales channel object is captured in the argument array at call time and
            ' serialized by the base class once the request is sent.
            Me.InvokeAsync("SaveSalesChannel", New Object() {SalesChannel}, Me.SaveSalesChannelOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveSalesChannelOperationCompleted(ByVal arg As Object)
            ' A completion with no SaveSalesChannelCompleted handler is discarded.
            If (Not (Me.SaveSalesChannelCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveSalesChannelCompleted(Me, New SaveSalesChannelCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Lookup by the Id string, the same kind returned by SaveSalesChannel.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.torvozo.com/dta/management/v7/configurationmsg/GetSalesChannel", RequestElementName:="GetSalesChannelRequest", RequestNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", ResponseNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSalesChannel(ByVal Id As String) As <System.Xml.Serialization.XmlElementAttribute("SalesChannel")> SalesChannel
            ' The Id is the only child of GetSalesChannelRequest.
            Dim results() As Object = Me.Invoke("GetSalesChannel", New Object() {Id})
            ' Nothing when the response has no SalesChannel element.
            Return CType(results(0),SalesChannel)
        End Function
        
        Public Overloads Sub GetSalesChannelAsync(ByVal Id As String)
            Me.GetSalesChannelAsync(Id, Nothing)
        End Sub
        
        Public Overloads Sub GetSalesChannelAsync(ByVal Id As String, ByVal userState As Object)
            ' First async lookup sets the delegate, and later ones reuse it.
            If (Me.GetSalesChannelOperationCompleted Is Nothing) Then
                Me.GetSalesChannelOperationCompleted = AddressOf Me.OnGetSalesChannelOperationCompleted
            End If
            ' User state travels with the call and comes back in
            ' GetSalesChannelCompletedEventArgs.
            Me.InvokeAsync("GetSalesChannel", New Object() {Id}, Me.GetSalesChannelOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetSalesChannelOperationCompleted(ByVal arg As Object)
            ' Raises the event only when someone subscribed.
            If (Not (Me.GetSalesChannelCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetSalesChannelCompleted(Me, New GetSalesChannelCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Search returns bare repeated SalesChannels elements, each becoming one array item.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.torvozo.com/dta/management/v7/configurationmsg/GetSalesChannels", RequestElementName:="GetSalesChannelsRequest", RequestNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", ResponseNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSalesChannels(ByVal SearchCriteria As SalesChannelSearchCriteria) As <System.Xml.Serialization.XmlElementAttribute("SalesChannels")> SalesChannel()
            ' Sends the criteria object as the single request child.
            Dim results() As Object = Me.Invoke("GetSalesChannels", New Object() {SearchCriteria})
            ' Guard against Nothing as well as an empty array in callers.
            Return CType(results(0),SalesChannel())
        End Function
        
        Public Overloads Sub GetSalesChannelsAsync(ByVal SearchCriteria As SalesChannelSearchCriteria)
            Me.GetSalesChannelsAsync(SearchCriteria, Nothing)
        End Sub
        
        Public Overloads Sub GetSalesChannelsAsync(ByVal SearchCriteria As SalesChannelSearchCriteria, ByVal userState As Object)
            ' This operation has its own delegate field, separate from the single-item lookup.
            If (Me.GetSalesChannelsOperationCompleted Is Nothing) Then
                Me.GetSalesChannelsOperationCompleted = AddressOf Me.OnGetSalesChannelsOperationCompleted
            End If
            ' Positional argument array matching the blocking method's one parameter.
            Me.InvokeAsync("GetSalesChannels", New Object() {SearchCriteria}, Me.GetSalesChannelsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetSalesChannelsOperationCompleted(ByVal arg As Object)
            ' Skips the event when nothing is subscribed.
            If (Not (Me.GetSalesChannelsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetSalesChannelsCompleted(Me, New GetSalesChannelsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes one sales channel id and a list of catalog ids. The SOAPAction string is again
        ''' split across two lines, and both halves must be kept when editing.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.torvozo.com/dta/management/v7/configurationmsg/SetAssignedCatalogsOfSale"& _ 
            "sChannel", RequestElementName:="SetAssignedCatalogsOfSalesChannelRequest", RequestNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", ResponseNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetAssignedCatalogsOfSalesChannel(ByVal SalesChannelId As String, <System.Xml.Serialization.XmlElementAttribute("CatalogId")> ByVal CatalogId() As String) As <System.Xml.Serialization.XmlElementAttribute("Result")> Boolean
            ' The XmlElement attribute on CatalogId puts each array item directly under the
            ' request element as its own CatalogId element, after SalesChannelId. For example,
            ' {"a","b"} yields two sibling CatalogId elements, and an empty array yields none.
            Dim results() As Object = Me.Invoke("SetAssignedCatalogsOfSalesChannel", New Object() {SalesChannelId, CatalogId})
            ' Result is read as a Boolean, and an absent element becomes False through CType of
            ' Nothing.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' The async overloads have no XmlElement attributes. The mapping of CatalogId to repeated
        ''' elements still applies because InvokeAsync looks up the serialization rules of the
        ''' blocking method by its operation name.
        ''' </summary>
        Public Overloads Sub SetAssignedCatalogsOfSalesChannelAsync(ByVal SalesChannelId As String, ByVal CatalogId() As String)
            Me.SetAssignedCatalogsOfSalesChannelAsync(SalesChannelId, CatalogId, Nothing)
        End Sub
        
        Public Overloads Sub SetAssignedCatalogsOfSalesChannelAsync(ByVal SalesChannelId As String, ByVal CatalogId() As String, ByVal userState As Object)
            ' The delegate is created on first use and stored for every later assignment call.
            If (Me.SetAssignedCatalogsOfSalesChannelOperationCompleted Is Nothing) Then
                Me.SetAssignedCatalogsOfSalesChannelOperationCompleted = AddressOf Me.OnSetAssignedCatalogsOfSalesChannelOperationCompleted
            End If
            ' The argument order must be SalesChannelId then CatalogId, matching the blocking
            ' method's parameters. Swapping them would send the id list where the single id is
            ' expected.
            Me.InvokeAsync("SetAssignedCatalogsOfSalesChannel", New Object() {SalesChannelId, CatalogId}, Me.SetAssignedCatalogsOfSalesChannelOperationCompleted, userState)
        End Sub
        
        Private Sub OnSetAssignedCatalogsOfSalesChannelOperationCompleted(ByVal arg As Object)
            ' Raises SetAssignedCatalogsOfSalesChannelCompleted only when a handler is attached.
            If (Not (Me.SetAssignedCatalogsOfSalesChannelCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SetAssignedCatalogsOfSalesChannelCompleted(Me, New SetAssignedCatalogsOfSalesChannelCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Reads back catalogs linked to one sales channel. The SOAPAction string is split in two
        ''' and must stay intact when joined.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.torvozo.com/dta/management/v7/configurationmsg/GetAssignedCatalogsOfSale"& _ 
            "sChannel", RequestElementName:="GetAssignedCatalogsOfSalesChannelRequest", RequestNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", ResponseNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAssignedCatalogsOfSalesChannel(ByVal SalesChannelId As String) As <System.Xml.Serialization.XmlElementAttribute("Catalogs")> Catalog()
            ' The sales channel id is the only child of the request element.
            Dim results() As Object = Me.Invoke("GetAssignedCatalogsOfSalesChannel", New Object() {SalesChannelId})
            ' Each Catalogs element in the reply becomes one Catalog in the array. Check for
            ' Nothing when the channel has no catalogs.
            Return CType(results(0),Catalog())
        End Function
        
        Public Overloads Sub GetAssignedCatalogsOfSalesChannelAsync(ByVal SalesChannelId As String)
            Me.GetAssignedCatalogsOfSalesChannelAsync(SalesChannelId, Nothing)
        End Sub
        
        Public Overloads Sub GetAssignedCatalogsOfSalesChannelAsync(ByVal SalesChannelId As String, ByVal userState As Object)
            ' The delegate for this read is created once and reused.
            If (Me.GetAssignedCatalogsOfSalesChannelOperationCompleted Is Nothing) Then
                Me.GetAssignedCatalogsOfSalesChannelOperationCompleted = AddressOf Me.OnGetAssignedCatalogsOfSalesChannelOperationCompleted
            End If
            ' The completion is raised through the synchronization context captured here.
            Me.InvokeAsync("GetAssignedCatalogsOfSalesChannel", New Object() {SalesChannelId}, Me.GetAssignedCatalogsOfSalesChannelOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAssignedCatalogsOfSalesChannelOperationCompleted(ByVal arg As Object)
            ' No subscriber means no event for this completion.
            If (Not (Me.GetAssignedCatalogsOfSalesChannelCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAssignedCatalogsOfSalesChannelCompleted(Me, New GetAssignedCatalogsOfSalesChannelCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The mirror of the catalog-assignment setter, from the catalog side: one catalog id plus
        ''' a list of sales channel ids.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.torvozo.com/dta/management/v7/configurationmsg/SetAssignedSalesChannelsOf"& _ 
            "Catalog", RequestElementName:="SetAssignedSalesChannelsOfCatalogRequest", RequestNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", ResponseNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetAssignedSalesChannelsOfCatalog(ByVal CatalogId As String, <System.Xml.Serialization.XmlElementAttribute("SalesChannelId")> ByVal SalesChannelId() As String) As <System.Xml.Serialization.XmlElementAttribute("Result")> Boolean
            ' SalesChannelId items become repeated SalesChannelId elements after CatalogId, one
            ' per item. For example, three ids produce three sibling elements, and an empty array
            ' produces none.
            Dim results() As Object = Me.Invoke("SetAssignedSalesChannelsOfCatalog", New Object() {CatalogId, SalesChannelId})
            ' False comes back both for an explicit false Result and for a response lacking the
            ' element.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub SetAssignedSalesChannelsOfCatalogAsync(ByVal CatalogId As String, ByVal SalesChannelId() As String)
            ' Forwards to the full overload with no user state.
            Me.SetAssignedSalesChannelsOfCatalogAsync(CatalogId, SalesChannelId, Nothing)
        End Sub
        
        Public Overloads Sub SetAssignedSalesChannelsOfCatalogAsync(ByVal CatalogId As String, ByVal SalesChannelId() As String, ByVal userState As Object)
            ' Lazily creates the completion delegate for this setter.
            If (Me.SetAssignedSalesChannelsOfCatalogOperationCompleted Is Nothing) Then
                Me.SetAssignedSalesChannelsOfCatalogOperationCompleted = AddressOf Me.OnSetAssignedSalesChannelsOfCatalogOperationCompleted
            End If
            ' Argument order CatalogId then SalesChannelId must match the blocking method, since
            ' items are mapped by position.
            Me.InvokeAsync("SetAssignedSalesChannelsOfCatalog", New Object() {CatalogId, SalesChannelId}, Me.SetAssignedSalesChannelsOfCatalogOperationCompleted, userState)
        End Sub
        
        Private Sub OnSetAssignedSalesChannelsOfCatalogOperationCompleted(ByVal arg As Object)
            ' Raises the completed event only when someone listens.
            If (Not (Me.SetAssignedSalesChannelsOfCatalogCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SetAssignedSalesChannelsOfCatalogCompleted(Me, New SetAssignedSalesChannelsOfCatalogCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Reads the sales channels linked to a catalog, answering the same question as
        ''' GetAssignedCatalogsOfSalesChannel from the catalog side.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.torvozo.com/dta/management/v7/configurationmsg/GetAssignedSalesChannelsOf"& _ 
            "Catalog", RequestElementName:="GetAssignedSalesChannelsOfCatalogRequest", RequestNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", ResponseNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAssignedSalesChannelsOfCatalog(ByVal CatalogId As String) As <System.Xml.Serialization.XmlElementAttribute("SalesChannels")> SalesChannel()
            ' The catalog id is sent as the only request child.
            Dim results() As Object = Me.Invoke("GetAssignedSalesChannelsOfCatalog", New Object() {CatalogId})
            ' Each SalesChannels element becomes one array item. Callers should handle Nothing
            ' when nothing is assigned.
            Return CType(results(0),SalesChannel())
        End Function
        
        Public Overloads Sub GetAssignedSalesChannelsOfCatalogAsync(ByVal CatalogId As String)
            Me.GetAssignedSalesChannelsOfCatalogAsync(CatalogId, Nothing)
        End Sub
        
        Public Overloads Sub GetAssignedSalesChannelsOfCatalogAsync(ByVal CatalogId As String, ByVal userState As Object)
            ' The delegate is stored once and reused for later reads.
            If (Me.GetAssignedSalesChannelsOfCatalogOperationCompleted Is Nothing) Then
                Me.GetAssignedSalesChannelsOfCatalogOperationCompleted = AddressOf Me.OnGetAssignedSalesChannelsOfCatalogOperationCompleted
            End If
            ' Returns at once, and the outcome arrives only through
            ' GetAssignedSalesChannelsOfCatalogCompleted.
            Me.InvokeAsync("GetAssignedSalesChannelsOfCatalog", New Object() {CatalogId}, Me.GetAssignedSalesChannelsOfCatalogOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAssignedSalesChannelsOfCatalogOperationCompleted(ByVal arg As Object)
            ' Completions with no subscriber are dropped here.
            If (Not (Me.GetAssignedSalesChannelsOfCatalogCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The results, error, cancellation flag and user state are passed on unchanged for
                ' the event args class to interpret.
                RaiseEvent GetAssignedSalesChannelsOfCatalogCompleted(Me, New GetAssignedSalesChannelsOfCatalogCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
