' Stand-in for the sales platform's SOAP service: a small SOAP 1.1 server (document/literal,
' wrapped) on HttpListener that does the work of each operation the add-in calls, keeps what it
' is given in memory, serves the tracking addresses it hands out and logs every call.
Imports System.IO
Imports System.Net
Imports System.Xml.Serialization

Public Class SalesServer
    Public Const Ns As String = "http://apisoap.fennolio.com/soap"
    Private Shared ReadOnly SoapNs As XNamespace = "http://schemas.xmlsoap.org/soap/envelope/"
    Private Shared ReadOnly Serializers As New Dictionary(Of String, XmlSerializer)

    Private Class Account
        Public Password As String
        Public Disabled As Boolean
        Public Message As String
    End Class

    ''' <summary>A tracked address: an email's open or click, or a campaign asset.</summary>
    Private Class TrackedItem
        Public Kind As String
        Public Email As Email
        Public Asset As XElement
        Public AllowDownload As Boolean
        Public Hits As Integer
    End Class

    Private ReadOnly listener As New HttpListener()
    Private ReadOnly data As XElement
    Private ReadOnly logPath As String
    Private ReadOnly accounts As New Dictionary(Of String, Account)(StringComparer.OrdinalIgnoreCase)
    Private ReadOnly tracked As New List(Of TrackedItem)
    Private ReadOnly pdfs As New Dictionary(Of String, Byte())
    ''' <summary>Everything stored by the insert operations, one line each.</summary>
    Public ReadOnly Property Stored As New List(Of String)

    Public Sub New(ByVal folder As String)
        data = XElement.Load(Path.Combine(folder, "SalesData.xml"))
        logPath = Path.Combine(folder, "SalesService.log")
        For Each a As XElement In data.Elements("Account")
            accounts(a.@Email) = New Account With {.Password = a.@Password, .Disabled = a.@Disabled = "true", .Message = a.@Message}
        Next
    End Sub

    Public Sub Start(ByVal prefix As String)
        listener.Prefixes.Add(prefix)
        listener.Start()
        Dim worker As New Threading.Thread(AddressOf Serve) With {.IsBackground = True}
        worker.Start()
    End Sub

    Private Sub Serve()
        While listener.IsListening
            Dim context As HttpListenerContext
            Try
                context = listener.GetContext()
            Catch ex As HttpListenerException
                Return
            End Try
            Try
                If context.Request.HttpMethod = "POST" Then Answer(context) Else ServeTracked(context)
            Catch ex As Exception
                Log("error " & ex.Message)
                context.Response.StatusCode = 500
            End Try
            context.Response.Close()
        End While
    End Sub

    Private Sub Log(ByVal line As String)
        SyncLock logPath
            File.AppendAllText(logPath, Date.Now.ToString("s") & " " & line & Environment.NewLine)
        End SyncLock
    End Sub

#Region "SOAP"

    Private Shared Function Serializer(ByVal type As Type, ByVal root As String) As XmlSerializer
        SyncLock Serializers
            Dim key As String = type.FullName & "|" & root
            If Not Serializers.ContainsKey(key) Then Serializers(key) = New XmlSerializer(type, New XmlRootAttribute(root) With {.Namespace = Ns})
            Return Serializers(key)
        End SyncLock
    End Function

    Private Shared Function Arg(Of T)(ByVal operation As XElement, ByVal name As String) As T
        Dim element As XElement = operation.Element(XName.Get(name, Ns))
        If element Is Nothing Then Return Nothing
        Return CType(Serializer(GetType(T), name).Deserialize(element.CreateReader()), T)
    End Function

    Private Sub Answer(ByVal context As HttpListenerContext)
        Dim request As XDocument = XDocument.Load(context.Request.InputStream)
        Dim operation As XElement = request.Root.Element(SoapNs + "Body").Elements().First()
        Dim name As String = operation.Name.LocalName
        Dim credential As UserCredential = Arg(Of UserCredential)(operation, "UserCredentialObj")
        Dim user As String = If(credential?.UserName, String.Empty)
        Dim result As Object
        Try
            result = Invoke(name, operation, credential)
        Catch ex As ApplicationException
            Log(name & " " & user & " fault: " & ex.Message)
            Reply(context, 500, New XElement(SoapNs + "Fault", New XElement("faultcode", "soap:Client"), New XElement("faultstring", ex.Message)))
            Return
        End Try
        Log(name & " " & user & " -> " & Describe(result))
        Dim response As New XElement(XName.Get(name & "Response", Ns))
        If result IsNot Nothing Then
            Dim document As New XDocument()
            Using writer = document.CreateWriter()
                Serializer(result.GetType(), name & "Result").Serialize(writer, result)
            End Using
            response.Add(document.Root)
        End If
        Reply(context, 200, response)
    End Sub

    Private Shared Sub Reply(ByVal context As HttpListenerContext, ByVal status As Integer, ByVal content As XElement)
        Dim envelope As New XDocument(New XElement(SoapNs + "Envelope", New XAttribute(XNamespace.Xmlns + "soap", SoapNs), New XElement(SoapNs + "Body", content)))
        Dim bytes As Byte() = Text.Encoding.UTF8.GetBytes(envelope.ToString(SaveOptions.DisableFormatting))
        context.Response.StatusCode = status
        context.Response.ContentType = "text/xml; charset=utf-8"
        context.Response.OutputStream.Write(bytes, 0, bytes.Length)
    End Sub

    Private Shared Function Describe(ByVal result As Object) As String
        If TypeOf result Is ResponseService Then Return CType(result, ResponseService).validRequest & " " & CType(result, ResponseService).RequestMessage
        If TypeOf result Is RestTokenResponse Then Return CType(result, RestTokenResponse).message
        If TypeOf result Is userValidation Then Return CType(result, userValidation).validationType
        If TypeOf result Is Array Then Return CType(result, Array).Length & " items"
        Return If(result Is Nothing, "nothing", result.GetType().Name)
    End Function

#End Region

#Region "Operations"

    ''' <summary>Nothing when the credential fits an open account, else the refusal.</summary>
    Private Function Refusal(ByVal credential As UserCredential) As String
        Dim account As Account = Nothing
        If credential Is Nothing OrElse Not accounts.TryGetValue(If(credential.UserName, String.Empty), account) OrElse account.Password <> credential.Password Then
            Return "Invalid user name or password."
        End If
        Return If(account.Disabled, account.Message, Nothing)
    End Function

    Private Shared Function Response(ByVal valid As Boolean, ByVal message As String) As ResponseService
        Return New ResponseService With {.validRequest = valid, .RequestMessage = message}
    End Function

    Private Function Invoke(ByVal name As String, ByVal operation As XElement, ByVal credential As UserCredential) As Object
        Select Case name
            Case "loginValidationEmail"
                Return ValidateEmail(credential.UserName)
            Case "loginToken"
                Return Login(credential)
        End Select
        Dim refused As String = Refusal(credential)
        Select Case name
            Case "getMAP"
                Return GetMarketingLists(refused)
        End Select
        If refused IsNot Nothing Then
            If name.StartsWith("get") AndAlso name <> "getCampaignFromLibrary" Then Throw New ApplicationException(refused)
            Return Response(False, refused)
        End If
        Select Case name
            Case "insertLead"
                Dim lead As Lead = Arg(Of Lead)(operation, "LeadObj")
                Return Store("Lead " & Trim(lead.FirstName & " " & lead.LastName) & " <" & lead.Email & "> created for " & credential.UserName & ".")
            Case "insertCRMActivity"
                Dim task As GenericTask = Arg(Of GenericTask)(operation, "GenericTaskObj")
                Stored.Add(task.TaskType & " notes for " & task.Email & ": " & task.Description)
                Return Store(task.TaskType & " activity """ & task.Subject & """ logged for " & task.Email & " by " & credential.UserName & ".")
            Case "insertMAPList"
                Dim entry As MarketingAutomationAddList = Arg(Of MarketingAutomationAddList)(operation, "MarketingAutomationAddListObj")
                If Not data.Element("MarketingAutomation").Elements("List").Any(Function(l) l.@Id = entry.ListID) Then Return Response(False, "Unknown marketing list.")
                Return Store(entry.EmailAddress & " added to the marketing list " & entry.ListName & " by " & credential.UserName & ".")
            Case "insertReminder"
                Dim reminder As RemindersRest = Arg(Of RemindersRest)(operation, "RemindersRestObj")
                Dim zone As XElement = data.Elements("TimeZone").FirstOrDefault(Function(z) z.@Id = reminder.RegionsTimeZonesId)
                If zone Is Nothing Then Return Response(False, "Unknown time zone.")
                Return Store("Reminder for " & reminder.EmailAddress & " set on " & reminder.ReminderDate.ToString("yyyy-MM-dd HH:mm") & " " & zone.@Name & " for " & credential.UserName & ".")
            Case "getEmailTemplates"
                Return data.Elements("Template").Select(Function(t) New EmailTemplate With {.EmailTemplateId = t.@Id, .TemplateName = t.@Name, .TemplateBody = t.Value}).ToArray()
            Case "getEmailTemplatesMerge"
                Dim email As Email = Arg(Of Email)(operation, "EmailObj")
                Dim template As XElement = data.Elements("Template").FirstOrDefault(Function(t) t.@Id = email.EmailTemplateId)
                If template Is Nothing Then Throw New ApplicationException("Unknown email template.")
                Return New EmailTemplateMergeResult With {.EmailTemplateId = template.@Id, .EmailAddress = email.EmailAddress, .TemplateBody = template.Value.Replace("{EmailAddress}", email.EmailAddress)}
            Case "getTimeZones"
                Return data.Elements("TimeZone").Select(Function(z) New RegionsTimeZones With {.RegionsTimeZonesId = CInt(z.@Id), .DisplayName = z.@Name, .RealOffset = CDec(z.@Offset), ._userDefault = If(z.@Default = "true", "true", "false")}).ToArray()
            Case "getSalesCampaigns"
                Dim assetType As String = operation.Element(XName.Get("AssetType", Ns)).Value
                Return data.Elements("Asset").Where(Function(a) a.@Type = assetType).Select(Function(a) New SalesCampaign With {.AssetURLId = a.@Id, .DisplayName = a.@Name, .AssetType = a.@Type}).ToArray()
            Case "quickSalesCampaign"
                Dim campaign As QuickCampaign = Arg(Of QuickCampaign)(operation, "QuickCampaignObj")
                Dim asset As New XElement("Asset", New XAttribute("Id", "Q-" & (data.Elements("Asset").Count() + 1)), New XAttribute("Type", campaign.AssetType), New XAttribute("Name", If(campaign.AssetName, String.Empty)))
                If campaign.AssetType = "PDF" Then
                    Dim file As XElement = operation.Element(XName.Get("FileBytes", Ns))
                    If file Is Nothing OrElse file.Value = String.Empty Then Return Response(False, "No PDF file was uploaded.")
                    pdfs(asset.@Id) = Convert.FromBase64String(file.Value)
                ElseIf String.IsNullOrEmpty(campaign.WebLink) Then
                    Return Response(False, "No video link was given.")
                Else
                    asset.SetAttributeValue("Url", campaign.WebLink)
                End If
                data.Add(asset)
                Return CampaignLink(campaign, asset)
            Case "getCampaignFromLibrary"
                Dim campaign As QuickCampaign = Arg(Of QuickCampaign)(operation, "QuickCampaignObj")
                Dim asset As XElement = data.Elements("Asset").FirstOrDefault(Function(a) a.@Id = campaign.AssetUrlId)
                If asset Is Nothing Then Return Response(False, "Asset not found in the library.")
                Return CampaignLink(campaign, asset)
            Case "insertEmail"
                Dim email As Email = Arg(Of Email)(operation, "EmailObj")
                If email.TransactionType = "Click" AndAlso String.IsNullOrEmpty(email.RedirectURL) Then Return Response(False, "A click needs a RedirectURL.")
                If String.IsNullOrEmpty(email.EmailAddress) Then Return Response(False, "Tracking needs the recipient's address.")
                tracked.Add(New TrackedItem With {.Kind = email.TransactionType, .Email = email})
                Dim result As ResponseService = Response(True, email.TransactionType & " tracking added for " & email.EmailAddress & ".")
                result.URL = TrackUrl(tracked.Count)
                Return result
            Case "insertEmailWithBody"
                Dim email As Email = Arg(Of Email)(operation, "EmailObj")
                Stored.Add("Body of """ & email.SubjectLine & """: " & operation.Element(XName.Get("BodyText", Ns))?.Value)
                Return Store("Email """ & email.SubjectLine & """ to " & email.EmailAddress & " pushed to CRM with its body for " & credential.UserName & ".")
        End Select
        Throw New ApplicationException("Unknown operation " & name & ".")
    End Function

    Private Function ValidateEmail(ByVal email As String) As userValidation
        Dim account As Account = Nothing
        If Not accounts.TryGetValue(If(email, String.Empty), account) Then Return New userValidation With {.validationType = "Invalid", .RequestMessage = "No account exists for " & email & "."}
        If account.Disabled Then Return New userValidation With {.validationType = "Disabled", .RequestMessage = account.Message}
        Return New userValidation With {.validationType = "Valid", .RequestMessage = String.Empty}
    End Function

    ''' <summary>Creates the account when the email has none, then checks the password.</summary>
    Private Function Login(ByVal credential As UserCredential) As RestTokenResponse
        If String.IsNullOrEmpty(credential.Password) Then Return New RestTokenResponse With {.message = "Password is required."}
        If Not accounts.ContainsKey(credential.UserName) Then
            accounts(credential.UserName) = New Account With {.Password = credential.Password}
            Stored.Add("Account created for " & credential.UserName & ".")
        End If
        Dim refused As String = Refusal(credential)
        If refused IsNot Nothing Then Return New RestTokenResponse With {.message = refused}
        Return New RestTokenResponse With {.message = "Success", .access_token = Guid.NewGuid().ToString("N"), .expires_in = 3600}
    End Function

    Private Function GetMarketingLists(ByVal refused As String) As MarketingAutomation
        If refused IsNot Nothing Then Return New MarketingAutomation With {.Message = refused, .ConnectorName = String.Empty, .ListSelect = String.Empty}
        Dim map As XElement = data.Element("MarketingAutomation")
        Dim lists = map.Elements("List").Select(Function(l) New MarketingAutomationList With {.ListId = l.@Id, .ListName = l.@Name}).ToArray()
        Return New MarketingAutomation With {.ConnectorName = map.@ConnectorName, .ListSelect = map.@ListSelect, .Message = String.Empty, .listCount = lists.Length, .maList = lists}
    End Function

    Private Function Store(ByVal line As String) As ResponseService
        Stored.Add(line)
        Return Response(True, line)
    End Function

    Private Function CampaignLink(ByVal campaign As QuickCampaign, ByVal asset As XElement) As ResponseService
        tracked.Add(New TrackedItem With {.Kind = "Asset", .Asset = asset, .AllowDownload = campaign.AllowDownload = "True"})
        Stored.Add(asset.@Type & " campaign """ & asset.@Name & """ for " & campaign.EmailAddress & ".")
        Return Response(True, TrackUrl(tracked.Count))
    End Function

    Private Function TrackUrl(ByVal id As Integer) As String
        Return listener.Prefixes.First().TrimEnd("/"c) & "/track/" & id
    End Function

#End Region

    ''' <summary>Serves a tracked address: counts the hit, then an image, a redirect or the PDF.</summary>
    Private Sub ServeTracked(ByVal context As HttpListenerContext)
        Dim id As Integer
        Dim parts As String() = context.Request.Url.AbsolutePath.Trim("/"c).Split("/"c)
        If parts.Length <> 2 OrElse parts(0) <> "track" OrElse Not Integer.TryParse(parts(1), id) OrElse id < 1 OrElse id > tracked.Count Then
            context.Response.StatusCode = 404
            Return
        End If
        Dim item As TrackedItem = tracked(id - 1)
        item.Hits += 1
        Log("hit " & id & " " & item.Kind & " " & item.Hits)
        Select Case item.Kind
            Case "Open"
                ' A transparent 1x1 GIF.
                Dim gif As Byte() = Convert.FromBase64String("R0lGODlhAQABAIAAAAAAAP///yH5BAEAAAAALAAAAAABAAEAAAIBRAA7")
                context.Response.ContentType = "image/gif"
                context.Response.OutputStream.Write(gif, 0, gif.Length)
            Case "Click"
                context.Response.Redirect(item.Email.RedirectURL)
            Case Else
                If pdfs.ContainsKey(item.Asset.@Id) Then
                    context.Response.ContentType = "application/pdf"
                    context.Response.AddHeader("Content-Disposition", If(item.AllowDownload, "attachment", "inline"))
                    context.Response.OutputStream.Write(pdfs(item.Asset.@Id), 0, pdfs(item.Asset.@Id).Length)
                Else
                    context.Response.Redirect(item.Asset.@Url)
                End If
        End Select
    End Sub

End Class
