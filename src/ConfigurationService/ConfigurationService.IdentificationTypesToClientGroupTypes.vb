' Client-side SOAP operations for identification types, their assigned contractors and
' identification issuers, client groups and client group types, each offered as a blocking call
' and as an event-based asynchronous call. A blocking method packs its arguments into an object
' array in parameter order and passes it, with the operation name, to the inherited Invoke. It
' then casts the first element of the returned array to the declared result type. An Async
' overload lazily caches one SendOrPostCallback per operation in an instance field and hands it to
' InvokeAsync with the caller's state. When the reply arrives, the matching
' On...OperationCompleted handler wraps the InvokeCompletedEventArgs in an operation-specific args
' object and raises the completion event. Every operation shown names AuthenticationHeaderValue as
' its SOAP header, so that member is read from the instance at call time and must be set before
' calling.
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
        ''' Completion callback for the single-identification-type request; arg is the
        ''' InvokeCompletedEventArgs built by InvokeAsync, and the CType below relies on that. The
        ''' test reads the hidden backing delegate that Visual Basic creates for the event, so when
        ''' no handler is attached the reply is dropped without building event args.
        ''' </summary>
        Private Sub OnGetIdentificationTypeOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetIdentificationTypeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are forwarded unchanged, so a failed or
                ' cancelled call still raises this event, with Error or Cancelled set instead of a
                ' usable result.
                RaiseEvent GetIdentificationTypeCompleted(Me, New GetIdentificationTypeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.skidata.com/dta/management/v7/configurationmsg/GetIdentificationTypes", RequestElementName:="GetIdentificationTypesRequest", RequestNamespace:="http://www.skidata.com/dta/management/v7/configurationmsg", ResponseNamespace:="http://www.skidata.com/dta/management/v7/configurationmsg", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetIdentificationTypes(ByVal SearchCriteria As IdentificationTypeSearchCriteria) As <System.Xml.Serialization.XmlElementAttribute("IdentificationTypes")> IdentificationType()
            ' Invoke finds the method of this name carrying SoapDocumentMethod, writes the array
            ' entries as children of GetIdentificationTypesRequest in array order, and blocks
            ' until the reply arrives; a SOAP fault comes back as a thrown exception, never as a
            ' return value.
            Dim results() As Object = Me.Invoke("GetIdentificationTypes", New Object() {SearchCriteria})
            ' Index 0 of the results holds the deserialized return value, the IdentificationTypes
            ' elements; if that value is Nothing, the cast yields Nothing, not an empty array, so
            ' callers should test for Nothing before looping.
            Return CType(results(0),IdentificationType())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetIdentificationTypesAsync(ByVal SearchCriteria As IdentificationTypeSearchCriteria)
            ' Passes Nothing as the state, so completion events from calls started this way carry
            ' UserState Nothing and cannot be told apart when several run at once; use the
            ' two-argument overload to correlate them.
            Me.GetIdentificationTypesAsync(SearchCriteria, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetIdentificationTypesAsync(ByVal SearchCriteria As IdentificationTypeSearchCriteria, ByVal userState As Object)
            ' The callback delegate is created only on first use and then kept in the field, so
            ' every later call of this operation on the same instance reuses the same delegate.
            If (Me.GetIdentificationTypesOperationCompleted Is Nothing) Then
                Me.GetIdentificationTypesOperationCompleted = AddressOf Me.OnGetIdentificationTypesOperationCompleted
            End If
            ' Returns as soon as the request is started; the reply is delivered to
            ' OnGetIdentificationTypesOperationCompleted through the synchronization context
            ' captured when the call began, so in a forms application the event fires on the UI
            ' thread.
            Me.InvokeAsync("GetIdentificationTypes", New Object() {SearchCriteria}, Me.GetIdentificationTypesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Same pattern as the other completion handlers: arg must be an InvokeCompletedEventArgs,
        ''' and nothing is raised unless a GetIdentificationTypesCompleted handler is attached.
        ''' </summary>
        Private Sub OnGetIdentificationTypesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetIdentificationTypesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args object receives the raw Results array; the userState given to
                ' GetIdentificationTypesAsync comes back here as invokeArgs.UserState.
                RaiseEvent GetIdentificationTypesCompleted(Me, New GetIdentificationTypesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.skidata.com/dta/management/v7/configurationmsg/DeleteIdentificationType", RequestElementName:="DeleteIdentificationTypeRequest", RequestNamespace:="http://www.skidata.com/dta/management/v7/configurationmsg", ResponseNamespace:="http://www.skidata.com/dta/management/v7/configurationmsg", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteIdentificationType(ByVal Id As String) As <System.Xml.Serialization.XmlElementAttribute("Result")> Boolean
            ' The Id string becomes the only child element of DeleteIdentificationTypeRequest.
            Dim results() As Object = Me.Invoke("DeleteIdentificationType", New Object() {Id})
            ' The Result element arrives boxed at index 0 and is unboxed to Boolean; the Boolean
            ' is the only success indicator the service returns, while transport errors and SOAP
            ' faults throw from Invoke instead.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteIdentificationTypeAsync(ByVal Id As String)
            ' Forwards with Nothing as the state, so overlapping deletes started through this
            ' overload cannot be matched to their completion events.
            Me.DeleteIdentificationTypeAsync(Id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteIdentificationTypeAsync(ByVal Id As String, ByVal userState As Object)
            ' Lazily creates the callback once per instance; later deletes on the same instance
            ' reuse it.
            If (Me.DeleteIdentificationTypeOperationCompleted Is Nothing) Then
                Me.DeleteIdentificationTypeOperationCompleted = AddressOf Me.OnDeleteIdentificationTypeOperationCompleted
            End If
            ' Non-blocking: the Boolean result is delivered only through
            ' DeleteIdentificationTypeCompleted, never returned here.
            Me.InvokeAsync("DeleteIdentificationType", New Object() {Id}, Me.DeleteIdentificationTypeOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the asynchronous delete finishes; a missing handler means the outcome,
        ''' including any error, is silently discarded.
        ''' </summary>
        Private Sub OnDeleteIdentificationTypeOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteIdentificationTypeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are passed through, so handlers must check them before
                ' trusting the Boolean carried in Results.
                RaiseEvent DeleteIdentificationTypeCompleted(Me, New DeleteIdentificationTypeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.skidata.com/dta/management/v7/configurationmsg/SetAssignedContractorsOfIdentific"& _ 
            "ationType", RequestElementName:="SetAssignedContractorsOfIdentificationTypeRequest", RequestNamespace:="http://www.skidata.com/dta/management/v7/configurationmsg", ResponseNamespace:="http://www.skidata.com/dta/management/v7/configurationmsg", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetAssignedContractorsOfIdentificationType(ByVal IdentificationTypeId As String, <System.Xml.Serialization.XmlElementAttribute("ContractorId")> ByVal ContractorId() As String) As <System.Xml.Serialization.XmlElementAttribute("Result")> Boolean
            ' Array positions must match the parameter order of this method because Invoke maps
            ' them onto parameters: IdentificationTypeId first, then ContractorId. Since
            ' ContractorId carries XmlElement, each entry is written as its own ContractorId
            ' sibling with no wrapping element; for example, entries c1 and c2 produce two
            ' ContractorId elements after IdentificationTypeId.
            Dim results() As Object = Me.Invoke("SetAssignedContractorsOfIdentificationType", New Object() {IdentificationTypeId, ContractorId})
            ' Unboxes the Result element to Boolean; as with the other Boolean operations,
            ' failures other than a False result surface as exceptions.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SetAssignedContractorsOfIdentificationTypeAsync(ByVal IdentificationTypeId As String, ByVal ContractorId() As String)
            ' Uses Nothing as the state; the contractor array is passed through as given, without
            ' copying or validation.
            Me.SetAssignedContractorsOfIdentificationTypeAsync(IdentificationTypeId, ContractorId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SetAssignedContractorsOfIdentificationTypeAsync(ByVal IdentificationTypeId As String, ByVal ContractorId() As String, ByVal userState As Object)
            ' Caches the callback on first use so repeated assignments do not allocate a new
            ' delegate each time.
            If (Me.SetAssignedContractorsOfIdentificationTypeOperationCompleted Is Nothing) Then
                Me.SetAssignedContractorsOfIdentificationTypeOperationCompleted = AddressOf Me.OnSetAssignedContractorsOfIdentificationTypeOperationCompleted
            End If
            ' The argument order here mirrors the blocking call, IdentificationTypeId then
            ' ContractorId, and must stay in step with it because both go through the same SOAP
            ' method description.
            Me.InvokeAsync("SetAssignedContractorsOfIdentificationType", New Object() {IdentificationTypeId, ContractorId}, Me.SetAssignedContractorsOfIdentificationTypeOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises nothing unless a handler is attached to
        ''' SetAssignedContractorsOfIdentificationTypeCompleted.
        ''' </summary>
        Private Sub OnSetAssignedContractorsOfIdentificationTypeOperationCompleted(ByVal arg As Object)
            If (Not (Me.SetAssignedContractorsOfIdentificationTypeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the raw InvokeCompletedEventArgs fields in the operation-specific args
                ' type so handlers receive the Boolean result in typed form.
                RaiseEvent SetAssignedContractorsOfIdentificationTypeCompleted(Me, New SetAssignedContractorsOfIdentificationTypeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.skidata.com/dta/management/v7/configurationmsg/GetAssignedContractorsOfIdentifi"& _ 
            "cationType", RequestElementName:="GetAssignedContractorsOfIdentificationTypeRequest", RequestNamespace:="http://www.skidata.com/dta/management/v7/configurationmsg", ResponseNamespace:="http://www.skidata.com/dta/management/v7/configurationmsg", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAssignedContractorsOfIdentificationType(ByVal IdentificationTypeId As String) As <System.Xml.Serialization.XmlElementAttribute("Contractors")> Contractor()
            ' Sends only the identification type identifier; the service replies with the
            ' contractors assigned to that type.
            Dim results() As Object = Me.Invoke("GetAssignedContractorsOfIdentificationType", New Object() {IdentificationTypeId})
            ' Casts the Contractors elements at index 0 to a Contractor array; a Nothing value
            ' stays Nothing.
            Return CType(results(0),Contractor())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetAssignedContractorsOfIdentificationTypeAsync(ByVal IdentificationTypeId As String)
            ' Nothing as the state means concurrent lookups started this way cannot be correlated
            ' in the completion event.
            Me.GetAssignedContractorsOfIdentificationTypeAsync(IdentificationTypeId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetAssignedContractorsOfIdentificationTypeAsync(ByVal IdentificationTypeId As String, ByVal userState As Object)
            ' One delegate per instance, created on first use and then reused.
            If (Me.GetAssignedContractorsOfIdentificationTypeOperationCompleted Is Nothing) Then
                Me.GetAssignedContractorsOfIdentificationTypeOperationCompleted = AddressOf Me.OnGetAssignedContractorsOfIdentificationTypeOperationCompleted
            End If
            ' Starts the request and returns immediately; the contractor list arrives through
            ' GetAssignedContractorsOfIdentificationTypeCompleted.
            Me.InvokeAsync("GetAssignedContractorsOfIdentificationType", New Object() {IdentificationTypeId}, Me.GetAssignedContractorsOfIdentificationTypeOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for the contractor lookup; it does nothing when no subscriber is
        ''' attached.
        ''' </summary>
        Private Sub OnGetAssignedContractorsOfIdentificationTypeOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAssignedContractorsOfIdentificationTypeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The caller's state object travels unchanged from the Async call to here through
                ' invokeArgs.UserState.
                RaiseEvent GetAssignedContractorsOfIdentificationTypeCompleted(Me, New GetAssignedContractorsOfIdentificationTypeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.skidata.com/dta/management/v7/configurationmsg/SetAssignedIdentificationIssuer"& _ 
            "sOfIdentificationType", RequestElementName:="SetAssignedIdentificationIssuersOfIdentificationTypeRequest", RequestNamespace:="http://www.skidata.com/dta/management/v7/configurationmsg", ResponseNamespace:="http://www.skidata.com/dta/management/v7/configurationmsg", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetAssignedIdentificationIssuersOfIdentificationType(ByVal IdentificationTypeId As String, <System.Xml.Serialization.XmlElementAttribute("IdentificationIssuerId")> ByVal IdentificationIssuerId() As String) As <System.Xml.Serialization.XmlElementAttribute("Result")> Boolean
            ' Same shape as the contractor assignment: IdentificationTypeId first, then
            ' IdentificationIssuerId, which XmlElement flattens into one IdentificationIssuerId
            ' element per array entry.
            Dim results() As Object = Me.Invoke("SetAssignedIdentificationIssuersOfIdentificationType", New Object() {IdentificationTypeId, IdentificationIssuerId})
            ' Returns the unboxed Result element; a service-side rejection shows up as False,
            ' while a fault throws.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SetAssignedIdentificationIssuersOfIdentificationTypeAsync(ByVal IdentificationTypeId As String, ByVal IdentificationIssuerId() As String)
            ' Forwards with Nothing as the state.
            Me.SetAssignedIdentificationIssuersOfIdentificationTypeAsync(IdentificationTypeId, IdentificationIssuerId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SetAssignedIdentificationIssuersOfIdentificationTypeAsync(ByVal IdentificationTypeId As String, ByVal IdentificationIssuerId() As String, ByVal userState As Object)
            ' Creates the callback only once; the field keeps it for the lifetime of the instance.
            If (Me.SetAssignedIdentificationIssuersOfIdentificationTypeOperationCompleted Is Nothing) Then
                Me.SetAssignedIdentificationIssuersOfIdentificationTypeOperationCompleted = AddressOf Me.OnSetAssignedIdentificationIssuersOfIdentificationTypeOperationCompleted
            End If
            ' Argument order matches the blocking call and the parameter order of the SOAP method;
            ' swapping the entries would serialize each value under the wrong element.
            Me.InvokeAsync("SetAssignedIdentificationIssuersOfIdentificationType", New Object() {IdentificationTypeId, IdentificationIssuerId}, Me.SetAssignedIdentificationIssuersOfIdentificationTypeOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for the issuer assignment; skipped entirely when no handler is
        ''' attached.
        ''' </summary>
        Private Sub OnSetAssignedIdentificationIssuersOfIdentificationTypeOperationCompleted(ByVal arg As Object)
            If (Not (Me.SetAssignedIdentificationIssuersOfIdentificationTypeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are forwarded, so handlers see failures as well as Boolean
                ' results.
                RaiseEvent SetAssignedIdentificationIssuersOfIdentificationTypeCompleted(Me, New SetAssignedIdentificationIssuersOfIdentificationTypeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.skidata.com/dta/management/v7/configurationmsg/GetAssignedIdentificationIssuer"& _ 
            "sOfIdentificationType", RequestElementName:="GetAssignedIdentificationIssuersOfIdentificationTypeRequest", RequestNamespace:="http://www.skidata.com/dta/management/v7/configurationmsg", ResponseNamespace:="http://www.skidata.com/dta/management/v7/configurationmsg", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAssignedIdentificationIssuersOfIdentificationType(ByVal IdentificationTypeId As String) As <System.Xml.Serialization.XmlElementAttribute("IdentificationIssuer")> IdentificationIssuer()
            ' Requests the issuers assigned to one identification type; the reply element is named
            ' IdentificationIssuer, matching the XmlElement on the return type.
            Dim results() As Object = Me.Invoke("GetAssignedIdentificationIssuersOfIdentificationType", New Object() {IdentificationTypeId})
            ' Casts index 0 to an IdentificationIssuer array; a Nothing value casts to Nothing
            ' rather than an empty array.
            Return CType(results(0),IdentificationIssuer())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetAssignedIdentificationIssuersOfIdentificationTypeAsync(ByVal IdentificationTypeId As String)
            ' Forwards with Nothing as the state.
            Me.GetAssignedIdentificationIssuersOfIdentificationTypeAsync(IdentificationTypeId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetAssignedIdentificationIssuersOfIdentificationTypeAsync(ByVal IdentificationTypeId As String, ByVal userState As Object)
            ' Lazily creates and caches the per-operation callback.
            If (Me.GetAssignedIdentificationIssuersOfIdentificationTypeOperationCompleted Is Nothing) Then
                Me.GetAssignedIdentificationIssuersOfIdentificationTypeOperationCompleted = AddressOf Me.OnGetAssignedIdentificationIssuersOfIdentificationTypeOperationCompleted
            End If
            ' Non-blocking; the issuer list is delivered later through
            ' GetAssignedIdentificationIssuersOfIdentificationTypeCompleted.
            Me.InvokeAsync("GetAssignedIdentificationIssuersOfIdentificationType", New Object() {IdentificationTypeId}, Me.GetAssignedIdentificationIssuersOfIdentificationTypeOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler; raises only when a subscriber exists.
        ''' </summary>
        Private Sub OnGetAssignedIdentificationIssuersOfIdentificationTypeOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAssignedIdentificationIssuersOfIdentificationTypeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Packs the raw results into the typed args so handlers read the issuer array
                ' without casting.
                RaiseEvent GetAssignedIdentificationIssuersOfIdentificationTypeCompleted(Me, New GetAssignedIdentificationIssuersOfIdentificationTypeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.skidata.com/dta/management/v7/configurationmsg/SaveClientGroup", RequestElementName:="SaveClientGroupRequest", RequestNamespace:="http://www.skidata.com/dta/management/v7/configurationmsg", ResponseNamespace:="http://www.skidata.com/dta/management/v7/configurationmsg", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveClientGroup(ByVal ClientGroup As ClientGroup) As <System.Xml.Serialization.XmlElementAttribute("Id")> String
            ' XmlSerializer writes the whole ClientGroup object under SaveClientGroupRequest; only
            ' its public read/write fields and properties are serialized.
            Dim results() As Object = Me.Invoke("SaveClientGroup", New Object() {ClientGroup})
            ' The reply's Id element is returned as a String; a Nothing value casts to Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveClientGroupAsync(ByVal ClientGroup As ClientGroup)
            ' Forwards with Nothing as the state.
            Me.SaveClientGroupAsync(ClientGroup, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveClientGroupAsync(ByVal ClientGroup As ClientGroup, ByVal userState As Object)
            ' The save callback is created once and reused for every asynchronous save on this
            ' instance.
            If (Me.SaveClientGroupOperationCompleted Is Nothing) Then
                Me.SaveClientGroupOperationCompleted = AddressOf Me.OnSaveClientGroupOperationCompleted
            End If
            ' Starts the save and returns at once; the returned Id is available only through
            ' SaveClientGroupCompleted.
            Me.InvokeAsync("SaveClientGroup", New Object() {ClientGroup}, Me.SaveClientGroupOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the asynchronous save completes; with no handler attached, the Id returned by
        ''' the service is lost.
        ''' </summary>
        Private Sub OnSaveClientGroupOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveClientGroupCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState pass through unchanged into the typed
                ' save args.
                RaiseEvent SaveClientGroupCompleted(Me, New SaveClientGroupCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.skidata.com/dta/management/v7/configurationmsg/GetClientGroup", RequestElementName:="GetClientGroupRequest", RequestNamespace:="http://www.skidata.com/dta/management/v7/configurationmsg", ResponseNamespace:="http://www.skidata.com/dta/management/v7/configurationmsg", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetClientGroup(ByVal ClientGroupId As String) As <System.Xml.Serialization.XmlElementAttribute("ClientGroup")> ClientGroup
            ' Sends the identifier as the only child of GetClientGroupRequest.
            Dim results() As Object = Me.Invoke("GetClientGroup", New Object() {ClientGroupId})
            ' Casts the single ClientGroup element at index 0; when the reply holds no group, the
            ' cast yields Nothing rather than throwing.
            Return CType(results(0),ClientGroup)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetClientGroupAsync(ByVal ClientGroupId As String)
            ' Forwards with Nothing as the state.
            Me.GetClientGroupAsync(ClientGroupId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetClientGroupAsync(ByVal ClientGroupId As String, ByVal userState As Object)
            ' One cached callback per instance, created on first use.
            If (Me.GetClientGroupOperationCompleted Is Nothing) Then
                Me.GetClientGroupOperationCompleted = AddressOf Me.OnGetClientGroupOperationCompleted
            End If
            ' The group arrives later through GetClientGroupCompleted; the thread that started the
            ' call is not blocked.
            Me.InvokeAsync("GetClientGroup", New Object() {ClientGroupId}, Me.GetClientGroupOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for the single-group lookup; does nothing without a subscriber.
        ''' </summary>
        Private Sub OnGetClientGroupOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetClientGroupCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the raw results in the typed args for GetClientGroupCompleted.
                RaiseEvent GetClientGroupCompleted(Me, New GetClientGroupCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.skidata.com/dta/management/v7/configurationmsg/GetClientGroups", RequestElementName:="GetClientGroupsRequest", RequestNamespace:="http://www.skidata.com/dta/management/v7/configurationmsg", ResponseNamespace:="http://www.skidata.com/dta/management/v7/configurationmsg", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetClientGroups(ByVal SearchCriteria As ClientGroupSearchCriteria) As <System.Xml.Serialization.XmlElementAttribute("ClientGroups")> ClientGroup()
            ' The search criteria object is serialized whole under GetClientGroupsRequest; which
            ' of its members narrow the search is decided by the service, not here.
            Dim results() As Object = Me.Invoke("GetClientGroups", New Object() {SearchCriteria})
            ' Casts the ClientGroups elements at index 0 to a ClientGroup array; check for Nothing
            ' before iterating.
            Return CType(results(0),ClientGroup())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetClientGroupsAsync(ByVal SearchCriteria As ClientGroupSearchCriteria)
            ' Forwards with Nothing as the state.
            Me.GetClientGroupsAsync(SearchCriteria, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetClientGroupsAsync(ByVal SearchCriteria As ClientGroupSearchCriteria, ByVal userState As Object)
            ' Lazily creates the search callback and keeps it for later searches.
            If (Me.GetClientGroupsOperationCompleted Is Nothing) Then
                Me.GetClientGroupsOperationCompleted = AddressOf Me.OnGetClientGroupsOperationCompleted
            End If
            ' Non-blocking search; results come through GetClientGroupsCompleted.
            Me.InvokeAsync("GetClientGroups", New Object() {SearchCriteria}, Me.GetClientGroupsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for the group search; skipped when no handler is attached.
        ''' </summary>
        Private Sub OnGetClientGroupsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetClientGroupsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are passed through so handlers can tell a failed search from
                ' an empty one.
                RaiseEvent GetClientGroupsCompleted(Me, New GetClientGroupsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.skidata.com/dta/management/v7/configurationmsg/DeleteClientGroup", RequestElementName:="DeleteClientGroupRequest", RequestNamespace:="http://www.skidata.com/dta/management/v7/configurationmsg", ResponseNamespace:="http://www.skidata.com/dta/management/v7/configurationmsg", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteClientGroup(ByVal ClientGroupId As String) As <System.Xml.Serialization.XmlElementAttribute("Result")> Boolean
            ' The group identifier is the only argument; the reply is a single Result element.
            Dim results() As Object = Me.Invoke("DeleteClientGroup", New Object() {ClientGroupId})
            ' Unboxes Result to Boolean; exceptions rather than False signal transport or SOAP
            ' failures.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteClientGroupAsync(ByVal ClientGroupId As String)
            ' Forwards with Nothing as the state.
            Me.DeleteClientGroupAsync(ClientGroupId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteClientGroupAsync(ByVal ClientGroupId As String, ByVal userState As Object)
            ' Creates the delete callback once per instance.
            If (Me.DeleteClientGroupOperationCompleted Is Nothing) Then
                Me.DeleteClientGroupOperationCompleted = AddressOf Me.OnDeleteClientGroupOperationCompleted
            End If
            ' Starts the delete and returns; the Boolean outcome is delivered only through
            ' DeleteClientGroupCompleted.
            Me.InvokeAsync("DeleteClientGroup", New Object() {ClientGroupId}, Me.DeleteClientGroupOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for the group delete; the outcome is dropped if nobody subscribes.
        ''' </summary>
        Private Sub OnDeleteClientGroupOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteClientGroupCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The caller's state object returns here unchanged through invokeArgs.UserState.
                RaiseEvent DeleteClientGroupCompleted(Me, New DeleteClientGroupCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.skidata.com/dta/management/v7/configurationmsg/SaveClientGroupType", RequestElementName:="SaveClientGroupTypeRequest", RequestNamespace:="http://www.skidata.com/dta/management/v7/configurationmsg", ResponseNamespace:="http://www.skidata.com/dta/management/v7/configurationmsg", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveClientGroupType(ByVal ClientGroupType As ClientGroupType) As <System.Xml.Serialization.XmlElementAttribute("Id")> String
            ' Serializes the whole ClientGroupType object under SaveClientGroupTypeRequest.
            Dim results() As Object = Me.Invoke("SaveClientGroupType", New Object() {ClientGroupType})
            ' Returns the Id element of the reply as a String.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveClientGroupTypeAsync(ByVal ClientGroupType As ClientGroupType)
            ' Forwards with Nothing as the state.
            Me.SaveClientGroupTypeAsync(ClientGroupType, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveClientGroupTypeAsync(ByVal ClientGroupType As ClientGroupType, ByVal userState As Object)
            ' The save-type callback is cached after first use.
            If (Me.SaveClientGroupTypeOperationCompleted Is Nothing) Then
                Me.SaveClientGroupTypeOperationCompleted = AddressOf Me.OnSaveClientGroupTypeOperationCompleted
            End If
            ' Non-blocking; the Id arrives through SaveClientGroupTypeCompleted.
            Me.InvokeAsync("SaveClientGroupType", New Object() {ClientGroupType}, Me.SaveClientGroupTypeOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for saving a client group type; raises only when a handler exists.
        ''' </summary>
        Private Sub OnSaveClientGroupTypeOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveClientGroupTypeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards all four completion fields into the typed args.
                RaiseEvent SaveClientGroupTypeCompleted(Me, New SaveClientGroupTypeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.skidata.com/dta/management/v7/configurationmsg/GetClientGroupType", RequestElementName:="GetClientGroupTypeRequest", RequestNamespace:="http://www.skidata.com/dta/management/v7/configurationmsg", ResponseNamespace:="http://www.skidata.com/dta/management/v7/configurationmsg", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetClientGroupType(ByVal ClientGroupTypeId As String) As <System.Xml.Serialization.XmlElementAttribute("ClientGroupType")> ClientGroupType
            ' Requests one client group type by its identifier.
            Dim results() As Object = Me.Invoke("GetClientGroupType", New Object() {ClientGroupTypeId})
            ' Casts the ClientGroupType element at index 0; an absent element yields Nothing.
            Return CType(results(0),ClientGroupType)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetClientGroupTypeAsync(ByVal ClientGroupTypeId As String)
            ' Forwards with Nothing as the state.
            Me.GetClientGroupTypeAsync(ClientGroupTypeId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetClientGroupTypeAsync(ByVal ClientGroupTypeId As String, ByVal userState As Object)
            ' Creates the callback only on the first asynchronous lookup of this operation.
            If (Me.GetClientGroupTypeOperationCompleted Is Nothing) Then
                Me.GetClientGroupTypeOperationCompleted = AddressOf Me.OnGetClientGroupTypeOperationCompleted
            End If
            ' Returns immediately; the type arrives through GetClientGroupTypeCompleted.
            Me.InvokeAsync("GetClientGroupType", New Object() {ClientGroupTypeId}, Me.GetClientGroupTypeOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for the single-type lookup; does nothing without a subscriber.
        ''' </summary>
        Private Sub OnGetClientGroupTypeOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetClientGroupTypeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the raw results so handlers receive a typed ClientGroupType.
                RaiseEvent GetClientGroupTypeCompleted(Me, New GetClientGroupTypeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.skidata.com/dta/management/v7/configurationmsg/GetClientGroupTypes", RequestElementName:="GetClientGroupTypesRequest", RequestNamespace:="http://www.skidata.com/dta/management/v7/configurationmsg", ResponseNamespace:="http://www.skidata.com/dta/management/v7/configurationmsg", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetClientGroupTypes(ByVal SearchCriteria As ClientGroupTypeSearchCriteria) As <System.Xml.Serialization.XmlElementAttribute("ClientGroupTypes")> ClientGroupType()
            ' The criteria object is serialized whole under GetClientGroupTypesRequest, and the
            ' reply comes back as repeated ClientGroupTypes elements.
            Dim results() As Object = Me.Invoke("GetClientGroupTypes", New Object() {SearchCriteria})
            ' Casts index 0 to a ClientGroupType array; a Nothing value stays Nothing.
            Return CType(results(0),ClientGroupType())
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetClientGroupTypesAsync(ByVal SearchCriteria As ClientGroupTypeSearchCriteria)
            ' Forwards with Nothing as the state.
            Me.GetClientGroupTypesAsync(SearchCriteria, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetClientGroupTypesAsync(ByVal SearchCriteria As ClientGroupTypeSearchCriteria, ByVal userState As Object)
            ' As in the other Async overloads, the callback field is filled once and then reused.
            If (Me.GetClientGroupTypesOperationCompleted Is Nothing) Then
                Me.GetClientGroupTypesOperationCompleted = AddressOf Me.OnGetClientGroupTypesOperationCompleted
            End If
            ' Starts the type search without blocking; the matching completion handler raises
            ' GetClientGroupTypesCompleted with the caller's state.
            Me.InvokeAsync("GetClientGroupTypes", New Object() {SearchCriteria}, Me.GetClientGroupTypesOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
