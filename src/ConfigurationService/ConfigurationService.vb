Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ConfigurationService
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="ConfigurationServiceBinding", [Namespace]:="http://www.torvozo.com/dta/management/v7/configurationmsg"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ClientSearchCriteria))>  _
    Partial Public Class ConfigurationService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' No initializer is given and the constructor never assigns this field, so it stays
        ''' Nothing until AuthenticationHeaderValue is set.
        ''' </summary>
        Private authenticationHeaderValueField As AuthenticationHeader
        
        ''' <summary>
        ''' Each asynchronous operation keeps its own callback field. The constructor assigns none
        ''' of them, so each one stays Nothing until code elsewhere in the class sets it.
        ''' </summary>
        Private GetVersionOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The callback fields use SendOrPostCallback, the delegate type that
        ''' SynchronizationContext.Send and Post accept, which takes a single Object state argument.
        ''' </summary>
        Private SaveContractorOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetContractorOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetContractorsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetContractorSalesChannelsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SetAssignedPluginsOfContractorOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAssignedPluginsOfContractorOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SetAssignedPluginsOfDestinationOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAssignedPluginsOfDestinationOperationCompleted As System.Threading.SendOrPostCallback
        
        Private StartCatalogTimerOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveCatalogOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetCatalogOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetCatalogsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveCatalogDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private ImportContractorDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveOrganizationOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetOrganizationOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetOrganizationsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveDestinationOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetDestinationOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetDestinationsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveDestinationCatalogOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetDestinationCatalogOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetDestinationCatalogsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SetAssignedCatalogsOfDestinationCatalogOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAssignedCatalogsOfDestinationCatalogOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SetAssignedSalesChannelsOfDestinationOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAssignedSalesChannelsOfDestinationOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SetAssignedContractorsOfDestinationOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAssignedContractorsOfDestinationOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SetAssignedSalesChannelsOfOrganizationOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAssignedSalesChannelsOfOrganizationOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SetAssignedContractorsOfOrganizationOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAssignedContractorsOfOrganizationOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveUserOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetUserOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetUsersOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteUserOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveChipTypeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetChipTypeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetChipTypesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteChipTypeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveIdentificationIssuerOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetIdentificationIssuerOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetIdentificationIssuersOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveSalesChannelOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetSalesChannelOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetSalesChannelsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SetAssignedCatalogsOfSalesChannelOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAssignedCatalogsOfSalesChannelOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SetAssignedSalesChannelsOfCatalogOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAssignedSalesChannelsOfCatalogOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SetAssignedDestinationsOfOrganizationOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAssignedDestinationsOfOrganizationOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SetAssignedDestinationCatalogsOfSalesChannelOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAssignedDestinationCatalogsOfSalesChannelOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This name and the one on the next field differ only by a final s after SalesChannel, so
        ''' they are two separate fields that are easy to swap by mistake when editing either
        ''' operation.
        ''' </summary>
        Private SetAssignedSalesChannelsOfSalesChannelOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Keep this field apart from the one above; each name matches its own operation, and only
        ''' the final letter tells them apart.
        ''' </summary>
        Private SetAssignedSalesChannelsOfSalesChannelsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAssignedSalesChannelsOfSalesChannelOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SavePluginOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetPluginOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetPluginsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeletePluginOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveIdentificationTypeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetIdentificationTypeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetIdentificationTypesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteIdentificationTypeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SetAssignedContractorsOfIdentificationTypeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAssignedContractorsOfIdentificationTypeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SetAssignedIdentificationIssuersOfIdentificationTypeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAssignedIdentificationIssuersOfIdentificationTypeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveClientGroupOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetClientGroupOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetClientGroupsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteClientGroupOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveClientGroupTypeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetClientGroupTypeOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetClientGroupTypesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SetAssignedClientsOfClientGroupOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetAssignedClientsOfClientGroupOperationCompleted As System.Threading.SendOrPostCallback
        
        Private CreateDataSharingForClientGroupOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SavePointOfSaleOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetPointOfSaleOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetPointOfSalesOfSalesChannelOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeletePointOfSaleOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SaveMessageOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetMessagesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private DeleteMessagesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private GetNotificationsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private SavePublicKeyListOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The callback fields end here. Except for the flag below and the header field at the top,
        ''' every private field declared in this class is a SendOrPostCallback.
        ''' </summary>
        Private GetPublicKeyListOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' This is False until the caller assigns UseDefaultCredentials on this class, or until the
        ''' constructor's else branch sets it. While it is False, the Url setter may switch default
        ''' credentials off again.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' The flag still holds its default False when the Url assignment below runs, so that first
        ''' assignment goes through the shadowed setter's credential rule like any later one.
        ''' </summary>
        Public Sub New()
            ' MyBase.New must come first in a Visual Basic constructor, so the inherited protocol
            ' state exists before the shadowed Url and UseDefaultCredentials properties read or
            ' write it.
            MyBase.New
            ' Assigning through Me.Url rather than MyBase.Url sends the starting address through
            ' the shadowed setter below, which compares the base class's current address with the
            ' new one before it stores the new one.
            Me.Url = "http://www.example.org/"
            ' This is the same inherited check the Url setter uses. Only a local address turns
            ' default credentials on here; the Else branch leaves them at the base class's own
            ' setting.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This goes through the shadowed UseDefaultCredentials setter, which also sets
                ' useDefaultCredentialsSetExplicitly to True as a side effect.
                Me.UseDefaultCredentials = true
                ' Resetting the flag after the line above undoes that side effect, so the
                ' constructor's own choice does not count as explicit. For example, if the client
                ' starts with a local address, credentials are True and the flag is False, and a
                ' later non-local Url makes the setter turn credentials off. Swapping these two
                ' lines would leave the flag True and the credentials on for the life of the
                ' instance.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' With the flag True from the start, the Url setter never alters
                ' UseDefaultCredentials on this instance.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' The getter returns the stored instance and the setter stores what it receives. Nothing
        ''' here validates the value or replaces Nothing with a default.
        ''' </summary>
        Public Property AuthenticationHeaderValue() As AuthenticationHeader
            Get
                ' When no header has been assigned, this returns Nothing, and code that reads the
                ' property must handle that case.
                Return Me.authenticationHeaderValueField
            End Get
            Set
                ' Each assignment replaces the stored reference, and assigning Nothing clears it,
                ' so later reads return Nothing.
                Me.authenticationHeaderValueField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows hides the base property rather than overriding it. Code that holds this client
        ''' through a SoapHttpClientProtocol or WebClientProtocol reference sets the base Url
        ''' directly and skips the credential rule below.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                ' This reads the address from the base class, so it also reports addresses that
                ' were set through a base-typed reference and skipped the setter below.
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold, and the first one reads MyBase.Url before the
                ' new value is stored, so it tests the old address. Example: old address local,
                ' flag False, new address not local, so credentials go off. If the new address is
                ' also local, or the caller has assigned UseDefaultCredentials, the credentials
                ' stay as they are. If the store ran first, the first and third tests would check
                ' the same address and could never both pass.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' This writes to MyBase rather than Me so the flag stays False. Going through
                    ' the shadowed setter would mark the change as explicit and stop this rule
                    ' from applying on later assignments. Nothing in this setter sets the
                    ' credentials back to True.
                    MyBase.UseDefaultCredentials = false
                End If
                ' This store happens whether or not the credentials changed, so every Url
                ' assignment takes effect.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows applies here as well. An assignment through a base-typed reference changes the
        ''' credentials but leaves useDefaultCredentialsSetExplicitly unchanged.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                ' This reads the value from the base class, so it reflects every assignment,
                ' including those made through base-typed references and the one made by the Url
                ' setter.
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' The base value is written before the flag changes, so by the time the flag is
                ' True the new credential setting is already in place. The Url setter reads both
                ' of them.
                MyBase.UseDefaultCredentials = value
                ' Any assignment counts as explicit, even one that sets False or keeps the current
                ' value. After that, changing Url never touches the credentials again.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Handlers attach to this client instance only. Separate ConfigurationService objects do
        ''' not share subscribers.
        ''' </summary>
        Public Event GetVersionCompleted As GetVersionCompletedEventHandler
        
        ''' <summary>
        ''' In Visual Basic, RaiseEvent does nothing when no handlers are attached. A caller that
        ''' starts the matching asynchronous operation without subscribing first gets no result
        ''' through this event.
        ''' </summary>
        Public Event SaveContractorCompleted As SaveContractorCompletedEventHandler
        
        Public Event GetContractorCompleted As GetContractorCompletedEventHandler
        
        ''' <summary>
        ''' Handlers added with AddHandler stay attached until RemoveHandler is called, so a
        ''' long-lived client keeps its subscribers' objects reachable.
        ''' </summary>
        Public Event GetContractorsCompleted As GetContractorsCompletedEventHandler
        
        ''' <summary>
        ''' This event is the last one in the list. Each of the five events shares its name stem
        ''' with one of the first five callback fields declared above, running from GetVersion
        ''' through GetContractorSalesChannels.
        ''' </summary>
        Public Event GetContractorSalesChannelsCompleted As GetContractorSalesChannelsCompletedEventHandler
        
    End Class
    
End Namespace
