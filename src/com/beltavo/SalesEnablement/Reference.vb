' Declares the data shapes exchanged with a SOAP web service and the result wrappers for its
' asynchronous calls. Each data class is a plain set of private fields behind read/write
' properties, with no validation or logic. The XML serializer therefore builds and reads the wire
' form purely from the public property names and types, under one XML namespace shared by every
' data class. The four event-argument classes at the end carry the outcome of a finished
' asynchronous call. Each holds the raw result array given to its constructor; reading Result
' first rethrows any recorded error or cancellation, then casts the first array slot to that
' call's return type.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace com.beltavo.SalesEnablement

    ''' <summary>
    ''' Holds a user name and a password as two independent strings. The XmlType namespace set here
    ''' must match the service schema exactly, because the serializer qualifies each element of this
    ''' type with it, and elements in any other namespace do not fill these properties. Serializable
    ''' also lets the object pass through runtime binary serialization. DebuggerStepThrough makes
    ''' the debugger skip its accessors when stepping.
    ''' </summary>
    <System.SerializableAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"),
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://apisoap.fennolio.com/soap")>  _
    Public Class UserCredential
        Inherits Object

        ''' <summary>
        ''' Backing store for UserName; no constructor sets it, so it stays Nothing until assigned
        ''' or until a matching element is read.
        ''' </summary>
        Private userNameField As String

        ''' <summary>
        ''' Nothing in this class transforms, trims or checks the value, so exactly what the caller
        ''' assigns is what gets serialized.
        ''' </summary>
        Private passwordField As String

        ''' <summary>
        ''' The serializer maps this property to an element of the same name. XML names are
        ''' case-sensitive, so renaming or recasing the property changes the wire element, and the
        ''' old element would no longer populate it.
        ''' </summary>
        Public Property UserName() As String
            Get
                Return Me.userNameField
            End Get
            Set
                ' Set uses VB's implicit value parameter. Every setter in this file is a plain
                ' assignment with no null or range check, so the last value written wins.
                Me.userNameField = value
            End Set
        End Property

        Public Property Password() As String
            Get
                Return Me.passwordField
            End Get
            Set
                Me.passwordField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Flat shape with fifteen string properties. Even values whose names suggest flags or
    ''' identifiers, such as Notifications, AllowDownload and AssetId, are typed as text. The
    ''' service's accepted values are therefore not enforced here, and any parsing into numbers or
    ''' booleans is left to the code that reads them.
    ''' </summary>
    <System.SerializableAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"),
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://apisoap.fennolio.com/soap")>  _
    Public Class QuickCampaign
        Inherits Object

        ''' <summary>
        ''' Every field in this class is a String, so an element missing from the XML leaves its
        ''' field Nothing rather than a default number or date.
        ''' </summary>
        Private campaignNameField As String

        Private assetTypeField As String

        Private assetNameField As String

        Private locationField As String

        Private assetIdField As String

        ''' <summary>
        ''' Spelled AssetUrlId here, while SalesCampaign and Lead use AssetURLId. Because element
        ''' names follow property names exactly, the two spellings are different elements on the
        ''' wire, and values do not carry across by name.
        ''' </summary>
        Private assetUrlIdField As String

        Private webLinkField As String

        ''' <summary>
        ''' The lowercase p belongs only to the private field; the serialized element follows the
        ''' public property name PDFName.
        ''' </summary>
        Private pDFNameField As String

        Private emailAddressField As String

        Private notificationsField As String

        Private emailClientVersionField As String

        Private emailClientField As String

        Private externalEmailIdField As String

        Private subjectField As String

        ''' <summary>
        ''' Held as text rather than Boolean, so any token the caller assigns passes through
        ''' unchanged, and the receiver decides how to read it.
        ''' </summary>
        Private allowDownloadField As String

        ''' <summary>
        ''' CampaignName is also a property of SalesCampaign, so both types emit an element with
        ''' this same name inside their own type.
        ''' </summary>
        Public Property CampaignName() As String
            Get
                Return Me.campaignNameField
            End Get
            Set
                Me.campaignNameField = value
            End Set
        End Property

        Public Property AssetType() As String
            Get
                Return Me.assetTypeField
            End Get
            Set
                Me.assetTypeField = value
            End Set
        End Property

        Public Property AssetName() As String
            Get
                Return Me.assetNameField
            End Get
            Set
                Me.assetNameField = value
            End Set
        End Property

        Public Property Location() As String
            Get
                Return Me.locationField
            End Get
            Set
                Me.locationField = value
            End Set
        End Property

        Public Property AssetId() As String
            Get
                Return Me.assetIdField
            End Get
            Set
                Me.assetIdField = value
            End Set
        End Property

        Public Property AssetUrlId() As String
            Get
                Return Me.assetUrlIdField
            End Get
            Set
                Me.assetUrlIdField = value
            End Set
        End Property

        ''' <summary>
        ''' No URI check is made, so any text, including an empty string, is stored and serialized
        ''' as given.
        ''' </summary>
        Public Property WebLink() As String
            Get
                Return Me.webLinkField
            End Get
            Set
                Me.webLinkField = value
            End Set
        End Property

        Public Property PDFName() As String
            Get
                Return Me.pDFNameField
            End Get
            Set
                Me.pDFNameField = value
            End Set
        End Property

        ''' <summary>
        ''' An empty string is written as an empty element, while Nothing leaves the element out
        ''' entirely, so the receiver sees two distinct cases.
        ''' </summary>
        Public Property EmailAddress() As String
            Get
                Return Me.emailAddressField
            End Get
            Set
                Me.emailAddressField = value
            End Set
        End Property

        Public Property Notifications() As String
            Get
                Return Me.notificationsField
            End Get
            Set
                Me.notificationsField = value
            End Set
        End Property

        Public Property EmailClientVersion() As String
            Get
                Return Me.emailClientVersionField
            End Get
            Set
                Me.emailClientVersionField = value
            End Set
        End Property

        Public Property EmailClient() As String
            Get
                Return Me.emailClientField
            End Get
            Set
                Me.emailClientField = value
            End Set
        End Property

        Public Property ExternalEmailId() As String
            Get
                Return Me.externalEmailIdField
            End Get
            Set
                Me.externalEmailIdField = value
            End Set
        End Property

        Public Property Subject() As String
            Get
                Return Me.subjectField
            End Get
            Set
                Me.subjectField = value
            End Set
        End Property

        Public Property AllowDownload() As String
            Get
                Return Me.allowDownloadField
            End Get
            Set
                Me.allowDownloadField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Describes one asset record with string identifiers, an Integer status, a Decimal length and
    ''' two Date stamps. The value-type properties behave differently from the strings when input is
    ''' missing. If their elements are absent during deserialization they keep their defaults:
    ''' Status reads 0, AssetLength reads 0 and both dates read Date.MinValue. Callers cannot tell
    ''' these apart from a genuine zero or earliest date.
    ''' </summary>
    <System.SerializableAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"),
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://apisoap.fennolio.com/soap")>  _
    Public Class Asset
        Inherits Object

        Private assetIdField As String

        Private portalCustomerIdField As String

        Private portalUsersIdField As String

        Private assetNameField As String

        Private assetDescriptionField As String

        Private assetURLField As String

        Private assetTypeField As String

        ''' <summary>
        ''' Typed Integer rather than String, so non-numeric text in this element makes
        ''' deserialization fail instead of being stored.
        ''' </summary>
        Private statusField As Integer

        Private assetCategoryField As String

        Private excludeField As String

        ''' <summary>
        ''' Asset spells these CreatedByID and UpdatedByID, whereas EmailTemplate and Lead use
        ''' CreatedById and UpdatedById. Since element names are case-sensitive, each type reads
        ''' only the spelling declared in it.
        ''' </summary>
        Private createdByIDField As String

        ''' <summary>
        ''' Written in the XML dateTime format. A Date carries no offset of its own, so the Kind of
        ''' the assigned value decides whether a zone designator is written.
        ''' </summary>
        Private createdDateField As Date

        Private updatedByIDField As String

        Private updatedDateField As Date

        Private authorField As String

        ''' <summary>
        ''' Decimal keeps fractional values exactly, so 12.5 assigned here is written and read back
        ''' as 12.5 with no binary rounding. Text that is not a valid decimal fails deserialization.
        ''' </summary>
        Private assetLengthField As Decimal

        Private roleField As String

        Private emailIdField As String

        Public Property AssetId() As String
            Get
                Return Me.assetIdField
            End Get
            Set
                Me.assetIdField = value
            End Set
        End Property

        Public Property PortalCustomerId() As String
            Get
                Return Me.portalCustomerIdField
            End Get
            Set
                Me.portalCustomerIdField = value
            End Set
        End Property

        Public Property PortalUsersId() As String
            Get
                Return Me.portalUsersIdField
            End Get
            Set
                Me.portalUsersIdField = value
            End Set
        End Property

        Public Property AssetName() As String
            Get
                Return Me.assetNameField
            End Get
            Set
                Me.assetNameField = value
            End Set
        End Property

        Public Property AssetDescription() As String
            Get
                Return Me.assetDescriptionField
            End Get
            Set
                Me.assetDescriptionField = value
            End Set
        End Property

        Public Property AssetURL() As String
            Get
                Return Me.assetURLField
            End Get
            Set
                Me.assetURLField = value
            End Set
        End Property

        Public Property AssetType() As String
            Get
                Return Me.assetTypeField
            End Get
            Set
                Me.assetTypeField = value
            End Set
        End Property

        ''' <summary>
        ''' Returns the stored Integer as is; this class maps no status codes to names, so the
        ''' meaning of 0, 1 and other values is left to callers.
        ''' </summary>
        Public Property Status() As Integer
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property

        Public Property AssetCategory() As String
            Get
                Return Me.assetCategoryField
            End Get
            Set
                Me.assetCategoryField = value
            End Set
        End Property

        Public Property Exclude() As String
            Get
                Return Me.excludeField
            End Get
            Set
                Me.excludeField = value
            End Set
        End Property

        Public Property CreatedByID() As String
            Get
                Return Me.createdByIDField
            End Get
            Set
                Me.createdByIDField = value
            End Set
        End Property

        ''' <summary>
        ''' A never-assigned value reads as Date.MinValue, not Nothing, because Date is a value
        ''' type. Code that needs to detect "no date" must compare against that value.
        ''' </summary>
        Public Property CreatedDate() As Date
            Get
                Return Me.createdDateField
            End Get
            Set
                Me.createdDateField = value
            End Set
        End Property

        Public Property UpdatedByID() As String
            Get
                Return Me.updatedByIDField
            End Get
            Set
                Me.updatedByIDField = value
            End Set
        End Property

        Public Property UpdatedDate() As Date
            Get
                Return Me.updatedDateField
            End Get
            Set
                Me.updatedDateField = value
            End Set
        End Property

        Public Property Author() As String
            Get
                Return Me.authorField
            End Get
            Set
                Me.authorField = value
            End Set
        End Property

        Public Property AssetLength() As Decimal
            Get
                Return Me.assetLengthField
            End Get
            Set
                Me.assetLengthField = value
            End Set
        End Property

        Public Property Role() As String
            Get
                Return Me.roleField
            End Get
            Set
                Me.roleField = value
            End Set
        End Property

        ''' <summary>
        ''' Only the identifier string is held here, with no reference to an Email object, so
        ''' setting it does not load or check any email.
        ''' </summary>
        Public Property EmailId() As String
            Get
                Return Me.emailIdField
            End Get
            Set
                Me.emailIdField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Stores a reusable email template: body text, a scope string, a name and audit identifiers
    ''' with dates. It shares the property names EmailTemplateId and TemplateBody with
    ''' EmailTemplateMergeResult, so those elements look alike on the wire.
    ''' </summary>
    <System.SerializableAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"),
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://apisoap.fennolio.com/soap")>  _
    Public Class EmailTemplate
        Inherits Object

        Private emailTemplateIdField As String

        ''' <summary>
        ''' Named PortalCustomersId, with an s, here and in Email, but PortalCustomerId in Asset and
        ''' Lead; the element names differ accordingly.
        ''' </summary>
        Private portalCustomersIdField As String

        Private templateBodyField As String

        ''' <summary>
        ''' Free-form text; the class does not restrict it to any fixed set of values.
        ''' </summary>
        Private scopeField As String

        Private templateNameField As String

        Private createdByIdField As String

        Private createdDateField As Date

        Private updatedByIdField As String

        Private updatedDateField As Date

        Public Property EmailTemplateId() As String
            Get
                Return Me.emailTemplateIdField
            End Get
            Set
                Me.emailTemplateIdField = value
            End Set
        End Property

        Public Property PortalCustomersId() As String
            Get
                Return Me.portalCustomersIdField
            End Get
            Set
                Me.portalCustomersIdField = value
            End Set
        End Property

        ''' <summary>
        ''' No escaping is done here. When writing, the XML serializer escapes markup characters
        ''' such as &lt; and &amp;, so a body containing HTML round-trips as text rather than as
        ''' nested elements.
        ''' </summary>
        Public Property TemplateBody() As String
            Get
                Return Me.templateBodyField
            End Get
            Set
                Me.templateBodyField = value
            End Set
        End Property

        Public Property Scope() As String
            Get
                Return Me.scopeField
            End Get
            Set
                Me.scopeField = value
            End Set
        End Property

        Public Property TemplateName() As String
            Get
                Return Me.templateNameField
            End Get
            Set
                Me.templateNameField = value
            End Set
        End Property

        Public Property CreatedById() As String
            Get
                Return Me.createdByIdField
            End Get
            Set
                Me.createdByIdField = value
            End Set
        End Property

        Public Property CreatedDate() As Date
            Get
                Return Me.createdDateField
            End Get
            Set
                Me.createdDateField = value
            End Set
        End Property

        Public Property UpdatedById() As String
            Get
                Return Me.updatedByIdField
            End Get
            Set
                Me.updatedByIdField = value
            End Set
        End Property

        Public Property UpdatedDate() As Date
            Get
                Return Me.updatedDateField
            End Get
            Set
                Me.updatedDateField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Ties a display name, campaign and activity to an asset URL identifier, a type, a code and a
    ''' link, all as strings. It carries no dates or numbers, so every property reads Nothing when
    ''' its element is missing. Nothing checks that LinkURL is a well-formed URI.
    ''' </summary>
    <System.SerializableAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"),
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://apisoap.fennolio.com/soap")>  _
    Public Class SalesCampaign
        Inherits Object

        Private displayNameField As String

        Private campaignNameField As String

        Private activityNameField As String

        Private campaignIdField As String

        Private assetURLIdField As String

        Private assetTypeField As String

        ''' <summary>
        ''' The field starts with a lowercase u only to differ from the URLCode property; the wire
        ''' name is URLCode.
        ''' </summary>
        Private uRLCodeField As String

        Private linkURLField As String

        Public Property DisplayName() As String
            Get
                Return Me.displayNameField
            End Get
            Set
                Me.displayNameField = value
            End Set
        End Property

        Public Property CampaignName() As String
            Get
                Return Me.campaignNameField
            End Get
            Set
                Me.campaignNameField = value
            End Set
        End Property

        Public Property ActivityName() As String
            Get
                Return Me.activityNameField
            End Get
            Set
                Me.activityNameField = value
            End Set
        End Property

        Public Property CampaignId() As String
            Get
                Return Me.campaignIdField
            End Get
            Set
                Me.campaignIdField = value
            End Set
        End Property

        Public Property AssetURLId() As String
            Get
                Return Me.assetURLIdField
            End Get
            Set
                Me.assetURLIdField = value
            End Set
        End Property

        Public Property AssetType() As String
            Get
                Return Me.assetTypeField
            End Get
            Set
                Me.assetTypeField = value
            End Set
        End Property

        Public Property URLCode() As String
            Get
                Return Me.uRLCodeField
            End Get
            Set
                Me.uRLCodeField = value
            End Set
        End Property

        Public Property LinkURL() As String
            Get
                Return Me.linkURLField
            End Get
            Set
                Me.linkURLField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Describes one time-zone entry with an Integer key, a display name, a Decimal offset and two
    ''' text flags. The key type matters when values move between classes, because RemindersRest
    ''' declares RegionsTimeZonesId as String. An assignment between the two relies on implicit
    ''' conversion where strict typing is off, as it is in this file. "7" becomes 7, while an empty
    ''' or non-numeric string throws InvalidCastException at run time.
    ''' </summary>
    <System.SerializableAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"),
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://apisoap.fennolio.com/soap")>  _
    Public Class RegionsTimeZones
        Inherits Object

        ''' <summary>
        ''' Defaults to 0 when its element is absent, so a missing key cannot be told apart from a
        ''' key of 0.
        ''' </summary>
        Private regionsTimeZonesIdField As Integer

        Private displayNameField As String

        ''' <summary>
        ''' Decimal keeps fractional values exact; for example, 5.5 or -3.5 is stored without
        ''' rounding. The value is not checked against any range.
        ''' </summary>
        Private realOffsetField As Decimal

        ''' <summary>
        ''' A second, string identifier beside the Integer RegionsTimeZonesId. The class does not
        ''' relate the two, so setting one never changes the other.
        ''' </summary>
        Private idField As String

        ''' <summary>
        ''' Text rather than Boolean, so whatever token arrives is stored verbatim.
        ''' </summary>
        Private isDayLightSavingsField As String

        ''' <summary>
        ''' The leading underscore is kept in the property name and therefore in the element name,
        ''' which XML allows as a first character. Dropping it would change the wire element.
        ''' </summary>
        Private _userDefaultField As String

        Public Property RegionsTimeZonesId() As Integer
            Get
                Return Me.regionsTimeZonesIdField
            End Get
            Set
                Me.regionsTimeZonesIdField = value
            End Set
        End Property

        Public Property DisplayName() As String
            Get
                Return Me.displayNameField
            End Get
            Set
                Me.displayNameField = value
            End Set
        End Property

        Public Property RealOffset() As Decimal
            Get
                Return Me.realOffsetField
            End Get
            Set
                Me.realOffsetField = value
            End Set
        End Property

        Public Property ID() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property

        ''' <summary>
        ''' The lowercase first letter is part of the element name. Matching is case-sensitive, so
        ''' an element spelled IsDayLightSavings would not fill this property.
        ''' </summary>
        Public Property isDayLightSavings() As String
            Get
                Return Me.isDayLightSavingsField
            End Get
            Set
                Me.isDayLightSavingsField = value
            End Set
        End Property

        Public Property _userDefault() As String
            Get
                Return Me._userDefaultField
            End Get
            Set
                Me._userDefaultField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Holds three strings whose names also appear in EmailTemplate and Email (EmailTemplateId,
    ''' TemplateBody, EmailAddress), so the same element names appear on the wire. No code in this
    ''' class fills them from those types; each must be assigned explicitly.
    ''' </summary>
    <System.SerializableAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"),
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://apisoap.fennolio.com/soap")>  _
    Public Class EmailTemplateMergeResult
        Inherits Object

        Private emailTemplateIdField As String

        Private emailAddressField As String

        Private templateBodyField As String

        Public Property EmailTemplateId() As String
            Get
                Return Me.emailTemplateIdField
            End Get
            Set
                Me.emailTemplateIdField = value
            End Set
        End Property

        Public Property EmailAddress() As String
            Get
                Return Me.emailAddressField
            End Get
            Set
                Me.emailAddressField = value
            End Set
        End Property

        Public Property TemplateBody() As String
            Get
                Return Me.templateBodyField
            End Get
            Set
                Me.templateBodyField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' A task record with start and end Dates, an Integer duration and text fields. Duration is
    ''' stored independently of the two dates: setting StartDate to 09:00 and EndDate to 10:00
    ''' leaves Duration at 0 unless it is also assigned. Nothing checks that EndDate is not earlier
    ''' than StartDate.
    ''' </summary>
    <System.SerializableAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"),
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://apisoap.fennolio.com/soap")>  _
    Public Class GenericTask
        Inherits Object

        ''' <summary>
        ''' Declared as ID here, while Lead uses Id, so the two types emit differently cased
        ''' elements.
        ''' </summary>
        Private idField As String

        Private emailField As String

        Private startDateField As Date

        Private endDateField As Date

        Private descriptionField As String

        Private subjectField As String

        ''' <summary>
        ''' The class attaches no unit to this Integer; it passes through as assigned and defaults
        ''' to 0.
        ''' </summary>
        Private durationField As Integer

        Private taskTypeField As String

        Public Property ID() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property

        Public Property Email() As String
            Get
                Return Me.emailField
            End Get
            Set
                Me.emailField = value
            End Set
        End Property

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

        Public Property Description() As String
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property

        Public Property Subject() As String
            Get
                Return Me.subjectField
            End Get
            Set
                Me.subjectField = value
            End Set
        End Property

        Public Property Duration() As Integer
            Get
                Return Me.durationField
            End Get
            Set
                Me.durationField = value
            End Set
        End Property

        Public Property TaskType() As String
            Get
                Return Me.taskTypeField
            End Get
            Set
                Me.taskTypeField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Names a list by identifier and name together with one email address. ListID is capitalized
    ''' here but ListId in MarketingAutomationList, so the two types use different element names for
    ''' the same-looking value.
    ''' </summary>
    <System.SerializableAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"),
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://apisoap.fennolio.com/soap")>  _
    Public Class MarketingAutomationAddList
        Inherits Object

        Private listIDField As String

        Private listNameField As String

        Private emailAddressField As String

        Public Property ListID() As String
            Get
                Return Me.listIDField
            End Get
            Set
                Me.listIDField = value
            End Set
        End Property

        Public Property ListName() As String
            Get
                Return Me.listNameField
            End Get
            Set
                Me.listNameField = value
            End Set
        End Property

        Public Property EmailAddress() As String
            Get
                Return Me.emailAddressField
            End Get
            Set
                Me.emailAddressField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' The largest record here. It holds identifier strings for the lead, customer, tracked asset,
    ''' campaign, asset URL, URL rotation and campaign member, plus name, email, company and phone
    ''' text, an Integer notification value, audit identifiers and dates, and a lead source. Only
    ''' Notification, CreatedDate and UpdatedDate are value types. The other seventeen properties
    ''' are strings and read Nothing when absent.
    ''' </summary>
    <System.SerializableAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"),
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://apisoap.fennolio.com/soap")>  _
    Public Class Lead
        Inherits Object

        Private leadIdField As String

        Private portalCustomerIdField As String

        Private assetTrackIdField As String

        Private campaignIdField As String

        Private assetURLIdField As String

        Private assetURLRotationIdField As String

        ''' <summary>
        ''' Id sits beside LeadId and CampaignMemberId as a separate string. The class keeps all
        ''' three unrelated, so filling one does not populate the others.
        ''' </summary>
        Private idField As String

        Private campaignMemberIdField As String

        Private firstNameField As String

        Private lastNameField As String

        Private emailField As String

        Private companyNameField As String

        Private phoneField As String

        Private pushCodeField As String

        ''' <summary>
        ''' Integer, so its element must hold whole-number text. A missing element reads 0, and text
        ''' such as "yes" fails deserialization.
        ''' </summary>
        Private notificationField As Integer

        Private createdByIdField As String

        Private createdDateField As Date

        Private updatedByIdField As String

        Private updatedDateField As Date

        ''' <summary>
        ''' The underscore prefix carries into the element name _LeadSource, as with _userDefault in
        ''' RegionsTimeZones.
        ''' </summary>
        Private _LeadSourceField As String

        Public Property LeadId() As String
            Get
                Return Me.leadIdField
            End Get
            Set
                Me.leadIdField = value
            End Set
        End Property

        Public Property PortalCustomerId() As String
            Get
                Return Me.portalCustomerIdField
            End Get
            Set
                Me.portalCustomerIdField = value
            End Set
        End Property

        Public Property AssetTrackId() As String
            Get
                Return Me.assetTrackIdField
            End Get
            Set
                Me.assetTrackIdField = value
            End Set
        End Property

        Public Property CampaignId() As String
            Get
                Return Me.campaignIdField
            End Get
            Set
                Me.campaignIdField = value
            End Set
        End Property

        Public Property AssetURLId() As String
            Get
                Return Me.assetURLIdField
            End Get
            Set
                Me.assetURLIdField = value
            End Set
        End Property

        Public Property AssetURLRotationId() As String
            Get
                Return Me.assetURLRotationIdField
            End Get
            Set
                Me.assetURLRotationIdField = value
            End Set
        End Property

        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property

        Public Property CampaignMemberId() As String
            Get
                Return Me.campaignMemberIdField
            End Get
            Set
                Me.campaignMemberIdField = value
            End Set
        End Property

        Public Property FirstName() As String
            Get
                Return Me.firstNameField
            End Get
            Set
                Me.firstNameField = value
            End Set
        End Property

        Public Property LastName() As String
            Get
                Return Me.lastNameField
            End Get
            Set
                Me.lastNameField = value
            End Set
        End Property

        Public Property Email() As String
            Get
                Return Me.emailField
            End Get
            Set
                Me.emailField = value
            End Set
        End Property

        Public Property CompanyName() As String
            Get
                Return Me.companyNameField
            End Get
            Set
                Me.companyNameField = value
            End Set
        End Property

        Public Property Phone() As String
            Get
                Return Me.phoneField
            End Get
            Set
                Me.phoneField = value
            End Set
        End Property

        Public Property PushCode() As String
            Get
                Return Me.pushCodeField
            End Get
            Set
                Me.pushCodeField = value
            End Set
        End Property

        Public Property Notification() As Integer
            Get
                Return Me.notificationField
            End Get
            Set
                Me.notificationField = value
            End Set
        End Property

        Public Property CreatedById() As String
            Get
                Return Me.createdByIdField
            End Get
            Set
                Me.createdByIdField = value
            End Set
        End Property

        Public Property CreatedDate() As Date
            Get
                Return Me.createdDateField
            End Get
            Set
                Me.createdDateField = value
            End Set
        End Property

        Public Property UpdatedById() As String
            Get
                Return Me.updatedByIdField
            End Get
            Set
                Me.updatedByIdField = value
            End Set
        End Property

        Public Property UpdatedDate() As Date
            Get
                Return Me.updatedDateField
            End Get
            Set
                Me.updatedDateField = value
            End Set
        End Property

        Public Property _LeadSource() As String
            Get
                Return Me._LeadSourceField
            End Get
            Set
                Me._LeadSourceField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Minimal list descriptor made of an identifier and a name; instances are the element type of
    ''' the maList array in MarketingAutomation.
    ''' </summary>
    <System.SerializableAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"),
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://apisoap.fennolio.com/soap")>  _
    Public Class MarketingAutomationList
        Inherits Object

        Private listIdField As String

        Private listNameField As String

        Public Property ListId() As String
            Get
                Return Me.listIdField
            End Get
            Set
                Me.listIdField = value
            End Set
        End Property

        Public Property ListName() As String
            Get
                Return Me.listNameField
            End Get
            Set
                Me.listNameField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Groups a connector's display details with a set of lists. listCount is stored on its own and
    ''' is not derived from maList. Assigning an array of three lists leaves listCount at whatever
    ''' was last set, and nothing in this class keeps the two equal.
    ''' </summary>
    <System.SerializableAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"),
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://apisoap.fennolio.com/soap")>  _
    Public Class MarketingAutomation
        Inherits Object

        Private connectorNameField As String

        Private messageField As String

        Private hubField As String

        Private imageURLField As String

        ''' <summary>
        ''' Defaults to 0 when its element is absent, even if maList holds items.
        ''' </summary>
        Private listCountField As Integer

        Private listTitleField As String

        ''' <summary>
        ''' A text value only; the class does not check that it names one of the lists in maList.
        ''' </summary>
        Private listSelectField As String

        ''' <summary>
        ''' Under the serializer's default array mapping, this is written as a maList wrapper
        ''' element holding one MarketingAutomationList element per item. An empty array gives an
        ''' empty wrapper, and a Nothing array writes no element at all.
        ''' </summary>
        Private maListField() As MarketingAutomationList

        Public Property ConnectorName() As String
            Get
                Return Me.connectorNameField
            End Get
            Set
                Me.connectorNameField = value
            End Set
        End Property

        Public Property Message() As String
            Get
                Return Me.messageField
            End Get
            Set
                Me.messageField = value
            End Set
        End Property

        Public Property Hub() As String
            Get
                Return Me.hubField
            End Get
            Set
                Me.hubField = value
            End Set
        End Property

        Public Property ImageURL() As String
            Get
                Return Me.imageURLField
            End Get
            Set
                Me.imageURLField = value
            End Set
        End Property

        ''' <summary>
        ''' The lowercase l is part of the element name, unlike the other properties of this class.
        ''' </summary>
        Public Property listCount() As Integer
            Get
                Return Me.listCountField
            End Get
            Set
                Me.listCountField = value
            End Set
        End Property

        Public Property ListTitle() As String
            Get
                Return Me.listTitleField
            End Get
            Set
                Me.listTitleField = value
            End Set
        End Property

        Public Property ListSelect() As String
            Get
                Return Me.listSelectField
            End Get
            Set
                Me.listSelectField = value
            End Set
        End Property

        ''' <summary>
        ''' The getter hands out the stored array itself, not a copy, so changing an element through
        ''' the returned reference changes this object. Assigning a new array replaces the reference
        ''' as a whole.
        ''' </summary>
        Public Property maList() As MarketingAutomationList()
            Get
                Return Me.maListField
            End Get
            Set
                Me.maListField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Records one email with identifiers, a user name, subject, redirect URL, address, transaction
    ''' type, client details, alerts text, a hit count, a last-impression date, a text body, a
    ''' template identifier and an IP address. HitCount and LastImpression are independent fields:
    ''' updating one leaves the other unchanged.
    ''' </summary>
    <System.SerializableAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"),
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://apisoap.fennolio.com/soap")>  _
    Public Class Email
        Inherits Object

        Private emailIdField As String

        Private portalCustomersIdField As String

        Private portalUsersIdField As String

        Private externalEmailIdField As String

        Private userNameField As String

        Private subjectLineField As String

        Private redirectURLField As String

        Private emailAddressField As String

        Private transactionTypeField As String

        ''' <summary>
        ''' A Date value type, so if the element is absent this reads Date.MinValue, as
        ''' LastImpression does.
        ''' </summary>
        Private logDateField As Date

        Private emailClientVersionField As String

        Private emailClientField As String

        Private alertsField As String

        ''' <summary>
        ''' An Integer count defaulting to 0. Under VB's default integer overflow checks,
        ''' incrementing it past Integer.MaxValue raises OverflowException instead of wrapping to a
        ''' negative number.
        ''' </summary>
        Private hitCountField As Integer

        Private lastImpressionField As Date

        ''' <summary>
        ''' The lowercase t makes the element textBody. This text is separate from any template
        ''' body; EmailTemplateId only refers to a template by identifier.
        ''' </summary>
        Private textBodyField As String

        Private emailTemplateIdField As String

        ''' <summary>
        ''' Held as text, so any address form is stored unchanged without parsing.
        ''' </summary>
        Private iPAddressField As String

        Public Property EmailId() As String
            Get
                Return Me.emailIdField
            End Get
            Set
                Me.emailIdField = value
            End Set
        End Property

        Public Property PortalCustomersId() As String
            Get
                Return Me.portalCustomersIdField
            End Get
            Set
                Me.portalCustomersIdField = value
            End Set
        End Property

        Public Property PortalUsersId() As String
            Get
                Return Me.portalUsersIdField
            End Get
            Set
                Me.portalUsersIdField = value
            End Set
        End Property

        Public Property ExternalEmailId() As String
            Get
                Return Me.externalEmailIdField
            End Get
            Set
                Me.externalEmailIdField = value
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

        Public Property SubjectLine() As String
            Get
                Return Me.subjectLineField
            End Get
            Set
                Me.subjectLineField = value
            End Set
        End Property

        Public Property RedirectURL() As String
            Get
                Return Me.redirectURLField
            End Get
            Set
                Me.redirectURLField = value
            End Set
        End Property

        Public Property EmailAddress() As String
            Get
                Return Me.emailAddressField
            End Get
            Set
                Me.emailAddressField = value
            End Set
        End Property

        Public Property TransactionType() As String
            Get
                Return Me.transactionTypeField
            End Get
            Set
                Me.transactionTypeField = value
            End Set
        End Property

        Public Property LogDate() As Date
            Get
                Return Me.logDateField
            End Get
            Set
                Me.logDateField = value
            End Set
        End Property

        Public Property EmailClientVersion() As String
            Get
                Return Me.emailClientVersionField
            End Get
            Set
                Me.emailClientVersionField = value
            End Set
        End Property

        Public Property EmailClient() As String
            Get
                Return Me.emailClientField
            End Get
            Set
                Me.emailClientField = value
            End Set
        End Property

        Public Property Alerts() As String
            Get
                Return Me.alertsField
            End Get
            Set
                Me.alertsField = value
            End Set
        End Property

        Public Property HitCount() As Integer
            Get
                Return Me.hitCountField
            End Get
            Set
                Me.hitCountField = value
            End Set
        End Property

        Public Property LastImpression() As Date
            Get
                Return Me.lastImpressionField
            End Get
            Set
                Me.lastImpressionField = value
            End Set
        End Property

        Public Property textBody() As String
            Get
                Return Me.textBodyField
            End Get
            Set
                Me.textBodyField = value
            End Set
        End Property

        Public Property EmailTemplateId() As String
            Get
                Return Me.emailTemplateIdField
            End Get
            Set
                Me.emailTemplateIdField = value
            End Set
        End Property

        Public Property IPAddress() As String
            Get
                Return Me.iPAddressField
            End Get
            Set
                Me.iPAddressField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Result envelope reporting whether a request was accepted, with a message, an entity name and
    ''' identifier, a URL and an API version string. validRequest is a Boolean value type, so an
    ''' absent element reads False. A caller checking only this flag cannot tell a rejected request
    ''' from a response that omitted it.
    ''' </summary>
    <System.SerializableAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"),
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://apisoap.fennolio.com/soap")>  _
    Public Class ResponseService
        Inherits Object

        ''' <summary>
        ''' XML boolean text accepts true, false, 1 and 0; any other text, such as "yes", fails
        ''' deserialization.
        ''' </summary>
        Private validRequestField As Boolean

        Private requestMessageField As String

        Private entityNameField As String

        Private entityIdField As String

        Private uRLField As String

        ''' <summary>
        ''' The version is kept as text, so a plain string comparison orders "2.10" before "2.9",
        ''' because it compares character by character rather than numerically.
        ''' </summary>
        Private aPIVersionField As String

        Public Property validRequest() As Boolean
            Get
                Return Me.validRequestField
            End Get
            Set
                Me.validRequestField = value
            End Set
        End Property

        Public Property RequestMessage() As String
            Get
                Return Me.requestMessageField
            End Get
            Set
                Me.requestMessageField = value
            End Set
        End Property

        Public Property EntityName() As String
            Get
                Return Me.entityNameField
            End Get
            Set
                Me.entityNameField = value
            End Set
        End Property

        Public Property EntityId() As String
            Get
                Return Me.entityIdField
            End Get
            Set
                Me.entityIdField = value
            End Set
        End Property

        Public Property URL() As String
            Get
                Return Me.uRLField
            End Get
            Set
                Me.uRLField = value
            End Set
        End Property

        Public Property APIVersion() As String
            Get
                Return Me.aPIVersionField
            End Get
            Set
                Me.aPIVersionField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Describes a reminder: a time-zone key as text, a reminder Date, a subject, an address, email
    ''' text, a note and email client details. ReminderDate holds a bare Date; its zone is given
    ''' only by the separate RegionsTimeZonesId string, and the class performs no conversion between
    ''' the two.
    ''' </summary>
    <System.SerializableAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"),
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://apisoap.fennolio.com/soap")>  _
    Public Class RemindersRest
        Inherits Object

        Private regionsTimeZonesIdField As String

        Private reminderDateField As Date

        Private subjectLineField As String

        Private emailAddressField As String

        Private emailTextField As String

        Private reminderNoteField As String

        Private emailClientField As String

        Private emailClientVersionField As String

        Public Property RegionsTimeZonesId() As String
            Get
                Return Me.regionsTimeZonesIdField
            End Get
            Set
                Me.regionsTimeZonesIdField = value
            End Set
        End Property

        Public Property ReminderDate() As Date
            Get
                Return Me.reminderDateField
            End Get
            Set
                Me.reminderDateField = value
            End Set
        End Property

        Public Property SubjectLine() As String
            Get
                Return Me.subjectLineField
            End Get
            Set
                Me.subjectLineField = value
            End Set
        End Property

        Public Property EmailAddress() As String
            Get
                Return Me.emailAddressField
            End Get
            Set
                Me.emailAddressField = value
            End Set
        End Property

        Public Property EmailText() As String
            Get
                Return Me.emailTextField
            End Get
            Set
                Me.emailTextField = value
            End Set
        End Property

        Public Property ReminderNote() As String
            Get
                Return Me.reminderNoteField
            End Get
            Set
                Me.reminderNoteField = value
            End Set
        End Property

        Public Property EmailClient() As String
            Get
                Return Me.emailClientField
            End Get
            Set
                Me.emailClientField = value
            End Set
        End Property

        Public Property EmailClientVersion() As String
            Get
                Return Me.emailClientVersionField
            End Get
            Set
                Me.emailClientVersionField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Two strings, a validation type label and a request message. XmlType sets only the namespace,
    ''' so the lowercase class name userValidation itself becomes the XML type name.
    ''' </summary>
    <System.SerializableAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"),
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://apisoap.fennolio.com/soap")>  _
    Public Class userValidation
        Inherits Object

        Private validationTypeField As String

        Private requestMessageField As String

        Public Property validationType() As String
            Get
                Return Me.validationTypeField
            End Get
            Set
                Me.validationTypeField = value
            End Set
        End Property

        Public Property RequestMessage() As String
            Get
                Return Me.requestMessageField
            End Get
            Set
                Me.requestMessageField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Token payload with access and refresh token strings, two Integer lifetimes and a message.
    ''' The property names keep underscores and lowercase so the element names come out exactly as
    ''' access_token, refresh_token, expires_in and refresh_expires_in. Recasing them would stop the
    ''' elements from matching.
    ''' </summary>
    <System.SerializableAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"),
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://apisoap.fennolio.com/soap")>  _
    Public Class RestTokenResponse
        Inherits Object

        ''' <summary>
        ''' Token text is stored as given. Nothing here records when it was received, so any expiry
        ''' check has to pair the lifetimes with a time kept elsewhere.
        ''' </summary>
        Private access_tokenField As String

        Private refresh_tokenField As String

        ''' <summary>
        ''' A plain Integer with no unit or timestamp attached, and 0 when absent, so a missing
        ''' lifetime cannot be told apart from zero.
        ''' </summary>
        Private expires_inField As Integer

        Private refresh_expires_inField As Integer

        Private messageField As String

        Public Property access_token() As String
            Get
                Return Me.access_tokenField
            End Get
            Set
                Me.access_tokenField = value
            End Set
        End Property

        Public Property refresh_token() As String
            Get
                Return Me.refresh_tokenField
            End Get
            Set
                Me.refresh_tokenField = value
            End Set
        End Property

        Public Property expires_in() As Integer
            Get
                Return Me.expires_inField
            End Get
            Set
                Me.expires_inField = value
            End Set
        End Property

        Public Property refresh_expires_in() As Integer
            Get
                Return Me.refresh_expires_inField
            End Get
            Set
                Me.refresh_expires_inField = value
            End Set
        End Property

        Public Property message() As String
            Get
                Return Me.messageField
            End Get
            Set
                Me.messageField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Completion arguments for an asynchronous call that returns a String. They inherit Error,
    ''' Cancelled and UserState from AsyncCompletedEventArgs and add only a guarded Result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class loginValidationCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Raw return values of the call. Slot 0 holds the value that Result casts, and the array
        ''' is stored by reference as passed in.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Friend, so only code in this assembly can construct it. exception, cancelled and
        ''' userState go to the base class, which exposes them as Error, Cancelled and UserState.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Records the error and cancellation state that the guard in the Result getter later
            ' reads.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                ' Throws before touching results when the call failed or was cancelled. A
                ' non-Nothing Error is rethrown wrapped in TargetInvocationException, and
                ' Cancelled raises InvalidOperationException, so reading Result after a failure
                ' never returns a stale or default value.
                Me.RaiseExceptionIfNecessary
                ' results must hold at least one element, or the index throws. CType from Object
                ' to String returns Nothing for a Nothing slot and a String unchanged, and
                ' converts other values VB can convert; for example, the Integer 5 becomes "5".
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Follows the same guarded pattern as loginValidationCompletedEventArgs, but Result yields a
    ''' RestTokenResponse object.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class loginTokenCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As RestTokenResponse
            Get
                ' Failure or cancellation throws here instead of returning an incomplete token.
                Me.RaiseExceptionIfNecessary
                ' CType to a class type is a reference conversion: Nothing passes through as
                ' Nothing, and an object of an unrelated type throws InvalidCastException instead
                ' of being converted.
                Return CType(Me.results(0),RestTokenResponse)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Completion arguments whose Result is a userValidation object; construction and guarding
    ''' match the other three event-argument classes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class loginValidationEmailCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As userValidation
            Get
                Me.RaiseExceptionIfNecessary
                ' As in the token variant, the cast succeeds only when slot 0 holds a
                ' userValidation or Nothing.
                Return CType(Me.results(0),userValidation)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Returns the call's value as a plain String, whereas loginTokenCompletedEventArgs returns a
    ''' structured RestTokenResponse.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getTokenCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Converts slot 0 the same way as loginValidationCompletedEventArgs, so a Nothing
                ' result reaches the caller as Nothing rather than as an empty string.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
End Namespace
