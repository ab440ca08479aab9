' Exposes SOAP operations on catalogs, organizations, destinations and destination catalogs as
' typed methods on a client proxy derived from SoapHttpClientProtocol. Each operation has a
' blocking method that calls Invoke and casts the first returned value. It also has a pair of
' Async overloads: the shorter one forwards with a null user state, and the longer one lazily
' caches a completion delegate in a per-operation field before handing the arguments to
' InvokeAsync. When a call finishes, the matching On...OperationCompleted handler repackages the
' InvokeCompletedEventArgs into an operation-specific argument and raises the operation's event.
' Every operation sends, as a SOAP header, whatever the member named AuthenticationHeaderValue
' holds at call time.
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
        ''' The SoapHeader attribute serializes the AuthenticationHeaderValue member into the
        ''' request header on every GetCatalog call. The SoapDocumentMethod attribute fixes the
        ''' SOAPAction, the GetCatalogRequest wrapper element and the literal, wrapped encoding.
        ''' With wrapped style the parameter name Id becomes the child element name, so renaming the
        ''' parameter changes the XML sent.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.torvozo.com/dta/management/v7/configurationmsg/GetCatalog", RequestElementName:="GetCatalogRequest", RequestNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", ResponseNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCatalog(ByVal Id As String) As <System.Xml.Serialization.XmlElementAttribute("Catalog")> Catalog
            ' Invoke blocks until the response arrives and finds this method's attributes by the
            ' name passed in, so the string must stay identical to the method name. A SOAP fault
            ' from the service surfaces here as a SoapException.
            Dim results() As Object = Me.Invoke("GetCatalog", New Object() {Id})
            ' Element 0 of the result array is the deserialized return value, read from the
            ' Catalog element named by the XmlElement attribute on the return type.
            Return CType(results(0),Catalog)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as user state, so overlapping GetCatalog calls started through this
        ''' overload cannot be told apart by UserState in the completion event.
        ''' </summary>
        Public Overloads Sub GetCatalogAsync(ByVal Id As String)
            Me.GetCatalogAsync(Id, Nothing)
        End Sub
        
        Public Overloads Sub GetCatalogAsync(ByVal Id As String, ByVal userState As Object)
            ' The delegate is created on first use and then reused, so every asynchronous
            ' GetCatalog call on this instance completes through the same handler.
            If (Me.GetCatalogOperationCompleted Is Nothing) Then
                Me.GetCatalogOperationCompleted = AddressOf Me.OnGetCatalogOperationCompleted
            End If
            ' InvokeAsync returns at once. The result, any error and the cancellation flag arrive
            ' later through the cached delegate, and userState is handed back unchanged so the
            ' caller can match completions to requests.
            Me.InvokeAsync("GetCatalog", New Object() {Id}, Me.GetCatalogOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when an asynchronous GetCatalog finishes. The base protocol posts it through the
        ''' synchronization context captured when InvokeAsync was called, so in a UI application
        ''' subscribers run on the thread that started the call.
        ''' </summary>
        Private Sub OnGetCatalogOperationCompleted(ByVal arg As Object)
            ' GetCatalogCompletedEvent is the backing delegate of the GetCatalogCompleted event.
            ' When nothing is subscribed, the outcome, including any error, is discarded without
            ' notice.
            If (Not (Me.GetCatalogCompletedEvent) Is Nothing) Then
                ' InvokeAsync hands its callback an InvokeCompletedEventArgs typed as Object, so
                ' the cast recovers the results, error, cancellation flag and user state.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' All four values are copied into the operation-specific argument. When Error is
                ' set or the call was cancelled, the results array carries no usable catalog.
                RaiseEvent GetCatalogCompleted(Me, New GetCatalogCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' GetCatalogs sends a whole search object rather than a single key. The SOAPAction and the
        ''' GetCatalogsRequest wrapper come from this attribute, and the authentication header is
        ''' attached the same way as for the other operations.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.torvozo.com/dta/management/v7/configurationmsg/GetCatalogs", RequestElementName:="GetCatalogsRequest", RequestNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", ResponseNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCatalogs(ByVal SearchCriteria As CatalogSearchCriteria) As <System.Xml.Serialization.XmlElementAttribute("Catalogs")> Catalog()
            ' SearchCriteria is serialized as one child element of GetCatalogsRequest. A Nothing
            ' criteria is left out of the request, and how the service treats that is decided on
            ' its side.
            Dim results() As Object = Me.Invoke("GetCatalogs", New Object() {SearchCriteria})
            ' The XmlElement attribute on the return type makes the catalogs repeated Catalogs
            ' elements with no enclosing array element. When the response holds none, the cast may
            ' give Nothing, so callers check for Nothing before reading Length.
            Return CType(results(0),Catalog())
        End Function
        
        ''' <summary>
        ''' Forwards with a Nothing user state, like the other short Async overloads.
        ''' </summary>
        Public Overloads Sub GetCatalogsAsync(ByVal SearchCriteria As CatalogSearchCriteria)
            Me.GetCatalogsAsync(SearchCriteria, Nothing)
        End Sub
        
        Public Overloads Sub GetCatalogsAsync(ByVal SearchCriteria As CatalogSearchCriteria, ByVal userState As Object)
            ' The field stays Nothing until the first asynchronous GetCatalogs call. This keeps
            ' instances that are only used synchronously from allocating the delegate.
            If (Me.GetCatalogsOperationCompleted Is Nothing) Then
                Me.GetCatalogsOperationCompleted = AddressOf Me.OnGetCatalogsOperationCompleted
            End If
            ' The operation name passed here must match the synchronous GetCatalogs method,
            ' because InvokeAsync reads that method's SOAP attributes to build the request.
            Me.InvokeAsync("GetCatalogs", New Object() {SearchCriteria}, Me.GetCatalogsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the completion of every asynchronous GetCatalogs call on this instance,
        ''' whichever userState it was started with.
        ''' </summary>
        Private Sub OnGetCatalogsOperationCompleted(ByVal arg As Object)
            ' Checked before building the argument object, so an unsubscribed event costs no
            ' allocation.
            If (Not (Me.GetCatalogsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Subscribers read the catalogs, the error or the cancellation flag from the new
                ' argument object, not from the raw InvokeCompletedEventArgs.
                RaiseEvent GetCatalogsCompleted(Me, New GetCatalogsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Wrapped style places CatalogId and CatalogData as sibling children of
        ''' SaveCatalogDataRequest, in the order of the method's parameters.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.torvozo.com/dta/management/v7/configurationmsg/SaveCatalogData", RequestElementName:="SaveCatalogDataRequest", RequestNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", ResponseNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveCatalogData(ByVal CatalogId As String, ByVal CatalogData As CatalogData) As <System.Xml.Serialization.XmlElementAttribute("Result")> Boolean
            ' The argument array must list CatalogId before CatalogData, matching the parameter
            ' order. Swapping them would bind each value to the wrong element.
            Dim results() As Object = Me.Invoke("SaveCatalogData", New Object() {CatalogId, CatalogData})
            ' The Boolean comes from the Result element. Because the file uses Option Strict Off,
            ' CType of Nothing to Boolean gives False, so an absent Result reads the same as a
            ' false one.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as user state, keeping the same two data arguments.
        ''' </summary>
        Public Overloads Sub SaveCatalogDataAsync(ByVal CatalogId As String, ByVal CatalogData As CatalogData)
            Me.SaveCatalogDataAsync(CatalogId, CatalogData, Nothing)
        End Sub
        
        Public Overloads Sub SaveCatalogDataAsync(ByVal CatalogId As String, ByVal CatalogData As CatalogData, ByVal userState As Object)
            ' Lazily creates the SaveCatalogData completion delegate once per proxy instance.
            If (Me.SaveCatalogDataOperationCompleted Is Nothing) Then
                Me.SaveCatalogDataOperationCompleted = AddressOf Me.OnSaveCatalogDataOperationCompleted
            End If
            ' The same two-element argument array as the blocking call is sent. Order matters here
            ' just as it does in SaveCatalogData.
            Me.InvokeAsync("SaveCatalogData", New Object() {CatalogId, CatalogData}, Me.SaveCatalogDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveCatalogDataOperationCompleted(ByVal arg As Object)
            ' Without a SaveCatalogDataCompleted subscriber, the caller cannot learn whether the
            ' save returned True, False or failed.
            If (Not (Me.SaveCatalogDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Boolean outcome stays inside Results until the event argument exposes it.
                RaiseEvent SaveCatalogDataCompleted(Me, New SaveCatalogDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' ImportContractorData takes only an identifier and returns a Boolean from the Result
        ''' element. Its request wrapper is ImportContractorDataRequest.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.torvozo.com/dta/management/v7/configurationmsg/ImportContractorData", RequestElementName:="ImportContractorDataRequest", RequestNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", ResponseNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function ImportContractorData(ByVal ContractorId As String) As <System.Xml.Serialization.XmlElementAttribute("Result")> Boolean
            ' Only ContractorId is sent, and the call blocks until the service answers or a fault
            ' is thrown.
            Dim results() As Object = Me.Invoke("ImportContractorData", New Object() {ContractorId})
            ' As with SaveCatalogData, a missing Result element converts to False under Option
            ' Strict Off.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub ImportContractorDataAsync(ByVal ContractorId As String)
            Me.ImportContractorDataAsync(ContractorId, Nothing)
        End Sub
        
        Public Overloads Sub ImportContractorDataAsync(ByVal ContractorId As String, ByVal userState As Object)
            ' Caches the handler so that repeated ImportContractorData calls share one delegate.
            If (Me.ImportContractorDataOperationCompleted Is Nothing) Then
                Me.ImportContractorDataOperationCompleted = AddressOf Me.OnImportContractorDataOperationCompleted
            End If
            ' Hands control to the base protocol. The call runs in the background, and completion
            ' comes back through OnImportContractorDataOperationCompleted.
            Me.InvokeAsync("ImportContractorData", New Object() {ContractorId}, Me.ImportContractorDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnImportContractorDataOperationCompleted(ByVal arg As Object)
            ' Skips raising when ImportContractorDataCompleted has no subscribers.
            If (Not (Me.ImportContractorDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ImportContractorDataCompleted(Me, New ImportContractorDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' SaveOrganization sends an Organization object and returns the string held in the
        ''' response's Id element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.torvozo.com/dta/management/v7/configurationmsg/SaveOrganization", RequestElementName:="SaveOrganizationRequest", RequestNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", ResponseNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveOrganization(ByVal Organization As Organization) As <System.Xml.Serialization.XmlElementAttribute("Id")> String
            ' The whole Organization graph is serialized by XmlSerializer into the
            ' SaveOrganizationRequest wrapper.
            Dim results() As Object = Me.Invoke("SaveOrganization", New Object() {Organization})
            ' The returned string is the Id element's text. An absent element gives Nothing, which
            ' callers must handle before using it as a key.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveOrganizationAsync(ByVal Organization As Organization)
            Me.SaveOrganizationAsync(Organization, Nothing)
        End Sub
        
        Public Overloads Sub SaveOrganizationAsync(ByVal Organization As Organization, ByVal userState As Object)
            ' Builds the SaveOrganization completion delegate on first asynchronous use.
            If (Me.SaveOrganizationOperationCompleted Is Nothing) Then
                Me.SaveOrganizationOperationCompleted = AddressOf Me.OnSaveOrganizationOperationCompleted
            End If
            ' The user state travels untouched to SaveOrganizationCompleted, which is how a caller
            ' saving several organizations matches each Id to its request.
            Me.InvokeAsync("SaveOrganization", New Object() {Organization}, Me.SaveOrganizationOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveOrganizationOperationCompleted(ByVal arg As Object)
            ' Returns silently when SaveOrganizationCompleted is not subscribed.
            If (Not (Me.SaveOrganizationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveOrganizationCompleted(Me, New SaveOrganizationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' GetOrganization looks up one Organization by Id and reads it from the Organization
        ''' element of the response.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.torvozo.com/dta/management/v7/configurationmsg/GetOrganization", RequestElementName:="GetOrganizationRequest", RequestNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", ResponseNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetOrganization(ByVal Id As String) As <System.Xml.Serialization.XmlElementAttribute("Organization")> Organization
            ' Sends the Id as the single child of GetOrganizationRequest.
            Dim results() As Object = Me.Invoke("GetOrganization", New Object() {Id})
            ' Casts the deserialized element to Organization.
            Return CType(results(0),Organization)
        End Function
        
        Public Overloads Sub GetOrganizationAsync(ByVal Id As String)
            Me.GetOrganizationAsync(Id, Nothing)
        End Sub
        
        Public Overloads Sub GetOrganizationAsync(ByVal Id As String, ByVal userState As Object)
            ' Reuses the cached delegate after the first asynchronous GetOrganization call.
            If (Me.GetOrganizationOperationCompleted Is Nothing) Then
                Me.GetOrganizationOperationCompleted = AddressOf Me.OnGetOrganizationOperationCompleted
            End If
            Me.InvokeAsync("GetOrganization", New Object() {Id}, Me.GetOrganizationOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetOrganizationOperationCompleted(ByVal arg As Object)
            ' Only builds event arguments when GetOrganizationCompleted has a subscriber.
            If (Not (Me.GetOrganizationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetOrganizationCompleted(Me, New GetOrganizationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' GetOrganizations returns repeated Organizations elements unwrapped into an array,
        ''' filtered by an OrganizationSearchCriteria object.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.torvozo.com/dta/management/v7/configurationmsg/GetOrganizations", RequestElementName:="GetOrganizationsRequest", RequestNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", ResponseNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetOrganizations(ByVal SearchCriteria As OrganizationSearchCriteria) As <System.Xml.Serialization.XmlElementAttribute("Organizations")> Organization()
            ' SearchCriteria is serialized whole into GetOrganizationsRequest.
            Dim results() As Object = Me.Invoke("GetOrganizations", New Object() {SearchCriteria})
            ' The cast yields an Organization array. As with GetCatalogs, an empty response may
            ' give Nothing rather than a zero-length array.
            Return CType(results(0),Organization())
        End Function
        
        Public Overloads Sub GetOrganizationsAsync(ByVal SearchCriteria As OrganizationSearchCriteria)
            Me.GetOrganizationsAsync(SearchCriteria, Nothing)
        End Sub
        
        Public Overloads Sub GetOrganizationsAsync(ByVal SearchCriteria As OrganizationSearchCriteria, ByVal userState As Object)
            If (Me.GetOrganizationsOperationCompleted Is Nothing) Then
                Me.GetOrganizationsOperationCompleted = AddressOf Me.OnGetOrganizationsOperationCompleted
            End If
            ' Starts the search in the background, and completion is routed to
            ' OnGetOrganizationsOperationCompleted.
            Me.InvokeAsync("GetOrganizations", New Object() {SearchCriteria}, Me.GetOrganizationsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetOrganizationsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetOrganizationsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetOrganizationsCompleted(Me, New GetOrganizationsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' SaveDestination mirrors SaveOrganization: it sends a Destination object and returns the
        ''' string from the Id element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.torvozo.com/dta/management/v7/configurationmsg/SaveDestination", RequestElementName:="SaveDestinationRequest", RequestNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", ResponseNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveDestination(ByVal Destination As Destination) As <System.Xml.Serialization.XmlElementAttribute("Id")> String
            ' Blocks until the service returns the Id or a fault is raised.
            Dim results() As Object = Me.Invoke("SaveDestination", New Object() {Destination})
            ' Returns the Id text, or Nothing when the response has no Id element.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveDestinationAsync(ByVal Destination As Destination)
            Me.SaveDestinationAsync(Destination, Nothing)
        End Sub
        
        Public Overloads Sub SaveDestinationAsync(ByVal Destination As Destination, ByVal userState As Object)
            If (Me.SaveDestinationOperationCompleted Is Nothing) Then
                Me.SaveDestinationOperationCompleted = AddressOf Me.OnSaveDestinationOperationCompleted
            End If
            ' The Destination object is serialized when the request is sent, not when this method
            ' returns.
            Me.InvokeAsync("SaveDestination", New Object() {Destination}, Me.SaveDestinationOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveDestinationOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveDestinationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveDestinationCompleted(Me, New SaveDestinationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' GetDestination reads a single Destination from the Destination element of the response.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.torvozo.com/dta/management/v7/configurationmsg/GetDestination", RequestElementName:="GetDestinationRequest", RequestNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", ResponseNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDestination(ByVal Id As String) As <System.Xml.Serialization.XmlElementAttribute("Destination")> Destination
            ' The Id becomes the sole child element of GetDestinationRequest.
            Dim results() As Object = Me.Invoke("GetDestination", New Object() {Id})
            Return CType(results(0),Destination)
        End Function
        
        Public Overloads Sub GetDestinationAsync(ByVal Id As String)
            Me.GetDestinationAsync(Id, Nothing)
        End Sub
        
        Public Overloads Sub GetDestinationAsync(ByVal Id As String, ByVal userState As Object)
            If (Me.GetDestinationOperationCompleted Is Nothing) Then
                Me.GetDestinationOperationCompleted = AddressOf Me.OnGetDestinationOperationCompleted
            End If
            Me.InvokeAsync("GetDestination", New Object() {Id}, Me.GetDestinationOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetDestinationOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetDestinationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetDestinationCompleted(Me, New GetDestinationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' GetDestinations returns destinations as repeated Destinations elements selected by a
        ''' DestinationSearchCriteria.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.torvozo.com/dta/management/v7/configurationmsg/GetDestinations", RequestElementName:="GetDestinationsRequest", RequestNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", ResponseNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDestinations(ByVal SearchCriteria As DestinationSearchCriteria) As <System.Xml.Serialization.XmlElementAttribute("Destinations")> Destination()
            Dim results() As Object = Me.Invoke("GetDestinations", New Object() {SearchCriteria})
            ' Callers should expect either Nothing or an array, depending on what the response
            ' contains.
            Return CType(results(0),Destination())
        End Function
        
        Public Overloads Sub GetDestinationsAsync(ByVal SearchCriteria As DestinationSearchCriteria)
            Me.GetDestinationsAsync(SearchCriteria, Nothing)
        End Sub
        
        Public Overloads Sub GetDestinationsAsync(ByVal SearchCriteria As DestinationSearchCriteria, ByVal userState As Object)
            If (Me.GetDestinationsOperationCompleted Is Nothing) Then
                Me.GetDestinationsOperationCompleted = AddressOf Me.OnGetDestinationsOperationCompleted
            End If
            Me.InvokeAsync("GetDestinations", New Object() {SearchCriteria}, Me.GetDestinationsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetDestinationsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetDestinationsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetDestinationsCompleted(Me, New GetDestinationsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' SaveDestinationCatalog sends a DestinationCatalog object and returns the string in the
        ''' Id element of the response.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.torvozo.com/dta/management/v7/configurationmsg/SaveDestinationCatalog", RequestElementName:="SaveDestinationCatalogRequest", RequestNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", ResponseNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveDestinationCatalog(ByVal DestinationCatalog As DestinationCatalog) As <System.Xml.Serialization.XmlElementAttribute("Id")> String
            ' Serializes the DestinationCatalog into the SaveDestinationCatalogRequest wrapper.
            Dim results() As Object = Me.Invoke("SaveDestinationCatalog", New Object() {DestinationCatalog})
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveDestinationCatalogAsync(ByVal DestinationCatalog As DestinationCatalog)
            Me.SaveDestinationCatalogAsync(DestinationCatalog, Nothing)
        End Sub
        
        Public Overloads Sub SaveDestinationCatalogAsync(ByVal DestinationCatalog As DestinationCatalog, ByVal userState As Object)
            If (Me.SaveDestinationCatalogOperationCompleted Is Nothing) Then
                Me.SaveDestinationCatalogOperationCompleted = AddressOf Me.OnSaveDestinationCatalogOperationCompleted
            End If
            Me.InvokeAsync("SaveDestinationCatalog", New Object() {DestinationCatalog}, Me.SaveDestinationCatalogOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveDestinationCatalogOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveDestinationCatalogCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveDestinationCatalogCompleted(Me, New SaveDestinationCatalogCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' GetDestinationCatalog fetches one DestinationCatalog by Id from the DestinationCatalog
        ''' element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.torvozo.com/dta/management/v7/configurationmsg/GetDestinationCatalog", RequestElementName:="GetDestinationCatalogRequest", RequestNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", ResponseNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDestinationCatalog(ByVal Id As String) As <System.Xml.Serialization.XmlElementAttribute("DestinationCatalog")> DestinationCatalog
            Dim results() As Object = Me.Invoke("GetDestinationCatalog", New Object() {Id})
            Return CType(results(0),DestinationCatalog)
        End Function
        
        Public Overloads Sub GetDestinationCatalogAsync(ByVal Id As String)
            Me.GetDestinationCatalogAsync(Id, Nothing)
        End Sub
        
        Public Overloads Sub GetDestinationCatalogAsync(ByVal Id As String, ByVal userState As Object)
            If (Me.GetDestinationCatalogOperationCompleted Is Nothing) Then
                Me.GetDestinationCatalogOperationCompleted = AddressOf Me.OnGetDestinationCatalogOperationCompleted
            End If
            Me.InvokeAsync("GetDestinationCatalog", New Object() {Id}, Me.GetDestinationCatalogOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetDestinationCatalogOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetDestinationCatalogCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetDestinationCatalogCompleted(Me, New GetDestinationCatalogCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' GetDestinationCatalogs applies a DestinationCatalogSearchCriteria and returns repeated
        ''' DestinationCatalogs elements as an array.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.torvozo.com/dta/management/v7/configurationmsg/GetDestinationCatalogs", RequestElementName:="GetDestinationCatalogsRequest", RequestNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", ResponseNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDestinationCatalogs(ByVal SearchCriteria As DestinationCatalogSearchCriteria) As <System.Xml.Serialization.XmlElementAttribute("DestinationCatalogs")> DestinationCatalog()
            Dim results() As Object = Me.Invoke("GetDestinationCatalogs", New Object() {SearchCriteria})
            ' The cast gives a DestinationCatalog array, or possibly Nothing when no elements came
            ' back.
            Return CType(results(0),DestinationCatalog())
        End Function
        
        Public Overloads Sub GetDestinationCatalogsAsync(ByVal SearchCriteria As DestinationCatalogSearchCriteria)
            Me.GetDestinationCatalogsAsync(SearchCriteria, Nothing)
        End Sub
        
        Public Overloads Sub GetDestinationCatalogsAsync(ByVal SearchCriteria As DestinationCatalogSearchCriteria, ByVal userState As Object)
            If (Me.GetDestinationCatalogsOperationCompleted Is Nothing) Then
                Me.GetDestinationCatalogsOperationCompleted = AddressOf Me.OnGetDestinationCatalogsOperationCompleted
            End If
            Me.InvokeAsync("GetDestinationCatalogs", New Object() {SearchCriteria}, Me.GetDestinationCatalogsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetDestinationCatalogsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetDestinationCatalogsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetDestinationCatalogsCompleted(Me, New GetDestinationCatalogsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The XmlElement attribute on the CatalogId parameter serializes the array as repeated
        ''' CatalogId elements with no enclosing array element. For example, {"A","B","C"} becomes
        ''' three CatalogId siblings after DestinationCatalogId inside the request wrapper, and an
        ''' empty array sends no CatalogId element at all.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.torvozo.com/dta/management/v7/configurationmsg/SetAssignedCatalogsOfDestinationCatalog", RequestElementName:="SetAssignedCatalogsOfDestinationCatalogRequest", RequestNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", ResponseNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetAssignedCatalogsOfDestinationCatalog(ByVal DestinationCatalogId As String, <System.Xml.Serialization.XmlElementAttribute("CatalogId")> ByVal CatalogId() As String) As <System.Xml.Serialization.XmlElementAttribute("Result")> Boolean
            ' The whole CatalogId array occupies the second slot of the argument array rather than
            ' being spread out, so the object array always has two entries.
            Dim results() As Object = Me.Invoke("SetAssignedCatalogsOfDestinationCatalog", New Object() {DestinationCatalogId, CatalogId})
            ' Reads the Boolean from the Result element, where Nothing converts to False.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' This overload carries no XmlElement attribute of its own. The repeated CatalogId
        ''' serialization still applies because InvokeAsync takes its metadata from the synchronous
        ''' method of the same name.
        ''' </summary>
        Public Overloads Sub SetAssignedCatalogsOfDestinationCatalogAsync(ByVal DestinationCatalogId As String, ByVal CatalogId() As String)
            Me.SetAssignedCatalogsOfDestinationCatalogAsync(DestinationCatalogId, CatalogId, Nothing)
        End Sub
        
        Public Overloads Sub SetAssignedCatalogsOfDestinationCatalogAsync(ByVal DestinationCatalogId As String, ByVal CatalogId() As String, ByVal userState As Object)
            If (Me.SetAssignedCatalogsOfDestinationCatalogOperationCompleted Is Nothing) Then
                Me.SetAssignedCatalogsOfDestinationCatalogOperationCompleted = AddressOf Me.OnSetAssignedCatalogsOfDestinationCatalogOperationCompleted
            End If
            ' The argument array has the same two-slot shape as the blocking call.
            Me.InvokeAsync("SetAssignedCatalogsOfDestinationCatalog", New Object() {DestinationCatalogId, CatalogId}, Me.SetAssignedCatalogsOfDestinationCatalogOperationCompleted, userState)
        End Sub
        
        Private Sub OnSetAssignedCatalogsOfDestinationCatalogOperationCompleted(ByVal arg As Object)
            If (Not (Me.SetAssignedCatalogsOfDestinationCatalogCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Subscribers receive the Boolean outcome, error or cancellation for the
                ' assignment call.
                RaiseEvent SetAssignedCatalogsOfDestinationCatalogCompleted(Me, New SetAssignedCatalogsOfDestinationCatalogCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns the catalogs assigned to one destination catalog, as repeated Catalogs elements,
        ''' which is the same return shape as GetCatalogs.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.torvozo.com/dta/management/v7/configurationmsg/GetAssignedCatalogsOfDestinationCatalog", RequestElementName:="GetAssignedCatalogsOfDestinationCatalogRequest", RequestNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", ResponseNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAssignedCatalogsOfDestinationCatalog(ByVal DestinationCatalogId As String) As <System.Xml.Serialization.XmlElementAttribute("Catalogs")> Catalog()
            ' Only the DestinationCatalogId is sent, as the single child of the request wrapper.
            Dim results() As Object = Me.Invoke("GetAssignedCatalogsOfDestinationCatalog", New Object() {DestinationCatalogId})
            ' Casts to a Catalog array, which may be Nothing when the response lists no catalogs.
            Return CType(results(0),Catalog())
        End Function
        
        Public Overloads Sub GetAssignedCatalogsOfDestinationCatalogAsync(ByVal DestinationCatalogId As String)
            ' Forwards with Nothing as user state to the two-argument overload.
            Me.GetAssignedCatalogsOfDestinationCatalogAsync(DestinationCatalogId, Nothing)
        End Sub
        
    End Class
    
End Namespace
