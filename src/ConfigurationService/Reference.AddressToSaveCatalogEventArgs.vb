' Holds the data classes that the configuration web service exchanges as XML, along with the
' event-argument classes that return the results of its asynchronous calls. Each data class is a
' set of private fields behind plain properties, and XmlSerializer reads and writes it under the
' XML namespace named on its XmlType attribute. An optional value-type member comes with a Boolean
' "Specified" property that the serializer checks, so a caller must set both together or the value
' is left out. Each completed-event class holds the object array of reply values passed to its
' Friend constructor. Each of its properties checks for error or cancellation before casting one
' slot of that array.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ConfigurationService

    ''' <summary>
    ''' Postal address record with up to four free-text lines plus city, zip code, country and
    ''' region, serialized into the configuration-data XML namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.skidata.com/dta/management/v7/configurationdata")>  _
    Public Class Address

        Private idField As String

        ''' <summary>
        ''' Position is a Long with no Specified partner, so the serializer always writes it and an
        ''' address that was never positioned goes out as 0.
        ''' </summary>
        Private positionField As Long

        Private address1stLineField As String

        Private address2ndLineField As String

        Private address3rdLineField As String

        Private address4thLineField As String

        Private cityField As String

        Private zipCodeField As String

        ''' <summary>
        ''' A value-type enum cannot be Nothing, so whether the country is present depends on
        ''' countryCodeFieldSpecified below, not on this field.
        ''' </summary>
        Private countryCodeField As CountryCodeEnum

        Private countryCodeFieldSpecified As Boolean

        Private regionNameField As String

        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property

        Public Property Position() As Long
            Get
                Return Me.positionField
            End Get
            Set
                Me.positionField = value
            End Set
        End Property

        Public Property Address1stLine() As String
            Get
                Return Me.address1stLineField
            End Get
            Set
                Me.address1stLineField = value
            End Set
        End Property

        Public Property Address2ndLine() As String
            Get
                Return Me.address2ndLineField
            End Get
            Set
                Me.address2ndLineField = value
            End Set
        End Property

        Public Property Address3rdLine() As String
            Get
                Return Me.address3rdLineField
            End Get
            Set
                Me.address3rdLineField = value
            End Set
        End Property

        Public Property Address4thLine() As String
            Get
                Return Me.address4thLineField
            End Get
            Set
                Me.address4thLineField = value
            End Set
        End Property

        Public Property City() As String
            Get
                Return Me.cityField
            End Get
            Set
                Me.cityField = value
            End Set
        End Property

        Public Property ZipCode() As String
            Get
                Return Me.zipCodeField
            End Get
            Set
                Me.zipCodeField = value
            End Set
        End Property

        ''' <summary>
        ''' Setting only this property is not enough: the serializer writes CountryCode only while
        ''' CountryCodeSpecified is True, so a country set without the flag is silently dropped.
        ''' </summary>
        Public Property CountryCode() As CountryCodeEnum
            Get
                Return Me.countryCodeField
            End Get
            Set
                Me.countryCodeField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML; XmlSerializer treats a Boolean named
        ''' &lt;member&gt;Specified as the presence switch for that member, and on reading it sets
        ''' the flag True when the element is present.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CountryCodeSpecified() As Boolean
            Get
                Return Me.countryCodeFieldSpecified
            End Get
            Set
                Me.countryCodeFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Unlike CountryCode, RegionName is a reference type, so leaving it Nothing is enough to
        ''' omit it and no Specified flag is needed.
        ''' </summary>
        Public Property RegionName() As String
            Get
                Return Me.regionNameField
            End Get
            Set
                Me.regionNameField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Currency rounding settings: which currency, which rounding mode and precision, display texts
    ''' for main and fractional units, and three optional numeric details (digits after the point,
    ''' fractional unit, foreign currency index).
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.skidata.com/dta/management/v7/configurationdata")>  _
    Public Class RoundingRule

        ''' <summary>
        ''' CurrencyCode, RoundingRule1 and RoundingPrecision have no Specified flags, so all three
        ''' are always written, using the enum's default member or 0D when never assigned.
        ''' </summary>
        Private currencyCodeField As CurrencyCodeEnum

        Private roundingRule1Field As RoundingRuleEnum

        Private roundingPrecisionField As Decimal

        Private currencyField As String

        Private fractionalCurrencyField As String

        Private digitsAfterDecimalPointField As Integer

        ''' <summary>
        ''' Paired with digitsAfterDecimalPointField; a stored digit count of 0 and an absent count
        ''' can only be told apart through this flag.
        ''' </summary>
        Private digitsAfterDecimalPointFieldSpecified As Boolean

        Private fractionalUnitField As Integer

        Private fractionalUnitFieldSpecified As Boolean

        ''' <summary>
        ''' ULong stays non-negative, and the index goes into the XML only while
        ''' foreignCurrencyIndexFieldSpecified is True.
        ''' </summary>
        Private foreignCurrencyIndexField As ULong

        Private foreignCurrencyIndexFieldSpecified As Boolean

        Public Property CurrencyCode() As CurrencyCodeEnum
            Get
                Return Me.currencyCodeField
            End Get
            Set
                Me.currencyCodeField = value
            End Set
        End Property

        ''' <summary>
        ''' The XML element is named "RoundingRule" even though the property is RoundingRule1;
        ''' renaming the property leaves the wire format unchanged, but changing this attribute
        ''' changes it.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RoundingRule")>  _
        Public Property RoundingRule1() As RoundingRuleEnum
            Get
                Return Me.roundingRule1Field
            End Get
            Set
                Me.roundingRule1Field = value
            End Set
        End Property

        ''' <summary>
        ''' Decimal keeps the precision exact in base ten, so a value such as 0.05 goes out as
        ''' written rather than as a binary approximation.
        ''' </summary>
        Public Property RoundingPrecision() As Decimal
            Get
                Return Me.roundingPrecisionField
            End Get
            Set
                Me.roundingPrecisionField = value
            End Set
        End Property

        Public Property Currency() As String
            Get
                Return Me.currencyField
            End Get
            Set
                Me.currencyField = value
            End Set
        End Property

        Public Property FractionalCurrency() As String
            Get
                Return Me.fractionalCurrencyField
            End Get
            Set
                Me.fractionalCurrencyField = value
            End Set
        End Property

        ''' <summary>
        ''' Set DigitsAfterDecimalPointSpecified to True as well, or this value never reaches the
        ''' XML; for example, 2 with the flag left False is sent as if no digit count existed.
        ''' </summary>
        Public Property DigitsAfterDecimalPoint() As Integer
            Get
                Return Me.digitsAfterDecimalPointField
            End Get
            Set
                Me.digitsAfterDecimalPointField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property DigitsAfterDecimalPointSpecified() As Boolean
            Get
                Return Me.digitsAfterDecimalPointFieldSpecified
            End Get
            Set
                Me.digitsAfterDecimalPointFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Like the digit count, FractionalUnit is an optional Integer that is written only while
        ''' FractionalUnitSpecified is True.
        ''' </summary>
        Public Property FractionalUnit() As Integer
            Get
                Return Me.fractionalUnitField
            End Get
            Set
                Me.fractionalUnitField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property FractionalUnitSpecified() As Boolean
            Get
                Return Me.fractionalUnitFieldSpecified
            End Get
            Set
                Me.fractionalUnitFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' ForeignCurrencyIndex is written only while ForeignCurrencyIndexSpecified is True.
        ''' </summary>
        Public Property ForeignCurrencyIndex() As ULong
            Get
                Return Me.foreignCurrencyIndexField
            End Get
            Set
                Me.foreignCurrencyIndexField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ForeignCurrencyIndexSpecified() As Boolean
            Get
                Return Me.foreignCurrencyIndexFieldSpecified
            End Get
            Set
                Me.foreignCurrencyIndexFieldSpecified = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Date range with a start and an end, placed in the common-data XML namespace instead of the
    ''' configuration-data namespace used by the surrounding classes, so its elements carry that
    ''' other namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.skidata.com/dta/management/v7/commondata")>  _
    Public Class Season

        ''' <summary>
        ''' Both dates lack Specified flags, so they are always serialized; a Season never filled in
        ''' sends Date's default value for each end, and the class itself does not check that
        ''' StartDate precedes EndDate.
        ''' </summary>
        Private startDateField As Date

        Private endDateField As Date

        Public Property StartDate() As Date
            Get
                Return Me.startDateField
            End Get
            Set
                Me.startDateField = value
            End Set
        End Property

        Public Property EndDate() As Date
            Get
                Return Me.endDateField
            End Get
            Set
                Me.endDateField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Abstract base for gate, checkpoint and area descriptors; the XmlInclude attributes let the
    ''' serializer write and read those three subclasses through a LocationDescriptor-typed member
    ''' by tagging each element with its concrete xsi:type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.skidata.com/dta/management/v7/configurationdata"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(GateDescriptor)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CheckpointDescriptor)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(AreaDescriptor))>  _
    Public MustInherit Class LocationDescriptor

        ''' <summary>
        ''' An instance is always one of the subclasses, since MustInherit blocks direct
        ''' construction; a further subclass would also need its own XmlInclude here before
        ''' XmlSerializer could handle it through this base type.
        ''' </summary>
        Private idField As String

        Private externalIdField As String

        ''' <summary>
        ''' Name and Description are arrays of LocalizedText, so each can hold one entry per
        ''' language.
        ''' </summary>
        Private nameField() As LocalizedText

        Private descriptionField() As LocalizedText

        Private systemOnlineField As Boolean

        Private systemOnlineFieldSpecified As Boolean

        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property

        Public Property ExternalId() As String
            Get
                Return Me.externalIdField
            End Get
            Set
                Me.externalIdField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlElement on an array flattens it: each LocalizedText is written as its own sibling
        ''' "Name" element with no wrapping list element, and reading collects those repeated
        ''' elements back into the array.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("Name")>  _
        Public Property Name() As LocalizedText()
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property

        ''' <summary>
        ''' Same flattening as Name, producing repeated "Description" elements.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("Description")>  _
        Public Property Description() As LocalizedText()
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property

        Public Property SystemOnline() As Boolean
            Get
                Return Me.systemOnlineField
            End Get
            Set
                Me.systemOnlineField = value
            End Set
        End Property

        ''' <summary>
        ''' SystemOnline is written only while this flag is True; False here means the online state
        ''' is unknown or not sent, which differs from sending SystemOnline = False.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property SystemOnlineSpecified() As Boolean
            Get
                Return Me.systemOnlineFieldSpecified
            End Get
            Set
                Me.systemOnlineFieldSpecified = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Describes one sharing arrangement: which sales channels take part, the kind of sharing, and
    ''' whether it runs both ways. It belongs to the configuration-message namespace, so it appears
    ''' in request and response payloads.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.skidata.com/dta/management/v7/configurationmsg")>  _
    Public Class SalesChannelAssignmentInfo

        ''' <summary>
        ''' The ids are plain strings; nothing in this class checks that they exist or are distinct,
        ''' so duplicates pass through as given.
        ''' </summary>
        Private salesChannelIdsField() As String

        Private sharingTypeField As SalesChannelSharingTypeEnum

        Private bidirectionalField As Boolean

        ''' <summary>
        ''' Each id becomes a separate "SalesChannelIds" element rather than a child of one list
        ''' element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("SalesChannelIds")>  _
        Public Property SalesChannelIds() As String()
            Get
                Return Me.salesChannelIdsField
            End Get
            Set
                Me.salesChannelIdsField = value
            End Set
        End Property

        Public Property SharingType() As SalesChannelSharingTypeEnum
            Get
                Return Me.sharingTypeField
            End Get
            Set
                Me.sharingTypeField = value
            End Set
        End Property

        ''' <summary>
        ''' With no Specified flag, Bidirectional is always sent; an assignment built without
        ''' touching it goes out as False, meaning one-way.
        ''' </summary>
        Public Property Bidirectional() As Boolean
            Get
                Return Me.bidirectionalField
            End Get
            Set
                Me.bidirectionalField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Groups every SalesChannelAssignmentInfo under the single sales channel identified by
    ''' SalesChannelId.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.skidata.com/dta/management/v7/configurationmsg")>  _
    Public Class SalesChannelAssignmentData

        Private salesChannelIdField As String

        Private assignmentsField() As SalesChannelAssignmentInfo

        Public Property SalesChannelId() As String
            Get
                Return Me.salesChannelIdField
            End Get
            Set
                Me.salesChannelIdField = value
            End Set
        End Property

        ''' <summary>
        ''' Each entry is written as a repeated "Assignments" element, and a Nothing array writes
        ''' none.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("Assignments")>  _
        Public Property Assignments() As SalesChannelAssignmentInfo()
            Get
                Return Me.assignmentsField
            End Get
            Set
                Me.assignmentsField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Filter for user lookups by username, client and optionally role. A Nothing string filter is
    ''' left out of the request.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.skidata.com/dta/management/v7/configurationmsg")>  _
    Public Class UserSearchCriteria

        Private usernameField As String

        Private userRoleField As UserRoleEnum

        ''' <summary>
        ''' Role filtering applies only when UserRoleSpecified is True, because UserRole is a value
        ''' type that always holds some enum member, even the default one.
        ''' </summary>
        Private userRoleFieldSpecified As Boolean

        Private clientIdField As String

        Public Property Username() As String
            Get
                Return Me.usernameField
            End Get
            Set
                Me.usernameField = value
            End Set
        End Property

        Public Property UserRole() As UserRoleEnum
            Get
                Return Me.userRoleField
            End Get
            Set
                Me.userRoleField = value
            End Set
        End Property

        ''' <summary>
        ''' Leave this False to search across all roles; set it True together with UserRole to
        ''' narrow the search to one role.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property UserRoleSpecified() As Boolean
            Get
                Return Me.userRoleFieldSpecified
            End Get
            Set
                Me.userRoleFieldSpecified = value
            End Set
        End Property

        Public Property ClientId() As String
            Get
                Return Me.clientIdField
            End Get
            Set
                Me.clientIdField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' User account record with identity, descriptive info, any number of roles, a password string,
    ''' an owning client id and a list of further client ids assigned to the user.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.skidata.com/dta/management/v7/configurationdata")>  _
    Public Class User

        Private idField As String

        Private userNameField As String

        Private userInfoField As String

        ''' <summary>
        ''' Unlike UserSearchCriteria, which carries at most one optional role, a user holds an
        ''' array of roles and needs no Specified flag, because a Nothing or empty array already
        ''' means no roles are sent.
        ''' </summary>
        Private userRolesField() As UserRoleEnum

        Private passwordField As String

        Private clientIdField As String

        Private assignedClientsField() As String

        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property

        Public Property UserName() As String
            Get
                Return Me.userNameField
            End Get
            Set
                Me.userNameField = value
            End Set
        End Property

        Public Property UserInfo() As String
            Get
                Return Me.userInfoField
            End Get
            Set
                Me.userInfoField = value
            End Set
        End Property

        ''' <summary>
        ''' Each role is written as its own "UserRoles" element holding the enum's XML name.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("UserRoles")>  _
        Public Property UserRoles() As UserRoleEnum()
            Get
                Return Me.userRolesField
            End Get
            Set
                Me.userRolesField = value
            End Set
        End Property

        ''' <summary>
        ''' Password is a plain string and is serialized like every other string member, so it
        ''' appears as element text in the message.
        ''' </summary>
        Public Property Password() As String
            Get
                Return Me.passwordField
            End Get
            Set
                Me.passwordField = value
            End Set
        End Property

        Public Property ClientId() As String
            Get
                Return Me.clientIdField
            End Get
            Set
                Me.clientIdField = value
            End Set
        End Property

        ''' <summary>
        ''' Client ids beyond ClientId, written as repeated "AssignedClients" elements.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("AssignedClients")>  _
        Public Property AssignedClients() As String()
            Get
                Return Me.assignedClientsField
            End Get
            Set
                Me.assignedClientsField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Carries an opaque catalog payload as raw bytes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.skidata.com/dta/management/v7/configurationdata")>  _
    Public Class CatalogData

        Private dataField() As Byte

        ''' <summary>
        ''' base64Binary makes the serializer write the bytes as Base64 text inside one element and
        ''' decode them back on reading, so the XML payload is about a third larger than the byte
        ''' count, for example 3 bytes become 4 characters.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public Property Data() As Byte()
            Get
                Return Me.dataField
            End Get
            Set
                Me.dataField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Describes a plugin by id, free-text description, plugin kind, interface name, a description
    ''' of its implementor and an optional upload date. The service returns arrays of these for
    ''' contractors and destinations.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.skidata.com/dta/management/v7/configurationdata")>  _
    Public Class PluginInfo

        Private idField As String

        Private descriptionField As String

        Private typeField As PluginTypeEnum

        Private interfaceTypeField As String

        Private implementorDescriptionField As String

        ''' <summary>
        ''' uploadDateField is a Date and cannot be Nothing, so uploadDateFieldSpecified records
        ''' whether an upload date was actually supplied.
        ''' </summary>
        Private uploadDateField As Date

        Private uploadDateFieldSpecified As Boolean

        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property

        Public Property Description() As String
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property

        ''' <summary>
        ''' Type is an enum without a Specified flag, so it is always sent, defaulting to the enum's
        ''' first value when never set.
        ''' </summary>
        Public Property Type() As PluginTypeEnum
            Get
                Return Me.typeField
            End Get
            Set
                Me.typeField = value
            End Set
        End Property

        Public Property InterfaceType() As String
            Get
                Return Me.interfaceTypeField
            End Get
            Set
                Me.interfaceTypeField = value
            End Set
        End Property

        Public Property ImplementorDescription() As String
            Get
                Return Me.implementorDescriptionField
            End Get
            Set
                Me.implementorDescriptionField = value
            End Set
        End Property

        Public Property UploadDate() As Date
            Get
                Return Me.uploadDateField
            End Get
            Set
                Me.uploadDateField = value
            End Set
        End Property

        ''' <summary>
        ''' The serializer writes UploadDate only while this is True, and sets it on reading when
        ''' the element appears.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property UploadDateSpecified() As Boolean
            Get
                Return Me.uploadDateFieldSpecified
            End Get
            Set
                Me.uploadDateFieldSpecified = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Base filter for client lookups by name, external id and optional active state. The
    ''' XmlInclude list names the specialized criteria classes that can travel in its place, each
    ''' identified in the XML by xsi:type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.skidata.com/dta/management/v7/configurationmsg"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(SalesChannelSearchCriteria)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(DestinationCatalogSearchCriteria)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(OrganizationSearchCriteria)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(DestinationSearchCriteria)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(IdentificationIssuerSearchCriteria)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CatalogSearchCriteria)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ContractorSearchCriteria))>  _
    Public Class ClientSearchCriteria

        Private nameField As String

        Private externalIdField As String

        ''' <summary>
        ''' The active filter is three-state: flag False means no filter on activity, and flag True
        ''' filters on Active being True or False.
        ''' </summary>
        Private activeField As Boolean

        Private activeFieldSpecified As Boolean

        Public Property Name() As String
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property

        Public Property ExternalId() As String
            Get
                Return Me.externalIdField
            End Get
            Set
                Me.externalIdField = value
            End Set
        End Property

        Public Property Active() As Boolean
            Get
                Return Me.activeField
            End Get
            Set
                Me.activeField = value
            End Set
        End Property

        ''' <summary>
        ''' Set this True together with Active to filter on activity at all; leaving it False sends
        ''' no Active element.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ActiveSpecified() As Boolean
            Get
                Return Me.activeFieldSpecified
            End Get
            Set
                Me.activeFieldSpecified = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Adds a destination id to the inherited client filters; XmlSerializer writes the base class's
    ''' Name, ExternalId and Active before DestinationId.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.skidata.com/dta/management/v7/configurationmsg")>  _
    Public Class DestinationCatalogSearchCriteria
        Inherits ClientSearchCriteria

        Private destinationIdField As String

        Public Property DestinationId() As String
            Get
                Return Me.destinationIdField
            End Get
            Set
                Me.destinationIdField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Adds a contractor id to the inherited client filters for catalog searches; like the other
    ''' subclasses, it is sent as a ClientSearchCriteria with an xsi:type naming this class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.233"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.skidata.com/dta/management/v7/configurationmsg")>  _
    Public Class CatalogSearchCriteria
        Inherits ClientSearchCriteria

        Private contractorIdField As String

        Public Property ContractorId() As String
            Get
                Return Me.contractorIdField
            End Get
            Set
                Me.contractorIdField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Event arguments for a completed asynchronous GetVersion call. The reply values arrive as one
    ''' object array whose slot order fixes which property reads which value.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetVersionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Holds the array reference the constructor receives; it is not copied, so changes the
        ''' caller makes to that array afterwards show through the properties.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Friend limits construction to this assembly; exception, cancelled and userState go to
        ''' AsyncCompletedEventArgs, which the property getters use to decide whether to throw.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                ' RaiseExceptionIfNecessary throws a TargetInvocationException wrapping Error when
                ' the call failed, and an InvalidOperationException when it was cancelled, so no
                ' getter ever reads a results slot that was never filled.
                Me.RaiseExceptionIfNecessary
                ' Slot 0 is the main return value; slots 1 to 4 hold the service name, major
                ' version, minor version and system date, so the array must have at least five
                ' entries or the later getters fail with an index error.
                Return CType(Me.results(0),String)
            End Get
        End Property

        Public ReadOnly Property ServiceName() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(1),String)
            End Get
        End Property

        Public ReadOnly Property MajorVersion() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(2),String)
            End Get
        End Property

        Public ReadOnly Property MinorVersion() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(3),String)
            End Get
        End Property

        Public ReadOnly Property SystemDate() As Date
            Get
                Me.RaiseExceptionIfNecessary
                ' Slot 4 is cast to Date; for a slot holding Nothing, VB's CType yields the
                ' default Date value instead of throwing.
                Return CType(Me.results(4),Date)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion arguments for SaveContractor, whose single reply value is a string in slot 0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SaveContractorCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion arguments for GetContractor; Result throws if the call failed or was cancelled,
    ''' and otherwise returns the Contractor in slot 0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetContractorCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Contractor
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Contractor)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion arguments for GetContractors; slot 0 holds the Contractor array.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetContractorsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Contractor()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Contractor())
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion arguments for GetContractorSalesChannels; slot 0 holds an array of SalesChannel.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetContractorSalesChannelsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As SalesChannel()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),SalesChannel())
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion arguments for SetAssignedPluginsOfContractor, whose reply is a Boolean in slot 0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SetAssignedPluginsOfContractorCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                ' A slot holding Nothing converts to False under VB's CType, so a missing reply
                ' reads the same as an explicit False.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion arguments for GetAssignedPluginsOfContractor; Result returns the PluginInfo array
    ''' from slot 0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetAssignedPluginsOfContractorCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As PluginInfo()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),PluginInfo())
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion arguments for SetAssignedPluginsOfDestination, with a Boolean reply in slot 0,
    ''' read the same way as the contractor variant.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SetAssignedPluginsOfDestinationCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion arguments for GetAssignedPluginsOfDestination; slot 0 holds the PluginInfo array
    ''' for the destination.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetAssignedPluginsOfDestinationCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As PluginInfo()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),PluginInfo())
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion arguments for StartCatalogTimer, with a Boolean reply in slot 0; reading Result
    ''' after a failed or cancelled call throws instead of returning False.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class StartCatalogTimerCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion arguments for SaveCatalog, with a string reply in slot 0; as with every class
    ''' here, the slot is read only after RaiseExceptionIfNecessary has passed.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SaveCatalogCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

End Namespace
