' Client proxy for a campaign-management SOAP service over HTTP, exposing fourteen remote
' operations, each as a blocking call, two async starters and a private completion handler. A
' blocking call passes its arguments to the inherited Invoke, which serializes them in order into
' a wrapped document-literal request and returns the reply values; element 0 is cast to the
' declared return type. An async starter caches one callback per operation, hands it to
' InvokeAsync and returns at once. When the reply arrives, the handler wraps the base class's
' completion arguments in the matching event-args type and raises that operation's Completed
' event. The constructor reads the endpoint from application settings, and the Url and
' UseDefaultCredentials properties share a flag that decides whether default credentials are
' dropped when the address moves off a local development port.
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
    ''' Derives from SoapHttpClientProtocol, which supplies Invoke, InvokeAsync, CancelAsync, the
    ''' base Url and credential handling. The binding attribute ties the SOAP methods below to the
    ''' service's binding name and namespace. DebuggerStepThrough makes the debugger step over this
    ''' class's code, and the designer category makes Visual Studio open the class as code rather
    ''' than in a design surface.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.18408"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="ServiceSoap", [Namespace]:="http://apisoap.campaigns.example/soap")>  _
    Public Class Service
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' One SendOrPostCallback per operation. Each stays Nothing until the first async call of
        ''' that operation assigns it, and the same delegate is then reused for every later call, so
        ''' repeated async calls never allocate a new one.
        ''' </summary>
        Private getPortalUsersOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getAssetsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getLeadsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getCampaignsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getCampaignActivitiesOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getCampaignActivityAssetsOperationCompleted As System.Threading.SendOrPostCallback
        
        Private getSessionDataOperationCompleted As System.Threading.SendOrPostCallback
        
        Private insertAssetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private insertCampaignActivityAssetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private updateAssetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private updateCampaignOperationCompleted As System.Threading.SendOrPostCallback
        
        Private updateCampaignActivityAssetOperationCompleted As System.Threading.SendOrPostCallback
        
        Private insertCampaignOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' The login callback follows the same lazy pattern; its operation is the only one whose
        ''' reply is a plain String rather than a service type.
        ''' </summary>
        Private loginValidationOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once a caller has written UseDefaultCredentials through the shadowed setter, or
        ''' when the endpoint was not local at construction. While it is False, the Url setter may
        ''' switch default credentials off by itself. Only the constructor ever sets it to False.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Reads the endpoint from application settings. Only for a local development address does
        ''' it turn on the current Windows user's credentials, and it leaves the flag False so that
        ''' a later move to a non-local address drops them again.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' Assigning through Me.Url runs the shadowed setter rather than the base property, so
            ' the local-to-remote credential check applies even during construction.
            Me.Url = Global.OutlookAddIn1.My.MySettings.Default.MineBex_com_beltavo_apisoap_Service
            ' The setting is parsed here with the Uri constructor, so it must be an absolute URI
            ' unless it is empty. Example: host localhost on port 8080 takes this branch; host
            ' localhost with no port reports 80 for http and goes to Else.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This goes through the shadowed setter, which marks the choice as explicit. The
                ' next line must follow it to clear that mark; without it, the Url setter could
                ' never undo this automatic choice.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A non-local endpoint counts as explicit from the start. Since nothing after the
                ' constructor sets the flag back to False, the Url setter's revert branch can
                ' never fire for this instance.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base Url so that changing the address can undo the credential choice the
        ''' constructor made automatically. Code holding the object as SoapHttpClientProtocol
        ''' reaches the base property and skips this check.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold: the current address is local, no caller has set
                ' UseDefaultCredentials, and the new address is not local. Moving from a localhost
                ' port-8080 address to a remote host turns default credentials off. Moving between
                ' two localhost high ports, or any move after a caller set the property, leaves
                ' them alone. AndAlso parses the new value only when the first two checks pass.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly rather than Me.UseDefaultCredentials, so
                    ' the flag stays False. Going through the shadowed setter would record this
                    ' automatic change as a caller's choice.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The base assignment must come after the check, because the check reads the old
                ' address from MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property only to record that a caller made the choice, which then stops
        ''' the Url setter from overriding it.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Set on every write, even when the value is unchanged, and never cleared
                ' afterwards.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Each Completed event is raised by the matching On…OperationCompleted handler once per
        ''' finished async call. Visual Basic backs each event with a hidden field named with an
        ''' Event suffix, such as getPortalUsersCompletedEvent, which the handlers test for Nothing.
        ''' </summary>
        Public Event getPortalUsersCompleted As getPortalUsersCompletedEventHandler
        
        Public Event getAssetsCompleted As getAssetsCompletedEventHandler
        
        Public Event getLeadsCompleted As getLeadsCompletedEventHandler
        
        Public Event getCampaignsCompleted As getCampaignsCompletedEventHandler
        
        Public Event getCampaignActivitiesCompleted As getCampaignActivitiesCompletedEventHandler
        
        Public Event getCampaignActivityAssetsCompleted As getCampaignActivityAssetsCompletedEventHandler
        
        Public Event getSessionDataCompleted As getSessionDataCompletedEventHandler
        
        Public Event insertAssetCompleted As insertAssetCompletedEventHandler
        
        Public Event insertCampaignActivityAssetCompleted As insertCampaignActivityAssetCompletedEventHandler
        
        Public Event updateAssetCompleted As updateAssetCompletedEventHandler
        
        Public Event updateCampaignCompleted As updateCampaignCompletedEventHandler
        
        Public Event updateCampaignActivityAssetCompleted As updateCampaignActivityAssetCompletedEventHandler
        
        Public Event insertCampaignCompleted As insertCampaignCompletedEventHandler
        
        Public Event loginValidationCompleted As loginValidationCompletedEventHandler
        
        ''' <summary>
        ''' The attribute supplies the SOAPAction and the request and response namespaces. Literal
        ''' with Wrapped means both parameters become child elements of one request element named
        ''' after the operation, in declaration order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://apisoap.campaigns.example/soap/getPortalUsers", RequestNamespace:="http://apisoap.campaigns.example/soap", ResponseNamespace:="http://apisoap.campaigns.example/soap", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getPortalUsers(ByVal UserCredentialObj As UserCredential, ByVal SearchTerm As String) As PortalUsers()
            ' Blocks until the reply arrives. A SOAP fault or an HTTP failure surfaces as an
            ' exception from Invoke, not as a return value. Invoke maps the array to parameters by
            ' position, so its order must match the method signature.
            Dim results() As Object = Me.Invoke("getPortalUsers", New Object() {UserCredentialObj, SearchTerm})
            ' Element 0 holds the deserialized return value. If it is Nothing, CType yields
            ' Nothing, so callers must allow for a missing array.
            Return CType(results(0),PortalUsers())
        End Function
        
        ''' <summary>
        ''' This short overload passes Nothing as userState, so the completed event carries no
        ''' caller token to tell concurrent calls of this operation apart.
        ''' </summary>
        Public Overloads Sub getPortalUsersAsync(ByVal UserCredentialObj As UserCredential, ByVal SearchTerm As String)
            Me.getPortalUsersAsync(UserCredentialObj, SearchTerm, Nothing)
        End Sub
        
        Public Overloads Sub getPortalUsersAsync(ByVal UserCredentialObj As UserCredential, ByVal SearchTerm As String, ByVal userState As Object)
            ' The delegate is built on the first async call only and kept in the field for every
            ' later one.
            If (Me.getPortalUsersOperationCompleted Is Nothing) Then
                Me.getPortalUsersOperationCompleted = AddressOf Me.OngetPortalUsersOperationCompleted
            End If
            ' Returns immediately while the base class runs the request in the background. The
            ' cached callback is later invoked with InvokeCompletedEventArgs, posted through the
            ' synchronization context captured when the call started, so a call begun on a UI
            ' thread completes back on that thread.
            Me.InvokeAsync("getPortalUsers", New Object() {UserCredentialObj, SearchTerm}, Me.getPortalUsersOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the async request ends, whether it succeeded, failed or was cancelled.
        ''' Failures do not throw here; they travel in the Error property of the event arguments.
        ''' </summary>
        Private Sub OngetPortalUsersOperationCompleted(ByVal arg As Object)
            ' When no handler is attached, this skips the cast and the event-args allocation, and
            ' the completion is dropped.
            If (Not (Me.getPortalUsersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results is the same object array the blocking path indexes at 0. It is forwarded
                ' whole, along with the error, the cancelled flag and the caller's userState.
                RaiseEvent getPortalUsersCompleted(Me, New getPortalUsersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://apisoap.campaigns.example/soap/getAssets", RequestNamespace:="http://apisoap.campaigns.example/soap", ResponseNamespace:="http://apisoap.campaigns.example/soap", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getAssets(ByVal UserCredentialObj As UserCredential, ByVal SearchTerm As String) As Asset()
            ' The UserCredential argument is serialized by XmlSerializer as a child element, so
            ' only its public fields and read/write properties reach the server.
            Dim results() As Object = Me.Invoke("getAssets", New Object() {UserCredentialObj, SearchTerm})
            Return CType(results(0),Asset())
        End Function
        
        Public Overloads Sub getAssetsAsync(ByVal UserCredentialObj As UserCredential, ByVal SearchTerm As String)
            Me.getAssetsAsync(UserCredentialObj, SearchTerm, Nothing)
        End Sub
        
        Public Overloads Sub getAssetsAsync(ByVal UserCredentialObj As UserCredential, ByVal SearchTerm As String, ByVal userState As Object)
            If (Me.getAssetsOperationCompleted Is Nothing) Then
                Me.getAssetsOperationCompleted = AddressOf Me.OngetAssetsOperationCompleted
            End If
            Me.InvokeAsync("getAssets", New Object() {UserCredentialObj, SearchTerm}, Me.getAssetsOperationCompleted, userState)
        End Sub
        
        Private Sub OngetAssetsOperationCompleted(ByVal arg As Object)
            If (Not (Me.getAssetsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getAssetsCompleted(Me, New getAssetsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The two Date values are written as XML date-time text, and each value's Kind decides
        ''' whether an offset is included. A range built from local times is therefore sent with the
        ''' machine's offset, while Unspecified values carry none.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://apisoap.campaigns.example/soap/getLeads", RequestNamespace:="http://apisoap.campaigns.example/soap", ResponseNamespace:="http://apisoap.campaigns.example/soap", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getLeads(ByVal UserCredentialObj As UserCredential, ByVal StartDate As Date, ByVal EndDate As Date, ByVal SearchTerm As String) As Lead()
            ' The argument order is credential, start, end, search term. Swapping the two dates
            ' still compiles but sends a reversed range.
            Dim results() As Object = Me.Invoke("getLeads", New Object() {UserCredentialObj, StartDate, EndDate, SearchTerm})
            Return CType(results(0),Lead())
        End Function
        
        Public Overloads Sub getLeadsAsync(ByVal UserCredentialObj As UserCredential, ByVal StartDate As Date, ByVal EndDate As Date, ByVal SearchTerm As String)
            Me.getLeadsAsync(UserCredentialObj, StartDate, EndDate, SearchTerm, Nothing)
        End Sub
        
        ''' <summary>
        ''' The Date values are boxed into the argument array when the call starts, so changing the
        ''' caller's variables afterwards does not affect the pending request.
        ''' </summary>
        Public Overloads Sub getLeadsAsync(ByVal UserCredentialObj As UserCredential, ByVal StartDate As Date, ByVal EndDate As Date, ByVal SearchTerm As String, ByVal userState As Object)
            If (Me.getLeadsOperationCompleted Is Nothing) Then
                Me.getLeadsOperationCompleted = AddressOf Me.OngetLeadsOperationCompleted
            End If
            Me.InvokeAsync("getLeads", New Object() {UserCredentialObj, StartDate, EndDate, SearchTerm}, Me.getLeadsOperationCompleted, userState)
        End Sub
        
        Private Sub OngetLeadsOperationCompleted(ByVal arg As Object)
            If (Not (Me.getLeadsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getLeadsCompleted(Me, New getLeadsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://apisoap.campaigns.example/soap/getCampaigns", RequestNamespace:="http://apisoap.campaigns.example/soap", ResponseNamespace:="http://apisoap.campaigns.example/soap", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getCampaigns(ByVal UserCredentialObj As UserCredential, ByVal SearchTerm As String) As Campaign()
            Dim results() As Object = Me.Invoke("getCampaigns", New Object() {UserCredentialObj, SearchTerm})
            ' Returns an array of Campaign, the same type that insertCampaign and updateCampaign
            ' send, so a fetched item can be changed and passed back.
            Return CType(results(0),Campaign())
        End Function
        
        Public Overloads Sub getCampaignsAsync(ByVal UserCredentialObj As UserCredential, ByVal SearchTerm As String)
            Me.getCampaignsAsync(UserCredentialObj, SearchTerm, Nothing)
        End Sub
        
        Public Overloads Sub getCampaignsAsync(ByVal UserCredentialObj As UserCredential, ByVal SearchTerm As String, ByVal userState As Object)
            If (Me.getCampaignsOperationCompleted Is Nothing) Then
                Me.getCampaignsOperationCompleted = AddressOf Me.OngetCampaignsOperationCompleted
            End If
            Me.InvokeAsync("getCampaigns", New Object() {UserCredentialObj, SearchTerm}, Me.getCampaignsOperationCompleted, userState)
        End Sub
        
        Private Sub OngetCampaignsOperationCompleted(ByVal arg As Object)
            If (Not (Me.getCampaignsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getCampaignsCompleted(Me, New getCampaignsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://apisoap.campaigns.example/soap/getCampaignActivities", RequestNamespace:="http://apisoap.campaigns.example/soap", ResponseNamespace:="http://apisoap.campaigns.example/soap", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getCampaignActivities(ByVal UserCredentialObj As UserCredential, ByVal SearchTerm As String) As AssetURL()
            Dim results() As Object = Me.Invoke("getCampaignActivities", New Object() {UserCredentialObj, SearchTerm})
            ' The reply is typed as an array of AssetURL, a different element type from
            ' getCampaignActivityAssets, which returns AssetURLRotation.
            Return CType(results(0),AssetURL())
        End Function
        
        Public Overloads Sub getCampaignActivitiesAsync(ByVal UserCredentialObj As UserCredential, ByVal SearchTerm As String)
            Me.getCampaignActivitiesAsync(UserCredentialObj, SearchTerm, Nothing)
        End Sub
        
        Public Overloads Sub getCampaignActivitiesAsync(ByVal UserCredentialObj As UserCredential, ByVal SearchTerm As String, ByVal userState As Object)
            If (Me.getCampaignActivitiesOperationCompleted Is Nothing) Then
                Me.getCampaignActivitiesOperationCompleted = AddressOf Me.OngetCampaignActivitiesOperationCompleted
            End If
            Me.InvokeAsync("getCampaignActivities", New Object() {UserCredentialObj, SearchTerm}, Me.getCampaignActivitiesOperationCompleted, userState)
        End Sub
        
        Private Sub OngetCampaignActivitiesOperationCompleted(ByVal arg As Object)
            If (Not (Me.getCampaignActivitiesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getCampaignActivitiesCompleted(Me, New getCampaignActivitiesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://apisoap.campaigns.example/soap/getCampaignActivityAssets", RequestNamespace:="http://apisoap.campaigns.example/soap", ResponseNamespace:="http://apisoap.campaigns.example/soap", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getCampaignActivityAssets(ByVal UserCredentialObj As UserCredential, ByVal SearchTerm As String) As AssetURLRotation()
            Dim results() As Object = Me.Invoke("getCampaignActivityAssets", New Object() {UserCredentialObj, SearchTerm})
            ' AssetURLRotation is also the parameter type of insertCampaignActivityAsset and
            ' updateCampaignActivityAsset, so the read and write sides share one shape.
            Return CType(results(0),AssetURLRotation())
        End Function
        
        Public Overloads Sub getCampaignActivityAssetsAsync(ByVal UserCredentialObj As UserCredential, ByVal SearchTerm As String)
            Me.getCampaignActivityAssetsAsync(UserCredentialObj, SearchTerm, Nothing)
        End Sub
        
        Public Overloads Sub getCampaignActivityAssetsAsync(ByVal UserCredentialObj As UserCredential, ByVal SearchTerm As String, ByVal userState As Object)
            If (Me.getCampaignActivityAssetsOperationCompleted Is Nothing) Then
                Me.getCampaignActivityAssetsOperationCompleted = AddressOf Me.OngetCampaignActivityAssetsOperationCompleted
            End If
            Me.InvokeAsync("getCampaignActivityAssets", New Object() {UserCredentialObj, SearchTerm}, Me.getCampaignActivityAssetsOperationCompleted, userState)
        End Sub
        
        Private Sub OngetCampaignActivityAssetsOperationCompleted(ByVal arg As Object)
            If (Not (Me.getCampaignActivityAssetsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getCampaignActivityAssetsCompleted(Me, New getCampaignActivityAssetsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://apisoap.campaigns.example/soap/getSessionData", RequestNamespace:="http://apisoap.campaigns.example/soap", ResponseNamespace:="http://apisoap.campaigns.example/soap", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function getSessionData(ByVal UserCredentialObj As UserCredential, ByVal StartDate As Date, ByVal EndDate As Date, ByVal SearchTerm As String) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("getSessionData", New Object() {UserCredentialObj, StartDate, EndDate, SearchTerm})
            ' Unlike the other reads, this returns a DataSet, which XmlSerializer rebuilds from
            ' the schema and data in the reply. Callers reach its contents by table and column
            ' names rather than typed members.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub getSessionDataAsync(ByVal UserCredentialObj As UserCredential, ByVal StartDate As Date, ByVal EndDate As Date, ByVal SearchTerm As String)
            Me.getSessionDataAsync(UserCredentialObj, StartDate, EndDate, SearchTerm, Nothing)
        End Sub
        
        Public Overloads Sub getSessionDataAsync(ByVal UserCredentialObj As UserCredential, ByVal StartDate As Date, ByVal EndDate As Date, ByVal SearchTerm As String, ByVal userState As Object)
            If (Me.getSessionDataOperationCompleted Is Nothing) Then
                Me.getSessionDataOperationCompleted = AddressOf Me.OngetSessionDataOperationCompleted
            End If
            ' Same argument layout as getLeadsAsync. For this operation, element 0 of the Results
            ' forwarded to the event arguments is the DataSet.
            Me.InvokeAsync("getSessionData", New Object() {UserCredentialObj, StartDate, EndDate, SearchTerm}, Me.getSessionDataOperationCompleted, userState)
        End Sub
        
        Private Sub OngetSessionDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.getSessionDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent getSessionDataCompleted(Me, New getSessionDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://apisoap.campaigns.example/soap/insertAsset", RequestNamespace:="http://apisoap.campaigns.example/soap", ResponseNamespace:="http://apisoap.campaigns.example/soap", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function insertAsset(ByVal UserCredentialObj As UserCredential, ByVal AssetObj As Asset) As ResponseService
            Dim results() As Object = Me.Invoke("insertAsset", New Object() {UserCredentialObj, AssetObj})
            ' Each write operation returns a ResponseService object and passes it to the caller
            ' unexamined. Any outcome it reports must be checked by the caller, because only
            ' transport failures and SOAP faults throw.
            Return CType(results(0),ResponseService)
        End Function
        
        Public Overloads Sub insertAssetAsync(ByVal UserCredentialObj As UserCredential, ByVal AssetObj As Asset)
            Me.insertAssetAsync(UserCredentialObj, AssetObj, Nothing)
        End Sub
        
        Public Overloads Sub insertAssetAsync(ByVal UserCredentialObj As UserCredential, ByVal AssetObj As Asset, ByVal userState As Object)
            If (Me.insertAssetOperationCompleted Is Nothing) Then
                Me.insertAssetOperationCompleted = AddressOf Me.OninsertAssetOperationCompleted
            End If
            Me.InvokeAsync("insertAsset", New Object() {UserCredentialObj, AssetObj}, Me.insertAssetOperationCompleted, userState)
        End Sub
        
        Private Sub OninsertAssetOperationCompleted(ByVal arg As Object)
            If (Not (Me.insertAssetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent insertAssetCompleted(Me, New insertAssetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://apisoap.campaigns.example/soap/insertCampaignActivityAsset", RequestNamespace:="http://apisoap.campaigns.example/soap", ResponseNamespace:="http://apisoap.campaigns.example/soap", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function insertCampaignActivityAsset(ByVal UserCredentialObj As UserCredential, ByVal AssetURLRotationObj As AssetURLRotation) As ResponseService
            ' Insert and update take the same AssetURLRotation argument. Only the operation name
            ' passed to Invoke and the SOAPAction in the attribute differ, so a wrong name string
            ' would quietly call the other operation.
            Dim results() As Object = Me.Invoke("insertCampaignActivityAsset", New Object() {UserCredentialObj, AssetURLRotationObj})
            Return CType(results(0),ResponseService)
        End Function
        
        Public Overloads Sub insertCampaignActivityAssetAsync(ByVal UserCredentialObj As UserCredential, ByVal AssetURLRotationObj As AssetURLRotation)
            Me.insertCampaignActivityAssetAsync(UserCredentialObj, AssetURLRotationObj, Nothing)
        End Sub
        
        Public Overloads Sub insertCampaignActivityAssetAsync(ByVal UserCredentialObj As UserCredential, ByVal AssetURLRotationObj As AssetURLRotation, ByVal userState As Object)
            If (Me.insertCampaignActivityAssetOperationCompleted Is Nothing) Then
                Me.insertCampaignActivityAssetOperationCompleted = AddressOf Me.OninsertCampaignActivityAssetOperationCompleted
            End If
            Me.InvokeAsync("insertCampaignActivityAsset", New Object() {UserCredentialObj, AssetURLRotationObj}, Me.insertCampaignActivityAssetOperationCompleted, userState)
        End Sub
        
        Private Sub OninsertCampaignActivityAssetOperationCompleted(ByVal arg As Object)
            If (Not (Me.insertCampaignActivityAssetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent insertCampaignActivityAssetCompleted(Me, New insertCampaignActivityAssetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://apisoap.campaigns.example/soap/updateAsset", RequestNamespace:="http://apisoap.campaigns.example/soap", ResponseNamespace:="http://apisoap.campaigns.example/soap", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function updateAsset(ByVal UserCredentialObj As UserCredential, ByVal AssetObj As Asset) As ResponseService
            Dim results() As Object = Me.Invoke("updateAsset", New Object() {UserCredentialObj, AssetObj})
            Return CType(results(0),ResponseService)
        End Function
        
        Public Overloads Sub updateAssetAsync(ByVal UserCredentialObj As UserCredential, ByVal AssetObj As Asset)
            Me.updateAssetAsync(UserCredentialObj, AssetObj, Nothing)
        End Sub
        
        ''' <summary>
        ''' If this is called again before an earlier call completes, both calls share the cached
        ''' callback. The userState passed here is then the only value that tells their completions
        ''' apart.
        ''' </summary>
        Public Overloads Sub updateAssetAsync(ByVal UserCredentialObj As UserCredential, ByVal AssetObj As Asset, ByVal userState As Object)
            If (Me.updateAssetOperationCompleted Is Nothing) Then
                Me.updateAssetOperationCompleted = AddressOf Me.OnupdateAssetOperationCompleted
            End If
            Me.InvokeAsync("updateAsset", New Object() {UserCredentialObj, AssetObj}, Me.updateAssetOperationCompleted, userState)
        End Sub
        
        Private Sub OnupdateAssetOperationCompleted(ByVal arg As Object)
            If (Not (Me.updateAssetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent updateAssetCompleted(Me, New updateAssetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://apisoap.campaigns.example/soap/updateCampaign", RequestNamespace:="http://apisoap.campaigns.example/soap", ResponseNamespace:="http://apisoap.campaigns.example/soap", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function updateCampaign(ByVal UserCredentialObj As UserCredential, ByVal CampaignObj As Campaign) As ResponseService
            ' Sends the whole Campaign object as one serialized element.
            Dim results() As Object = Me.Invoke("updateCampaign", New Object() {UserCredentialObj, CampaignObj})
            Return CType(results(0),ResponseService)
        End Function
        
        Public Overloads Sub updateCampaignAsync(ByVal UserCredentialObj As UserCredential, ByVal CampaignObj As Campaign)
            Me.updateCampaignAsync(UserCredentialObj, CampaignObj, Nothing)
        End Sub
        
        Public Overloads Sub updateCampaignAsync(ByVal UserCredentialObj As UserCredential, ByVal CampaignObj As Campaign, ByVal userState As Object)
            If (Me.updateCampaignOperationCompleted Is Nothing) Then
                Me.updateCampaignOperationCompleted = AddressOf Me.OnupdateCampaignOperationCompleted
            End If
            Me.InvokeAsync("updateCampaign", New Object() {UserCredentialObj, CampaignObj}, Me.updateCampaignOperationCompleted, userState)
        End Sub
        
        Private Sub OnupdateCampaignOperationCompleted(ByVal arg As Object)
            If (Not (Me.updateCampaignCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent updateCampaignCompleted(Me, New updateCampaignCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://apisoap.campaigns.example/soap/updateCampaignActivityAsset", RequestNamespace:="http://apisoap.campaigns.example/soap", ResponseNamespace:="http://apisoap.campaigns.example/soap", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function updateCampaignActivityAsset(ByVal UserCredentialObj As UserCredential, ByVal AssetURLRotationObj As AssetURLRotation) As ResponseService
            Dim results() As Object = Me.Invoke("updateCampaignActivityAsset", New Object() {UserCredentialObj, AssetURLRotationObj})
            Return CType(results(0),ResponseService)
        End Function
        
        Public Overloads Sub updateCampaignActivityAssetAsync(ByVal UserCredentialObj As UserCredential, ByVal AssetURLRotationObj As AssetURLRotation)
            Me.updateCampaignActivityAssetAsync(UserCredentialObj, AssetURLRotationObj, Nothing)
        End Sub
        
        Public Overloads Sub updateCampaignActivityAssetAsync(ByVal UserCredentialObj As UserCredential, ByVal AssetURLRotationObj As AssetURLRotation, ByVal userState As Object)
            If (Me.updateCampaignActivityAssetOperationCompleted Is Nothing) Then
                Me.updateCampaignActivityAssetOperationCompleted = AddressOf Me.OnupdateCampaignActivityAssetOperationCompleted
            End If
            Me.InvokeAsync("updateCampaignActivityAsset", New Object() {UserCredentialObj, AssetURLRotationObj}, Me.updateCampaignActivityAssetOperationCompleted, userState)
        End Sub
        
        Private Sub OnupdateCampaignActivityAssetOperationCompleted(ByVal arg As Object)
            If (Not (Me.updateCampaignActivityAssetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent updateCampaignActivityAssetCompleted(Me, New updateCampaignActivityAssetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://apisoap.campaigns.example/soap/insertCampaign", RequestNamespace:="http://apisoap.campaigns.example/soap", ResponseNamespace:="http://apisoap.campaigns.example/soap", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function insertCampaign(ByVal UserCredentialObj As UserCredential, ByVal CampaignObj As Campaign) As ResponseService
            ' Follows the same write pattern as updateCampaign, returning a ResponseService taken
            ' from element 0 of the reply.
            Dim results() As Object = Me.Invoke("insertCampaign", New Object() {UserCredentialObj, CampaignObj})
            Return CType(results(0),ResponseService)
        End Function
        
        Public Overloads Sub insertCampaignAsync(ByVal UserCredentialObj As UserCredential, ByVal CampaignObj As Campaign)
            Me.insertCampaignAsync(UserCredentialObj, CampaignObj, Nothing)
        End Sub
        
        Public Overloads Sub insertCampaignAsync(ByVal UserCredentialObj As UserCredential, ByVal CampaignObj As Campaign, ByVal userState As Object)
            If (Me.insertCampaignOperationCompleted Is Nothing) Then
                Me.insertCampaignOperationCompleted = AddressOf Me.OninsertCampaignOperationCompleted
            End If
            Me.InvokeAsync("insertCampaign", New Object() {UserCredentialObj, CampaignObj}, Me.insertCampaignOperationCompleted, userState)
        End Sub
        
        Private Sub OninsertCampaignOperationCompleted(ByVal arg As Object)
            If (Not (Me.insertCampaignCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent insertCampaignCompleted(Me, New insertCampaignCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The only operation that takes no UserCredential. The user name and password are sent as
        ''' two string elements, and the answer comes back as a String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://apisoap.campaigns.example/soap/loginValidation", RequestNamespace:="http://apisoap.campaigns.example/soap", ResponseNamespace:="http://apisoap.campaigns.example/soap", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function loginValidation(ByVal UserName As String, ByVal Password As String) As String
            Dim results() As Object = Me.Invoke("loginValidation", New Object() {UserName, Password})
            ' If the reply element is missing, this yields Nothing rather than an empty string, so
            ' callers comparing the result should allow for that.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub loginValidationAsync(ByVal UserName As String, ByVal Password As String)
            Me.loginValidationAsync(UserName, Password, Nothing)
        End Sub
        
        Public Overloads Sub loginValidationAsync(ByVal UserName As String, ByVal Password As String, ByVal userState As Object)
            If (Me.loginValidationOperationCompleted Is Nothing) Then
                Me.loginValidationOperationCompleted = AddressOf Me.OnloginValidationOperationCompleted
            End If
            ' As with the other operations, the call returns before the answer is known; the
            ' result reaches callers only through loginValidationCompleted.
            Me.InvokeAsync("loginValidation", New Object() {UserName, Password}, Me.loginValidationOperationCompleted, userState)
        End Sub
        
        Private Sub OnloginValidationOperationCompleted(ByVal arg As Object)
            ' Same forwarding as the other handlers. Here the String reply sits at element 0 of
            ' Results.
            If (Not (Me.loginValidationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent loginValidationCompleted(Me, New loginValidationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Forwards to the base class, which cancels the pending async call registered under this
        ''' userState. That call's Completed event is still raised, with the Cancelled flag set,
        ''' since the handlers pass the flag through.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Treats an address as a local development server when its host is localhost, in any
        ''' letter case, and its port is 1024 or above. Nothing or String.Empty returns False before
        ''' any parsing.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' A relative or malformed string makes the Uri constructor throw UriFormatException,
            ' which propagates to the constructor or the Url setter that called this.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Example: host localhost on port 8080 returns True. The same host with no port gives
            ' 80 for http and returns False, and so does a numeric loopback address on any port,
            ' because only the host name text is compared.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
End Namespace
