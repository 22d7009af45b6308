' Declares callback signatures for the asynchronous calls of a generated XML web service client,
' one delegate per service operation. Each takes the sender as Object and an event-args type named
' after the same operation, and a handler with that signature is attached to the matching
' Completed event. Option Strict Off permits implicit narrowing and late binding in this file,
' while Option Explicit On still requires every variable to be declared.
Option Strict Off
Option Explicit On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace com.beltavo.SalesEnablement
    
    ''' <summary>
    ''' The login operations each get their own delegate and args type, so a handler written for one
    ''' cannot be attached to another's event.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209")>  _
    Public Delegate Sub loginValidationCompletedEventHandler(ByVal sender As Object, ByVal e As loginValidationCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209")>  _
    Public Delegate Sub loginTokenCompletedEventHandler(ByVal sender As Object, ByVal e As loginTokenCompletedEventArgs)
    
    ''' <summary>
    ''' Token-related completion handlers are kept apart from the login ones for the same reason:
    ''' the second parameter type must match exactly.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209")>  _
    Public Delegate Sub getTokenCompletedEventHandler(ByVal sender As Object, ByVal e As getTokenCompletedEventArgs)
    
    ''' <summary>
    ''' A handler for insertEmailCompletedEventHandler must take insertEmailCompletedEventArgs, so
    ''' it cannot be reused for the insertEmailWithBody event below.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209")>  _
    Public Delegate Sub insertEmailCompletedEventHandler(ByVal sender As Object, ByVal e As insertEmailCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209")>  _
    Public Delegate Sub insertEmailWithBodyCompletedEventHandler(ByVal sender As Object, ByVal e As insertEmailWithBodyCompletedEventArgs)
    
    ''' <summary>
    ''' Lead insertion follows the same shape, with both parameters passed by value.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209")>  _
    Public Delegate Sub insertLeadCompletedEventHandler(ByVal sender As Object, ByVal e As insertLeadCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209")>  _
    Public Delegate Sub loginValidationEmailCompletedEventHandler(ByVal sender As Object, ByVal e As loginValidationEmailCompletedEventArgs)
    
    ''' <summary>
    ''' Campaign, reminder and template operations follow the same two-parameter form, each tied to
    ''' its own args type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209")>  _
    Public Delegate Sub getSalesCampaignsCompletedEventHandler(ByVal sender As Object, ByVal e As getSalesCampaignsCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209")>  _
    Public Delegate Sub insertReminderCompletedEventHandler(ByVal sender As Object, ByVal e As insertReminderCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209")>  _
    Public Delegate Sub getCampaignFromLibraryCompletedEventHandler(ByVal sender As Object, ByVal e As getCampaignFromLibraryCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209")>  _
    Public Delegate Sub getEmailTemplatesCompletedEventHandler(ByVal sender As Object, ByVal e As getEmailTemplatesCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209")>  _
    Public Delegate Sub getEmailTemplatesMergeCompletedEventHandler(ByVal sender As Object, ByVal e As getEmailTemplatesMergeCompletedEventArgs)
    
    ''' <summary>
    ''' Time-zone lookups use the same signature pattern and their own args type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209")>  _
    Public Delegate Sub getTimeZonesCompletedEventHandler(ByVal sender As Object, ByVal e As getTimeZonesCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209")>  _
    Public Delegate Sub insertMAPListCompletedEventHandler(ByVal sender As Object, ByVal e As insertMAPListCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209")>  _
    Public Delegate Sub quickSalesCampaignCompletedEventHandler(ByVal sender As Object, ByVal e As quickSalesCampaignCompletedEventArgs)
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209")>  _
    Public Delegate Sub getMAPCompletedEventHandler(ByVal sender As Object, ByVal e As getMAPCompletedEventArgs)
    
    ''' <summary>
    ''' CRM activity completion has a dedicated delegate, separate from the email insert ones above.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209")>  _
    Public Delegate Sub insertCRMActivityCompletedEventHandler(ByVal sender As Object, ByVal e As insertCRMActivityCompletedEventArgs)
    
    ''' <summary>
    ''' Like every delegate here it is a Sub, so a handler returns nothing, and any outcome is read
    ''' from the args object it receives.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.34209")>  _
    Public Delegate Sub getAssetsCompletedEventHandler(ByVal sender As Object, ByVal e As getAssetsCompletedEventArgs)
    
End Namespace
