Option Strict Off
Option Explicit On

Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ConfigurationService
    
    Partial Public Class ConfigurationService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Event GetSalesChannelsCompleted As GetSalesChannelsCompletedEventHandler
        
        '''<remarks/>
        Public Event SetAssignedCatalogsOfSalesChannelCompleted As SetAssignedCatalogsOfSalesChannelCompletedEventHandler
        
        '''<remarks/>
        Public Event GetAssignedCatalogsOfSalesChannelCompleted As GetAssignedCatalogsOfSalesChannelCompletedEventHandler
        
        '''<remarks/>
        Public Event SetAssignedSalesChannelsOfCatalogCompleted As SetAssignedSalesChannelsOfCatalogCompletedEventHandler
        
        '''<remarks/>
        Public Event GetAssignedSalesChannelsOfCatalogCompleted As GetAssignedSalesChannelsOfCatalogCompletedEventHandler
        
        '''<remarks/>
        Public Event SetAssignedDestinationsOfOrganizationCompleted As SetAssignedDestinationsOfOrganizationCompletedEventHandler
        
        '''<remarks/>
        Public Event GetAssignedDestinationsOfOrganizationCompleted As GetAssignedDestinationsOfOrganizationCompletedEventHandler
        
        '''<remarks/>
        Public Event SetAssignedDestinationCatalogsOfSalesChannelCompleted As SetAssignedDestinationCatalogsOfSalesChannelCompletedEventHandler
        
        '''<remarks/>
        Public Event GetAssignedDestinationCatalogsOfSalesChannelCompleted As GetAssignedDestinationCatalogsOfSalesChannelCompletedEventHandler
        
        '''<remarks/>
        Public Event SetAssignedSalesChannelsOfSalesChannelCompleted As SetAssignedSalesChannelsOfSalesChannelCompletedEventHandler
        
        '''<remarks/>
        Public Event SetAssignedSalesChannelsOfSalesChannelsCompleted As SetAssignedSalesChannelsOfSalesChannelsCompletedEventHandler
        
        '''<remarks/>
        Public Event GetAssignedSalesChannelsOfSalesChannelCompleted As GetAssignedSalesChannelsOfSalesChannelCompletedEventHandler
        
        '''<remarks/>
        Public Event SavePluginCompleted As SavePluginCompletedEventHandler
        
        '''<remarks/>
        Public Event GetPluginCompleted As GetPluginCompletedEventHandler
        
        '''<remarks/>
        Public Event GetPluginsCompleted As GetPluginsCompletedEventHandler
        
        '''<remarks/>
        Public Event DeletePluginCompleted As DeletePluginCompletedEventHandler
        
        '''<remarks/>
        Public Event SaveIdentificationTypeCompleted As SaveIdentificationTypeCompletedEventHandler
        
        '''<remarks/>
        Public Event GetIdentificationTypeCompleted As GetIdentificationTypeCompletedEventHandler
        
        '''<remarks/>
        Public Event GetIdentificationTypesCompleted As GetIdentificationTypesCompletedEventHandler
    End Class
    
End Namespace
