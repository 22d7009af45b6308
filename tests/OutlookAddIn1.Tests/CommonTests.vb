<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>The rules the jobs rest on: stored credentials and settings, and the input checks.</summary>
Public Class CommonTests

    Private Shared Function NewRegistration(user As String, password As String) As OutlookAddIn1.UserRegistration
        Dim ed As New OutlookAddIn1.EncryptionDecryption
        Return New OutlookAddIn1.UserRegistration With {.UserID = ed.EncryptData(user), .Password = ed.EncryptData(password), .Token = ed.EncryptData("tok"), .Expiry = Date.Now.AddHours(1)}
    End Function

    <Fact>
    Public Sub CredentialsRoundTripEncrypted()
        ' Starting with no saved file makes the first read take the empty path, where
        ' GetCredentialDetails returns False.
        File.Delete(OutlookAddIn1.Common.GetFilePath())
        Dim user As String = Nothing, password As String = Nothing
        Assert.False(OutlookAddIn1.Common.GetCredentialDetails(user, password))
        ' The ByRef user comes back as an empty string, not the Nothing it went in as.
        Assert.Equal(String.Empty, user)

        OutlookAddIn1.Common.SaveCredentialDetails(NewRegistration("ann@example.com", "s3cret"))

        Assert.True(OutlookAddIn1.Common.CheckCredentialDetails())
        ' Reading the raw file text shows the password is written only in encrypted form; the read
        ' below then decrypts it back to the typed values.
        Assert.DoesNotContain("s3cret", File.ReadAllText(OutlookAddIn1.Common.GetFilePath()))
        Assert.True(OutlookAddIn1.Common.GetCredentialDetails(user, password))
        Assert.Equal("ann@example.com", user)
        Assert.Equal("s3cret", password)

        ' A damaged file fails to read and is left free for the next save.
        File.WriteAllText(OutlookAddIn1.Common.GetFilePath(), "not xml")
        ' Any exception type passes; the test pins only that a file that is not XML is not read as
        ' if it held no credentials.
        Assert.ThrowsAny(Of Exception)(Function() OutlookAddIn1.Common.GetCredentialDetails(user, password))
        ' Saving another user over the damaged file and reading that user back shows the save
        ' replaces the file instead of failing on its old content.
        OutlookAddIn1.Common.SaveCredentialDetails(NewRegistration("bob@example.org", "s3cret"))
        Assert.True(OutlookAddIn1.Common.GetCredentialDetails(user, password))
        Assert.Equal("bob@example.org", user)
    End Sub

    <Fact>
    Public Sub ApplicationSettingsDefaultThenSaved()
        File.Delete(OutlookAddIn1.Common.GetFilePath())
        ' With no file, getApplicationSettings still returns settings: tracking and recipient
        ' warnings on, CRM push and PDF download off.
        Dim defaults = OutlookAddIn1.Common.getApplicationSettings()
        Assert.True(defaults.TrackStatus)
        Assert.False(defaults.PushToCRM)
        Assert.False(defaults.PDFDownload)
        Assert.True(defaults.WarnforRecipients)

        ' Each flag is flipped away from its default, so the reread can only pass if every value
        ' came from the saved file.
        Dim saved = NewRegistration("ann@example.com", "s3cret")
        saved.TrackStatus = False
        saved.PushToCRM = True
        saved.PDFDownload = True
        saved.WarnforRecipients = False
        ' The settings go through the same SaveCredentialDetails call as the credentials, so one
        ' file holds both.
        OutlookAddIn1.Common.SaveCredentialDetails(saved)

        Dim settings = OutlookAddIn1.Common.getApplicationSettings()
        Assert.False(settings.TrackStatus)
        Assert.True(settings.PushToCRM)
        Assert.True(settings.PDFDownload)
        Assert.False(settings.WarnforRecipients)
    End Sub

    <Theory>
    <InlineData("ann@example.com", True)>
    <InlineData("ann@example", False)>
    Public Sub EmailCheck(email As String, valid As Boolean)
        ' An address whose domain has no dot fails the check.
        Assert.Equal(valid, OutlookAddIn1.Common.isValidEmail(email))
    End Sub

    <Theory>
    <InlineData("http://example.com/a?b=1", True)>
    <InlineData("ftp://example.com", False)>
    Public Sub UrlCheck(url As String, valid As Boolean)
        ' An http URL with a path and query passes; an ftp URL fails.
        Assert.Equal(valid, OutlookAddIn1.Common.isValidURL(url))
    End Sub

    <Fact>
    Public Sub RemoveBeltavoLinkStripsOnlyTheTrackingImage()
        ' GetUninitializedObject builds the add-in without running its constructor, so
        ' RemoveBeltavoLink runs with no host set up.
        Dim addIn = CType(Runtime.Serialization.FormatterServices.GetUninitializedObject(GetType(OutlookAddIn1.ThisAddIn)), OutlookAddIn1.ThisAddIn)
        Dim body As String = "<html><body>Hi <img src='a.png'> there<img style='visibility: hidden' src='http://t/o?id=1'  name=kuvanaimg></body></html>"
        ' Only the img named kuvanaimg is cut out, together with its other attributes; the
        ' ordinary image and the text around it stay as they were.
        Assert.Equal("<html><body>Hi <img src='a.png'> there</body></html>", addIn.RemoveBeltavoLink(body))
        Dim quoted As String = "<html><body>Hi<img src='http://t/o' name='kuvanaimg'></body></html>"
        ' The name is matched whether or not it is in single quotes.
        Assert.Equal("<html><body>Hi</body></html>", addIn.RemoveBeltavoLink(quoted))
        Dim plain As String = "<html><body>Hi <img src='a.png'></body></html>"
        ' A body with no tracking image comes back unchanged.
        Assert.Equal(plain, addIn.RemoveBeltavoLink(plain))
    End Sub

End Class
