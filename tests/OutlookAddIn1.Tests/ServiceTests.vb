Imports System.Net
Imports System.Web.Services.Protocols

''' <summary>Each operation the add-in calls, through WebServiceOperations and its proxy, against the stand-in.</summary>
Public Class ServiceTests

    ''' <summary>
    ''' Credential first reads Service.Server, so the server has started before any call below.
    ''' </summary>
    Private Shared ReadOnly Demo As UserCredential = Credential("demo@example.com", "demo123")

    <Fact>
    Public Sub EmailValidationTellsValidInvalidAndDisabled()
        ' Every password here is empty, yet a known address comes back Valid, so only the address
        ' is checked.
        Assert.Equal("Valid", WebServiceOperations.loginValidationEmail(Credential("demo@example.com", "")).validationType)
        Assert.Equal("Invalid", WebServiceOperations.loginValidationEmail(Credential("nobody@example.com", "")).validationType)
        Dim disabled = WebServiceOperations.loginValidationEmail(Credential("closed@example.com", ""))
        Assert.Equal("Disabled", disabled.validationType)
        ' For a disabled account, RequestMessage carries the reason along with the type.
        Assert.Contains("disabled", disabled.RequestMessage)
    End Sub

    <Fact>
    Public Sub LoginTokenCreatesThenChecksTheAccount()
        ' A fresh GUID in "N" form makes the address unique on each run, so getLoginToken meets an
        ' unknown account and creates it.
        Dim email As String = "new" & Guid.NewGuid().ToString("N") & "@example.com"
        Dim created = WebServiceOperations.getLoginToken(email, "first-pass")
        Assert.Equal("Success", created.message)
        Assert.False(String.IsNullOrEmpty(created.access_token))
        ' 3600 seconds, one hour.
        Assert.Equal(3600, created.expires_in)
        Assert.Equal("Valid", WebServiceOperations.loginValidationEmail(Credential(email, "")).validationType)

        ' After creation the first password is bound to the account: another password gets no
        ' token, while the first still succeeds.
        Dim wrong = WebServiceOperations.getLoginToken(email, "other-pass")
        Assert.NotEqual("Success", wrong.message)
        Assert.Null(wrong.access_token)
        Assert.Equal("Success", WebServiceOperations.getLoginToken(email, "first-pass").message)
    End Sub

    <Fact>
    Public Sub WrongPasswordIsRefused()
        Dim wrong = Credential("demo@example.com", "nope")
        ' flag starts True so that Assert.False proves insertLead cleared it on refusal.
        Dim flag As Boolean = True
        Assert.Equal("Invalid user name or password.", WebServiceOperations.insertLead(wrong, New Lead With {.LastName = "Lee", .Email = "a@b.com"}, flag))
        Assert.False(flag)
        Dim message As String = Nothing, title As String = Nothing, listSelect As String = Nothing
        ' getMAP reports the refusal through its ByRef message and returns an empty list instead
        ' of throwing.
        Assert.Empty(WebServiceOperations.getMAP(wrong, message, title, listSelect))
        Assert.Equal("Invalid user name or password.", message)
        ' getEmailTemplates lets the server's SOAP fault through, with the refusal text inside its
        ' message.
        Dim fault = Assert.ThrowsAny(Of SoapException)(Sub() WebServiceOperations.getEmailTemplates(wrong))
        Assert.Contains("Invalid user name or password.", fault.Message)
        ' A disabled account with a wrong password gets the same refusal text.
        Assert.Equal("Invalid user name or password.", WebServiceOperations.getLoginToken("closed@example.com", "wrong").message)
    End Sub

    <Fact>
    Public Sub InsertsAreStoredAndDescribed()
        Dim flag As Boolean
        Assert.Contains("Lead Ann Lee <ann@example.com> created", WebServiceOperations.insertLead(Demo, New Lead With {.FirstName = "Ann", .LastName = "Lee", .Email = "ann@example.com"}, flag))
        Assert.True(flag)
        ' insertCRMActivity takes the user and password as plain strings, not a UserCredential.
        Assert.Contains("Call activity ""Hello"" logged for ann@example.com", WebServiceOperations.insertCRMActivity("demo@example.com", "demo123", "ann@example.com", "Hello", "notes", "E1", WebServiceOperations.TaskType.Call))
        Assert.Contains("added to the marketing list Newsletter", WebServiceOperations.insertMap("demo@example.com", "demo123", "ML-1", "Newsletter", "ann@example.com"))
        ' An unknown list id gives a message instead of a description.
        Assert.Equal("Unknown marketing list.", WebServiceOperations.insertMap("demo@example.com", "demo123", "ML-9", "None", "ann@example.com"))
        ' Zone id "2" is the one getTimeZones lists as (UTC-05:00) Eastern Time; the reply shows
        ' the date as 2027-01-04 13:00 followed by that name.
        Dim reminder As New RemindersRest With {.EmailAddress = "ann@example.com", .RegionsTimeZonesId = "2", .ReminderDate = New Date(2027, 1, 4, 13, 0, 0)}
        Assert.Contains("Reminder for ann@example.com set on 2027-01-04 13:00 (UTC-05:00) Eastern Time", WebServiceOperations.insertReminder(Demo, reminder))
        Assert.Contains("pushed to CRM", WebServiceOperations.insertEmailWithBody(Demo, New Email With {.ExternalEmailId = "E1", .EmailAddress = "ann@example.com", .SubjectLine = "Hi"}, "body", flag))
        Assert.True(flag)
    End Sub

    <Fact>
    Public Sub ListsComeFromTheSeedData()
        ' message starts as "x", so the equality with "" proves getMAP overwrote it.
        Dim message As String = "x", title As String = Nothing, listSelect As String = Nothing
        Dim lists = WebServiceOperations.getMAP(Demo, message, title, listSelect)
        Assert.Equal("", message)
        Assert.Equal("Demo CRM Marketing", title)
        Assert.Equal("Marketing List :", listSelect)
        ' lists(1) is the second entry, so the seed order is kept.
        Assert.Equal(New KeyValuePair(Of String, String)("ML-2", "Product Launch"), lists(1))

        Dim templates = WebServiceOperations.getEmailTemplates(Demo)
        Assert.Equal(New KeyValuePair(Of String, String)("T-1", "Follow-up"), templates(0))
        Dim merged = WebServiceOperations.getEmailTemplatesMerge(Demo, New Email With {.EmailTemplateId = "T-1", .EmailAddress = "ann@example.com"})
        ' The merged body opens with a greeting filled from EmailAddress.
        Assert.StartsWith("<p>Hello ann@example.com,</p>", merged)

        ' Quick campaigns of other tests join the library after the seed assets.
        Dim pdfs = WebServiceOperations.getSalesCampaigns(Demo, WebServiceOperations.AssetType.PDF).Select(Function(p) p.Key).ToList()
        ' Only the first two are checked because quick campaigns from other tests may follow,
        ' depending on test order.
        Assert.Equal({"A-1", "A-2"}, pdfs.Take(2))
        ' The YouTube asset V-1 is absent from the PDF list, so the asset type filters the
        ' library.
        Assert.DoesNotContain("V-1", pdfs)
        Assert.Equal("V-1", WebServiceOperations.getSalesCampaigns(Demo, WebServiceOperations.AssetType.YouTube)(0).Key)

        Dim selected As New KeyValuePair(Of String, String)
        ' selected is filled ByRef with the zone chosen for the account, out of the four returned.
        Dim zones = WebServiceOperations.getTimeZones(Demo, selected)
        Assert.Equal(4, zones.Count)
        Assert.Equal(New KeyValuePair(Of String, String)("2", "(UTC-05:00) Eastern Time"), selected)
    End Sub

    <Fact>
    Public Sub TrackingAddressesAreServed()
        Dim flag As Boolean
        ' For an Open transaction insertEmail returns a tracking address, which serves a GIF.
        Dim open As String = WebServiceOperations.insertEmail(Demo, New Email With {.TransactionType = "Open", .EmailAddress = "ann@example.com"}, flag)
        Assert.True(flag)
        Using response = Fetch(open)
            Assert.Equal("image/gif", response.ContentType)
        End Using
        Dim click As String = WebServiceOperations.insertEmail(Demo, New Email With {.TransactionType = "Click", .RedirectURL = "http://example.com/offer", .EmailAddress = "ann@example.com"}, flag)
        ' Fetch does not follow redirects, so the Location header of the click address can be
        ' compared with RedirectURL.
        Using response = Fetch(click)
            Assert.Equal("http://example.com/offer", response.Headers("Location"))
        End Using
        ' The message comes back where the address would, so callers must check flag to tell them
        ' apart.
        Assert.Equal("A click needs a RedirectURL.", WebServiceOperations.insertEmail(Demo, New Email With {.TransactionType = "Click"}, flag))
        Assert.False(flag)
    End Sub

    <Fact>
    Public Sub CampaignsGiveTrackedLinks()
        ' A temp file with a PDF header; the link must serve these exact bytes.
        Dim pdf As String = Path.GetTempFileName()
        File.WriteAllBytes(pdf, Text.Encoding.ASCII.GetBytes("%PDF-1.4 test"))
        Dim flag As Boolean
        Dim link As String = WebServiceOperations.getQuickSalesCampaignforPDFFile(Demo, New QuickCampaign With {.AssetType = "PDF", .AssetName = "Deck", .AllowDownload = "True"}, pdf, flag)
        Assert.True(flag)
        Using response = Fetch(link)
            Assert.Equal("%PDF-1.4 test", New StreamReader(response.GetResponseStream()).ReadToEnd())
            ' AllowDownload "True" makes the server send the file as an attachment.
            Assert.Equal("attachment", response.Headers("Content-Disposition"))
        End Using

        link = WebServiceOperations.getQuickSalesCampaignforYouTube(Demo, New QuickCampaign With {.AssetType = "YouTube", .WebLink = "https://www.youtube.com/watch?v=x1"}, flag)
        Assert.True(flag)
        Using response = Fetch(link)
            Assert.Equal("https://www.youtube.com/watch?v=x1", response.Headers("Location"))
        End Using
        ' Without a WebLink the call returns a message and clears flag.
        Assert.Equal("No video link was given.", WebServiceOperations.getQuickSalesCampaignforYouTube(Demo, New QuickCampaign With {.AssetType = "YouTube"}, flag))
        Assert.False(flag)

        ' A library campaign is looked up by AssetUrlId; the seeded V-1 redirects to its video.
        link = WebServiceOperations.getCampaignFromLibrary(Demo, New QuickCampaign With {.AssetType = "YouTube", .AssetUrlId = "V-1"}, flag)
        Assert.True(flag)
        Using response = Fetch(link)
            Assert.Equal("https://www.youtube.com/watch?v=product-tour", response.Headers("Location"))
        End Using
        ' An unknown AssetUrlId gives a message instead of a link.
        Assert.Equal("Asset not found in the library.", WebServiceOperations.getCampaignFromLibrary(Demo, New QuickCampaign With {.AssetUrlId = "nope"}, flag))
    End Sub

End Class
