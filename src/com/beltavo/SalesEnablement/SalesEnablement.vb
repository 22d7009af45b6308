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
    ''' Client proxy of the SalesEnablement SOAP service, with the synchronous operations the add-in
    ''' calls. Requests go out document/literal, wrapped, in the namespace of the service's types.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="SalesEnablementSoap", [Namespace]:="http://apisoap.fennolio.com/soap")>  _
    Public Class SalesEnablement
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' The service address comes from the application setting.
        ''' </summary>
        Public Sub New()
            ' The base protocol object is built first, so the Url set below applies to a fully
            ' constructed client.
            MyBase.New
            ' The setting is read once here, so a later change to it reaches only proxies built
            ' afterwards. Every operation in this class posts to the address this instance was
            ' given.
            Me.Url = Global.OutlookAddIn1.My.MySettings.Default.MineBex_com_beltavo_SalesEnablement_SalesEnablement
        End Sub
        
        ''' <summary>
        ''' The first argument becomes the SOAPAction header. Wrapped means the arguments travel as
        ''' child elements of a single element named after the operation, inside the given request
        ''' namespace. The reply is read from the response namespace.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://apisoap.fennolio.com/soap/loginValidationEmail", RequestNamespace:="http://apisoap.fennolio.com/soap", ResponseNamespace:="http://apisoap.fennolio.com/soap", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function loginValidationEmail(ByVal UserCredentialObj As UserCredential) As userValidation
            ' Invoke finds this method's metadata by the name passed, so the string must match the
            ' method name exactly. The array must list the arguments in parameter order. A server
            ' fault surfaces as a SoapException and a transport failure as a WebException, and
            ' neither is caught here.
            Dim results() As Object = Me.Invoke("loginValidationEmail", New Object() {UserCredentialObj})
            ' Element 0 of the results holds the return value. If the reply has no element for it,
            ' the cast of Nothing gives Nothing, so callers must check before use.
            Return CType(results(0),userValidation)
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://apisoap.fennolio.com/soap/loginToken", RequestNamespace:="http://apisoap.fennolio.com/soap", ResponseNamespace:="http://apisoap.fennolio.com/soap", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function loginToken(ByVal UserCredentialObj As UserCredential) As RestTokenResponse
            ' Only the credential is sent, and the token comes back as the operation's single
            ' return value.
            Dim results() As Object = Me.Invoke("loginToken", New Object() {UserCredentialObj})
            ' The deserialized token response is returned as it is, with no check of its contents.
            Return CType(results(0),RestTokenResponse)
        End Function
        
        ''' <summary>
        ''' Three arguments share one wrapper element, and the file bytes are the last child.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://apisoap.fennolio.com/soap/quickSalesCampaign", RequestNamespace:="http://apisoap.fennolio.com/soap", ResponseNamespace:="http://apisoap.fennolio.com/soap", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function quickSalesCampaign(ByVal UserCredentialObj As UserCredential, ByVal QuickCampaignObj As QuickCampaign, ByVal FileBytes As Byte()) As ResponseService
            ' The serializer writes the byte array as base64 text inside the request, so the
            ' message grows to about four thirds of the file's size. For example, a 300,000-byte
            ' file becomes 400,000 characters of body.
            Dim results() As Object = Me.Invoke("quickSalesCampaign", New Object() {UserCredentialObj, QuickCampaignObj, FileBytes})
            Return CType(results(0),ResponseService)
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://apisoap.fennolio.com/soap/getCampaignFromLibrary", RequestNamespace:="http://apisoap.fennolio.com/soap", ResponseNamespace:="http://apisoap.fennolio.com/soap", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getCampaignFromLibrary(ByVal UserCredentialObj As UserCredential, ByVal QuickCampaignObj As QuickCampaign) As ResponseService
            ' The same QuickCampaign type as the call above is sent, here without any file
            ' content.
            Dim results() As Object = Me.Invoke("getCampaignFromLibrary", New Object() {UserCredentialObj, QuickCampaignObj})
            Return CType(results(0),ResponseService)
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://apisoap.fennolio.com/soap/getSalesCampaigns", RequestNamespace:="http://apisoap.fennolio.com/soap", ResponseNamespace:="http://apisoap.fennolio.com/soap", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getSalesCampaigns(ByVal UserCredentialObj As UserCredential, ByVal AssetType As String) As SalesCampaign()
            ' AssetType is sent as a string element after the credential.
            Dim results() As Object = Me.Invoke("getSalesCampaigns", New Object() {UserCredentialObj, AssetType})
            ' The whole list comes back in one reply. An absent list element deserializes to
            ' Nothing rather than an empty array, so callers should handle both.
            Return CType(results(0),SalesCampaign())
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://apisoap.fennolio.com/soap/insertEmail", RequestNamespace:="http://apisoap.fennolio.com/soap", ResponseNamespace:="http://apisoap.fennolio.com/soap", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function insertEmail(ByVal UserCredentialObj As UserCredential, ByVal EmailObj As Email) As ResponseService
            ' The call is synchronous and blocks the calling thread until the reply arrives or the
            ' base class Timeout elapses. On Outlook's UI thread that holds up the interface for
            ' that time.
            Dim results() As Object = Me.Invoke("insertEmail", New Object() {UserCredentialObj, EmailObj})
            ' The ResponseService reply is handed back unchanged, and interpreting it is left to
            ' the caller.
            Return CType(results(0),ResponseService)
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://apisoap.fennolio.com/soap/getMAP", RequestNamespace:="http://apisoap.fennolio.com/soap", ResponseNamespace:="http://apisoap.fennolio.com/soap", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getMAP(ByVal UserCredentialObj As UserCredential) As MarketingAutomation
            ' Only the credential is sent, and a single MarketingAutomation object is expected
            ' back.
            Dim results() As Object = Me.Invoke("getMAP", New Object() {UserCredentialObj})
            Return CType(results(0),MarketingAutomation)
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://apisoap.fennolio.com/soap/insertMAPList", RequestNamespace:="http://apisoap.fennolio.com/soap", ResponseNamespace:="http://apisoap.fennolio.com/soap", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function insertMAPList(ByVal UserCredentialObj As UserCredential, ByVal MarketingAutomationAddListObj As MarketingAutomationAddList) As ResponseService
            ' The list object travels as the second child of the wrapper, after the credential.
            Dim results() As Object = Me.Invoke("insertMAPList", New Object() {UserCredentialObj, MarketingAutomationAddListObj})
            Return CType(results(0),ResponseService)
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://apisoap.fennolio.com/soap/insertCRMActivity", RequestNamespace:="http://apisoap.fennolio.com/soap", ResponseNamespace:="http://apisoap.fennolio.com/soap", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function insertCRMActivity(ByVal UserCredentialObj As UserCredential, ByVal GenericTaskObj As GenericTask) As ResponseService
            ' The activity is sent as a GenericTask, and its outcome is reported through the
            ' returned ResponseService.
            Dim results() As Object = Me.Invoke("insertCRMActivity", New Object() {UserCredentialObj, GenericTaskObj})
            Return CType(results(0),ResponseService)
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://apisoap.fennolio.com/soap/insertEmailWithBody", RequestNamespace:="http://apisoap.fennolio.com/soap", ResponseNamespace:="http://apisoap.fennolio.com/soap", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function insertEmailWithBody(ByVal UserCredentialObj As UserCredential, ByVal EmailObj As Email, ByVal BodyText As String) As ResponseService
            ' BodyText is sent inline as the third child, after the Email object, so a long body
            ' enlarges this one request.
            Dim results() As Object = Me.Invoke("insertEmailWithBody", New Object() {UserCredentialObj, EmailObj, BodyText})
            Return CType(results(0),ResponseService)
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://apisoap.fennolio.com/soap/insertLead", RequestNamespace:="http://apisoap.fennolio.com/soap", ResponseNamespace:="http://apisoap.fennolio.com/soap", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function insertLead(ByVal UserCredentialObj As UserCredential, ByVal LeadObj As Lead) As ResponseService
            ' The lead is serialized from the Lead object's public members under the service
            ' namespace.
            Dim results() As Object = Me.Invoke("insertLead", New Object() {UserCredentialObj, LeadObj})
            Return CType(results(0),ResponseService)
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://apisoap.fennolio.com/soap/insertReminder", RequestNamespace:="http://apisoap.fennolio.com/soap", ResponseNamespace:="http://apisoap.fennolio.com/soap", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function insertReminder(ByVal UserCredentialObj As UserCredential, ByVal RemindersRestObj As RemindersRest) As ResponseService
            ' The reminder travels as a RemindersRest object, the second argument after the
            ' credential.
            Dim results() As Object = Me.Invoke("insertReminder", New Object() {UserCredentialObj, RemindersRestObj})
            Return CType(results(0),ResponseService)
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://apisoap.fennolio.com/soap/getEmailTemplates", RequestNamespace:="http://apisoap.fennolio.com/soap", ResponseNamespace:="http://apisoap.fennolio.com/soap", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getEmailTemplates(ByVal UserCredentialObj As UserCredential) As EmailTemplate()
            ' The templates arrive as one array in a single reply, so large template sets are
            ' fetched in full each time.
            Dim results() As Object = Me.Invoke("getEmailTemplates", New Object() {UserCredentialObj})
            Return CType(results(0),EmailTemplate())
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://apisoap.fennolio.com/soap/getEmailTemplatesMerge", RequestNamespace:="http://apisoap.fennolio.com/soap", ResponseNamespace:="http://apisoap.fennolio.com/soap", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getEmailTemplatesMerge(ByVal UserCredentialObj As UserCredential, ByVal EmailObj As Email) As EmailTemplateMergeResult
            ' The Email object supplies the input for the merge, and the service returns the
            ' result as one EmailTemplateMergeResult.
            Dim results() As Object = Me.Invoke("getEmailTemplatesMerge", New Object() {UserCredentialObj, EmailObj})
            Return CType(results(0),EmailTemplateMergeResult)
        End Function
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://apisoap.fennolio.com/soap/getTimeZones", RequestNamespace:="http://apisoap.fennolio.com/soap", ResponseNamespace:="http://apisoap.fennolio.com/soap", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getTimeZones(ByVal UserCredentialObj As UserCredential) As RegionsTimeZones()
            ' Time zones are requested with the credential alone, so the reply does not depend on
            ' any message data.
            Dim results() As Object = Me.Invoke("getTimeZones", New Object() {UserCredentialObj})
            ' The array of regions and time zones is cast back from the reply, and Nothing is
            ' possible here too when the list element is absent.
            Return CType(results(0),RegionsTimeZones())
        End Function
    End Class
End Namespace
