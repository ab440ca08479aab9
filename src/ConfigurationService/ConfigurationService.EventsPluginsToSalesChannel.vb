Option Strict Off
Option Explicit On

Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ConfigurationService
    
    Partial Public Class ConfigurationService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Event SetAssignedPluginsOfContractorCompleted As SetAssignedPluginsOfContractorCompletedEventHandler
        
        '''<remarks/>
        Public Event GetAssignedPluginsOfContractorCompleted As GetAssignedPluginsOfContractorCompletedEventHandler
        
        '''<remarks/>
        Public Event SetAssignedPluginsOfDestinationCompleted As SetAssignedPluginsOfDestinationCompletedEventHandler
        
        '''<remarks/>
        Public Event GetAssignedPluginsOfDestinationCompleted As GetAssignedPluginsOfDestinationCompletedEventHandler
        
        '''<remarks/>
        Public Event StartCatalogTimerCompleted As StartCatalogTimerCompletedEventHandler
        
        '''<remarks/>
        Public Event SaveCatalogCompleted As SaveCatalogCompletedEventHandler
        
        '''<remarks/>
        Public Event GetCatalogCompleted As GetCatalogCompletedEventHandler
        
        '''<remarks/>
        Public Event GetCatalogsCompleted As GetCatalogsCompletedEventHandler
        
        '''<remarks/>
        Public Event SaveCatalogDataCompleted As SaveCatalogDataCompletedEventHandler
        
        '''<remarks/>
        Public Event ImportContractorDataCompleted As ImportContractorDataCompletedEventHandler
        
        '''<remarks/>
        Public Event SaveOrganizationCompleted As SaveOrganizationCompletedEventHandler
        
        '''<remarks/>
        Public Event GetOrganizationCompleted As GetOrganizationCompletedEventHandler
        
        '''<remarks/>
        Public Event GetOrganizationsCompleted As GetOrganizationsCompletedEventHandler
        
        '''<remarks/>
        Public Event SaveDestinationCompleted As SaveDestinationCompletedEventHandler
        
        '''<remarks/>
        Public Event GetDestinationCompleted As GetDestinationCompletedEventHandler
        
        '''<remarks/>
        Public Event GetDestinationsCompleted As GetDestinationsCompletedEventHandler
        
        '''<remarks/>
        Public Event SaveDestinationCatalogCompleted As SaveDestinationCatalogCompletedEventHandler
        
        '''<remarks/>
        Public Event GetDestinationCatalogCompleted As GetDestinationCatalogCompletedEventHandler
        
        '''<remarks/>
        Public Event GetDestinationCatalogsCompleted As GetDestinationCatalogsCompletedEventHandler
        
        '''<remarks/>
        Public Event SetAssignedCatalogsOfDestinationCatalogCompleted As SetAssignedCatalogsOfDestinationCatalogCompletedEventHandler
        
        '''<remarks/>
        Public Event GetAssignedCatalogsOfDestinationCatalogCompleted As GetAssignedCatalogsOfDestinationCatalogCompletedEventHandler
        
        '''<remarks/>
        Public Event SetAssignedSalesChannelsOfDestinationCompleted As SetAssignedSalesChannelsOfDestinationCompletedEventHandler
        
        '''<remarks/>
        Public Event GetAssignedSalesChannelsOfDestinationCompleted As GetAssignedSalesChannelsOfDestinationCompletedEventHandler
        
        '''<remarks/>
        Public Event SetAssignedContractorsOfDestinationCompleted As SetAssignedContractorsOfDestinationCompletedEventHandler
        
        '''<remarks/>
        Public Event GetAssignedContractorsOfDestinationCompleted As GetAssignedContractorsOfDestinationCompletedEventHandler
        
        '''<remarks/>
        Public Event SetAssignedSalesChannelsOfOrganizationCompleted As SetAssignedSalesChannelsOfOrganizationCompletedEventHandler
        
        '''<remarks/>
        Public Event GetAssignedSalesChannelsOfOrganizationCompleted As GetAssignedSalesChannelsOfOrganizationCompletedEventHandler
        
        '''<remarks/>
        Public Event SetAssignedContractorsOfOrganizationCompleted As SetAssignedContractorsOfOrganizationCompletedEventHandler
        
        '''<remarks/>
        Public Event GetAssignedContractorsOfOrganizationCompleted As GetAssignedContractorsOfOrganizationCompletedEventHandler
        
        '''<remarks/>
        Public Event SaveUserCompleted As SaveUserCompletedEventHandler
        
        '''<remarks/>
        Public Event GetUserCompleted As GetUserCompletedEventHandler
        
        '''<remarks/>
        Public Event GetUsersCompleted As GetUsersCompletedEventHandler
        
        '''<remarks/>
        Public Event DeleteUserCompleted As DeleteUserCompletedEventHandler
        
        '''<remarks/>
        Public Event SaveChipTypeCompleted As SaveChipTypeCompletedEventHandler
        
        '''<remarks/>
        Public Event GetChipTypeCompleted As GetChipTypeCompletedEventHandler
        
        '''<remarks/>
        Public Event GetChipTypesCompleted As GetChipTypesCompletedEventHandler
        
        '''<remarks/>
        Public Event DeleteChipTypeCompleted As DeleteChipTypeCompletedEventHandler
        
        '''<remarks/>
        Public Event SaveIdentificationIssuerCompleted As SaveIdentificationIssuerCompletedEventHandler
        
        '''<remarks/>
        Public Event GetIdentificationIssuerCompleted As GetIdentificationIssuerCompletedEventHandler
        
        '''<remarks/>
        Public Event GetIdentificationIssuersCompleted As GetIdentificationIssuersCompletedEventHandler
        
        '''<remarks/>
        Public Event SaveSalesChannelCompleted As SaveSalesChannelCompletedEventHandler
        
        '''<remarks/>
        Public Event GetSalesChannelCompleted As GetSalesChannelCompletedEventHandler
        
    End Class
    
End Namespace
