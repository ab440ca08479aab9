' Calls configuration operations on a remote SOAP service over HTTP: assigning destinations to
' organizations, assigning destination catalogs and other sales channels to sales channels, and
' saving, reading, listing and deleting plugins and identification types. Each operation has a
' blocking method, which passes its arguments to the inherited Invoke and casts the first value
' returned, and a pair of Async overloads, which pass the same arguments to InvokeAsync. The Async
' path stores one callback delegate per operation on first use. That callback turns the library's
' InvokeCompletedEventArgs into an event specific to the operation. Every operation carries the
' SOAP header held in the member named AuthenticationHeaderValue, and that member is read at call
' time.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ConfigurationService
    
    Partial Public Class ConfigurationService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Invoke reads these attributes by reflection. SoapHeader names the member whose value is
        ''' sent as a request header, and SoapDocumentMethod sets the SOAPAction, the request
        ''' element name and the namespaces. With Literal use and Wrapped style, each parameter
        ''' becomes a child of SetAssignedDestinationsOfOrganizationRequest. Because DestinationId
        ''' carries an XmlElement attribute, the array is written as repeated sibling elements with
        ''' no wrapper, so ("o1", {"a","b"}) is sent as OrganizationId o1 followed by two
        ''' DestinationId elements.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.torvozo.com/dta/management/v7/configurationmsg/SetAssignedDestinationsOfOrganization", RequestElementName:="SetAssignedDestinationsOfOrganizationRequest", RequestNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", ResponseNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetAssignedDestinationsOfOrganization(ByVal OrganizationId As String, <System.Xml.Serialization.XmlElementAttribute("DestinationId")> ByVal DestinationId() As String) As <System.Xml.Serialization.XmlElementAttribute("Result")> Boolean
            ' Invoke finds the attributed method from this string, so the string must match the
            ' method name exactly. The array must list the arguments in declared parameter order,
            ' because they are matched by position. A SOAP fault is raised as a SoapException; it
            ' is not returned as False.
            Dim results() As Object = Me.Invoke("SetAssignedDestinationsOfOrganization", New Object() {OrganizationId, DestinationId})
            ' Index 0 holds the deserialized Result element. The method has no ByRef parameters,
            ' so no other entries follow it.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' This overload passes Nothing as the userState. Overlapping calls made through it can't
        ''' be told apart by UserState when they complete.
        ''' </summary>
        Public Overloads Sub SetAssignedDestinationsOfOrganizationAsync(ByVal OrganizationId As String, ByVal DestinationId() As String)
            Me.SetAssignedDestinationsOfOrganizationAsync(OrganizationId, DestinationId, Nothing)
        End Sub
        
        ''' <summary>
        ''' The userState value comes back unchanged as UserState on the completed event. The same
        ''' value can be passed to the inherited CancelAsync to cancel this particular call.
        ''' </summary>
        Public Overloads Sub SetAssignedDestinationsOfOrganizationAsync(ByVal OrganizationId As String, ByVal DestinationId() As String, ByVal userState As Object)
            ' The delegate is created on the first async call and reused on every later call on
            ' the same instance. It always points at the handler below.
            If (Me.SetAssignedDestinationsOfOrganizationOperationCompleted Is Nothing) Then
                Me.SetAssignedDestinationsOfOrganizationOperationCompleted = AddressOf Me.OnSetAssignedDestinationsOfOrganizationOperationCompleted
            End If
            ' The name and argument order are the same as in the blocking method, so InvokeAsync
            ' applies that method's SOAP attributes. The call returns at once, and the Boolean
            ' arrives only through the callback.
            Me.InvokeAsync("SetAssignedDestinationsOfOrganization", New Object() {OrganizationId, DestinationId}, Me.SetAssignedDestinationsOfOrganizationOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' InvokeAsync calls this when the request finishes, whether it succeeded, failed or was
        ''' cancelled. The cast below relies on arg being the library's InvokeCompletedEventArgs.
        ''' </summary>
        Private Sub OnSetAssignedDestinationsOfOrganizationOperationCompleted(ByVal arg As Object)
            ' The event's hidden backing field stays Nothing while no handler is attached. In that
            ' case no event args are built, and the outcome, including any error, is dropped.
            If (Not (Me.SetAssignedDestinationsOfOrganizationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied across as received. For a
                ' failed call, Error holds the exception that the blocking method would have
                ' thrown.
                RaiseEvent SetAssignedDestinationsOfOrganizationCompleted(Me, New SetAssignedDestinationsOfOrganizationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' There is only one argument, so the request element has the single child OrganizationId.
        ''' The XmlElement attribute on the return type means the response lists each Destination as
        ''' a repeated Destinations element, with no enclosing array element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.torvozo.com/dta/management/v7/configurationmsg/GetAssignedDestinationsOfOrganization", RequestElementName:="GetAssignedDestinationsOfOrganizationRequest", RequestNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", ResponseNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAssignedDestinationsOfOrganization(ByVal OrganizationId As String) As <System.Xml.Serialization.XmlElementAttribute("Destinations")> Destination()
            ' The argument array has one element, matching the single declared parameter. Adding a
            ' parameter to the signature needs a matching entry here, in the same position.
            Dim results() As Object = Me.Invoke("GetAssignedDestinationsOfOrganization", New Object() {OrganizationId})
            ' CType on an array reference converts no elements. It succeeds because the serializer
            ' builds the value from the declared return type Destination().
            Return CType(results(0),Destination())
        End Function
        
        Public Overloads Sub GetAssignedDestinationsOfOrganizationAsync(ByVal OrganizationId As String)
            ' This forwards with a Nothing userState, like the other short overloads.
            Me.GetAssignedDestinationsOfOrganizationAsync(OrganizationId, Nothing)
        End Sub
        
        Public Overloads Sub GetAssignedDestinationsOfOrganizationAsync(ByVal OrganizationId As String, ByVal userState As Object)
            ' Same lazy, once-per-instance creation of the callback, kept in its own field so that
            ' completions of different operations never share a handler.
            If (Me.GetAssignedDestinationsOfOrganizationOperationCompleted Is Nothing) Then
                Me.GetAssignedDestinationsOfOrganizationOperationCompleted = AddressOf Me.OnGetAssignedDestinationsOfOrganizationOperationCompleted
            End If
            ' Only the identifier travels in the request. Any filtering of the returned
            ' destinations is left to the service.
            Me.InvokeAsync("GetAssignedDestinationsOfOrganization", New Object() {OrganizationId}, Me.GetAssignedDestinationsOfOrganizationOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAssignedDestinationsOfOrganizationOperationCompleted(ByVal arg As Object)
            ' With no subscriber, the returned destinations are discarded without building event
            ' args.
            If (Not (Me.GetAssignedDestinationsOfOrganizationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' invokeArgs.Results is the same object array that the blocking method indexes, so
                ' the destinations sit at its index 0.
                RaiseEvent GetAssignedDestinationsOfOrganizationCompleted(Me, New GetAssignedDestinationsOfOrganizationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' SalesChannelId is written first, then each DestinationCatalogId as a repeated element.
        ''' An empty array and a Nothing array both produce no DestinationCatalogId elements, so
        ''' ("s1", {}) and ("s1", Nothing) send the same request.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.torvozo.com/dta/management/v7/configurationmsg/SetAssignedDestinationCatalogsOfSalesChannel", RequestElementName:="SetAssignedDestinationCatalogsOfSalesChannelRequest", RequestNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", ResponseNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetAssignedDestinationCatalogsOfSalesChannel(ByVal SalesChannelId As String, <System.Xml.Serialization.XmlElementAttribute("DestinationCatalogId")> ByVal DestinationCatalogId() As String) As <System.Xml.Serialization.XmlElementAttribute("Result")> Boolean
            ' Invoke blocks the calling thread until the response is parsed or the inherited
            ' Timeout elapses.
            Dim results() As Object = Me.Invoke("SetAssignedDestinationCatalogsOfSalesChannel", New Object() {SalesChannelId, DestinationCatalogId})
            ' The Boolean is read from the Result element of the response.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub SetAssignedDestinationCatalogsOfSalesChannelAsync(ByVal SalesChannelId As String, ByVal DestinationCatalogId() As String)
            ' The short overload only adds a Nothing userState; all the work happens in the
            ' overload below.
            Me.SetAssignedDestinationCatalogsOfSalesChannelAsync(SalesChannelId, DestinationCatalogId, Nothing)
        End Sub
        
        Public Overloads Sub SetAssignedDestinationCatalogsOfSalesChannelAsync(ByVal SalesChannelId As String, ByVal DestinationCatalogId() As String, ByVal userState As Object)
            ' Each operation checks its own delegate field here, so the first call to this
            ' operation creates its callback even when other operations already have theirs.
            If (Me.SetAssignedDestinationCatalogsOfSalesChannelOperationCompleted Is Nothing) Then
                Me.SetAssignedDestinationCatalogsOfSalesChannelOperationCompleted = AddressOf Me.OnSetAssignedDestinationCatalogsOfSalesChannelOperationCompleted
            End If
            ' The identifiers are passed by reference into the argument array. Changing the
            ' caller's array before the request is serialized could change what is sent.
            Me.InvokeAsync("SetAssignedDestinationCatalogsOfSalesChannel", New Object() {SalesChannelId, DestinationCatalogId}, Me.SetAssignedDestinationCatalogsOfSalesChannelOperationCompleted, userState)
        End Sub
        
        Private Sub OnSetAssignedDestinationCatalogsOfSalesChannelOperationCompleted(ByVal arg As Object)
            ' Same listener check as the other handlers. The event has to be subscribed before the
            ' call completes, or the result is lost.
            If (Not (Me.SetAssignedDestinationCatalogsOfSalesChannelCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event is raised with Me as sender, so one handler can serve several client
                ' instances and tell them apart.
                RaiseEvent SetAssignedDestinationCatalogsOfSalesChannelCompleted(Me, New SetAssignedDestinationCatalogsOfSalesChannelCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This is the read counterpart of the setter above. The response lists each
        ''' DestinationCatalog as a repeated DestinationCatalogs element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.torvozo.com/dta/management/v7/configurationmsg/GetAssignedDestinationCatalogsOfSalesChannel", RequestElementName:="GetAssignedDestinationCatalogsOfSalesChannelRequest", RequestNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", ResponseNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAssignedDestinationCatalogsOfSalesChannel(ByVal SalesChannelId As String) As <System.Xml.Serialization.XmlElementAttribute("DestinationCatalogs")> DestinationCatalog()
            ' Only the sales channel identifier is sent.
            Dim results() As Object = Me.Invoke("GetAssignedDestinationCatalogsOfSalesChannel", New Object() {SalesChannelId})
            ' The cast only converts the array reference from Object to DestinationCatalog().
            Return CType(results(0),DestinationCatalog())
        End Function
        
        Public Overloads Sub GetAssignedDestinationCatalogsOfSalesChannelAsync(ByVal SalesChannelId As String)
            ' This forwards with a Nothing userState.
            Me.GetAssignedDestinationCatalogsOfSalesChannelAsync(SalesChannelId, Nothing)
        End Sub
        
        Public Overloads Sub GetAssignedDestinationCatalogsOfSalesChannelAsync(ByVal SalesChannelId As String, ByVal userState As Object)
            ' The callback field is created once per client instance.
            If (Me.GetAssignedDestinationCatalogsOfSalesChannelOperationCompleted Is Nothing) Then
                Me.GetAssignedDestinationCatalogsOfSalesChannelOperationCompleted = AddressOf Me.OnGetAssignedDestinationCatalogsOfSalesChannelOperationCompleted
            End If
            ' The same operation name as the blocking method lets InvokeAsync reuse its SOAP
            ' binding.
            Me.InvokeAsync("GetAssignedDestinationCatalogsOfSalesChannel", New Object() {SalesChannelId}, Me.GetAssignedDestinationCatalogsOfSalesChannelOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAssignedDestinationCatalogsOfSalesChannelOperationCompleted(ByVal arg As Object)
            ' Event args are built only when a handler is attached.
            If (Not (Me.GetAssignedDestinationCatalogsOfSalesChannelCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAssignedDestinationCatalogsOfSalesChannelCompleted(Me, New GetAssignedDestinationCatalogsOfSalesChannelCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Four children are written in declared order. SharingType is serialized as the text of
        ''' its enum member name, and Bidirectional as true or false. For example, ("p",
        ''' {"c1","c2"}, some member, True) becomes SalesChannelParentId p, two SalesChannelChildId
        ''' elements, SharingType with that member's name, and Bidirectional true.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.torvozo.com/dta/management/v7/configurationmsg/SetAssignedSalesChannelsOfSalesChannel", RequestElementName:="SetAssignedSalesChannelsOfSalesChannelRequest", RequestNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", ResponseNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetAssignedSalesChannelsOfSalesChannel(ByVal SalesChannelParentId As String, <System.Xml.Serialization.XmlElementAttribute("SalesChannelChildId")> ByVal SalesChannelChildId() As String, ByVal SharingType As SalesChannelSharingTypeEnum, ByVal Bidirectional As Boolean) As <System.Xml.Serialization.XmlElementAttribute("Result")> Boolean
            ' The enum and the Boolean are boxed into the Object array. Their positions must match
            ' the parameter list, or Invoke serializes values under the wrong elements.
            Dim results() As Object = Me.Invoke("SetAssignedSalesChannelsOfSalesChannel", New Object() {SalesChannelParentId, SalesChannelChildId, SharingType, Bidirectional})
            ' A single Boolean comes back for the whole assignment, covering every child
            ' identifier sent.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub SetAssignedSalesChannelsOfSalesChannelAsync(ByVal SalesChannelParentId As String, ByVal SalesChannelChildId() As String, ByVal SharingType As SalesChannelSharingTypeEnum, ByVal Bidirectional As Boolean)
            ' This forwards all four arguments plus a Nothing userState.
            Me.SetAssignedSalesChannelsOfSalesChannelAsync(SalesChannelParentId, SalesChannelChildId, SharingType, Bidirectional, Nothing)
        End Sub
        
        Public Overloads Sub SetAssignedSalesChannelsOfSalesChannelAsync(ByVal SalesChannelParentId As String, ByVal SalesChannelChildId() As String, ByVal SharingType As SalesChannelSharingTypeEnum, ByVal Bidirectional As Boolean, ByVal userState As Object)
            ' The delegate field is created only on the first async call.
            If (Me.SetAssignedSalesChannelsOfSalesChannelOperationCompleted Is Nothing) Then
                Me.SetAssignedSalesChannelsOfSalesChannelOperationCompleted = AddressOf Me.OnSetAssignedSalesChannelsOfSalesChannelOperationCompleted
            End If
            ' The argument array is built in the same order as in the blocking method.
            Me.InvokeAsync("SetAssignedSalesChannelsOfSalesChannel", New Object() {SalesChannelParentId, SalesChannelChildId, SharingType, Bidirectional}, Me.SetAssignedSalesChannelsOfSalesChannelOperationCompleted, userState)
        End Sub
        
        Private Sub OnSetAssignedSalesChannelsOfSalesChannelOperationCompleted(ByVal arg As Object)
            ' The handler skips work when nothing is subscribed.
            If (Not (Me.SetAssignedSalesChannelsOfSalesChannelCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The completed args receive the raw results array, with the Boolean at index 0.
                RaiseEvent SetAssignedSalesChannelsOfSalesChannelCompleted(Me, New SetAssignedSalesChannelsOfSalesChannelCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This is the batch form. Each SalesChannelAssignmentData item is written as one
        ''' Assignments element inside a single request, and the whole batch gets one Boolean
        ''' Result.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.torvozo.com/dta/management/v7/configurationmsg/SetAssignedSalesChannelsOfSalesChannels", RequestElementName:="SetAssignedSalesChannelsOfSalesChannelsRequest", RequestNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", ResponseNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetAssignedSalesChannelsOfSalesChannels(<System.Xml.Serialization.XmlElementAttribute("Assignments")> ByVal Assignments() As SalesChannelAssignmentData) As <System.Xml.Serialization.XmlElementAttribute("Result")> Boolean
            ' The array is wrapped in a one-element Object array on purpose. Because of array
            ' covariance, passing Assignments directly would make Invoke treat each assignment as
            ' a separate argument instead of the single declared parameter.
            Dim results() As Object = Me.Invoke("SetAssignedSalesChannelsOfSalesChannels", New Object() {Assignments})
            ' The Boolean covers the whole batch. Nothing here reports which individual assignment
            ' was affected.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub SetAssignedSalesChannelsOfSalesChannelsAsync(ByVal Assignments() As SalesChannelAssignmentData)
            ' This forwards with a Nothing userState.
            Me.SetAssignedSalesChannelsOfSalesChannelsAsync(Assignments, Nothing)
        End Sub
        
        Public Overloads Sub SetAssignedSalesChannelsOfSalesChannelsAsync(ByVal Assignments() As SalesChannelAssignmentData, ByVal userState As Object)
            ' The callback is created lazily, once per instance.
            If (Me.SetAssignedSalesChannelsOfSalesChannelsOperationCompleted Is Nothing) Then
                Me.SetAssignedSalesChannelsOfSalesChannelsOperationCompleted = AddressOf Me.OnSetAssignedSalesChannelsOfSalesChannelsOperationCompleted
            End If
            ' This uses the same one-element wrapping as the blocking method, for the same
            ' covariance reason.
            Me.InvokeAsync("SetAssignedSalesChannelsOfSalesChannels", New Object() {Assignments}, Me.SetAssignedSalesChannelsOfSalesChannelsOperationCompleted, userState)
        End Sub
        
        Private Sub OnSetAssignedSalesChannelsOfSalesChannelsOperationCompleted(ByVal arg As Object)
            ' No args are built when there is no subscriber.
            If (Not (Me.SetAssignedSalesChannelsOfSalesChannelsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Results, Error, Cancelled and UserState values are passed through.
                RaiseEvent SetAssignedSalesChannelsOfSalesChannelsCompleted(Me, New SetAssignedSalesChannelsOfSalesChannelsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The response lists each SalesChannelSharingInfo as a repeated SalesChannels element.
        ''' This returns a richer type than the identifiers accepted by the setters.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.torvozo.com/dta/management/v7/configurationmsg/GetAssignedSalesChannelsOfSalesChannel", RequestElementName:="GetAssignedSalesChannelsOfSalesChannelRequest", RequestNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", ResponseNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAssignedSalesChannelsOfSalesChannel(ByVal SalesChannelId As String) As <System.Xml.Serialization.XmlElementAttribute("SalesChannels")> SalesChannelSharingInfo()
            ' The single identifier becomes the only child of the request element.
            Dim results() As Object = Me.Invoke("GetAssignedSalesChannelsOfSalesChannel", New Object() {SalesChannelId})
            ' The cast converts the array reference only.
            Return CType(results(0),SalesChannelSharingInfo())
        End Function
        
        Public Overloads Sub GetAssignedSalesChannelsOfSalesChannelAsync(ByVal SalesChannelId As String)
            ' This forwards with a Nothing userState.
            Me.GetAssignedSalesChannelsOfSalesChannelAsync(SalesChannelId, Nothing)
        End Sub
        
        Public Overloads Sub GetAssignedSalesChannelsOfSalesChannelAsync(ByVal SalesChannelId As String, ByVal userState As Object)
            ' The callback is created once per instance.
            If (Me.GetAssignedSalesChannelsOfSalesChannelOperationCompleted Is Nothing) Then
                Me.GetAssignedSalesChannelsOfSalesChannelOperationCompleted = AddressOf Me.OnGetAssignedSalesChannelsOfSalesChannelOperationCompleted
            End If
            ' This is the asynchronous form of the same request.
            Me.InvokeAsync("GetAssignedSalesChannelsOfSalesChannel", New Object() {SalesChannelId}, Me.GetAssignedSalesChannelsOfSalesChannelOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAssignedSalesChannelsOfSalesChannelOperationCompleted(ByVal arg As Object)
            ' The handler skips work when no one listens.
            If (Not (Me.GetAssignedSalesChannelsOfSalesChannelCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAssignedSalesChannelsOfSalesChannelCompleted(Me, New GetAssignedSalesChannelsOfSalesChannelCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The whole Plugin object is serialized as one child element. The response's Id element is
        ''' returned as a String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.torvozo.com/dta/management/v7/configurationmsg/SavePlugin", RequestElementName:="SavePluginRequest", RequestNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", ResponseNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SavePlugin(ByVal Plugin As Plugin) As <System.Xml.Serialization.XmlElementAttribute("Id")> String
            ' The Plugin argument is serialized according to its own XML attributes and public
            ' members.
            Dim results() As Object = Me.Invoke("SavePlugin", New Object() {Plugin})
            ' This returns the string from the response's Id element.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SavePluginAsync(ByVal Plugin As Plugin)
            ' This forwards with a Nothing userState.
            Me.SavePluginAsync(Plugin, Nothing)
        End Sub
        
        Public Overloads Sub SavePluginAsync(ByVal Plugin As Plugin, ByVal userState As Object)
            ' The callback is created once per instance.
            If (Me.SavePluginOperationCompleted Is Nothing) Then
                Me.SavePluginOperationCompleted = AddressOf Me.OnSavePluginOperationCompleted
            End If
            ' The Plugin instance is held in the argument array until InvokeAsync serializes it.
            Me.InvokeAsync("SavePlugin", New Object() {Plugin}, Me.SavePluginOperationCompleted, userState)
        End Sub
        
        Private Sub OnSavePluginOperationCompleted(ByVal arg As Object)
            ' The returned Id is discarded when no handler is attached.
            If (Not (Me.SavePluginCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The completed args carry the results array, with the Id string at index 0.
                RaiseEvent SavePluginCompleted(Me, New SavePluginCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The request takes a String Id, and the response's Plugin element is deserialized as
        ''' PluginInfo. The type read back is not the Plugin type that SavePlugin sends.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.torvozo.com/dta/management/v7/configurationmsg/GetPlugin", RequestElementName:="GetPluginRequest", RequestNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", ResponseNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPlugin(ByVal Id As String) As <System.Xml.Serialization.XmlElementAttribute("Plugin")> PluginInfo
            ' Only the identifier is sent.
            Dim results() As Object = Me.Invoke("GetPlugin", New Object() {Id})
            ' The cast is a reference conversion to PluginInfo.
            Return CType(results(0),PluginInfo)
        End Function
        
        Public Overloads Sub GetPluginAsync(ByVal Id As String)
            ' This forwards with a Nothing userState.
            Me.GetPluginAsync(Id, Nothing)
        End Sub
        
        Public Overloads Sub GetPluginAsync(ByVal Id As String, ByVal userState As Object)
            ' The callback is created lazily.
            If (Me.GetPluginOperationCompleted Is Nothing) Then
                Me.GetPluginOperationCompleted = AddressOf Me.OnGetPluginOperationCompleted
            End If
            ' This issues the same request without blocking.
            Me.InvokeAsync("GetPlugin", New Object() {Id}, Me.GetPluginOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetPluginOperationCompleted(ByVal arg As Object)
            ' No args are built without a subscriber.
            If (Not (Me.GetPluginCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetPluginCompleted(Me, New GetPluginCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The search criteria object is written as a single SearchCriteria child. Matching
        ''' PluginInfo items come back as repeated Plugins elements.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.torvozo.com/dta/management/v7/configurationmsg/GetPlugins", RequestElementName:="GetPluginsRequest", RequestNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", ResponseNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPlugins(ByVal SearchCriteria As PluginSearchCriteria) As <System.Xml.Serialization.XmlElementAttribute("Plugins")> PluginInfo()
            ' One criteria object fills the single parameter slot.
            Dim results() As Object = Me.Invoke("GetPlugins", New Object() {SearchCriteria})
            ' The cast converts the array reference to PluginInfo().
            Return CType(results(0),PluginInfo())
        End Function
        
        Public Overloads Sub GetPluginsAsync(ByVal SearchCriteria As PluginSearchCriteria)
            ' This forwards with a Nothing userState.
            Me.GetPluginsAsync(SearchCriteria, Nothing)
        End Sub
        
        Public Overloads Sub GetPluginsAsync(ByVal SearchCriteria As PluginSearchCriteria, ByVal userState As Object)
            ' The callback is created once per instance.
            If (Me.GetPluginsOperationCompleted Is Nothing) Then
                Me.GetPluginsOperationCompleted = AddressOf Me.OnGetPluginsOperationCompleted
            End If
            ' The criteria object is serialized when InvokeAsync builds the request.
            Me.InvokeAsync("GetPlugins", New Object() {SearchCriteria}, Me.GetPluginsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetPluginsOperationCompleted(ByVal arg As Object)
            ' Results are dropped when no handler is attached.
            If (Not (Me.GetPluginsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetPluginsCompleted(Me, New GetPluginsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The request sends only the Id, and a Boolean comes back from the Result element.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.torvozo.com/dta/management/v7/configurationmsg/DeletePlugin", RequestElementName:="DeletePluginRequest", RequestNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", ResponseNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeletePlugin(ByVal Id As String) As <System.Xml.Serialization.XmlElementAttribute("Result")> Boolean
            ' The call blocks until the response arrives or a SoapException is thrown for a fault.
            Dim results() As Object = Me.Invoke("DeletePlugin", New Object() {Id})
            ' The Boolean is read from index 0.
            Return CType(results(0),Boolean)
        End Function
        
        Public Overloads Sub DeletePluginAsync(ByVal Id As String)
            ' This forwards with a Nothing userState.
            Me.DeletePluginAsync(Id, Nothing)
        End Sub
        
        Public Overloads Sub DeletePluginAsync(ByVal Id As String, ByVal userState As Object)
            ' The callback is created lazily.
            If (Me.DeletePluginOperationCompleted Is Nothing) Then
                Me.DeletePluginOperationCompleted = AddressOf Me.OnDeletePluginOperationCompleted
            End If
            ' This is the non-blocking form of the delete request.
            Me.InvokeAsync("DeletePlugin", New Object() {Id}, Me.DeletePluginOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeletePluginOperationCompleted(ByVal arg As Object)
            ' No args are built without a subscriber.
            If (Not (Me.DeletePluginCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeletePluginCompleted(Me, New DeletePluginCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The IdentificationType object is sent whole, and the String in the response's Id element
        ''' is returned.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.torvozo.com/dta/management/v7/configurationmsg/SaveIdentificationType", RequestElementName:="SaveIdentificationTypeRequest", RequestNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", ResponseNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveIdentificationType(ByVal IdentificationType As IdentificationType) As <System.Xml.Serialization.XmlElementAttribute("Id")> String
            ' The IdentificationType object fills the single parameter slot.
            Dim results() As Object = Me.Invoke("SaveIdentificationType", New Object() {IdentificationType})
            ' This returns the string from the response's Id element.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveIdentificationTypeAsync(ByVal IdentificationType As IdentificationType)
            ' This forwards with a Nothing userState.
            Me.SaveIdentificationTypeAsync(IdentificationType, Nothing)
        End Sub
        
        Public Overloads Sub SaveIdentificationTypeAsync(ByVal IdentificationType As IdentificationType, ByVal userState As Object)
            ' The callback field is created once per instance.
            If (Me.SaveIdentificationTypeOperationCompleted Is Nothing) Then
                Me.SaveIdentificationTypeOperationCompleted = AddressOf Me.OnSaveIdentificationTypeOperationCompleted
            End If
            Me.InvokeAsync("SaveIdentificationType", New Object() {IdentificationType}, Me.SaveIdentificationTypeOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveIdentificationTypeOperationCompleted(ByVal arg As Object)
            ' Event args are built only when a handler is attached.
            If (Not (Me.SaveIdentificationTypeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveIdentificationTypeCompleted(Me, New SaveIdentificationTypeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The request sends an Id. Unlike GetPlugin, the response is read back as the same
        ''' IdentificationType class that SaveIdentificationType sends.
        ''' </summary>
        <System.Web.Services.Protocols.SoapHeaderAttribute("AuthenticationHeaderValue"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.torvozo.com/dta/management/v7/configurationmsg/GetIdentificationType", RequestElementName:="GetIdentificationTypeRequest", RequestNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", ResponseNamespace:="http://www.torvozo.com/dta/management/v7/configurationmsg", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetIdentificationType(ByVal Id As String) As <System.Xml.Serialization.XmlElementAttribute("IdentificationType")> IdentificationType
            ' Only the identifier is sent.
            Dim results() As Object = Me.Invoke("GetIdentificationType", New Object() {Id})
            ' The cast converts the reference to IdentificationType.
            Return CType(results(0),IdentificationType)
        End Function
        
        Public Overloads Sub GetIdentificationTypeAsync(ByVal Id As String)
            ' This forwards with a Nothing userState.
            Me.GetIdentificationTypeAsync(Id, Nothing)
        End Sub
        
        Public Overloads Sub GetIdentificationTypeAsync(ByVal Id As String, ByVal userState As Object)
            ' The callback field is created on first use and reused by later calls.
            If (Me.GetIdentificationTypeOperationCompleted Is Nothing) Then
                Me.GetIdentificationTypeOperationCompleted = AddressOf Me.OnGetIdentificationTypeOperationCompleted
            End If
            ' The request is sent without blocking, and its outcome is delivered through
            ' OnGetIdentificationTypeOperationCompleted.
            Me.InvokeAsync("GetIdentificationType", New Object() {Id}, Me.GetIdentificationTypeOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
