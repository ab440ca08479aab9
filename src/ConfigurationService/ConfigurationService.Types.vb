Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

' Completes the generated client proxy of the configuration service: the types its pieces name and
' no piece defines (completion delegates, search criteria, entities, item types, descriptors and
' value enums). Members only where a caller or the serializer needs them.

Namespace ConfigurationService

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.skidata.com/dta/management/v7/configurationmsg")>  _
    Public Class ContractorSearchCriteria
        Inherits ClientSearchCriteria
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.skidata.com/dta/management/v7/configurationmsg")>  _
    Public Class SalesChannelSearchCriteria
        Inherits ClientSearchCriteria
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.skidata.com/dta/management/v7/configurationmsg")>  _
    Public Class OrganizationSearchCriteria
        Inherits ClientSearchCriteria
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.skidata.com/dta/management/v7/configurationmsg")>  _
    Public Class DestinationSearchCriteria
        Inherits ClientSearchCriteria
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.skidata.com/dta/management/v7/configurationmsg")>  _
    Public Class IdentificationIssuerSearchCriteria
        Inherits ClientSearchCriteria
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.skidata.com/dta/management/v7/configurationmsg")>  _
    Public Class ChipTypeSearchCriteria
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.skidata.com/dta/management/v7/configurationdata")>  _
    Public Class ChipType
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.skidata.com/dta/management/v7/configurationdata")>  _
    Public Class IdentificationType
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.skidata.com/dta/management/v7/configurationdata")>  _
    Public Class ClientGroupType
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.skidata.com/dta/management/v7/configurationdata")>  _
    Public Class Plugin
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.skidata.com/dta/management/v7/configurationdata")>  _
    Public Class [Property]
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.skidata.com/dta/management/v7/configurationdata")>  _
    Public Class ClientProperty
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.skidata.com/dta/management/v7/configurationdata")>  _
    Public Class GateDescriptor
        Inherits LocationDescriptor
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.skidata.com/dta/management/v7/configurationdata")>  _
    Public Class CheckpointDescriptor
        Inherits LocationDescriptor
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.skidata.com/dta/management/v7/configurationdata")>  _
    Public Class AreaDescriptor
        Inherits LocationDescriptor
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.skidata.com/dta/management/v7/configurationdata", IncludeInSchema:=false)>  _
    Public Enum ItemChoiceType

        '''<remarks/>
        SystemEmail

        '''<remarks/>
        SystemUrl
    End Enum

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.skidata.com/dta/management/v7/commondata")>  _
    Public Enum LanguageCodeEnum

        '''<remarks/>
        de

        '''<remarks/>
        en

        '''<remarks/>
        fr

        '''<remarks/>
        it
    End Enum

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.skidata.com/dta/management/v7/configurationdata")>  _
    Public Enum SalesChannelSharingTypeEnum

        '''<remarks/>
        None

        '''<remarks/>
        Read

        '''<remarks/>
        ReadWrite
    End Enum

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.skidata.com/dta/management/v7/configurationdata")>  _
    Public Enum SeverityTypeEnum

        '''<remarks/>
        Info

        '''<remarks/>
        Warning

        '''<remarks/>
        [Error]
    End Enum

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.skidata.com/dta/management/v7/configurationdata")>  _
    Public Enum UserRoleEnum

        '''<remarks/>
        Administrator

        '''<remarks/>
        Supervisor

        '''<remarks/>
        Viewer
    End Enum

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.skidata.com/dta/management/v7/configurationdata")>  _
    Public Enum PluginTypeEnum

        '''<remarks/>
        Import

        '''<remarks/>
        Export
    End Enum

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.skidata.com/dta/management/v7/commondata")>  _
    Public Enum CurrencyCodeEnum

        '''<remarks/>
        EUR

        '''<remarks/>
        CHF

        '''<remarks/>
        USD
    End Enum

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.skidata.com/dta/management/v7/configurationdata")>  _
    Public Enum CatalogTimerTypeEnum

        '''<remarks/>
        Immediate

        '''<remarks/>
        Scheduled
    End Enum

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.skidata.com/dta/management/v7/configurationdata")>  _
    Public Enum RoundingRuleEnum

        '''<remarks/>
        Nearest

        '''<remarks/>
        Up

        '''<remarks/>
        Down
    End Enum

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.skidata.com/dta/management/v7/configurationdata")>  _
    Public Enum PosTypeEnum

        '''<remarks/>
        CashDesk

        '''<remarks/>
        Kiosk

        '''<remarks/>
        WebShop
    End Enum

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.skidata.com/dta/management/v7/configurationdata")>  _
    Public Enum ImplementationEnum

        '''<remarks/>
        Standard

        '''<remarks/>
        Custom
    End Enum

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.skidata.com/dta/management/v7/commondata")>  _
    Public Enum CountryCodeEnum

        '''<remarks/>
        AT

        '''<remarks/>
        CH

        '''<remarks/>
        DE

        '''<remarks/>
        IT
    End Enum

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.skidata.com/dta/management/v7/configurationdata")>  _
    Public Enum CalculationCodeEnum

        '''<remarks/>
        Gross

        '''<remarks/>
        Net
    End Enum

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub GetVersionCompletedEventHandler(ByVal sender As Object, ByVal e As GetVersionCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub SaveContractorCompletedEventHandler(ByVal sender As Object, ByVal e As SaveContractorCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub GetContractorCompletedEventHandler(ByVal sender As Object, ByVal e As GetContractorCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub GetContractorsCompletedEventHandler(ByVal sender As Object, ByVal e As GetContractorsCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub GetContractorSalesChannelsCompletedEventHandler(ByVal sender As Object, ByVal e As GetContractorSalesChannelsCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub SetAssignedPluginsOfContractorCompletedEventHandler(ByVal sender As Object, ByVal e As SetAssignedPluginsOfContractorCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub GetAssignedPluginsOfContractorCompletedEventHandler(ByVal sender As Object, ByVal e As GetAssignedPluginsOfContractorCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub SetAssignedPluginsOfDestinationCompletedEventHandler(ByVal sender As Object, ByVal e As SetAssignedPluginsOfDestinationCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub GetAssignedPluginsOfDestinationCompletedEventHandler(ByVal sender As Object, ByVal e As GetAssignedPluginsOfDestinationCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub StartCatalogTimerCompletedEventHandler(ByVal sender As Object, ByVal e As StartCatalogTimerCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub SaveCatalogCompletedEventHandler(ByVal sender As Object, ByVal e As SaveCatalogCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub GetCatalogCompletedEventHandler(ByVal sender As Object, ByVal e As GetCatalogCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub GetCatalogsCompletedEventHandler(ByVal sender As Object, ByVal e As GetCatalogsCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub SaveCatalogDataCompletedEventHandler(ByVal sender As Object, ByVal e As SaveCatalogDataCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub ImportContractorDataCompletedEventHandler(ByVal sender As Object, ByVal e As ImportContractorDataCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub SaveOrganizationCompletedEventHandler(ByVal sender As Object, ByVal e As SaveOrganizationCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub GetOrganizationCompletedEventHandler(ByVal sender As Object, ByVal e As GetOrganizationCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub GetOrganizationsCompletedEventHandler(ByVal sender As Object, ByVal e As GetOrganizationsCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub SaveDestinationCompletedEventHandler(ByVal sender As Object, ByVal e As SaveDestinationCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub GetDestinationCompletedEventHandler(ByVal sender As Object, ByVal e As GetDestinationCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub GetDestinationsCompletedEventHandler(ByVal sender As Object, ByVal e As GetDestinationsCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub SaveDestinationCatalogCompletedEventHandler(ByVal sender As Object, ByVal e As SaveDestinationCatalogCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub GetDestinationCatalogCompletedEventHandler(ByVal sender As Object, ByVal e As GetDestinationCatalogCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub GetDestinationCatalogsCompletedEventHandler(ByVal sender As Object, ByVal e As GetDestinationCatalogsCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub SetAssignedCatalogsOfDestinationCatalogCompletedEventHandler(ByVal sender As Object, ByVal e As SetAssignedCatalogsOfDestinationCatalogCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub GetAssignedCatalogsOfDestinationCatalogCompletedEventHandler(ByVal sender As Object, ByVal e As GetAssignedCatalogsOfDestinationCatalogCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub SetAssignedSalesChannelsOfDestinationCompletedEventHandler(ByVal sender As Object, ByVal e As SetAssignedSalesChannelsOfDestinationCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub GetAssignedSalesChannelsOfDestinationCompletedEventHandler(ByVal sender As Object, ByVal e As GetAssignedSalesChannelsOfDestinationCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub SetAssignedContractorsOfDestinationCompletedEventHandler(ByVal sender As Object, ByVal e As SetAssignedContractorsOfDestinationCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub GetAssignedContractorsOfDestinationCompletedEventHandler(ByVal sender As Object, ByVal e As GetAssignedContractorsOfDestinationCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub SetAssignedSalesChannelsOfOrganizationCompletedEventHandler(ByVal sender As Object, ByVal e As SetAssignedSalesChannelsOfOrganizationCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub GetAssignedSalesChannelsOfOrganizationCompletedEventHandler(ByVal sender As Object, ByVal e As GetAssignedSalesChannelsOfOrganizationCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub SetAssignedContractorsOfOrganizationCompletedEventHandler(ByVal sender As Object, ByVal e As SetAssignedContractorsOfOrganizationCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub GetAssignedContractorsOfOrganizationCompletedEventHandler(ByVal sender As Object, ByVal e As GetAssignedContractorsOfOrganizationCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub SaveUserCompletedEventHandler(ByVal sender As Object, ByVal e As SaveUserCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub GetUserCompletedEventHandler(ByVal sender As Object, ByVal e As GetUserCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub GetUsersCompletedEventHandler(ByVal sender As Object, ByVal e As GetUsersCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub DeleteUserCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteUserCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub SaveChipTypeCompletedEventHandler(ByVal sender As Object, ByVal e As SaveChipTypeCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub GetChipTypeCompletedEventHandler(ByVal sender As Object, ByVal e As GetChipTypeCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub GetChipTypesCompletedEventHandler(ByVal sender As Object, ByVal e As GetChipTypesCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub DeleteChipTypeCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteChipTypeCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub SaveIdentificationIssuerCompletedEventHandler(ByVal sender As Object, ByVal e As SaveIdentificationIssuerCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub GetIdentificationIssuerCompletedEventHandler(ByVal sender As Object, ByVal e As GetIdentificationIssuerCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub GetIdentificationIssuersCompletedEventHandler(ByVal sender As Object, ByVal e As GetIdentificationIssuersCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub SaveSalesChannelCompletedEventHandler(ByVal sender As Object, ByVal e As SaveSalesChannelCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub GetSalesChannelCompletedEventHandler(ByVal sender As Object, ByVal e As GetSalesChannelCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub GetSalesChannelsCompletedEventHandler(ByVal sender As Object, ByVal e As GetSalesChannelsCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub SetAssignedCatalogsOfSalesChannelCompletedEventHandler(ByVal sender As Object, ByVal e As SetAssignedCatalogsOfSalesChannelCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub GetAssignedCatalogsOfSalesChannelCompletedEventHandler(ByVal sender As Object, ByVal e As GetAssignedCatalogsOfSalesChannelCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub SetAssignedSalesChannelsOfCatalogCompletedEventHandler(ByVal sender As Object, ByVal e As SetAssignedSalesChannelsOfCatalogCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub GetAssignedSalesChannelsOfCatalogCompletedEventHandler(ByVal sender As Object, ByVal e As GetAssignedSalesChannelsOfCatalogCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub SetAssignedDestinationsOfOrganizationCompletedEventHandler(ByVal sender As Object, ByVal e As SetAssignedDestinationsOfOrganizationCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub GetAssignedDestinationsOfOrganizationCompletedEventHandler(ByVal sender As Object, ByVal e As GetAssignedDestinationsOfOrganizationCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub SetAssignedDestinationCatalogsOfSalesChannelCompletedEventHandler(ByVal sender As Object, ByVal e As SetAssignedDestinationCatalogsOfSalesChannelCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub GetAssignedDestinationCatalogsOfSalesChannelCompletedEventHandler(ByVal sender As Object, ByVal e As GetAssignedDestinationCatalogsOfSalesChannelCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub SetAssignedSalesChannelsOfSalesChannelCompletedEventHandler(ByVal sender As Object, ByVal e As SetAssignedSalesChannelsOfSalesChannelCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub SetAssignedSalesChannelsOfSalesChannelsCompletedEventHandler(ByVal sender As Object, ByVal e As SetAssignedSalesChannelsOfSalesChannelsCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub GetAssignedSalesChannelsOfSalesChannelCompletedEventHandler(ByVal sender As Object, ByVal e As GetAssignedSalesChannelsOfSalesChannelCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub SavePluginCompletedEventHandler(ByVal sender As Object, ByVal e As SavePluginCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub GetPluginCompletedEventHandler(ByVal sender As Object, ByVal e As GetPluginCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub GetPluginsCompletedEventHandler(ByVal sender As Object, ByVal e As GetPluginsCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub DeletePluginCompletedEventHandler(ByVal sender As Object, ByVal e As DeletePluginCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub SaveIdentificationTypeCompletedEventHandler(ByVal sender As Object, ByVal e As SaveIdentificationTypeCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub GetIdentificationTypeCompletedEventHandler(ByVal sender As Object, ByVal e As GetIdentificationTypeCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub GetIdentificationTypesCompletedEventHandler(ByVal sender As Object, ByVal e As GetIdentificationTypesCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub DeleteIdentificationTypeCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteIdentificationTypeCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub SetAssignedContractorsOfIdentificationTypeCompletedEventHandler(ByVal sender As Object, ByVal e As SetAssignedContractorsOfIdentificationTypeCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub GetAssignedContractorsOfIdentificationTypeCompletedEventHandler(ByVal sender As Object, ByVal e As GetAssignedContractorsOfIdentificationTypeCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub SetAssignedIdentificationIssuersOfIdentificationTypeCompletedEventHandler(ByVal sender As Object, ByVal e As SetAssignedIdentificationIssuersOfIdentificationTypeCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub GetAssignedIdentificationIssuersOfIdentificationTypeCompletedEventHandler(ByVal sender As Object, ByVal e As GetAssignedIdentificationIssuersOfIdentificationTypeCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub SaveClientGroupCompletedEventHandler(ByVal sender As Object, ByVal e As SaveClientGroupCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub GetClientGroupCompletedEventHandler(ByVal sender As Object, ByVal e As GetClientGroupCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub GetClientGroupsCompletedEventHandler(ByVal sender As Object, ByVal e As GetClientGroupsCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub DeleteClientGroupCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteClientGroupCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub SaveClientGroupTypeCompletedEventHandler(ByVal sender As Object, ByVal e As SaveClientGroupTypeCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub GetClientGroupTypeCompletedEventHandler(ByVal sender As Object, ByVal e As GetClientGroupTypeCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub GetClientGroupTypesCompletedEventHandler(ByVal sender As Object, ByVal e As GetClientGroupTypesCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub SetAssignedClientsOfClientGroupCompletedEventHandler(ByVal sender As Object, ByVal e As SetAssignedClientsOfClientGroupCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub GetAssignedClientsOfClientGroupCompletedEventHandler(ByVal sender As Object, ByVal e As GetAssignedClientsOfClientGroupCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub CreateDataSharingForClientGroupCompletedEventHandler(ByVal sender As Object, ByVal e As CreateDataSharingForClientGroupCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub SavePointOfSaleCompletedEventHandler(ByVal sender As Object, ByVal e As SavePointOfSaleCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub GetPointOfSaleCompletedEventHandler(ByVal sender As Object, ByVal e As GetPointOfSaleCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub GetPointOfSalesOfSalesChannelCompletedEventHandler(ByVal sender As Object, ByVal e As GetPointOfSalesOfSalesChannelCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub DeletePointOfSaleCompletedEventHandler(ByVal sender As Object, ByVal e As DeletePointOfSaleCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub SaveMessageCompletedEventHandler(ByVal sender As Object, ByVal e As SaveMessageCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub GetMessagesCompletedEventHandler(ByVal sender As Object, ByVal e As GetMessagesCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub DeleteMessagesCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteMessagesCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub GetNotificationsCompletedEventHandler(ByVal sender As Object, ByVal e As GetNotificationsCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub SavePublicKeyListCompletedEventHandler(ByVal sender As Object, ByVal e As SavePublicKeyListCompletedEventArgs)

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1")>  _
    Public Delegate Sub GetPublicKeyListCompletedEventHandler(ByVal sender As Object, ByVal e As GetPublicKeyListCompletedEventArgs)

End Namespace
