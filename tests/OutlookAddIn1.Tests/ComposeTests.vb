''' <summary>The compose ribbon's dialogs and toggles, from the host's compose window, against the service stand-in.</summary>
Public Class ComposeTests

    ''' <summary>
    ''' A regex for String.Format: the escaped dots and \d+ match a link to the local service's
    ''' track path with any numeric id. {0} takes the display text unescaped, so display texts used
    ''' with it must hold no regex metacharacters. The closing body tag requires the link to be the
    ''' last thing in the body.
    ''' </summary>
    Private Const TrackedLink As String = "<a href='http://127\.0\.0\.1:8732/track/\d+'>{0}</a></body>"

    <Fact>
    Public Sub TrackLinkPutsAClickTrackedLinkIntoTheMail()
        UI.Run(Sub()
                   TestHost.SignIn()
                   Dim window = Compose("ann@example.com", "See")
                   ' The dialog handler is queued before the ribbon click that opens the dialog.
                   ' It checks that the recipient is prefilled from the compose window, then fills
                   ' in the form and saves.
                   UI.Expect(Of frmTrackLink)(Sub(f)
                                                  Assert.Equal("ann@example.com", f.txtEmailID.Text)
                                                  f.txtTextToDisplay.Text = "our offer"
                                                  ' The URL has no scheme, and the dialog is still
                                                  ' expected to accept it and insert the link.
                                                  f.txtURL.Text = "example.com/offer"
                                                  f.btnSave.PerformClick()
                                              End Sub)
                   TestHost.Click(window.Ribbon, "btnTrackLink")
                   Assert.Matches(String.Format(TrackedLink, "our offer"), window.BodyBox.Text)
                   ' The last service log line for insertEmail must mention click tracking, so the
                   ' service call is checked as well as the body.
                   Assert.Contains("Click tracking added", File.ReadAllLines(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "SalesService.log")).Last(Function(l) l.Contains("insertEmail")))
                   window.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub TrackPdfFromDiskAndFromTheLibrary()
        UI.Run(Sub()
                   ' PDF download is turned on in the saved settings, and the dialog's download
                   ' checkbox is expected to start from that value.
                   TestHost.SignIn(pdfDownload:=True)
                   Dim pdf As String = Path.Combine(Path.GetTempPath(), "deck.pdf")
                   ' The file only needs a PDF header; nothing else about its content is checked
                   ' here.
                   File.WriteAllText(pdf, "%PDF-1.4")
                   Dim window = Compose("ann@example.com", "Deck:")
                   UI.Expect(Of frmTrackFile)(Sub(f)
                                                  Assert.True(f.chkAllowDownload.Checked)
                                                  f.txtFilePath.Text = pdf
                                                  f.txtTexttoDisplay.Text = "the deck"
                                                  f.txtDocumentName.Text = "Deck"
                                                  f.btnSave.PerformClick()
                                              End Sub)
                   TestHost.Click(window.Ribbon, "btnTrackFile")
                   Assert.Matches(String.Format(TrackedLink, "the deck"), window.BodyBox.Text)

                   UI.Expect(Of frmTrackFile)(Sub(f)
                                                  ' Index 1 of the location list switches from a file
                                                  ' on disk to the library. The click on the asset
                                                  ' combo comes before the selection so that the asset
                                                  ' list is loaded and A-2 can be chosen.
                                                  f.cmbPDFLocation.SelectedIndex = 1
                                                  UserClickOn(f.cmbAsset)
                                                  f.cmbAsset.SelectedValue = "A-2"
                                                  f.txtTexttoDisplay.Text = "prices"
                                                  f.btnSave.PerformClick()
                                              End Sub)
                   TestHost.Click(window.Ribbon, "btnTrackFile")
                   Assert.Matches(String.Format(TrackedLink, "prices"), window.BodyBox.Text)
                   ' The stored record names the asset by its title, not by the A-2 value chosen
                   ' in the combo.
                   Assert.Contains("PDF campaign ""Price List"" for ann@example.com.", Service.Server.Stored)
                   window.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub TrackVideoFromALinkAndFromTheLibrary()
        UI.Run(Sub()
                   TestHost.SignIn()
                   Dim window = Compose("ann@example.com", "Watch")
                   UI.Expect(Of frmTrackYouTube)(Sub(f)
                                                     Assert.Equal("ann@example.com", f.txtEmailID.Text)
                                                     f.txtURL.Text = "http://www.youtube.com/watch?v=demo"
                                                     f.txtVideoName.Text = "Demo"
                                                     f.txtTextToDisplay.Text = "the demo"
                                                     f.btnSave.PerformClick()
                                                 End Sub)
                   TestHost.Click(window.Ribbon, "btnTrackYouTube")
                   Assert.Matches(String.Format(TrackedLink, "the demo"), window.BodyBox.Text)
                   ' Following the inserted link against the service returns a redirect whose
                   ' Location header is the original YouTube URL, so the tracked link forwards the
                   ' reader to the video.
                   Using response = Fetch(Text.RegularExpressions.Regex.Match(window.BodyBox.Text, "href='([^']+)'").Groups(1).Value)
                       Assert.Equal("http://www.youtube.com/watch?v=demo", response.Headers("Location"))
                   End Using

                   UI.Expect(Of frmTrackYouTube)(Sub(f)
                                                     ' As with the PDF dialog, index 1 switches to the
                                                     ' library, and the combo is clicked so that its list
                                                     ' is loaded before V-1 is selected.
                                                     f.cmbYouTubeLocation.SelectedIndex = 1
                                                     UserClickOn(f.cmbAsset)
                                                     f.cmbAsset.SelectedValue = "V-1"
                                                     f.txtTextToDisplay.Text = "the tour"
                                                     f.btnSave.PerformClick()
                                                 End Sub)
                   TestHost.Click(window.Ribbon, "btnTrackYouTube")
                   Assert.Matches(String.Format(TrackedLink, "the tour"), window.BodyBox.Text)
                   ' The record shows the library video by its title, campaign type and recipient.
                   Assert.Contains("YouTube campaign ""Product Tour"" for ann@example.com.", Service.Server.Stored)
                   window.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub InsertTemplatePutsTheMergedTemplateIntoTheMail()
        UI.Run(Sub()
                   TestHost.SignIn()
                   Dim window = Compose("ann@example.com", "")
                   UI.Expect(Of frmTemplate)(Sub(f)
                                                 ' The template list starts with an empty entry, so
                                                 ' index 1 is the first real template, Follow-up.
                                                 Assert.Equal({"", "Follow-up", "Meeting request"}, f.cmbTemplate.Items.Cast(Of KeyValuePair(Of String, String)).Select(Function(p) p.Value))
                                                 f.cmbTemplate.SelectedIndex = 1
                                                 f.btnInsert.PerformClick()
                                             End Sub)
                   TestHost.Click(window.Ribbon, "btnInsertTemplate")
                   ' The template is merged with the recipient address and placed at the end of
                   ' the body.
                   Assert.Contains("<p>Hello ann@example.com,</p><p>Thanks for your time today.</p></body>", window.BodyBox.Text)
                   window.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub DialogsRefuseAnEmptyRequiredField()
        UI.Run(Sub()
                   TestHost.SignIn()
                   ' An empty recipient and an empty body let each dialog's required-field check
                   ' be reached.
                   Dim window = Compose("", "")
                   ' Each dialog gets two handlers in order: the first presses save and raises a
                   ' message box, and the second closes the dialog once the message is dismissed.
                   UI.Expect(Of frmTrackLink)(Sub(f) f.btnSave.PerformClick())
                   UI.ExpectMessage()
                   UI.Expect(Of frmTrackLink)(Sub(f) f.Close())
                   TestHost.Click(window.Ribbon, "btnTrackLink")
                   UI.Expect(Of frmTrackFile)(Sub(f)
                                                  ' With display text filled, the file dialog's next
                                                  ' missing field is the email address, because the
                                                  ' compose window has no recipient.
                                                  f.txtTexttoDisplay.Text = "x"
                                                  f.btnSave.PerformClick()
                                              End Sub)
                   UI.ExpectMessage()
                   UI.Expect(Of frmTrackFile)(Sub(f) f.Close())
                   TestHost.Click(window.Ribbon, "btnTrackFile")
                   UI.Expect(Of frmTrackYouTube)(Sub(f)
                                                     ' Text and email are filled, so the only thing
                                                     ' missing is the YouTube URL.
                                                     f.txtTextToDisplay.Text = "x"
                                                     f.txtEmailID.Text = "ann@example.com"
                                                     f.btnSave.PerformClick()
                                                 End Sub)
                   UI.ExpectMessage()
                   UI.Expect(Of frmTrackYouTube)(Sub(f) f.Close())
                   TestHost.Click(window.Ribbon, "btnTrackYouTube")
                   UI.Expect(Of frmTemplate)(Sub(f) f.btnInsert.PerformClick())
                   UI.ExpectMessage()
                   UI.Expect(Of frmTemplate)(Sub(f) f.Close())
                   TestHost.Click(window.Ribbon, "btnInsertTemplate")
                   ' The four messages arrive in dialog order, one from each refused save.
                   Assert.Equal({"Please enter text to display.", "Please enter email address.", "Please enter YouTube URL.", "Please select template."}, UI.Messages)
                   ' The body is still empty, so no refused dialog inserted anything.
                   Assert.Equal("<html><body></body></html>", window.BodyBox.Text)
                   window.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub TogglesTurnTrackingOffAndTheCrmPushOn()
        UI.Run(Sub()
                   ' Open tracking starts on and the CRM push starts off, so both toggles can be
                   ' seen changing.
                   TestHost.SignIn(trackOpen:=True, pushToCrm:=False)
                   Dim window = Compose("ann@example.com", "Toggled", subject:="Toggle test")
                   ' The toggle is looked up by name in the ribbon items; Single fails if that
                   ' name matches no item or more than one.
                   Dim track = CType(TestHost.Find(window.Ribbon.Items, "btntgTrack").Single(), ToolStripButton)
                   Assert.True(track.Checked)
                   TestHost.Click(window.Ribbon, "btntgTrack")
                   TestHost.Click(window.Ribbon, "btntgTrackCRM")
                   ' One click turned tracking off; the other turned the CRM push on, which the
                   ' stored record below confirms.
                   Assert.False(track.Checked)
                   Assert.True(window.Send())
                   ' With tracking off, the sent body is exactly the typed text, with no tracking
                   ' image added.
                   Assert.Equal("<html><body>Toggled</body></html>", TestHost.Window.SentView.Text)
                   ' The push record carries the subject, the recipient and the signed-in account.
                   Assert.Contains("Email ""Toggle test"" to ann@example.com pushed to CRM with its body for demo@example.com.", Service.Server.Stored)
               End Sub)
    End Sub

End Class
