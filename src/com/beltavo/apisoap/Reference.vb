' Defines the data types exchanged with a SOAP web service, plus the event-argument classes that
' deliver the results of its asynchronous calls. Each entity class is a property bag: every public
' read/write property wraps one private field. XmlSerializer maps those properties to XML elements
' in the namespace declared on each class, so property names and types are the wire format. No
' class validates, trims or converts a value; whatever is assigned or deserialized passes through
' unchanged. Each CompletedEventArgs class is built with the call's raw results array, and its
' Result property rethrows any stored error or cancellation before casting element 0 to an entity
' array, a DataSet or a ResponseService.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace com.beltavo.apisoap
    
    ''' <summary>
    ''' UserCredential carries a user name and a password as two string elements. XmlTypeAttribute
    ''' puts the type in the service's XML namespace. DebuggerStepThrough makes the debugger step
    ''' over these accessors, and DesignerCategory("code") opens the file in the code editor.
    ''' SerializableAttribute lets binary formatters persist the private fields by name. Renaming a
    ''' field, not only a property, therefore breaks binary data stored earlier, while renaming a
    ''' property changes the XML element name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://apisoap.fennolio.com/soap")>  _
    Public Class UserCredential
        
        ''' <summary>
        ''' Stays Nothing until assigned; XmlSerializer leaves a Nothing string out of the output
        ''' rather than writing an empty element, and a missing element on input leaves it Nothing.
        ''' </summary>
        Private userNameField As String
        
        ''' <summary>
        ''' Stored and serialized as exactly the string assigned; the setter accepts Nothing or an
        ''' empty string without any check.
        ''' </summary>
        Private passwordField As String
        
        ''' <summary>
        ''' The property name becomes the element name UserName. XML names are case-sensitive even
        ''' though Option Compare Text makes VB comparisons in this file ignore case, so recasing
        ''' this property changes what the service receives.
        ''' </summary>
        Public Property UserName() As String
            Get
                Return Me.userNameField
            End Get
            Set
                Me.userNameField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Serialized as the element Password after UserName, following declaration order, which
        ''' XmlSerializer uses for element order when no Order is set.
        ''' </summary>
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
    ''' ResponseService is the result type of insertAssetCompletedEventArgs.Result: a single object,
    ''' not an array. It pairs a Boolean flag and a message with an entity name and id, a URL and an
    ''' APIVersion string, all serialized as child elements in declaration order.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://apisoap.fennolio.com/soap")>  _
    Public Class ResponseService
        
        ''' <summary>
        ''' Boolean fields default to False, so a response that lacks the validRequest element reads
        ''' as not valid. On output XmlSerializer always writes this element, because a value type
        ''' cannot be Nothing.
        ''' </summary>
        Private validRequestField As Boolean
        
        ''' <summary>
        ''' Free text from the service; Nothing when the element is absent, so callers that display
        ''' or compare it must allow for Nothing.
        ''' </summary>
        Private requestMessageField As String
        
        Private entityNameField As String
        
        ''' <summary>
        ''' Kept as a String like every identifier in this file. No numeric parsing or range check
        ''' happens on this side, so any value the service sends is accepted as is.
        ''' </summary>
        Private entityIdField As String
        
        Private uRLField As String
        
        Private aPIVersionField As String
        
        ''' <summary>
        ''' The lowercase first letter fixes the element name as validRequest. Changing it to
        ''' ValidRequest would stop it matching the service's element, which would leave the flag
        ''' False on every response.
        ''' </summary>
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
        
        ''' <summary>
        ''' Exposed as URL while its field is uRLField; only the property name reaches the XML, so
        ''' the field's odd casing has no effect on the wire.
        ''' </summary>
        Public Property URL() As String
            Get
                Return Me.uRLField
            End Get
            Set
                Me.uRLField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Another plain string; nothing here compares it or changes behaviour based on its value.
        ''' </summary>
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
    ''' AssetURLRotation is the element type of getCampaignActivityAssetsCompletedEventArgs.Result
    ''' and is the widest record here. Its properties are named for display settings (header, navbar
    ''' and body styling, logo, popup), lead-form options, tracking parameters with the utm_ prefix,
    ''' audit stamps and video dimensions. AssetURLRotationId, AssetURLId and AssetId link it to
    ''' AssetURL and Asset only by matching string values; no reference between objects is held.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://apisoap.fennolio.com/soap")>  _
    Public Class AssetURLRotation
        
        ''' <summary>
        ''' The identifier for this record; Lead.AssetURLRotationId holds the same kind of value, so
        ''' matching a lead to its rotation means comparing these strings.
        ''' </summary>
        Private assetURLRotationIdField As String
        
        Private assetURLIdField As String
        
        Private assetIdField As String
        
        ''' <summary>
        ''' Integer that defaults to 0 when the element is absent, so a missing order and an
        ''' explicit 0 look the same. Nothing here sorts by it; any ordering is done by callers.
        ''' </summary>
        Private assetOrderField As Integer
        
        ''' <summary>
        ''' Integer with the same default-0 behaviour as AssetOrder; its meaning is not interpreted
        ''' anywhere in this file.
        ''' </summary>
        Private rotationField As Integer
        
        ''' <summary>
        ''' Popup is a Decimal while ShowPopup and PopupMessage are strings. XmlSerializer writes
        ''' Decimal in invariant culture, so 2.5 goes out as 2.5 and never as 2,5, whatever the
        ''' machine's locale.
        ''' </summary>
        Private popupField As Decimal
        
        Private popupMessageField As String
        
        Private logoField As String
        
        Private advancementField As String
        
        ''' <summary>
        ''' AllowSave, ShowWebsite, ShowLeadButton, ShowPopup, EndLeadForm, ShowLogo, showHeader,
        ''' Notifications and ExternalEnabled are all Strings, not Booleans. The serializer passes
        ''' whatever text the service sends. Any test of these values is up to callers, and in this
        ''' file Option Compare Text would make such a test ignore case.
        ''' </summary>
        Private allowSaveField As String
        
        Private showWebsiteField As String
        
        Private showLeadButtonField As String
        
        Private showPopupField As String
        
        Private endLeadFormField As String
        
        ''' <summary>
        ''' LeadFormType and TriggerType are free strings with no list of allowed values here; an
        ''' unexpected value deserializes without error.
        ''' </summary>
        Private leadFormTypeField As String
        
        Private triggerTypeField As String
        
        ''' <summary>
        ''' Kept as text; nothing here parses it into a number or TimeSpan. A caller that needs a
        ''' duration must parse it and handle values that do not parse.
        ''' </summary>
        Private timeIntervalField As String
        
        ''' <summary>
        ''' Backs the property websiteURL, whose lowercase first letter, unlike ShowWebsite's, sets
        ''' the element name websiteURL.
        ''' </summary>
        Private websiteURLField As String
        
        Private createdByIdField As String
        
        ''' <summary>
        ''' Date fields default to Date.MinValue when the element is missing, and XmlSerializer
        ''' always writes them because Date is a value type. A record that never had a date set
        ''' still sends Date.MinValue.
        ''' </summary>
        Private createdDateField As Date
        
        Private updatedByIdField As String
        
        Private updatedDateField As Date
        
        Private showLogoField As String
        
        ''' <summary>
        ''' Integer here but String in Campaign; each class defines its own status element type, so
        ''' values cannot be compared across classes without conversion.
        ''' </summary>
        Private statusField As Integer
        
        Private titleField As String
        
        Private showHeaderField As String
        
        Private headerTextField As String
        
        ''' <summary>
        ''' backgroundHeader, backgroundNavbar, backgroundBody, TextHeader and TextNavBar are
        ''' unvalidated strings; the format of their contents is not checked here.
        ''' </summary>
        Private backgroundHeaderField As String
        
        Private backgroundNavbarField As String
        
        Private backgroundBodyField As String
        
        Private textHeaderField As String
        
        Private textNavBarField As String
        
        ''' <summary>
        ''' The utm_ group keeps its underscores in both property and element names. No URL escaping
        ''' or encoding is applied to these values in this file.
        ''' </summary>
        Private utm_sourceField As String
        
        Private utm_mediumField As String
        
        Private utm_termField As String
        
        Private utm_contentField As String
        
        Private utm_campaignField As String
        
        Private utm_visitorField As String
        
        Private notificationsField As String
        
        Private externalEnabledField As String
        
        ''' <summary>
        ''' VideoX and VideoY are Integers defaulting to 0; no range or sign check is made, so
        ''' negative values pass through.
        ''' </summary>
        Private videoXField As Integer
        
        Private videoYField As Integer
        
        Public Property AssetURLRotationId() As String
            Get
                Return Me.assetURLRotationIdField
            End Get
            Set
                Me.assetURLRotationIdField = value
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
        
        Public Property AssetId() As String
            Get
                Return Me.assetIdField
            End Get
            Set
                Me.assetIdField = value
            End Set
        End Property
        
        Public Property AssetOrder() As Integer
            Get
                Return Me.assetOrderField
            End Get
            Set
                Me.assetOrderField = value
            End Set
        End Property
        
        Public Property Rotation() As Integer
            Get
                Return Me.rotationField
            End Get
            Set
                Me.rotationField = value
            End Set
        End Property
        
        Public Property Popup() As Decimal
            Get
                Return Me.popupField
            End Get
            Set
                Me.popupField = value
            End Set
        End Property
        
        Public Property PopupMessage() As String
            Get
                Return Me.popupMessageField
            End Get
            Set
                Me.popupMessageField = value
            End Set
        End Property
        
        Public Property Logo() As String
            Get
                Return Me.logoField
            End Get
            Set
                Me.logoField = value
            End Set
        End Property
        
        Public Property Advancement() As String
            Get
                Return Me.advancementField
            End Get
            Set
                Me.advancementField = value
            End Set
        End Property
        
        Public Property AllowSave() As String
            Get
                Return Me.allowSaveField
            End Get
            Set
                Me.allowSaveField = value
            End Set
        End Property
        
        Public Property ShowWebsite() As String
            Get
                Return Me.showWebsiteField
            End Get
            Set
                Me.showWebsiteField = value
            End Set
        End Property
        
        Public Property ShowLeadButton() As String
            Get
                Return Me.showLeadButtonField
            End Get
            Set
                Me.showLeadButtonField = value
            End Set
        End Property
        
        Public Property ShowPopup() As String
            Get
                Return Me.showPopupField
            End Get
            Set
                Me.showPopupField = value
            End Set
        End Property
        
        Public Property EndLeadForm() As String
            Get
                Return Me.endLeadFormField
            End Get
            Set
                Me.endLeadFormField = value
            End Set
        End Property
        
        Public Property LeadFormType() As String
            Get
                Return Me.leadFormTypeField
            End Get
            Set
                Me.leadFormTypeField = value
            End Set
        End Property
        
        Public Property TriggerType() As String
            Get
                Return Me.triggerTypeField
            End Get
            Set
                Me.triggerTypeField = value
            End Set
        End Property
        
        Public Property TimeInterval() As String
            Get
                Return Me.timeIntervalField
            End Get
            Set
                Me.timeIntervalField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The element name is websiteURL with a lowercase w; matching the service depends on this
        ''' exact spelling.
        ''' </summary>
        Public Property websiteURL() As String
            Get
                Return Me.websiteURLField
            End Get
            Set
                Me.websiteURLField = value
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
        
        Public Property ShowLogo() As String
            Get
                Return Me.showLogoField
            End Get
            Set
                Me.showLogoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Lowercase status becomes the element name status. Asset.Status and PortalUsers.Status
        ''' use a capital S, so these are distinct element names.
        ''' </summary>
        Public Property status() As Integer
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
        
        Public Property Title() As String
            Get
                Return Me.titleField
            End Get
            Set
                Me.titleField = value
            End Set
        End Property
        
        ''' <summary>
        ''' showHeader and headerText start in lowercase, while TextHeader starts with a capital;
        ''' each casing is a separate element name.
        ''' </summary>
        Public Property showHeader() As String
            Get
                Return Me.showHeaderField
            End Get
            Set
                Me.showHeaderField = value
            End Set
        End Property
        
        Public Property headerText() As String
            Get
                Return Me.headerTextField
            End Get
            Set
                Me.headerTextField = value
            End Set
        End Property
        
        Public Property backgroundHeader() As String
            Get
                Return Me.backgroundHeaderField
            End Get
            Set
                Me.backgroundHeaderField = value
            End Set
        End Property
        
        Public Property backgroundNavbar() As String
            Get
                Return Me.backgroundNavbarField
            End Get
            Set
                Me.backgroundNavbarField = value
            End Set
        End Property
        
        Public Property backgroundBody() As String
            Get
                Return Me.backgroundBodyField
            End Get
            Set
                Me.backgroundBodyField = value
            End Set
        End Property
        
        Public Property TextHeader() As String
            Get
                Return Me.textHeaderField
            End Get
            Set
                Me.textHeaderField = value
            End Set
        End Property
        
        Public Property TextNavBar() As String
            Get
                Return Me.textNavBarField
            End Get
            Set
                Me.textNavBarField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Serialized as the element utm_source; if the value is Nothing, the element is omitted
        ''' rather than written empty.
        ''' </summary>
        Public Property utm_source() As String
            Get
                Return Me.utm_sourceField
            End Get
            Set
                Me.utm_sourceField = value
            End Set
        End Property
        
        Public Property utm_medium() As String
            Get
                Return Me.utm_mediumField
            End Get
            Set
                Me.utm_mediumField = value
            End Set
        End Property
        
        Public Property utm_term() As String
            Get
                Return Me.utm_termField
            End Get
            Set
                Me.utm_termField = value
            End Set
        End Property
        
        Public Property utm_content() As String
            Get
                Return Me.utm_contentField
            End Get
            Set
                Me.utm_contentField = value
            End Set
        End Property
        
        Public Property utm_campaign() As String
            Get
                Return Me.utm_campaignField
            End Get
            Set
                Me.utm_campaignField = value
            End Set
        End Property
        
        Public Property utm_visitor() As String
            Get
                Return Me.utm_visitorField
            End Get
            Set
                Me.utm_visitorField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Plural and String here, whereas Lead has a singular Notification of type Integer; the
        ''' two are separate elements with different types.
        ''' </summary>
        Public Property Notifications() As String
            Get
                Return Me.notificationsField
            End Get
            Set
                Me.notificationsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A string like the other switch-like members; no conversion to Boolean is made.
        ''' </summary>
        Public Property ExternalEnabled() As String
            Get
                Return Me.externalEnabledField
            End Get
            Set
                Me.externalEnabledField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Integer default 0 applies; this is not a pixel count checked against anything here.
        ''' </summary>
        Public Property VideoX() As Integer
            Get
                Return Me.videoXField
            End Get
            Set
                Me.videoXField = value
            End Set
        End Property
        
        Public Property VideoY() As Integer
            Get
                Return Me.videoYField
            End Get
            Set
                Me.videoYField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' AssetURL is the element type of getCampaignActivitiesCompletedEventArgs.Result. It ties a
    ''' customer, a campaign and an asset source together by string ids, and carries activity name,
    ''' description and status, URL naming fields, audit stamps and an A/B flag.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://apisoap.fennolio.com/soap")>  _
    Public Class AssetURL
        
        ''' <summary>
        ''' The identifier that AssetURLRotation.AssetURLId and Lead.AssetURLId refer to by value.
        ''' </summary>
        Private assetURLIdField As String
        
        ''' <summary>
        ''' Spelled PortalCustomerId (singular), as in Lead and Asset, but Campaign uses
        ''' PortalCustomersId; code that joins these records must map the two names by hand.
        ''' </summary>
        Private portalCustomerIdField As String
        
        Private campaignIdField As String
        
        Private assetSourcesIdField As String
        
        Private activityNameField As String
        
        Private activityDescriptionField As String
        
        ''' <summary>
        ''' Integer that defaults to 0 when absent; unlike Campaign.Status, which is a String.
        ''' </summary>
        Private activityStatusField As Integer
        
        ''' <summary>
        ''' URLName and URLCategory use uppercase URL, but UrlCode uses Url; each casing is its own
        ''' element name and must be kept.
        ''' </summary>
        Private uRLNameField As String
        
        Private uRLCategoryField As String
        
        Private urlCodeField As String
        
        Private createdByIdField As String
        
        ''' <summary>
        ''' Defaults to Date.MinValue if the service omits it, so a missing date cannot be told
        ''' apart from an explicit Date.MinValue.
        ''' </summary>
        Private createdDateField As Date
        
        Private updatedByIdField As String
        
        Private updatedDateField As Date
        
        Private assetTypeField As String
        
        ''' <summary>
        ''' A string, not a Boolean; whatever text the service uses for this test setting arrives
        ''' unchanged.
        ''' </summary>
        Private aBTestField As String
        
        Public Property AssetURLId() As String
            Get
                Return Me.assetURLIdField
            End Get
            Set
                Me.assetURLIdField = value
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
        
        Public Property CampaignId() As String
            Get
                Return Me.campaignIdField
            End Get
            Set
                Me.campaignIdField = value
            End Set
        End Property
        
        Public Property AssetSourcesId() As String
            Get
                Return Me.assetSourcesIdField
            End Get
            Set
                Me.assetSourcesIdField = value
            End Set
        End Property
        
        ''' <summary>
        ''' ActivityName and ActivityDescription are free text with no length limit enforced here.
        ''' </summary>
        Public Property ActivityName() As String
            Get
                Return Me.activityNameField
            End Get
            Set
                Me.activityNameField = value
            End Set
        End Property
        
        Public Property ActivityDescription() As String
            Get
                Return Me.activityDescriptionField
            End Get
            Set
                Me.activityDescriptionField = value
            End Set
        End Property
        
        Public Property ActivityStatus() As Integer
            Get
                Return Me.activityStatusField
            End Get
            Set
                Me.activityStatusField = value
            End Set
        End Property
        
        Public Property URLName() As String
            Get
                Return Me.uRLNameField
            End Get
            Set
                Me.uRLNameField = value
            End Set
        End Property
        
        Public Property URLCategory() As String
            Get
                Return Me.uRLCategoryField
            End Get
            Set
                Me.uRLCategoryField = value
            End Set
        End Property
        
        Public Property UrlCode() As String
            Get
                Return Me.urlCodeField
            End Get
            Set
                Me.urlCodeField = value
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
        
        Public Property AssetType() As String
            Get
                Return Me.assetTypeField
            End Get
            Set
                Me.assetTypeField = value
            End Set
        End Property
        
        Public Property ABTest() As String
            Get
                Return Me.aBTestField
            End Get
            Set
                Me.aBTestField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Campaign is the element type of getCampaignsCompletedEventArgs.Result. It holds the
    ''' campaign's identity and owner ids, its name, description and tags, two Decimal money
    ''' figures, a string status, audit stamps, and push-code, inactive-message and email-id
    ''' strings.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://apisoap.fennolio.com/soap")>  _
    Public Class Campaign
        
        Private campaignIdField As String
        
        ''' <summary>
        ''' Plural PortalCustomersId, unlike PortalCustomerId in AssetURL, Lead and Asset; the
        ''' element names differ by one letter.
        ''' </summary>
        Private portalCustomersIdField As String
        
        ''' <summary>
        ''' A separate Id next to CampaignId; both are strings and nothing here enforces a relation
        ''' between them.
        ''' </summary>
        Private idField As String
        
        Private roleField As String
        
        Private campaignNameField As String
        
        Private descriptionField As String
        
        ''' <summary>
        ''' Decimal keeps base-10 amounts exact: 0.1 plus 0.2 gives exactly 0.3 in Decimal, where
        ''' Double gives a nearby binary value. It defaults to 0 when absent and is always written
        ''' on output.
        ''' </summary>
        Private costField As Decimal
        
        ''' <summary>
        ''' Same Decimal handling as Cost; no division or derived figure is computed in this class.
        ''' </summary>
        Private revenuePerLeadField As Decimal
        
        ''' <summary>
        ''' String in Campaign but Integer in Asset, AssetURLRotation and PortalUsers, so a status
        ''' check written for one class cannot be reused for another as is.
        ''' </summary>
        Private statusField As String
        
        ''' <summary>
        ''' One string, not a list; any splitting into separate tags is done by callers.
        ''' </summary>
        Private tagsField As String
        
        Private createdByIdField As String
        
        Private createdDateField As Date
        
        Private updatedByIdField As String
        
        Private updatedDateField As Date
        
        ''' <summary>
        ''' Campaign and Lead both carry a PushCode string; nothing here links the two values.
        ''' </summary>
        Private pushCodeField As String
        
        Private inactiveMessageField As String
        
        Private emailIdField As String
        
        Public Property CampaignId() As String
            Get
                Return Me.campaignIdField
            End Get
            Set
                Me.campaignIdField = value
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
        
        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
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
        
        Public Property CampaignName() As String
            Get
                Return Me.campaignNameField
            End Get
            Set
                Me.campaignNameField = value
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
        
        Public Property Cost() As Decimal
            Get
                Return Me.costField
            End Get
            Set
                Me.costField = value
            End Set
        End Property
        
        Public Property RevenuePerLead() As Decimal
            Get
                Return Me.revenuePerLeadField
            End Get
            Set
                Me.revenuePerLeadField = value
            End Set
        End Property
        
        Public Property Status() As String
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
        
        Public Property Tags() As String
            Get
                Return Me.tagsField
            End Get
            Set
                Me.tagsField = value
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
        
        Public Property PushCode() As String
            Get
                Return Me.pushCodeField
            End Get
            Set
                Me.pushCodeField = value
            End Set
        End Property
        
        Public Property InactiveMessage() As String
            Get
                Return Me.inactiveMessageField
            End Get
            Set
                Me.inactiveMessageField = value
            End Set
        End Property
        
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
    ''' Lead is the element type of getLeadsCompletedEventArgs.Result. It records a contact (names,
    ''' email, company, phone) together with string ids for the customer, asset track, campaign,
    ''' AssetURL and AssetURLRotation it relates to, plus a push code, an Integer notification
    ''' value, audit stamps and a lead-source string.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://apisoap.fennolio.com/soap")>  _
    Public Class Lead
        
        ''' <summary>
        ''' The lead's own identifier; the other Id fields below point at other records only by
        ''' value.
        ''' </summary>
        Private leadIdField As String
        
        Private portalCustomerIdField As String
        
        Private assetTrackIdField As String
        
        Private campaignIdField As String
        
        ''' <summary>
        ''' AssetURLId and AssetURLRotationId hold the same kinds of values as the ids of AssetURL
        ''' and AssetURLRotation; matching is by string equality done outside this class.
        ''' </summary>
        Private assetURLIdField As String
        
        Private assetURLRotationIdField As String
        
        Private idField As String
        
        Private campaignMemberIdField As String
        
        Private firstNameField As String
        
        Private lastNameField As String
        
        ''' <summary>
        ''' Stored as given; no email format check is made here.
        ''' </summary>
        Private emailField As String
        
        Private companyNameField As String
        
        Private phoneField As String
        
        Private pushCodeField As String
        
        ''' <summary>
        ''' Integer defaulting to 0; Notifications in AssetURLRotation is a String, so the two
        ''' cannot be compared directly.
        ''' </summary>
        Private notificationField As Integer
        
        Private createdByIdField As String
        
        Private createdDateField As Date
        
        Private updatedByIdField As String
        
        Private updatedDateField As Date
        
        ''' <summary>
        ''' The leading underscore carries through to the property _LeadSource and so to the element
        ''' name _LeadSource; removing it would change the wire name.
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
        
        ''' <summary>
        ''' Serialized as the element _LeadSource, written last because it is declared last.
        ''' </summary>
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
    ''' Asset is the element type of getAssetsCompletedEventArgs.Result. It describes one asset with
    ''' owner and uploader ids, name, description, an asset URL string, type and category, an
    ''' Integer status, an exclude string, audit stamps, an author, a Decimal length, a role and an
    ''' email id.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://apisoap.fennolio.com/soap")>  _
    Public Class Asset
        
        Private assetIdField As String
        
        Private portalCustomerIdField As String
        
        ''' <summary>
        ''' PortalUsersId matches the identifier held in PortalUsers.PortalUsersId, by value only.
        ''' </summary>
        Private portalUsersIdField As String
        
        Private assetNameField As String
        
        Private assetDescriptionField As String
        
        ''' <summary>
        ''' A plain string location, separate from the AssetURL class; this property is named
        ''' AssetURL but has type String.
        ''' </summary>
        Private assetURLField As String
        
        Private assetTypeField As String
        
        ''' <summary>
        ''' Integer status defaulting to 0 when absent.
        ''' </summary>
        Private statusField As Integer
        
        Private assetCategoryField As String
        
        ''' <summary>
        ''' Free text; nothing here treats it as a Boolean.
        ''' </summary>
        Private excludeField As String
        
        ''' <summary>
        ''' CreatedByID and UpdatedByID end in uppercase ID only in this class; other classes use
        ''' CreatedById, and the element names differ accordingly.
        ''' </summary>
        Private createdByIDField As String
        
        Private createdDateField As Date
        
        Private updatedByIDField As String
        
        Private updatedDateField As Date
        
        Private authorField As String
        
        ''' <summary>
        ''' Decimal, so fractional lengths survive exactly; defaults to 0 when absent.
        ''' </summary>
        Private assetLengthField As Decimal
        
        ''' <summary>
        ''' Role and EmailId also appear in Campaign with the same names and types.
        ''' </summary>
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
    ''' PortalUsers is the element type of getPortalUsersCompletedEventArgs.Result. It holds a
    ''' user's ids, names, credentials name and email, several Integer status values, contact and
    ''' address details, Integer timezone and country codes, role strings and a CRM id.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.0.30319.34234"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://apisoap.fennolio.com/soap")>  _
    Public Class PortalUsers
        
        Private portalUsersIdField As String
        
        Private portalCustomersIdField As String
        
        Private firstNameField As String
        
        Private lastNameField As String
        
        Private userNameField As String
        
        Private emailField As String
        
        ''' <summary>
        ''' statusLogin, statusActive, Validated and Status are four separate Integer elements; each
        ''' defaults to 0 when absent, and nothing here combines them.
        ''' </summary>
        Private statusLoginField As Integer
        
        Private statusActiveField As Integer
        
        Private validatedField As Integer
        
        Private createdByIdField As String
        
        Private createdDateField As Date
        
        Private updatedByIdField As String
        
        Private updatedDateField As Date
        
        ''' <summary>
        ''' _Name and _LastNameFirst are stored values, not computed from FirstName and LastName, so
        ''' they can disagree with those fields.
        ''' </summary>
        Private _NameField As String
        
        Private _LastNameFirstField As String
        
        Private websiteField As String
        
        Private phoneField As String
        
        Private companyField As String
        
        ''' <summary>
        ''' Integer code defaulting to 0; no mapping to a time zone is done here.
        ''' </summary>
        Private timezoneField As Integer
        
        Private address1Field As String
        
        Private address2Field As String
        
        Private cityField As String
        
        Private statusField As Integer
        
        Private postalCodeField As String
        
        ''' <summary>
        ''' Integer code defaulting to 0, while City and PostalCode are strings; no lookup is done
        ''' here.
        ''' </summary>
        Private countryField As Integer
        
        ''' <summary>
        ''' Marketing, Sales and Administrator are strings; no role check based on them is done in
        ''' this file.
        ''' </summary>
        Private marketingField As String
        
        Private salesField As String
        
        Private administratorField As String
        
        ''' <summary>
        ''' Backs CRMID, whose all-caps name is the element name.
        ''' </summary>
        Private cRMIDField As String
        
        Public Property PortalUsersId() As String
            Get
                Return Me.portalUsersIdField
            End Get
            Set
                Me.portalUsersIdField = value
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
        
        Public Property UserName() As String
            Get
                Return Me.userNameField
            End Get
            Set
                Me.userNameField = value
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
        
        Public Property statusLogin() As Integer
            Get
                Return Me.statusLoginField
            End Get
            Set
                Me.statusLoginField = value
            End Set
        End Property
        
        Public Property statusActive() As Integer
            Get
                Return Me.statusActiveField
            End Get
            Set
                Me.statusActiveField = value
            End Set
        End Property
        
        Public Property Validated() As Integer
            Get
                Return Me.validatedField
            End Get
            Set
                Me.validatedField = value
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
        
        ''' <summary>
        ''' Serialized as the element _Name with the leading underscore kept.
        ''' </summary>
        Public Property _Name() As String
            Get
                Return Me._NameField
            End Get
            Set
                Me._NameField = value
            End Set
        End Property
        
        Public Property _LastNameFirst() As String
            Get
                Return Me._LastNameFirstField
            End Get
            Set
                Me._LastNameFirstField = value
            End Set
        End Property
        
        Public Property Website() As String
            Get
                Return Me.websiteField
            End Get
            Set
                Me.websiteField = value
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
        
        Public Property Company() As String
            Get
                Return Me.companyField
            End Get
            Set
                Me.companyField = value
            End Set
        End Property
        
        Public Property Timezone() As Integer
            Get
                Return Me.timezoneField
            End Get
            Set
                Me.timezoneField = value
            End Set
        End Property
        
        Public Property Address1() As String
            Get
                Return Me.address1Field
            End Get
            Set
                Me.address1Field = value
            End Set
        End Property
        
        Public Property Address2() As String
            Get
                Return Me.address2Field
            End Get
            Set
                Me.address2Field = value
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
        
        Public Property Status() As Integer
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
        
        Public Property PostalCode() As String
            Get
                Return Me.postalCodeField
            End Get
            Set
                Me.postalCodeField = value
            End Set
        End Property
        
        Public Property Country() As Integer
            Get
                Return Me.countryField
            End Get
            Set
                Me.countryField = value
            End Set
        End Property
        
        Public Property Marketing() As String
            Get
                Return Me.marketingField
            End Get
            Set
                Me.marketingField = value
            End Set
        End Property
        
        Public Property Sales() As String
            Get
                Return Me.salesField
            End Get
            Set
                Me.salesField = value
            End Set
        End Property
        
        Public Property Administrator() As String
            Get
                Return Me.administratorField
            End Get
            Set
                Me.administratorField = value
            End Set
        End Property
        
        Public Property CRMID() As String
            Get
                Return Me.cRMIDField
            End Get
            Set
                Me.cRMIDField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' getPortalUsersCompletedEventArgs delivers the outcome of an asynchronous getPortalUsers call
    ''' to its completion handler. AsyncCompletedEventArgs keeps the error, the cancel flag and the
    ''' caller's user state; this class adds the results array and a typed Result property.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getPortalUsersCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The call's return values as one Object array; only element 0 is read. The array is held
        ''' by reference, not copied.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly can create one. The base constructor records
        ''' exception, cancelled and userState, which RaiseExceptionIfNecessary checks on every read
        ''' of Result.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Every read first calls RaiseExceptionIfNecessary. It throws a TargetInvocationException
        ''' wrapping Error when an error was stored, or an InvalidOperationException when Cancelled
        ''' is True. Only then is results(0) cast: a Nothing element gives Nothing, an element of
        ''' another type raises InvalidCastException, and an empty array raises
        ''' IndexOutOfRangeException.
        ''' </summary>
        Public ReadOnly Property Result() As PortalUsers()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),PortalUsers())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' getAssetsCompletedEventArgs delivers an asynchronous getAssets result as an Asset array,
    ''' using the same error-then-cast pattern as the other CompletedEventArgs classes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getAssetsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Returns the same array instance on every read, so changes a handler makes to the
        ''' elements are seen by later readers.
        ''' </summary>
        Public ReadOnly Property Result() As Asset()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Asset())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' getLeadsCompletedEventArgs delivers an asynchronous getLeads result as a Lead array.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getLeadsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Rethrows a stored failure first, so a handler that reads Result without checking Error
        ''' still sees the failure as an exception rather than getting Nothing.
        ''' </summary>
        Public ReadOnly Property Result() As Lead()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Lead())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' getCampaignsCompletedEventArgs delivers an asynchronous getCampaigns result as a Campaign
    ''' array.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getCampaignsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' If the call was cancelled, this throws InvalidOperationException instead of returning a
        ''' partial result.
        ''' </summary>
        Public ReadOnly Property Result() As Campaign()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),Campaign())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' getCampaignActivitiesCompletedEventArgs delivers its result as an AssetURL array; the
    ''' payload type differs from the operation's name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getCampaignActivitiesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' A payload that is not an AssetURL array, for example one built as AssetURLRotation
        ''' elements, fails the CType with InvalidCastException.
        ''' </summary>
        Public ReadOnly Property Result() As AssetURL()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),AssetURL())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' getCampaignActivityAssetsCompletedEventArgs delivers its result as an AssetURLRotation
    ''' array.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getCampaignActivityAssetsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' The cast is on the array as a whole. An array whose runtime type is AssetURLRotation()
        ''' passes, and a Nothing payload comes back as Nothing rather than as an empty array.
        ''' </summary>
        Public ReadOnly Property Result() As AssetURLRotation()
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),AssetURLRotation())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' getSessionDataCompletedEventArgs carries a System.Data.DataSet rather than typed entities,
    ''' so callers read tables and rows whose layout is whatever the service sends.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class getSessionDataCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Same guard as the other classes: a stored error or cancellation is thrown before the
        ''' cast to DataSet.
        ''' </summary>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' insertAssetCompletedEventArgs carries the single ResponseService returned by an asynchronous
    ''' insertAsset call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class insertAssetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Unlike the list-returning classes, this returns one object, whose validRequest flag and
        ''' RequestMessage hold the service's own verdict; a transport or SOAP failure surfaces
        ''' through RaiseExceptionIfNecessary instead.
        ''' </summary>
        Public ReadOnly Property Result() As ResponseService
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),ResponseService)
            End Get
        End Property
    End Class
    
End Namespace
