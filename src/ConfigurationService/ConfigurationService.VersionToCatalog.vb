' Turns a set of remote configuration operations into client calls over SOAP. Each operation has a
' blocking function, two Async overloads and a private completion handler. The blocking function
' packs its arguments into an object array in declaration order and passes it, with the operation
' name, to the base class Invoke. It then casts entries of the returned array back to typed
' values. The Async overloads start the same request through InvokeAsync using a callback field
' that is created on first use; when the reply arrives, that handler wraps the outcome in a typed
' event-args object and raises the matching Completed event.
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
        ''' Public completion events that callers subscribe to before starting an asynchronous call.
        ''' VB backs every event with a hidden delegate field named after the event plus "Event",
        ''' and the completion handlers below test that kind of field for Nothing before raising.
        ''' </summary>
        Public Event GetMessagesCompleted As GetMessagesCompletedEventHandler
        
        Public Event DeleteMessagesCompleted As DeleteMessagesCompletedEventHandler
        
        Public Event GetNotificationsCompleted As GetNotificationsCompletedEventHandler
        
        Public Event SavePublicKeyListCompleted As SavePublicKeyListCompletedEventHandler
        
        Public Event GetPublicKeyListCompleted As GetPublicKeyListCompletedEventHandler
        
        ''' <summary>
        ''' The SoapHeader attribute makes the base class write the member named
        ''' AuthenticationHeaderValue into the request header on this call. The document, literal
        ''' and wrapped settings place the parameters, here none, inside a GetVersionRequest element
        ''' and read the reply from the given response namespace. The first string is sent as the
        ''' SOAPAction value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.torvozo.com/dta/management/v7/configurationmsg/GetVersion", RequestElementName:="GetVersionRequest", RequestNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", ResponseNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetVersion(ByRef ServiceName As String, ByRef MajorVersion As String, ByRef MinorVersion As String, ByRef SystemDate As Date) As <System.Xml.Serialization.XmlElementAttribute("SystemName")> String
            ' New Object(-1) {} is a zero-length array because the request carries no parameters.
            ' Invoke blocks until the reply is deserialized and throws on a SOAP fault or
            ' transport failure.
            Dim results() As Object = Me.Invoke("GetVersion", New Object(-1) {})
            ' Invoke returns the return value first and then each ByRef parameter in declaration
            ' order, so the array has five entries. Index 0 is SystemName, and indexes 1 to 4 are
            ' ServiceName, MajorVersion, MinorVersion and SystemDate.
            ServiceName = CType(results(1),String)
            MajorVersion = CType(results(2),String)
            MinorVersion = CType(results(3),String)
            ' SystemDate is a value type, so CType unboxes it here. If Invoke throws, none of the
            ' ByRef arguments is touched.
            SystemDate = CType(results(4),Date)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts GetVersion without blocking and without user state. The outputs that the blocking
        ''' version returns through ByRef arguments can only reach the caller through the
        ''' GetVersionCompleted event args.
        ''' </summary>
        Public Overloads Sub GetVersionAsync()
            Me.GetVersionAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' userState travels unchanged into the completion event args, so a caller that starts
        ''' several requests can tell their completions apart.
        ''' </summary>
        Public Overloads Sub GetVersionAsync(ByVal userState As Object)
            ' The callback delegate is created on the first asynchronous call and kept in the
            ' field, so later calls reuse one instance instead of building a new delegate each
            ' time.
            If (Me.GetVersionOperationCompleted Is Nothing) Then
                Me.GetVersionOperationCompleted = AddressOf Me.OnGetVersionOperationCompleted
            End If
            ' InvokeAsync returns at once. The base class later calls the stored callback with an
            ' InvokeCompletedEventArgs, normally on the synchronization context that was current
            ' when the call began.
            Me.InvokeAsync("GetVersion", New Object(-1) {}, Me.GetVersionOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once per asynchronous GetVersion request, whether it succeeded, failed or was
        ''' cancelled.
        ''' </summary>
        Private Sub OnGetVersionOperationCompleted(ByVal arg As Object)
            ' GetVersionCompletedEvent is the hidden delegate field of the GetVersionCompleted
            ' event. When no handler is attached, the outcome, including any error, is not passed
            ' on to anyone.
            If (Not (Me.GetVersionCompletedEvent) Is Nothing) Then
                ' The parameter is typed Object to fit the callback signature, so it is cast back
                ' to the InvokeCompletedEventArgs that the base class supplies.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results holds the same array the blocking call would return, with index 0 first
                ' and the four outputs after it. Error and Cancelled report failure or
                ' cancellation, and UserState is the value given to GetVersionAsync.
                RaiseEvent GetVersionCompleted(Me, New GetVersionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends one Contractor object, serialized inside a SaveContractorRequest element, and
        ''' reads back a single Id element from the reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.torvozo.com/dta/management/v7/configurationmsg/SaveContractor", RequestElementName:="SaveContractorRequest", RequestNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", ResponseNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveContractor(ByVal Contractor As Contractor) As <System.Xml.Serialization.XmlElementAttribute("Id")> String
            ' The one-element argument array maps to the single parameter. A Nothing contractor is
            ' still placed in the array and handed to the serializer.
            Dim results() As Object = Me.Invoke("SaveContractor", New Object() {Contractor})
            ' results(0) is the Id string taken from the reply.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveContractorAsync(ByVal Contractor As Contractor)
            Me.SaveContractorAsync(Contractor, Nothing)
        End Sub
        
        ''' <summary>
        ''' Follows the same cached-callback pattern as GetVersionAsync. The returned Id reaches the
        ''' caller only through SaveContractorCompleted.
        ''' </summary>
        Public Overloads Sub SaveContractorAsync(ByVal Contractor As Contractor, ByVal userState As Object)
            If (Me.SaveContractorOperationCompleted Is Nothing) Then
                Me.SaveContractorOperationCompleted = AddressOf Me.OnSaveContractorOperationCompleted
            End If
            Me.InvokeAsync("SaveContractor", New Object() {Contractor}, Me.SaveContractorOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises SaveContractorCompleted only when at least one handler is attached; otherwise the
        ''' reply is discarded.
        ''' </summary>
        Private Sub OnSaveContractorOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveContractorCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveContractorCompleted(Me, New SaveContractorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Fetches one contractor by Id, deserializing the reply's Contractor element into the
        ''' Contractor type.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.torvozo.com/dta/management/v7/configurationmsg/GetContractor", RequestElementName:="GetContractorRequest", RequestNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", ResponseNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetContractor(ByVal Id As String) As <System.Xml.Serialization.XmlElementAttribute("Contractor")> Contractor
            Dim results() As Object = Me.Invoke("GetContractor", New Object() {Id})
            ' Because XmlSerializer already built a Contractor, CType here is a reference cast,
            ' not a conversion.
            Return CType(results(0),Contractor)
        End Function
        
        Public Overloads Sub GetContractorAsync(ByVal Id As String)
            Me.GetContractorAsync(Id, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy callback setup as the other Async overloads. The Id is copied into the
        ''' argument array when the call starts.
        ''' </summary>
        Public Overloads Sub GetContractorAsync(ByVal Id As String, ByVal userState As Object)
            If (Me.GetContractorOperationCompleted Is Nothing) Then
                Me.GetContractorOperationCompleted = AddressOf Me.OnGetContractorOperationCompleted
            End If
            Me.InvokeAsync("GetContractor", New Object() {Id}, Me.GetContractorOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Builds GetContractorCompletedEventArgs from the base-class outcome so handlers get the
        ''' contractor together with error and state.
        ''' </summary>
        Private Sub OnGetContractorOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetContractorCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetContractorCompleted(Me, New GetContractorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' A search variant: the criteria object is the only parameter, and the reply's Contractors
        ''' element becomes an array.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.torvozo.com/dta/management/v7/configurationmsg/GetContractors", RequestElementName:="GetContractorsRequest", RequestNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", ResponseNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetContractors(ByVal SearchCriteria As ContractorSearchCriteria) As <System.Xml.Serialization.XmlElementAttribute("Contractors")> Contractor()
            Dim results() As Object = Me.Invoke("GetContractors", New Object() {SearchCriteria})
            ' The cast holds because the serializer produced results(0) as Contractor(), matching
            ' the declared return type.
            Return CType(results(0),Contractor())
        End Function
        
        Public Overloads Sub GetContractorsAsync(ByVal SearchCriteria As ContractorSearchCriteria)
            Me.GetContractorsAsync(SearchCriteria, Nothing)
        End Sub
        
        ''' <summary>
        ''' The criteria reference is placed in the argument array for InvokeAsync, and userState
        ''' comes back in GetContractorsCompleted.
        ''' </summary>
        Public Overloads Sub GetContractorsAsync(ByVal SearchCriteria As ContractorSearchCriteria, ByVal userState As Object)
            If (Me.GetContractorsOperationCompleted Is Nothing) Then
                Me.GetContractorsOperationCompleted = AddressOf Me.OnGetContractorsOperationCompleted
            End If
            Me.InvokeAsync("GetContractors", New Object() {SearchCriteria}, Me.GetContractorsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the array result for GetContractorsCompleted handlers; nothing is raised when
        ''' there are no subscribers.
        ''' </summary>
        Private Sub OnGetContractorsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetContractorsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetContractorsCompleted(Me, New GetContractorsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The SOAPAction text is split across two source lines with &amp; _. The pieces join into
        ''' one constant string at compile time, so the action sent is unchanged.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.torvozo.com/dta/management/v7/configurationmsg/GetContractorSalesChan"& _ 
            "nels", RequestElementName:="GetContractorSalesChannelsRequest", RequestNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", ResponseNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetContractorSalesChannels(ByVal ContractorId As String) As <System.Xml.Serialization.XmlElementAttribute("SalesChannels")> SalesChannel()
            ' ContractorId is the sole parameter, and the reply's SalesChannels element is
            ' returned as a SalesChannel array.
            Dim results() As Object = Me.Invoke("GetContractorSalesChannels", New Object() {ContractorId})
            Return CType(results(0),SalesChannel())
        End Function
        
        Public Overloads Sub GetContractorSalesChannelsAsync(ByVal ContractorId As String)
            Me.GetContractorSalesChannelsAsync(ContractorId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Starts the sales-channel lookup asynchronously, caching
        ''' OnGetContractorSalesChannelsOperationCompleted in its field on first use.
        ''' </summary>
        Public Overloads Sub GetContractorSalesChannelsAsync(ByVal ContractorId As String, ByVal userState As Object)
            If (Me.GetContractorSalesChannelsOperationCompleted Is Nothing) Then
                Me.GetContractorSalesChannelsOperationCompleted = AddressOf Me.OnGetContractorSalesChannelsOperationCompleted
            End If
            Me.InvokeAsync("GetContractorSalesChannels", New Object() {ContractorId}, Me.GetContractorSalesChannelsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Forwards the completed sales-channel lookup, with error, cancellation flag and user
        ''' state, to GetContractorSalesChannelsCompleted.
        ''' </summary>
        Private Sub OnGetContractorSalesChannelsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetContractorSalesChannelsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetContractorSalesChannelsCompleted(Me, New GetContractorSalesChannelsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends a contractor Id and a list of plugin Ids. The XmlElement attribute on PluginId
        ''' writes each array item as its own PluginId element directly in the request, with no
        ''' wrapping array element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.torvozo.com/dta/management/v7/configurationmsg/SetAssignedPluginsOfCon"& _ 
            "tractor", RequestElementName:="SetAssignedPluginsOfContractorRequest", RequestNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", ResponseNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetAssignedPluginsOfContractor(ByVal ContractorId As String, <System.Xml.Serialization.XmlElementAttribute("PluginId")> ByVal PluginId() As String) As <System.Xml.Serialization.XmlElementAttribute("Result")> Boolean
            ' Both parameters go in declaration order. An array of three Ids becomes three
            ' repeated PluginId elements, and an empty array writes none.
            Dim results() As Object = Me.Invoke("SetAssignedPluginsOfContractor", New Object() {ContractorId, PluginId})
            ' The Result element is unboxed to Boolean. What False means is decided by the
            ' service, not by this proxy.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' PluginId carries no XmlElement attribute here. InvokeAsync finds the serialization
        ''' settings on the blocking method through the operation name passed as its first argument.
        ''' </summary>
        Public Overloads Sub SetAssignedPluginsOfContractorAsync(ByVal ContractorId As String, ByVal PluginId() As String)
            Me.SetAssignedPluginsOfContractorAsync(ContractorId, PluginId, Nothing)
        End Sub
        
        ''' <summary>
        ''' This overload stores the callback on first use and passes the contractor Id and plugin
        ''' array in the same order as the blocking call.
        ''' </summary>
        Public Overloads Sub SetAssignedPluginsOfContractorAsync(ByVal ContractorId As String, ByVal PluginId() As String, ByVal userState As Object)
            If (Me.SetAssignedPluginsOfContractorOperationCompleted Is Nothing) Then
                Me.SetAssignedPluginsOfContractorOperationCompleted = AddressOf Me.OnSetAssignedPluginsOfContractorOperationCompleted
            End If
            Me.InvokeAsync("SetAssignedPluginsOfContractor", New Object() {ContractorId, PluginId}, Me.SetAssignedPluginsOfContractorOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises SetAssignedPluginsOfContractorCompleted with the Boolean outcome inside Results,
        ''' if a handler exists.
        ''' </summary>
        Private Sub OnSetAssignedPluginsOfContractorOperationCompleted(ByVal arg As Object)
            If (Not (Me.SetAssignedPluginsOfContractorCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SetAssignedPluginsOfContractorCompleted(Me, New SetAssignedPluginsOfContractorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Reads the plugins assigned to a contractor, returned as PluginInfo items under the
        ''' Plugins element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.torvozo.com/dta/management/v7/configurationmsg/GetAssignedPluginsOfCon"& _ 
            "tractor", RequestElementName:="GetAssignedPluginsOfContractorRequest", RequestNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", ResponseNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAssignedPluginsOfContractor(ByVal ContractorId As String) As <System.Xml.Serialization.XmlElementAttribute("Plugins")> PluginInfo()
            ' The single ContractorId argument forms the whole request body inside
            ' GetAssignedPluginsOfContractorRequest.
            Dim results() As Object = Me.Invoke("GetAssignedPluginsOfContractor", New Object() {ContractorId})
            Return CType(results(0),PluginInfo())
        End Function
        
        Public Overloads Sub GetAssignedPluginsOfContractorAsync(ByVal ContractorId As String)
            Me.GetAssignedPluginsOfContractorAsync(ContractorId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous form of the assigned-plugins lookup; its outcome arrives in
        ''' GetAssignedPluginsOfContractorCompleted.
        ''' </summary>
        Public Overloads Sub GetAssignedPluginsOfContractorAsync(ByVal ContractorId As String, ByVal userState As Object)
            If (Me.GetAssignedPluginsOfContractorOperationCompleted Is Nothing) Then
                Me.GetAssignedPluginsOfContractorOperationCompleted = AddressOf Me.OnGetAssignedPluginsOfContractorOperationCompleted
            End If
            Me.InvokeAsync("GetAssignedPluginsOfContractor", New Object() {ContractorId}, Me.GetAssignedPluginsOfContractorOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Passes the finished lookup to handlers, or drops it when
        ''' GetAssignedPluginsOfContractorCompletedEvent is Nothing.
        ''' </summary>
        Private Sub OnGetAssignedPluginsOfContractorOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAssignedPluginsOfContractorCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAssignedPluginsOfContractorCompleted(Me, New GetAssignedPluginsOfContractorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The destination counterpart of SetAssignedPluginsOfContractor, with the same repeated
        ''' PluginId encoding and a Boolean Result.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.torvozo.com/dta/management/v7/configurationmsg/SetAssignedPluginsOfDes"& _ 
            "tination", RequestElementName:="SetAssignedPluginsOfDestinationRequest", RequestNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", ResponseNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetAssignedPluginsOfDestination(ByVal DestinationId As String, <System.Xml.Serialization.XmlElementAttribute("PluginId")> ByVal PluginId() As String) As <System.Xml.Serialization.XmlElementAttribute("Result")> Boolean
            ' DestinationId goes first and the PluginId array second, matching the order of the
            ' request element's children.
            Dim results() As Object = Me.Invoke("SetAssignedPluginsOfDestination", New Object() {DestinationId, PluginId})
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub SetAssignedPluginsOfDestinationAsync(ByVal DestinationId As String, ByVal PluginId() As String)
            Me.SetAssignedPluginsOfDestinationAsync(DestinationId, PluginId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Caches OnSetAssignedPluginsOfDestinationOperationCompleted on first use and starts the
        ''' request with both arguments and the optional state.
        ''' </summary>
        Public Overloads Sub SetAssignedPluginsOfDestinationAsync(ByVal DestinationId As String, ByVal PluginId() As String, ByVal userState As Object)
            If (Me.SetAssignedPluginsOfDestinationOperationCompleted Is Nothing) Then
                Me.SetAssignedPluginsOfDestinationOperationCompleted = AddressOf Me.OnSetAssignedPluginsOfDestinationOperationCompleted
            End If
            Me.InvokeAsync("SetAssignedPluginsOfDestination", New Object() {DestinationId, PluginId}, Me.SetAssignedPluginsOfDestinationOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Reports the destination plugin assignment outcome through
        ''' SetAssignedPluginsOfDestinationCompleted when subscribed.
        ''' </summary>
        Private Sub OnSetAssignedPluginsOfDestinationOperationCompleted(ByVal arg As Object)
            If (Not (Me.SetAssignedPluginsOfDestinationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SetAssignedPluginsOfDestinationCompleted(Me, New SetAssignedPluginsOfDestinationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns the PluginInfo items assigned to a destination, read from the Plugins element of
        ''' the reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.torvozo.com/dta/management/v7/configurationmsg/GetAssignedPluginsOfDes"& _ 
            "tination", RequestElementName:="GetAssignedPluginsOfDestinationRequest", RequestNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", ResponseNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAssignedPluginsOfDestination(ByVal DestinationId As String) As <System.Xml.Serialization.XmlElementAttribute("Plugins")> PluginInfo()
            ' The result array sits at index 0, since this operation has no ByRef outputs.
            Dim results() As Object = Me.Invoke("GetAssignedPluginsOfDestination", New Object() {DestinationId})
            Return CType(results(0),PluginInfo())
        End Function
        
        Public Overloads Sub GetAssignedPluginsOfDestinationAsync(ByVal DestinationId As String)
            Me.GetAssignedPluginsOfDestinationAsync(DestinationId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Asynchronous destination plugin lookup; the same userState is handed back in
        ''' GetAssignedPluginsOfDestinationCompleted.
        ''' </summary>
        Public Overloads Sub GetAssignedPluginsOfDestinationAsync(ByVal DestinationId As String, ByVal userState As Object)
            If (Me.GetAssignedPluginsOfDestinationOperationCompleted Is Nothing) Then
                Me.GetAssignedPluginsOfDestinationOperationCompleted = AddressOf Me.OnGetAssignedPluginsOfDestinationOperationCompleted
            End If
            Me.InvokeAsync("GetAssignedPluginsOfDestination", New Object() {DestinationId}, Me.GetAssignedPluginsOfDestinationOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the destination plugin lookup outcome into its typed event args before raising.
        ''' </summary>
        Private Sub OnGetAssignedPluginsOfDestinationOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAssignedPluginsOfDestinationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAssignedPluginsOfDestinationCompleted(Me, New GetAssignedPluginsOfDestinationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Starts a timer of the given type for a catalog. XmlSerializer writes the
        ''' CatalogTimerTypeEnum value as its member name, or as an XmlEnum override, rather than as
        ''' its numeric value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.torvozo.com/dta/management/v7/configurationmsg/StartCatalogTimer", RequestElementName:="StartCatalogTimerRequest", RequestNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", ResponseNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function StartCatalogTimer(ByVal CatalogId As String, ByVal TimerType As CatalogTimerTypeEnum) As <System.Xml.Serialization.XmlElementAttribute("Result")> Boolean
            ' Arguments are ordered CatalogId then TimerType, and the Boolean Result is read from
            ' index 0.
            Dim results() As Object = Me.Invoke("StartCatalogTimer", New Object() {CatalogId, TimerType})
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub StartCatalogTimerAsync(ByVal CatalogId As String, ByVal TimerType As CatalogTimerTypeEnum)
            Me.StartCatalogTimerAsync(CatalogId, TimerType, Nothing)
        End Sub
        
        ''' <summary>
        ''' Passes the enum value into the argument array; the value is boxed there and serialized
        ''' when the request is sent.
        ''' </summary>
        Public Overloads Sub StartCatalogTimerAsync(ByVal CatalogId As String, ByVal TimerType As CatalogTimerTypeEnum, ByVal userState As Object)
            If (Me.StartCatalogTimerOperationCompleted Is Nothing) Then
                Me.StartCatalogTimerOperationCompleted = AddressOf Me.OnStartCatalogTimerOperationCompleted
            End If
            Me.InvokeAsync("StartCatalogTimer", New Object() {CatalogId, TimerType}, Me.StartCatalogTimerOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises StartCatalogTimerCompleted with the Boolean outcome, the error or the
        ''' cancellation flag, when a handler is attached.
        ''' </summary>
        Private Sub OnStartCatalogTimerOperationCompleted(ByVal arg As Object)
            If (Not (Me.StartCatalogTimerCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent StartCatalogTimerCompleted(Me, New StartCatalogTimerCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Saves a Catalog object and returns the Id element from the reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.torvozo.com/dta/management/v7/configurationmsg/SaveCatalog", RequestElementName:="SaveCatalogRequest", RequestNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", ResponseNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveCatalog(ByVal Catalog As Catalog) As <System.Xml.Serialization.XmlElementAttribute("Id")> String
            ' The catalog is the only parameter, and the reply's Id string comes back at index 0.
            Dim results() As Object = Me.Invoke("SaveCatalog", New Object() {Catalog})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveCatalogAsync(ByVal Catalog As Catalog)
            Me.SaveCatalogAsync(Catalog, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy callback pattern; the Id from the reply reaches the caller only through
        ''' SaveCatalogCompleted.
        ''' </summary>
        Public Overloads Sub SaveCatalogAsync(ByVal Catalog As Catalog, ByVal userState As Object)
            If (Me.SaveCatalogOperationCompleted Is Nothing) Then
                Me.SaveCatalogOperationCompleted = AddressOf Me.OnSaveCatalogOperationCompleted
            End If
            Me.InvokeAsync("SaveCatalog", New Object() {Catalog}, Me.SaveCatalogOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The last completion handler in the class. It converts the base-class outcome into
        ''' SaveCatalogCompletedEventArgs and raises it only when subscribed.
        ''' </summary>
        Private Sub OnSaveCatalogOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveCatalogCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveCatalogCompleted(Me, New SaveCatalogCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
