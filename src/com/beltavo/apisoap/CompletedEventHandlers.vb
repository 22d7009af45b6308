Option Strict Off
Option Explicit On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace com.beltavo.apisoap
    
    ''' <summary>
    ''' This namespace belongs to a second service reference. The loginValidation and getAssets
    ''' handler names repeat here without clashing, because each namespace has its own types. Each
    ''' handler takes its own namespace's EventArgs type, so handlers from the two namespaces cannot
    ''' be swapped.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")>  _
    Public Delegate Sub loginValidationCompletedEventHandler(ByVal sender As Object, ByVal e As loginValidationCompletedEventArgs)
    
    ''' <summary>
    ''' The GeneratedCodeAttribute only marks this declaration as made by the System.Web.Services
    ''' tooling; it has no effect when the program runs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")>  _
    Public Delegate Sub getCampaignsCompletedEventHandler(ByVal sender As Object, ByVal e As getCampaignsCompletedEventArgs)
    
    ''' <summary>
    ''' Handlers get sender typed as Object, so one that needs the object raising the event must
    ''' cast it first.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")>  _
    Public Delegate Sub insertCampaignCompletedEventHandler(ByVal sender As Object, ByVal e As insertCampaignCompletedEventArgs)
    
    ''' <summary>
    ''' insertCampaign and updateCampaign have separate argument types, so within this namespace too
    ''' a method written for one will not bind to the other.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")>  _
    Public Delegate Sub updateCampaignCompletedEventHandler(ByVal sender As Object, ByVal e As updateCampaignCompletedEventArgs)
    
    ''' <summary>
    ''' Visual Basic's relaxed delegate conversion lets AddressOf attach a method with no parameters
    ''' at all here, when the handler needs neither sender nor e.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")>  _
    Public Delegate Sub getCampaignActivitiesCompletedEventHandler(ByVal sender As Object, ByVal e As getCampaignActivitiesCompletedEventArgs)
    
    ''' <summary>
    ''' Only the argument type ties a handler to its call; otherwise the signature is the same two
    ''' parameters as every other delegate in this file.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")>  _
    Public Delegate Sub getAssetsCompletedEventHandler(ByVal sender As Object, ByVal e As getAssetsCompletedEventArgs)
    
    ''' <summary>
    ''' Each delegate takes exactly one argument type, named after the operation with
    ''' CompletedEventArgs appended, as insertAssetCompletedEventArgs here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")>  _
    Public Delegate Sub insertAssetCompletedEventHandler(ByVal sender As Object, ByVal e As insertAssetCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")>  _
    Public Delegate Sub updateAssetCompletedEventHandler(ByVal sender As Object, ByVal e As updateAssetCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")>  _
    Public Delegate Sub getLeadsCompletedEventHandler(ByVal sender As Object, ByVal e As getLeadsCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")>  _
    Public Delegate Sub getSessionDataCompletedEventHandler(ByVal sender As Object, ByVal e As getSessionDataCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")>  _
    Public Delegate Sub getPortalUsersCompletedEventHandler(ByVal sender As Object, ByVal e As getPortalUsersCompletedEventArgs)
    
    ''' <summary>
    ''' The insert, update and get handlers for campaign activity assets each need their own
    ''' argument type, so one shared method for all three has to take no parameters or take e as
    ''' Object.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")>  _
    Public Delegate Sub insertCampaignActivityAssetCompletedEventHandler(ByVal sender As Object, ByVal e As insertCampaignActivityAssetCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")>  _
    Public Delegate Sub updateCampaignActivityAssetCompletedEventHandler(ByVal sender As Object, ByVal e As updateCampaignActivityAssetCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408")>  _
    Public Delegate Sub getCampaignActivityAssetsCompletedEventHandler(ByVal sender As Object, ByVal e As getCampaignActivityAssetsCompletedEventArgs)
    
End Namespace
