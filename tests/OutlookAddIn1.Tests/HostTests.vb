''' <summary>The start, the task pane and sending, through the host's own start path.</summary>
Public Class HostTests

    ''' <summary>
    ''' Works through the host's start path: the main ribbon and a new compose window's ribbon each
    ''' carry every listed button exactly once, and the task pane is built hidden around a
    ''' MyUserControl.
    ''' </summary>
    <Fact>
    Public Sub StartBuildsBothRibbonsAndThePane()
        ' UI.Run executes the body on the one UI thread that TestHost.Window is created on, so the
        ' window must only be touched inside it.
        UI.Run(Sub()
                   Dim bar = TestHost.Window.Ribbon
                   For Each name In {"btnReminder", "btnCredentials", "btnEmailTemplates", "btnManageSubscription", "btnPreferences", "btnBeltavoPanel", "btnHelp", "btnTrackSettings", "btnInviteFriends",
                                     "btnFlashReport", "btnMyActivity", "btnLeadCard", "btnMarketingAutomation", "btnPushEmailtoCRM", "btnLead", "btnLogCall", "btnConfigureCRM"}
                       ' Find also descends into drop-down menus, so Assert.Single fails if a name
                       ' turns up twice, at top level and in a menu alike.
                       Assert.Single(TestHost.Find(bar.Items, name))
                   Next
                   ' The tracking and template buttons are looked for on the compose window's own
                   ' ribbon, not on the main bar.
                   Dim compose = TestHost.Window.NewEmail()
                   For Each name In {"btntgTrack", "btnTrackLink", "btnTrackFile", "btnTrackYouTube", "btntgTrackCRM", "btnInsertTemplate"}
                       Assert.Single(TestHost.Find(compose.Ribbon.Items, name))
                   Next
                   ' The host window is shared by all tests through TestHost, so the compose
                   ' window is closed before the body ends.
                   compose.Close()
                   Dim pane = TestHost.Window.Host.AddIn.TaskPane
                   Assert.IsType(Of MyUserControl)(pane.Control)
                   ' The pane starts hidden, which is why the first click of btnBeltavoPanel in
                   ' the next test shows it.
                   Assert.False(pane.Visible)
               End Sub)
    End Sub

    ''' <summary>
    ''' One button shows and then hides the pane; while shown, the private strURL follows the
    ''' selected tab: tab 0 gives OutlookActivity and tab 1 gives OutlookCRM, both with the saved
    ''' token.
    ''' </summary>
    <Fact>
    Public Sub PanelToggleOpensThePaneWithItsPage()
        UI.Run(Sub()
                   ' The URL assertions expect this exact token, so the pane must take it from the
                   ' saved sign-in.
                   TestHost.SignIn(token:="pane-token")
                   Dim pane = TestHost.Window.Host.AddIn.TaskPane
                   TestHost.Click(TestHost.Window.Ribbon, "btnBeltavoPanel")
                   Assert.True(pane.Visible)
                   Assert.True(pane.Control.Visible)
                   ' Queued messages are let run before strURL is first read.
                   Application.DoEvents()
                   Assert.Contains("Token=pane-token&Source=Outlook&Location=OutlookActivity", TestHost.Field(Of String)(pane.Control, "strURL"))
                   ' No DoEvents follows the tab change, so strURL is expected to change as
                   ' SelectedIndex is set.
                   CType(pane.Control, MyUserControl).tabBeltavo.SelectedIndex = 1
                   Assert.Contains("Token=pane-token&Source=Outlook&Location=OutlookCRM", TestHost.Field(Of String)(pane.Control, "strURL"))
                   TestHost.Click(TestHost.Window.Ribbon, "btnBeltavoPanel")
                   Assert.False(pane.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub SendWithTrackOpenInsertsTheTrackingImage()
        ' The hidden image goes right before </body>, \d+ accepts whatever numeric id the server
        ' issues, and the two spaces before name are literal.
        UI.Run(Sub()
                   TestHost.SignIn(trackOpen:=True)
                   Assert.True(Compose("ann@example.com", "Hello Ann").Send())
                   Dim sent As String = TestHost.Window.SentView.Text
                   Assert.Matches("Hello Ann<img style='visibility: hidden' src='http://127\.0\.0\.1:8732/track/\d+'  name=kuvanaimg></body>", sent)
               End Sub)
    End Sub

    <Fact>
    Public Sub SendStoppedByTheTrackingServiceIsNotPushedToCrm()
        UI.Run(Sub()
                   ' Both tracking and CRM push are on, so the refusal must stop the push as well.
                   TestHost.SignIn(trackOpen:=True, pushToCrm:=True)
                   ' The only recipient is in Cc, with an empty To box.
                   Dim window = Compose("", "Only Cc", subject:="Cc only")
                   window.CcBox.Text = "ann@example.com"
                   ' One OK answer is queued; UI.Run fails if no message box comes, and its text
                   ' is collected in UI.Messages.
                   UI.ExpectMessage()
                   Assert.False(window.Send())
                   Assert.Equal({"Tracking needs the recipient's address."}, UI.Messages)
                   ' A stored line starting with Email and the quoted subject would mean this send
                   ' was pushed to CRM.
                   Assert.DoesNotContain(Service.Server.Stored, Function(line) line.StartsWith("Email ""Cc only"""))
                   ' A refused send leaves the window open.
                   window.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub SendWithTrackingOffStripsAnOldImage()
        UI.Run(Sub()
                   TestHost.SignIn(trackOpen:=False)
                   ' With tracking off, an earlier image of that name is removed even though its
                   ' src points elsewhere.
                   Assert.True(Compose("ann@example.com", "Hi<img style='visibility: hidden' src='http://old/track/1'  name=kuvanaimg>").Send())
                   ' The result equals the composed body minus the image, so nothing else is
                   ' added.
                   Assert.Equal("<html><body>Hi</body></html>", TestHost.Window.SentView.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub SeveralRecipientsWarningAnsweredNoCancelsTheSend()
        UI.Run(Sub()
                   TestHost.SignIn(trackOpen:=True, warn:=True)
                   Dim window = Compose("ann@example.com; bob@example.org", "Hello both")
                   ' Answering No to the several-recipients warning must cancel: Send returns
                   ' False, the window stays up and the body gets no image.
                   UI.ExpectMessage(DialogResult.No)
                   Assert.False(window.Send())
                   Assert.StartsWith("If you send a tracked email to multiple recipients", UI.Messages.Single())
                   Assert.True(window.Visible)
                   Assert.DoesNotContain("kuvanaimg", window.Mail.HTMLBody)
                   window.Close()
               End Sub)
    End Sub

End Class
