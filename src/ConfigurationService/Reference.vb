' Defines the data classes exchanged as XML with a configuration service: search-criteria
' messages, configuration records such as notifications, points of sale and client groups, and a
' family of client kinds derived from an abstract Client base. Each class only stores private
' fields behind Get/Set properties and holds no logic, so nothing is validated or linked here.
' XmlSerializer turns instances into XML elements and builds them back from received XML. Optional
' value-type members pair with an XmlIgnore'd ...Specified flag that decides whether the element
' is written, and arrays marked with XmlElement become repeated sibling elements.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ConfigurationService

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.skidata.com/dta/management/v7/commondata")>  _
    Partial Public Class KeyListElement

        ''' <summary>
        ''' Pairs an external identifier with a public key, both as strings. A string left as
        ''' Nothing is omitted from the XML by XmlSerializer rather than written as an empty
        ''' element. The type sits in the common-data XML namespace, which it shares with
        ''' LocalizedText but not with the message and configuration-data types below.
        ''' </summary>
        Private externalIdField As String

        ''' <summary>
        ''' Stored exactly as assigned, with no parsing or format check, so it must already be in
        ''' the text form the other side expects.
        ''' </summary>
        Private publicKeyField As String

        '''<remarks/>
        Public Property ExternalId() As String
            Get
                Return Me.externalIdField
            End Get
            Set
                Me.externalIdField = value
            End Set
        End Property

        '''<remarks/>
        Public Property PublicKey() As String
            Get
                Return Me.publicKeyField
            End Get
            Set
                Me.publicKeyField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.skidata.com/dta/management/v7/configurationmsg")>  _
    Partial Public Class NotificationSearchCriteria

        ''' <summary>
        ''' Carries filter values for a notification query in the configuration-message namespace.
        ''' String filters such as Id and Name drop out of the XML when Nothing. The Date and enum
        ''' filters can never be Nothing, so each has a Boolean companion that decides whether it is
        ''' sent.
        ''' </summary>
        Private idField As String

        Private nameField As String

        ''' <summary>
        ''' An enum always holds some value, even when never assigned, so on its own it cannot
        ''' express "no severity given"; severityFieldSpecified supplies that distinction.
        ''' </summary>
        Private severityField As SeverityTypeEnum

        ''' <summary>
        ''' Must be set True together with Severity for the filter to reach the XML. For example,
        ''' assigning Severity but leaving this False produces no Severity element at all. When
        ''' reading XML, XmlSerializer sets it True only if the element was present.
        ''' </summary>
        Private severityFieldSpecified As Boolean

        ''' <summary>
        ''' A Date left unassigned holds Date's default value, not an empty value, so
        ''' validFromFieldSpecified, and not this field, tells whether a lower bound is meant.
        ''' </summary>
        Private validFromField As Date

        Private validFromFieldSpecified As Boolean

        ''' <summary>
        ''' Same pattern as ValidFrom: the value is sent only when validToFieldSpecified is True.
        ''' </summary>
        Private validToField As Date

        Private validToFieldSpecified As Boolean

        ''' <summary>
        ''' Optional language filter. It is written only when languageCodeFieldSpecified is True,
        ''' for the same reason as Severity.
        ''' </summary>
        Private languageCodeField As LanguageCodeEnum

        Private languageCodeFieldSpecified As Boolean

        ''' <summary>
        ''' Because the property carries XmlElement("Recipients"), the array has no wrapper element.
        ''' Two strings give two sibling Recipients elements, while an empty or Nothing array gives
        ''' none.
        ''' </summary>
        Private recipientsField() As String

        '''<remarks/>
        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Severity() As SeverityTypeEnum
            Get
                Return Me.severityField
            End Get
            Set
                Me.severityField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property SeveritySpecified() As Boolean
            Get
                ' XmlIgnore keeps this flag itself out of the XML, so it only steers whether
                ' Severity is written. XmlSerializer pairs the two by the name pattern Severity
                ' plus "Specified", so renaming either property silently breaks the pairing.
                Return Me.severityFieldSpecified
            End Get
            Set
                Me.severityFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property ValidFrom() As Date
            Get
                Return Me.validFromField
            End Get
            Set
                Me.validFromField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property ValidFromSpecified() As Boolean
            Get
                ' Paired with ValidFrom by name in the same way. Setting ValidFrom to a real date
                ' while this stays False still sends no lower bound.
                Return Me.validFromFieldSpecified
            End Get
            Set
                Me.validFromFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property ValidTo() As Date
            Get
                Return Me.validToField
            End Get
            Set
                Me.validToField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property ValidToSpecified() As Boolean
            Get
                ' Controls ValidTo independently of ValidFromSpecified, so a query may carry only
                ' one bound, both, or neither.
                Return Me.validToFieldSpecified
            End Get
            Set
                Me.validToFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property LanguageCode() As LanguageCodeEnum
            Get
                Return Me.languageCodeField
            End Get
            Set
                Me.languageCodeField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property LanguageCodeSpecified() As Boolean
            Get
                ' Set True to send LanguageCode; left False, LanguageCode is ignored during
                ' serialization whatever it holds.
                Return Me.languageCodeFieldSpecified
            End Get
            Set
                Me.languageCodeFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("Recipients")> _
        Public Property Recipients() As String()
            Get
                ' Returns the stored array itself, not a copy, so changing an element through the
                ' result changes this object's content.
                Return Me.recipientsField
            End Get
            Set
                Me.recipientsField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.skidata.com/dta/management/v7/configurationdata")>  _
    Partial Public Class Notification

        ''' <summary>
        ''' Full notification record in the configuration-data namespace. Unlike
        ''' NotificationSearchCriteria, Severity, ValidFrom and ValidTo have no Specified flags, so
        ''' XmlSerializer always writes them. A Notification built without assigning them still
        ''' sends the enum's default member and Date's default value.
        ''' </summary>
        Private idField As String

        Private nameField As String

        ''' <summary>
        ''' Holds one LocalizedText per language. Three entries become three Description elements,
        ''' each with its own LanguageCode and Text, and no check stops two entries from sharing a
        ''' language.
        ''' </summary>
        Private descriptionField() As LocalizedText

        Private severityField As SeverityTypeEnum

        Private validFromField As Date

        Private validToField As Date

        ''' <summary>
        ''' Plain recipient strings, written as repeated Recipients elements. Order and duplicates
        ''' are kept exactly as assigned.
        ''' </summary>
        Private recipientsField() As String

        '''<remarks/>
        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("Description")> _
        Public Property Description() As LocalizedText()
            Get
                ' Returns the stored array itself, so adding languages means assigning a new,
                ' larger array, because .NET arrays cannot grow in place.
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Severity() As SeverityTypeEnum
            Get
                Return Me.severityField
            End Get
            Set
                Me.severityField = value
            End Set
        End Property

        '''<remarks/>
        Public Property ValidFrom() As Date
            Get
                Return Me.validFromField
            End Get
            Set
                Me.validFromField = value
            End Set
        End Property

        '''<remarks/>
        Public Property ValidTo() As Date
            Get
                Return Me.validToField
            End Get
            Set
                Me.validToField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("Recipients")> _
        Public Property Recipients() As String()
            Get
                Return Me.recipientsField
            End Get
            Set
                Me.recipientsField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.skidata.com/dta/management/v7/commondata")>  _
    Partial Public Class LocalizedText

        ''' <summary>
        ''' LanguageCode has no Specified flag, so it is always written. A LocalizedText created
        ''' without assigning it still carries the enum's default member next to its Text.
        ''' </summary>
        Private languageCodeField As LanguageCodeEnum

        ''' <summary>
        ''' When Text is Nothing, only the language code is written and the Text element is absent.
        ''' </summary>
        Private textField As String

        '''<remarks/>
        Public Property LanguageCode() As LanguageCodeEnum
            Get
                Return Me.languageCodeField
            End Get
            Set
                Me.languageCodeField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Text() As String
            Get
                Return Me.textField
            End Get
            Set
                Me.textField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.skidata.com/dta/management/v7/configurationmsg")>  _
    Partial Public Class PointOfSaleSearchCriteria

        ''' <summary>
        ''' Both filters are strings, so no Specified flags are needed: unset filters simply do not
        ''' appear. With neither set, the criteria serializes as an empty element.
        ''' </summary>
        Private salesChannelIdField As String

        Private nameField As String

        '''<remarks/>
        Public Property SalesChannelId() As String
            Get
                Return Me.salesChannelIdField
            End Get
            Set
                Me.salesChannelIdField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.skidata.com/dta/management/v7/configurationdata")>  _
    Partial Public Class PosMapItem

        ''' <summary>
        ''' One row of a point of sale's contractor mapping. It ties a contractor id and a cash desk
        ''' id to an external id and a key, all as independent strings with no cross-checks between
        ''' them.
        ''' </summary>
        Private contractorIdField As String

        Private cashDeskIdField As String

        Private externalIdField As String

        ''' <summary>
        ''' Kept as the assigned string and written into the XML like the other members whenever the
        ''' owning PointOfSale is serialized. This class does not encode or transform it.
        ''' </summary>
        Private privateKeyField As String

        '''<remarks/>
        Public Property ContractorId() As String
            Get
                Return Me.contractorIdField
            End Get
            Set
                Me.contractorIdField = value
            End Set
        End Property

        '''<remarks/>
        Public Property CashDeskId() As String
            Get
                Return Me.cashDeskIdField
            End Get
            Set
                Me.cashDeskIdField = value
            End Set
        End Property

        '''<remarks/>
        Public Property ExternalId() As String
            Get
                Return Me.externalIdField
            End Get
            Set
                Me.externalIdField = value
            End Set
        End Property

        '''<remarks/>
        Public Property PrivateKey() As String
            Get
                Return Me.privateKeyField
            End Get
            Set
                Me.privateKeyField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.skidata.com/dta/management/v7/configurationdata")>  _
    Partial Public Class PointOfSale

        ''' <summary>
        ''' Id identifies the point of sale itself. SalesChannelId refers to a sales channel only by
        ''' identifier string, so serializing a PointOfSale never includes a SalesChannel object.
        ''' </summary>
        Private idField As String

        Private salesChannelIdField As String

        Private nameField As String

        ''' <summary>
        ''' Property is a Visual Basic keyword, so the type name needs square brackets here and in
        ''' the property declaration. Each entry becomes its own Properties element.
        ''' </summary>
        Private propertiesField() As [Property]

        ''' <summary>
        ''' Each PosMapItem becomes a separate ContractorPosMap element holding that item's four
        ''' strings. A Nothing array writes no mapping at all.
        ''' </summary>
        Private contractorPosMapField() As PosMapItem

        ''' <summary>
        ''' Optional, unlike the other members: it is written only when posTypeFieldSpecified is
        ''' True.
        ''' </summary>
        Private posTypeField As PosTypeEnum

        Private posTypeFieldSpecified As Boolean

        '''<remarks/>
        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property

        '''<remarks/>
        Public Property SalesChannelId() As String
            Get
                Return Me.salesChannelIdField
            End Get
            Set
                Me.salesChannelIdField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("Properties")> _
        Public Property Properties() As [Property]()
            Get
                Return Me.propertiesField
            End Get
            Set
                Me.propertiesField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("ContractorPosMap")> _
        Public Property ContractorPosMap() As PosMapItem()
            Get
                Return Me.contractorPosMapField
            End Get
            Set
                Me.contractorPosMapField = value
            End Set
        End Property

        '''<remarks/>
        Public Property PosType() As PosTypeEnum
            Get
                Return Me.posTypeField
            End Get
            Set
                Me.posTypeField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property PosTypeSpecified() As Boolean
            Get
                ' Ignored by the XML layer itself. After deserialization it tells whether the
                ' received XML contained a PosType or whether PosType is just the enum's default.
                Return Me.posTypeFieldSpecified
            End Get
            Set
                Me.posTypeFieldSpecified = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.skidata.com/dta/management/v7/configurationmsg")>  _
    Partial Public Class ClientGroupTypeSearchCriteria

        ''' <summary>
        ''' Filter for client group types: a Name string plus an optional Active flag.
        ''' </summary>
        Private nameField As String

        ''' <summary>
        ''' A Boolean defaults to False, so without ActiveSpecified a query could not tell "only
        ''' inactive" from "activity not constrained". For example, Active False with
        ''' ActiveSpecified True writes a false Active element, while ActiveSpecified False writes
        ''' nothing whatever Active holds.
        ''' </summary>
        Private activeField As Boolean

        Private activeFieldSpecified As Boolean

        '''<remarks/>
        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Active() As Boolean
            Get
                Return Me.activeField
            End Get
            Set
                Me.activeField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property ActiveSpecified() As Boolean
            Get
                ' Paired with Active by the "Specified" naming pattern, so both names must change
                ' together.
                Return Me.activeFieldSpecified
            End Get
            Set
                Me.activeFieldSpecified = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.skidata.com/dta/management/v7/configurationmsg")>  _
    Partial Public Class ClientGroupSearchCriteria

        ''' <summary>
        ''' Three string filters with no Specified flags; each one left as Nothing is absent from
        ''' the XML. Type here is free text, not an enum.
        ''' </summary>
        Private nameField As String

        Private infoField As String

        Private typeField As String

        '''<remarks/>
        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Info() As String
            Get
                Return Me.infoField
            End Get
            Set
                Me.infoField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Type() As String
            Get
                Return Me.typeField
            End Get
            Set
                Me.typeField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.skidata.com/dta/management/v7/configurationdata")>  _
    Partial Public Class ClientGroup

        ''' <summary>
        ''' Client group record. ClientGroupTypeId links to a group type by identifier string only,
        ''' so the group type object is never embedded when a ClientGroup is serialized.
        ''' </summary>
        Private idField As String

        Private nameField As String

        Private infoField As String

        Private clientGroupTypeIdField As String

        ''' <summary>
        ''' Uses the same [Property] element type as PointOfSale, not the ClientProperty type used
        ''' by Client, so the two property lists are not interchangeable.
        ''' </summary>
        Private propertiesField() As [Property]

        '''<remarks/>
        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Info() As String
            Get
                Return Me.infoField
            End Get
            Set
                Me.infoField = value
            End Set
        End Property

        '''<remarks/>
        Public Property ClientGroupTypeId() As String
            Get
                Return Me.clientGroupTypeIdField
            End Get
            Set
                Me.clientGroupTypeIdField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("Properties")> _
        Public Property Properties() As [Property]()
            Get
                ' Returns the stored array itself; callers that change entries change this group's
                ' data directly.
                Return Me.propertiesField
            End Get
            Set
                Me.propertiesField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.skidata.com/dta/management/v7/configurationmsg")>  _
    Partial Public Class IdentificationTypeSearchCriteria

        ''' <summary>
        ''' Single optional filter. With Name left as Nothing, the criteria serializes as an empty
        ''' element.
        ''' </summary>
        Private nameField As String

        '''<remarks/>
        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.skidata.com/dta/management/v7/configurationmsg")>  _
    Partial Public Class PluginSearchCriteria

        ''' <summary>
        ''' Contractor and destination are referenced by identifier strings. The plugin type is an
        ''' optional enum filter.
        ''' </summary>
        Private contractorIdField As String

        Private destinationIdField As String

        ''' <summary>
        ''' Sent only when pluginTypeFieldSpecified is True; otherwise no PluginType element is
        ''' written, even if this field holds a value.
        ''' </summary>
        Private pluginTypeField As PluginTypeEnum

        Private pluginTypeFieldSpecified As Boolean

        '''<remarks/>
        Public Property ContractorId() As String
            Get
                Return Me.contractorIdField
            End Get
            Set
                Me.contractorIdField = value
            End Set
        End Property

        '''<remarks/>
        Public Property DestinationId() As String
            Get
                Return Me.destinationIdField
            End Get
            Set
                Me.destinationIdField = value
            End Set
        End Property

        '''<remarks/>
        Public Property PluginType() As PluginTypeEnum
            Get
                Return Me.pluginTypeField
            End Get
            Set
                Me.pluginTypeField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property PluginTypeSpecified() As Boolean
            Get
                ' Read by XmlSerializer to decide whether PluginType is written, and set by it to
                ' True when a PluginType element is read.
                Return Me.pluginTypeFieldSpecified
            End Get
            Set
                Me.pluginTypeFieldSpecified = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.skidata.com/dta/management/v7/configurationmsg")>  _
    Partial Public Class SalesChannelSharingInfo

        ''' <summary>
        ''' Each SalesChannel is written as a SalesChannels element containing all inherited Client
        ''' members plus ExternalId. This message-namespace type therefore embeds whole
        ''' configuration-data objects, not identifiers.
        ''' </summary>
        Private salesChannelsField() As SalesChannel

        ''' <summary>
        ''' Has no Specified flag, so it is always written. A new SalesChannelSharingInfo sends the
        ''' enum's default member unless SharingType is assigned.
        ''' </summary>
        Private sharingTypeField As SalesChannelSharingTypeEnum

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("SalesChannels")> _
        Public Property SalesChannels() As SalesChannel()
            Get
                Return Me.salesChannelsField
            End Get
            Set
                Me.salesChannelsField = value
            End Set
        End Property

        '''<remarks/>
        Public Property SharingType() As SalesChannelSharingTypeEnum
            Get
                Return Me.sharingTypeField
            End Get
            Set
                Me.sharingTypeField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.skidata.com/dta/management/v7/configurationdata")>  _
    Partial Public Class SalesChannel
        Inherits Client

        ''' <summary>
        ''' SalesChannel gets Id, ShortName, Name, Timezone, Properties and Active from Client and
        ''' adds only this external identifier.
        ''' </summary>
        Private externalIdField As String

        '''<remarks/>
        Public Property ExternalId() As String
            Get
                Return Me.externalIdField
            End Get
            Set
                Me.externalIdField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IdentificationIssuer)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SalesChannel)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(DestinationCatalog)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(Organization)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(Destination)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(Catalog)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SubCatalog)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(Contractor)),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.skidata.com/dta/management/v7/configurationdata")>  _
    Partial Public MustInherit Class Client

        ''' <summary>
        ''' Abstract base for the client kinds. Each XmlInclude names a derived class so
        ''' XmlSerializer knows it when a member is typed as Client; it then writes xsi:type with
        ''' the concrete class name and reads it back to choose which class to build. A new subclass
        ''' missing from this list makes XmlSerializer throw InvalidOperationException when one
        ''' passes through a Client-typed member. Because Client is MustInherit, XML without a
        ''' concrete type cannot be deserialized into it.
        ''' </summary>
        Private idField As String

        Private shortNameField As String

        Private nameField As String

        ''' <summary>
        ''' Kept as a free-form string; nothing here checks it against any list of time zones.
        ''' </summary>
        Private timezoneField As String

        ''' <summary>
        ''' Each ClientProperty becomes a separate Properties element. This element type differs
        ''' from the [Property] type used by PointOfSale and ClientGroup.
        ''' </summary>
        Private propertiesField() As ClientProperty

        ''' <summary>
        ''' Has no Specified flag, so it is always written. A newly built client sends Active as
        ''' false unless the property is set.
        ''' </summary>
        Private activeField As Boolean

        '''<remarks/>
        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property

        '''<remarks/>
        Public Property ShortName() As String
            Get
                Return Me.shortNameField
            End Get
            Set
                Me.shortNameField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Timezone() As String
            Get
                Return Me.timezoneField
            End Get
            Set
                Me.timezoneField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("Properties")> _
        Public Property Properties() As ClientProperty()
            Get
                Return Me.propertiesField
            End Get
            Set
                Me.propertiesField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Active() As Boolean
            Get
                Return Me.activeField
            End Get
            Set
                Me.activeField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.skidata.com/dta/management/v7/configurationdata")>  _
    Partial Public Class IdentificationIssuer
        Inherits Client

        ''' <summary>
        ''' IdentificationIssuer adds only an external identifier to the inherited Client members.
        ''' </summary>
        Private externalIdField As String

        '''<remarks/>
        Public Property ExternalId() As String
            Get
                Return Me.externalIdField
            End Get
            Set
                Me.externalIdField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.skidata.com/dta/management/v7/configurationdata")>  _
    Partial Public Class DestinationCatalog
        Inherits Client

        ''' <summary>
        ''' Adds an external identifier and DestinationId, which refers to a Destination by
        ''' identifier string rather than embedding the Destination.
        ''' </summary>
        Private externalIdField As String

        Private destinationIdField As String

        '''<remarks/>
        Public Property ExternalId() As String
            Get
                Return Me.externalIdField
            End Get
            Set
                Me.externalIdField = value
            End Set
        End Property

        '''<remarks/>
        Public Property DestinationId() As String
            Get
                Return Me.destinationIdField
            End Get
            Set
                Me.destinationIdField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.skidata.com/dta/management/v7/configurationdata")>  _
    Partial Public Class Organization
        Inherits Client

        ''' <summary>
        ''' Organization adds only an external identifier to the inherited Client members.
        ''' </summary>
        Private externalIdField As String

        '''<remarks/>
        Public Property ExternalId() As String
            Get
                Return Me.externalIdField
            End Get
            Set
                Me.externalIdField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.skidata.com/dta/management/v7/configurationdata")>  _
    Partial Public Class Destination
        Inherits Client

        ''' <summary>
        ''' Destination adds an external identifier and language settings to the inherited Client
        ''' members.
        ''' </summary>
        Private externalIdField As String

        ''' <summary>
        ''' Has no Specified flag, so it is always written. An unassigned value sends the enum's
        ''' default member.
        ''' </summary>
        Private defaultLanguageCodeField As LanguageCodeEnum

        ''' <summary>
        ''' Each enum value becomes its own SupportedLanguages element. Nothing here requires
        ''' DefaultLanguageCode to appear in this list, or forbids duplicate entries.
        ''' </summary>
        Private supportedLanguagesField() As LanguageCodeEnum

        '''<remarks/>
        Public Property ExternalId() As String
            Get
                Return Me.externalIdField
            End Get
            Set
                Me.externalIdField = value
            End Set
        End Property

        '''<remarks/>
        Public Property DefaultLanguageCode() As LanguageCodeEnum
            Get
                Return Me.defaultLanguageCodeField
            End Get
            Set
                Me.defaultLanguageCodeField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("SupportedLanguages")> _
        Public Property SupportedLanguages() As LanguageCodeEnum()
            Get
                ' Returns the stored array itself, not a copy.
                Return Me.supportedLanguagesField
            End Get
            Set
                Me.supportedLanguagesField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SubCatalog)),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.skidata.com/dta/management/v7/configurationdata")>  _
    Partial Public Class Catalog
        Inherits Client

        ''' <summary>
        ''' Catalog carries its own XmlInclude for SubCatalog, so a member typed as Catalog can also
        ''' hold a SubCatalog and round-trip it through xsi:type.
        ''' </summary>
        Private externalIdField As String

        ''' <summary>
        ''' Cash desk reference stored as a plain string, like the CashDeskId of PosMapItem. Nothing
        ''' here ties the two together.
        ''' </summary>
        Private cashDeskIdField As String

        ''' <summary>
        ''' The login name and the password below are plain strings. XmlSerializer writes them like
        ''' every other member whenever a Catalog or SubCatalog is serialized.
        ''' </summary>
        Private webserviceLoginNameField As String

        Private webservicePasswordField As String

        ''' <summary>
        ''' Links the catalog to a contractor by identifier string only; the Contractor object is
        ''' never embedded.
        ''' </summary>
        Private contractorIdField As String

        ''' <summary>
        ''' This value and accessConfigBundleIdField are stored and written separately. Nothing here
        ''' checks that they are set together.
        ''' </summary>
        Private accessConfigBundleSystemIdField As String

        Private accessConfigBundleIdField As String

        '''<remarks/>
        Public Property ExternalId() As String
            Get
                Return Me.externalIdField
            End Get
            Set
                Me.externalIdField = value
            End Set
        End Property

        '''<remarks/>
        Public Property CashDeskId() As String
            Get
                Return Me.cashDeskIdField
            End Get
            Set
                Me.cashDeskIdField = value
            End Set
        End Property

        '''<remarks/>
        Public Property WebserviceLoginName() As String
            Get
                Return Me.webserviceLoginNameField
            End Get
            Set
                Me.webserviceLoginNameField = value
            End Set
        End Property

        '''<remarks/>
        Public Property WebservicePassword() As String
            Get
                Return Me.webservicePasswordField
            End Get
            Set
                Me.webservicePasswordField = value
            End Set
        End Property

        '''<remarks/>
        Public Property ContractorId() As String
            Get
                Return Me.contractorIdField
            End Get
            Set
                Me.contractorIdField = value
            End Set
        End Property

        '''<remarks/>
        Public Property AccessConfigBundleSystemId() As String
            Get
                Return Me.accessConfigBundleSystemIdField
            End Get
            Set
                Me.accessConfigBundleSystemIdField = value
            End Set
        End Property

        '''<remarks/>
        Public Property AccessConfigBundleId() As String
            Get
                Return Me.accessConfigBundleIdField
            End Get
            Set
                Me.accessConfigBundleIdField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.skidata.com/dta/management/v7/configurationdata")>  _
    Partial Public Class SubCatalog
        Inherits Catalog

        ''' <summary>
        ''' SubCatalog inherits every Catalog and Client member. MasterCatalogId refers to another
        ''' catalog by identifier string, and nothing here prevents it from naming the subcatalog's
        ''' own Id.
        ''' </summary>
        Private masterCatalogIdField As String

        '''<remarks/>
        Public Property MasterCatalogId() As String
            Get
                Return Me.masterCatalogIdField
            End Get
            Set
                Me.masterCatalogIdField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.skidata.com/dta/management/v7/configurationdata")>  _
    Partial Public Class Contractor
        Inherits Client

        ''' <summary>
        ''' Contractor is the largest client kind: localized names, defaults, supported features,
        ''' addresses, seasons and a single system contact. Only DefaultCurrencyCode and
        ''' DefaultCalculationRule are optional value types, each with its own Specified flag. The
        ''' other enum members are always written.
        ''' </summary>
        Private externalIdField As String

        ''' <summary>
        ''' Holds one LocalizedText per language, written as repeated ContractorName elements. It is
        ''' independent of the inherited Name string, and nothing keeps the two in step.
        ''' </summary>
        Private contractorNameField() As LocalizedText

        ''' <summary>
        ''' Same shape as contractorNameField, written as repeated ContractorDescription elements.
        ''' </summary>
        Private contractorDescriptionField() As LocalizedText

        Private companyIdField As String

        ''' <summary>
        ''' Has no Specified flag, so it is always written; compare defaultCurrencyCodeField, which
        ''' can be left out.
        ''' </summary>
        Private defaultLanguageCodeField As LanguageCodeEnum

        ''' <summary>
        ''' Written only when defaultCurrencyCodeFieldSpecified is True. Left False, the XML carries
        ''' no currency, whatever this field holds.
        ''' </summary>
        Private defaultCurrencyCodeField As CurrencyCodeEnum

        Private defaultCurrencyCodeFieldSpecified As Boolean

        ''' <summary>
        ''' Optional in the same way as the currency, controlled by
        ''' defaultCalculationRuleFieldSpecified.
        ''' </summary>
        Private defaultCalculationRuleField As CalculationCodeEnum

        Private defaultCalculationRuleFieldSpecified As Boolean

        Private supportedLanguagesField() As LanguageCodeEnum

        ''' <summary>
        ''' Chip types are free-form strings, one SupportedChipTypes element per entry, with no
        ''' check against any list.
        ''' </summary>
        Private supportedChipTypesField() As String

        ''' <summary>
        ''' Free-form strings, one SupportedFlexspaceManufacturers element per entry.
        ''' </summary>
        Private supportedFlexspaceManufacturersField() As String

        Private addressesField() As Address

        Private roundingRulesField() As RoundingRule

        ''' <summary>
        ''' A single nested Season object, not an array. When Nothing, the CurrentSeason element is
        ''' omitted, and likewise for nextSeasonField.
        ''' </summary>
        Private currentSeasonField As Season

        Private nextSeasonField As Season

        ''' <summary>
        ''' One string slot that is written as either a SystemEmail or a SystemUrl element, never
        ''' both. itemElementNameField decides which name is used.
        ''' </summary>
        Private itemField As String

        ''' <summary>
        ''' The choice identifier for itemField. Its value must name the element that itemField
        ''' should be written as.
        ''' </summary>
        Private itemElementNameField As ItemChoiceType

        Private systemVersionField As String

        Private implementationField As ImplementationEnum

        Private locationDescriptorsField() As LocationDescriptor

        ''' <summary>
        ''' Separate from the inherited Id and from externalIdField. All three are independent
        ''' strings that nothing here keeps consistent.
        ''' </summary>
        Private contractorIdField As String

        '''<remarks/>
        Public Property ExternalId() As String
            Get
                Return Me.externalIdField
            End Get
            Set
                Me.externalIdField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("ContractorName")> _
        Public Property ContractorName() As LocalizedText()
            Get
                Return Me.contractorNameField
            End Get
            Set
                Me.contractorNameField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("ContractorDescription")> _
        Public Property ContractorDescription() As LocalizedText()
            Get
                Return Me.contractorDescriptionField
            End Get
            Set
                Me.contractorDescriptionField = value
            End Set
        End Property

        '''<remarks/>
        Public Property CompanyId() As String
            Get
                Return Me.companyIdField
            End Get
            Set
                Me.companyIdField = value
            End Set
        End Property

        '''<remarks/>
        Public Property DefaultLanguageCode() As LanguageCodeEnum
            Get
                Return Me.defaultLanguageCodeField
            End Get
            Set
                Me.defaultLanguageCodeField = value
            End Set
        End Property

        '''<remarks/>
        Public Property DefaultCurrencyCode() As CurrencyCodeEnum
            Get
                Return Me.defaultCurrencyCodeField
            End Get
            Set
                Me.defaultCurrencyCodeField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property DefaultCurrencyCodeSpecified() As Boolean
            Get
                Return Me.defaultCurrencyCodeFieldSpecified
            End Get
            Set
                Me.defaultCurrencyCodeFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property DefaultCalculationRule() As CalculationCodeEnum
            Get
                Return Me.defaultCalculationRuleField
            End Get
            Set
                Me.defaultCalculationRuleField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property DefaultCalculationRuleSpecified() As Boolean
            Get
                Return Me.defaultCalculationRuleFieldSpecified
            End Get
            Set
                Me.defaultCalculationRuleFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("SupportedLanguages")> _
        Public Property SupportedLanguages() As LanguageCodeEnum()
            Get
                ' Returns the stored array itself. The same no-duplicates and contains-default
                ' caveats apply as for Destination.SupportedLanguages.
                Return Me.supportedLanguagesField
            End Get
            Set
                Me.supportedLanguagesField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("SupportedChipTypes")> _
        Public Property SupportedChipTypes() As String()
            Get
                Return Me.supportedChipTypesField
            End Get
            Set
                Me.supportedChipTypesField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("SupportedFlexspaceManufacturers")> _
        Public Property SupportedFlexspaceManufacturers() As String()
            Get
                Return Me.supportedFlexspaceManufacturersField
            End Get
            Set
                Me.supportedFlexspaceManufacturersField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("Addresses")> _
        Public Property Addresses() As Address()
            Get
                Return Me.addressesField
            End Get
            Set
                Me.addressesField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RoundingRules")> _
        Public Property RoundingRules() As RoundingRule()
            Get
                ' Each RoundingRule becomes its own RoundingRules element. Entries are kept in the
                ' order assigned.
                Return Me.roundingRulesField
            End Get
            Set
                Me.roundingRulesField = value
            End Set
        End Property

        '''<remarks/>
        Public Property CurrentSeason() As Season
            Get
                Return Me.currentSeasonField
            End Get
            Set
                Me.currentSeasonField = value
            End Set
        End Property

        '''<remarks/>
        Public Property NextSeason() As Season
            Get
                Return Me.nextSeasonField
            End Get
            Set
                Me.nextSeasonField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("SystemEmail", GetType(String)), _
         System.Xml.Serialization.XmlElementAttribute("SystemUrl", GetType(String), DataType:="anyURI"), _
         System.Xml.Serialization.XmlChoiceIdentifierAttribute("ItemElementName")> _
        Public Property Item() As String
            Get
                ' XmlChoiceIdentifier makes XmlSerializer read ItemElementName to pick the element
                ' name when writing, and set it from the element found when reading. For example,
                ' an address string with ItemElementName set to the email choice writes a
                ' SystemEmail element. With the URL choice the same string goes out as SystemUrl,
                ' typed as anyURI.
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property ItemElementName() As ItemChoiceType
            Get
                ' XmlIgnore keeps this choice value out of the XML; it only selects Item's element
                ' name. Item and this property must be assigned together, or the string is written
                ' under the wrong element.
                Return Me.itemElementNameField
            End Get
            Set
                Me.itemElementNameField = value
            End Set
        End Property

        '''<remarks/>
        Public Property SystemVersion() As String
            Get
                Return Me.systemVersionField
            End Get
            Set
                Me.systemVersionField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Implementation() As ImplementationEnum
            Get
                Return Me.implementationField
            End Get
            Set
                ' Has no Specified flag, so it is always written; an unassigned value sends the
                ' enum's default member.
                Me.implementationField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("LocationDescriptors")> _
        Public Property LocationDescriptors() As LocationDescriptor()
            Get
                ' Each LocationDescriptor becomes its own LocationDescriptors element. A Nothing
                ' array writes none.
                Return Me.locationDescriptorsField
            End Get
            Set
                Me.locationDescriptorsField = value
            End Set
        End Property

        '''<remarks/>
        Public Property ContractorId() As String
            Get
                ' Returns only this class's own contractor id string, not the inherited Id.
                Return Me.contractorIdField
            End Get
            Set
                Me.contractorIdField = value
            End Set
        End Property
    End Class

End Namespace
