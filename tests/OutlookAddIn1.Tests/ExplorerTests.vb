''' <summary>The Explorer ribbon's jobs, from the host's main window with a mail selected, against the service stand-in.</summary>
Public Class ExplorerTests

    ''' <summary>
    ''' Selecting a row in the host's mail list sets which mail the dialogs prefill from.
    ''' </summary>
    Private Shared Sub SelectMail(index As Integer)
        TestHost.Window.MailList.SelectedIndex = index
    End Sub

    ''' <summary>Sends the item's dialog with nothing selected in the Explorer, then selects the list's mail again.</summary>
    Private Shared Sub SendWithNothingSelected(Of T As Form)(button As String, fill As Action(Of T))
        ' SetItems with no arguments empties the Explorer selection, so the dialog opens with no
        ' mail to prefill from.
        TestHost.Window.Host.Application.ActiveExplorer().Selection.SetItems()
        ' The fill handler and its one expected message are queued before the click, in the order
        ' they appear.
        UI.Expect(fill)
        UI.ExpectMessage()
        TestHost.Click(TestHost.Window.Ribbon, button)
        ' The list's current mail is put back into the Explorer selection, so later steps see the
        ' same mail as before.
        TestHost.Window.Host.SelectMail(TestHost.Window.MailList.SelectedItem)
    End Sub

    Private Shared Function SavedToken() As String
        ' Reads the saved file directly and decrypts only its token, so a test can see whether the
        ' add-in replaced it.
        Dim saved = CType(New XMLFileStorage().ReadFromXMLFile(Common.GetFilePath(), GetType(UserRegistration)), UserRegistration)
        Return New EncryptionDecryption().DecryptData(saved.Token)
    End Function

    <Fact>
    Public Sub LoginWithAnAccountSavesEncryptedCredentials()
        UI.Run(Sub()
                   TestHost.SignOut()
                   UI.Expect(Of frmLoginCredentials)(Sub(f)
                                                         f.txtUserName.Text = "demo@example.com"
                                                         ' The password panel appears only after a known user
                                                         ' name is submitted; the password is entered and the
                                                         ' login completes after that.
                                                         f.btnSubmit.PerformClick()
                                                         Assert.True(f.pnlPassword.Visible)
                                                         f.txtPassword.Text = "demo123"
                                                         f.btnLogin.PerformClick()
                                                     End Sub)
                   UI.ExpectMessage()
                   TestHost.Click(TestHost.Window.Ribbon, "btnCredentials")
                   ' The only message is the login confirmation.
                   Assert.Equal({"You are now logged in."}, UI.Messages)
                   Dim user As String = Nothing, password As String = Nothing
                   Assert.True(Common.GetCredentialDetails(user, password))
                   Assert.Equal("demo@example.com", user)
                   Assert.Equal("demo123", password)
                   ' The saved credentials decrypt to what was typed, yet the raw file never
                   ' contains the password.
                   Assert.DoesNotContain("demo123", File.ReadAllText(Common.GetFilePath()))
               End Sub)
    End Sub

    <Fact>
    Public Sub LoginOffersANewAccountForAnUnknownEmail()
        UI.Run(Sub()
                   TestHost.SignOut()
                   ' A random eight-character suffix gives an address the service has not seen
                   ' before, so every run takes the new-account path.
                   Dim email As String = "new" & Guid.NewGuid().ToString("N").Substring(0, 8) & "@example.com"
                   UI.Expect(Of frmLoginCredentials)(Sub(f)
                                                         f.txtUserName.Text = email
                                                         f.btnSubmit.PerformClick()
                                                         ' For an unknown email the form offers a yes/no
                                                         ' choice instead of the password panel; Yes leads on
                                                         ' to setting the first password.
                                                         Assert.True(f.pnlYesNoOption.Visible)
                                                         f.btnYes.PerformClick()
                                                         f.txtPassword.Text = "first-pass"
                                                         f.btnLogin.PerformClick()
                                                     End Sub)
                   UI.ExpectMessage()
                   TestHost.Click(TestHost.Window.Ribbon, "btnCredentials")
                   Assert.Equal({"You are now logged in."}, UI.Messages)
                   Assert.Contains("Account created for " & email & ".", Service.Server.Stored)
                   ' Once the account is created, the service reports the same address as Valid.
                   Assert.Equal("Valid", WebServiceOperations.loginValidationEmail(Credential(email, "")).validationType)
               End Sub)
    End Sub

    <Fact>
    Public Sub LoginRefusesEmptyMalformedDisabledAndWrongPassword()
        UI.Run(Sub()
                   TestHost.SignOut()
                   UI.Expect(Of frmLoginCredentials)(Sub(f)
                                                         ' Each of the three submits raises one message: for
                                                         ' an empty name, for a name that is not an email,
                                                         ' and for an address the service reports as
                                                         ' disabled. The wrong password then raises the
                                                         ' fourth.
                                                         For Each email In {"", "not an email", "closed@example.com"}
                                                             f.txtUserName.Text = email
                                                             f.btnSubmit.PerformClick()
                                                         Next
                                                         f.txtUserName.Text = "demo@example.com"
                                                         f.btnSubmit.PerformClick()
                                                         f.txtPassword.Text = "wrong"
                                                         f.btnLogin.PerformClick()
                                                         f.Close()
                                                     End Sub)
                   ' Four message expectations, one for each refused step, are queued before the
                   ' click.
                   For i = 1 To 4
                       UI.ExpectMessage()
                   Next
                   TestHost.Click(TestHost.Window.Ribbon, "btnCredentials")
                   Assert.Equal({"Please enter user name.", "User name must be an email address. It should not be free text.",
                                 "This account has been disabled. Please contact your administrator.", "Invalid user name or password."}, UI.Messages)
                   ' None of the refused attempts saved credentials.
                   Assert.False(Common.CheckCredentialDetails())
               End Sub)
    End Sub

    <Fact>
    Public Sub SettingsShowsTheSavedChoicesAndSavesThemWithAFreshToken()
        UI.Run(Sub()
                   ' Every setting starts away from its default and the token has a known value,
                   ' so both the form's starting choices and the later token change can be
                   ' checked.
                   TestHost.SignIn(trackOpen:=False, pushToCrm:=True, warn:=False, pdfDownload:=True, token:="old-token")
                   UI.Expect(Of frmSettings)(Sub(f)
                                                 ' Index 0 means on and index 1 means off in each
                                                 ' combo. Tracking off gives 1, CRM push on gives 0,
                                                 ' PDF download on gives 0, and warnings off gives 1.
                                                 Assert.Equal({1, 0, 0, 1}, {f.cmbTrackStatus.SelectedIndex, f.cmbPushToCRM.SelectedIndex, f.cmbPDFDownload.SelectedIndex, f.cmbWarnforRecipients.SelectedIndex})
                                                 ' Tracking is turned on and PDF download off; the
                                                 ' other two combos are left as they are.
                                                 f.cmbTrackStatus.SelectedIndex = 0
                                                 f.cmbPDFDownload.SelectedIndex = 1
                                                 f.btnSubmit.PerformClick()
                                             End Sub)
                   UI.ExpectMessage()
                   TestHost.Click(TestHost.Window.Ribbon, "btnTrackSettings")
                   Assert.Equal({"Success"}, UI.Messages)
                   Dim settings = Common.getApplicationSettings()
                   ' The result pairs the two changed values (tracking on, PDF off) with the two
                   ' untouched ones (push on, warnings off).
                   Assert.Equal({True, True, False, False}, {settings.TrackStatus, settings.PushToCRM, settings.PDFDownload, settings.WarnforRecipients})
                   ' Saving settings also replaces the saved token with a new one.
                   Assert.NotEqual("old-token", SavedToken())

                   ' Once signed out, the same submit is refused. This time the form is opened
                   ' directly instead of from the ribbon, and the handler closes it.
                   TestHost.SignOut()
                   UI.Expect(Of frmSettings)(Sub(f)
                                                 f.btnSubmit.PerformClick()
                                                 f.Close()
                                             End Sub)
                   UI.ExpectMessage()
                   Call New frmSettings().ShowDialog()
                   ' Only the last message is checked, because the messages from earlier in this
                   ' test are still in the list.
                   Assert.Equal("Settings can't be saved.", UI.Messages.Last())
               End Sub)
    End Sub

    <Fact>
    Public Sub ReminderLoadsTheZonesAndStoresTheReminder()
        UI.Run(Sub()
                   TestHost.SignIn()
                   SelectMail(0)
                   UI.Expect(Of frmReminders)(Sub(f)
                                                  Assert.Equal("ann.lee@example.com", f.txtEmailID.Text)
                                                  ' The time-zone combo starts on the value "2", which
                                                  ' the final message shows as Eastern Time.
                                                  Assert.Equal("2", f.cmbTimeZone.SelectedValue)
                                                  f.rdbtn1.Checked = True
                                                  ' Choosing the first preset moves the picker to
                                                  ' tomorrow at eight in the morning.
                                                  Assert.Equal(Date.Today.AddDays(1).AddHours(8), f.dtPicker.Value)
                                                  f.txtNote.Text = "Send the price list"
                                                  f.btnSend.PerformClick()
                                              End Sub)
                   UI.ExpectMessage()
                   TestHost.Click(TestHost.Window.Ribbon, "btnReminder")
                   ' The confirmation gives that date in yyyy-MM-dd form, the 08:00 time, the zone
                   ' name and the signed-in account.
                   Assert.Equal("Reminder for ann.lee@example.com set on " & Date.Today.AddDays(1).ToString("yyyy-MM-dd") & " 08:00 (UTC-05:00) Eastern Time for demo@example.com.", UI.Messages.Single())
               End Sub)
    End Sub

    <Fact>
    Public Sub MarketingListLoadsOnFirstClickAndAddsTheEmail()
        UI.Run(Sub()
                   TestHost.SignIn()
                   SelectMail(2)
                   UI.Expect(Of frmMarketingAutomation)(Sub(f)
                                                            Assert.Equal("carla@example.net", f.txtEmailID.Text)
                                                            ' A save before any list is chosen is refused.
                                                            ' Clicking the combo then loads the lists and
                                                            ' relabels the form for marketing lists before ML-1
                                                            ' is selected.
                                                            f.btnSave.PerformClick()
                                                            UserClickOn(f.cmbSelectNurture)
                                                            Assert.Equal("Demo CRM Marketing", f.Text)
                                                            Assert.Equal("Marketing List :", f.lblSelectNurture.Text)
                                                            f.cmbSelectNurture.SelectedValue = "ML-1"
                                                            f.btnSave.PerformClick()
                                                        End Sub)
                   UI.ExpectMessage()
                   UI.ExpectMessage()
                   TestHost.Click(TestHost.Window.Ribbon, "btnMarketingAutomation")
                   ' The messages come in order: the refusal first, then the confirmation with the
                   ' name that ML-1 stands for.
                   Assert.Equal({"Please select Nurture.", "carla@example.net added to the marketing list Newsletter by demo@example.com."}, UI.Messages)
               End Sub)
    End Sub

    <Fact>
    Public Sub ForwardEmailToCrmStoresTheEmailActivity()
        UI.Run(Sub()
                   TestHost.SignIn()
                   SelectMail(1)
                   UI.Expect(Of frmForwardEmailtoCRM)(Sub(f)
                                                          Assert.Equal("bob.stone@example.org", f.txtEmailID.Text)
                                                          ' The body field is prefilled from the selected
                                                          ' mail's text.
                                                          Assert.StartsWith("Thanks for the demo yesterday.", f.txtMailBody.Text)
                                                          f.btnSend.PerformClick()
                                                      End Sub)
                   UI.ExpectMessage()
                   TestHost.Click(TestHost.Window.Ribbon, "btnPushEmailtoCRM")
                   ' The activity is named after the selected mail's subject.
                   Assert.Equal("Email activity ""Demo follow-up"" logged for bob.stone@example.org by demo@example.com.", UI.Messages.Single())

                   ' With nothing selected in the Explorer, the typed text is still sent.
                   SendWithNothingSelected(Of frmForwardEmailtoCRM)("btnPushEmailtoCRM", Sub(f)
                                                                                             f.txtEmailID.Text = "ann@example.com"
                                                                                             f.txtMailBody.Text = "Met at the fair"
                                                                                             f.btnSend.PerformClick()
                                                                                         End Sub)
                   ' With no mail selected, the typed address and text are stored as notes instead
                   ' of as an activity named after a subject.
                   Assert.Contains("Email notes for ann@example.com: Met at the fair", Service.Server.Stored)
               End Sub)
    End Sub

    <Fact>
    Public Sub LogACallStoresTheCallActivity()
        UI.Run(Sub()
                   TestHost.SignIn()
                   SelectMail(1)
                   UI.Expect(Of frmLogCall)(Sub(f)
                                                Assert.Equal("bob.stone@example.org", f.txtEmailID.Text)
                                                ' Only the call details are typed; the address and
                                                ' the subject in the message below come from the
                                                ' selected mail.
                                                f.txtMailBody.Text = "Agreed on Friday"
                                                f.btnSend.PerformClick()
                                            End Sub)
                   UI.ExpectMessage()
                   TestHost.Click(TestHost.Window.Ribbon, "btnLogCall")
                   Assert.Equal("Call activity ""Demo follow-up"" logged for bob.stone@example.org by demo@example.com.", UI.Messages.Single())

                   ' With nothing selected in the Explorer, the typed call details are still sent.
                   SendWithNothingSelected(Of frmLogCall)("btnLogCall", Sub(f)
                                                                            f.txtEmailID.Text = "ann@example.com"
                                                                            f.txtMailBody.Text = "Left a voicemail"
                                                                            f.btnSend.PerformClick()
                                                                        End Sub)
                   ' As with the email push, a call with no selected mail is stored as notes with
                   ' the typed address and text.
                   Assert.Contains("Call notes for ann@example.com: Left a voicemail", Service.Server.Stored)
               End Sub)
    End Sub

    <Fact>
    Public Sub NewLeadNeedsALastNameAndStoresTheLead()
        UI.Run(Sub()
                   TestHost.SignIn()
                   SelectMail(0)
                   UI.Expect(Of frmLead)(Sub(f)
                                             Assert.Equal("ann.lee@example.com", f.txtEmailID.Text)
                                             ' The first press, with no last name, is refused; the
                                             ' second, with both names filled in, creates the
                                             ' lead.
                                             f.btnInsertLead.PerformClick()
                                             f.txtFirstName.Text = "Ann"
                                             f.txtLastName.Text = "Lee"
                                             f.btnInsertLead.PerformClick()
                                         End Sub)
                   UI.ExpectMessage()
                   UI.ExpectMessage()
                   TestHost.Click(TestHost.Window.Ribbon, "btnLead")
                   ' The lead message combines the typed names with the address prefilled from the
                   ' mail.
                   Assert.Equal({"Please enter last name.", "Lead Ann Lee <ann.lee@example.com> created for demo@example.com."}, UI.Messages)
               End Sub)
    End Sub

    <Fact>
    Public Sub ItemsAskForCredentialsFirst()
        UI.Run(Sub()
                   ' When signed out, clicking an item first shows a message and then opens the
                   ' login dialog, which is closed here without signing in.
                   TestHost.SignOut()
                   UI.ExpectMessage()
                   UI.Expect(Of frmLoginCredentials)(Sub(f) f.Close())
                   TestHost.Click(TestHost.Window.Ribbon, "btnLogCall")
                   Assert.Equal({"Beltavo credentials are required."}, UI.Messages)
               End Sub)
    End Sub

    <Fact>
    Public Sub WebPagesUseTheSavedTokenWhileFreshAndANewOneOnceExpired()
        UI.Run(Sub()
                   ' The Explorer ribbon is kept so that its strURL field can be read after each
                   ' click.
                   Dim ribbon = TestHost.Window.Host.ExplorerRibbon
                   TestHost.SignIn(token:="web-token")
                   SelectMail(0)
                   UI.ExpectMessage()
                   TestHost.Click(TestHost.Window.Ribbon, "btnLeadCard")
                   ' While the token is fresh, the URL carries it unchanged, together with the
                   ' page location and the URL-encoded address of the selected mail (the @ becomes
                   ' %40).
                   Assert.Equal("https://app.example/OAuth.aspx?Token=web-token&Source=Outlook&Location=LeadCard&EmailAddress=ann.lee%40example.com", TestHost.Field(Of String)(ribbon, "strURL"))

                   ' An expiry one minute in the past means the saved token is out of date before
                   ' the next page is opened.
                   TestHost.SignIn(trackOpen:=False, pushToCrm:=True, token:="expired-token", expiry:=Date.Now.AddMinutes(-1))
                   UI.ExpectMessage()
                   TestHost.Click(TestHost.Window.Ribbon, "btnPreferences")
                   Dim fresh As String = SavedToken()
                   Assert.NotEqual("expired-token", fresh)
                   ' The preferences page uses the newly saved token and carries no email address.
                   Assert.Equal("https://app.example/OAuth.aspx?Token=" & fresh & "&Source=Outlook&Location=MyAccount", TestHost.Field(Of String)(ribbon, "strURL"))
                   Dim settings = Common.getApplicationSettings()
                   ' Getting the new token keeps the saved settings: tracking off and CRM push on
                   ' remain.
                   Assert.Equal({False, True}, {settings.TrackStatus, settings.PushToCRM})
               End Sub)
    End Sub

End Class
