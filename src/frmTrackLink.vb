Option Compare Text

Public Class frmTrackLink

    ''' <summary>
    ''' These trimmed copies of the text boxes are filled in btnSave_Click before validation.
    ''' ValidateUIFieldData reads them and may rewrite strDestinationURL. strUserID and strPassword
    ''' start empty and are passed to Common.GetCredentialDetails before being copied into the
    ''' service credential.
    ''' </summary>
    Dim strUserID As String = String.Empty
    Dim strPassword As String = String.Empty
    Dim strTextToDisplay As String = String.Empty
    Dim strEmailID As String = String.Empty
    Dim strURL As String = String.Empty
    Dim strDestinationURL As String = String.Empty

    ''' <summary>
    ''' If any setup step fails, a message box is shown and construction goes on, so the form can
    ''' still open with an empty version label.
    ''' </summary>
    Sub New()


        Try

            InitializeComponent()
            lblVersionNo.Text = Common.GetAppVersion()
            ' The VisibleChanged handler runs both when the progress label is shown and when it is
            ' hidden.
            AddHandler lblProgressStatus.VisibleChanged, AddressOf lblProgressStatus_VisibleChanged

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.strErrorMessageCaption)
        End Try
        ' Wired outside the Try, so Load and Insert Link stay attached even if the setup above
        ' fails.
        AddHandler Load, AddressOf frmTrackLink_Load
        AddHandler btnSave.Click, AddressOf btnSave_Click
    End Sub

    ''' <summary>
    ''' Prefills the email box with the first To recipient of the mail being written.
    ''' </summary>
    Private Sub frmTrackLink_Load(sender As Object, e As EventArgs)
        Try
            txtEmailID.Text = Common.getCurrentComposeRecipientEmailID()
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.strErrorMessageCaption)
        End Try
    End Sub

    ''' <summary>
    ''' Asks the service for a click-tracking address of the destination and puts a link with the text
    ''' to display and that address into the mail being written.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs)
        Dim bClientSide As Boolean
        Try
            If Not Common.CheckCredentialDetails() Then
                MessageBox.Show("Beltavo credentials are required.", My.Settings.strMessageCaption)
                Dim objfrmLoginCredentials As New frmLoginCredentials
                objfrmLoginCredentials.ShowDialog()
                objfrmLoginCredentials.Dispose()
            End If

            strTextToDisplay = txtTextToDisplay.Text.Trim
            strEmailID = txtEmailID.Text.Trim
            strDestinationURL = txtURL.Text.Trim

            ' AndAlso stops at the first False, so credentials are only read once the fields pass.
            ' A failure here leaves the form open, and the only feedback comes from the messages
            ' raised inside the checks.
            If ValidateUIFieldData() AndAlso CheckURLParameter() AndAlso Common.GetCredentialDetails(strUserID, strPassword) Then
                ' The mail is taken from the active compose window's current item.
                Dim objMailItem As Microsoft.Office.Interop.Outlook.MailItem = Globals.ThisAddIn.Application.ActiveInspector().CurrentItem
                ' Saving gives the mail the EntryID that the send handler records too.
                objMailItem.Save()

                Dim objCredential As New com.beltavo.SalesEnablement.UserCredential
                objCredential.UserName = strUserID
                objCredential.Password = strPassword
                Dim objEmail As New com.beltavo.SalesEnablement.Email
                ' The transaction type is sent as the enum member's name, not its numeric value.
                objEmail.TransactionType = [Enum].GetName(GetType(WebServiceOperations.TransactionType), WebServiceOperations.TransactionType.Click)
                objEmail.RedirectURL = strDestinationURL
                objEmail.SubjectLine = objMailItem.Subject
                objEmail.ExternalEmailId = objMailItem.EntryID
                objEmail.EmailAddress = strEmailID
                objEmail.EmailClient = "Outlook"
                objEmail.EmailClientVersion = Common.GetAppVersion()

                ' insertEmail runs on the UI thread and blocks it, so the label handler repaints
                ' the label at once instead of waiting for the message loop.
                lblProgressStatus.Visible = True
                strURL = WebServiceOperations.insertEmail(objCredential, objEmail, bClientSide)
                lblProgressStatus.Visible = False

                ' bClientSide starts False. When it is True, the returned string is used as the
                ' link address and the form closes. Otherwise, a non-empty return is shown as a
                ' message and the form stays open.
                If bClientSide Then
                    Common.insertLinkIntoCurrentEmail(strURL, strTextToDisplay)
                    Me.Close()
                ElseIf Not String.IsNullOrEmpty(strURL) Then
                    MessageBox.Show(strURL, My.Settings.strMessageCaption)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.strErrorMessageCaption)
            lblProgressStatus.Visible = False
        End Try
    End Sub

    ''' <summary>
    ''' Closes without contacting the service or changing the mail.
    ''' </summary>
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click

        Try

            Me.Close()

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.strErrorMessageCaption)
        End Try

    End Sub

    Private Sub lblProgressStatus_VisibleChanged(sender As Object, e As EventArgs)

        Try
            lblProgressStatus.Refresh()
            ' The same text is set each time the label's visibility changes.
            lblProgressStatus.Text = "In Progress..."
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.strErrorMessageCaption)
        End Try
    End Sub

    Private Function ValidateUIFieldData() As Boolean

        Try

            ' Checks read the str fields, not the text boxes, so the caller must copy the box text
            ' into them first. Order is text, email, URL, and the first failure focuses its box
            ' and returns False.
            If (String.IsNullOrEmpty(strTextToDisplay) = True) Then

                MessageBox.Show("Please enter text to display.", My.Settings.strMessageCaption)
                ' A box holding only spaces trims to empty, so it is cleared before focus returns
                ' to it.
                txtTextToDisplay.Text = String.Empty
                txtTextToDisplay.Focus()
                Return False
            End If


            If (String.IsNullOrEmpty(strEmailID) = True) Then

                MessageBox.Show("Please enter email address.", My.Settings.strMessageCaption)
                txtEmailID.Text = String.Empty
                txtEmailID.Focus()
                Return False
            End If

            ' A badly formatted address keeps its text so the user can correct it, unlike the
            ' empty case above.
            If (Common.isValidEmail(strEmailID) = False) Then
                MessageBox.Show("Email address should be in correct format.", My.Settings.strMessageCaption)
                txtEmailID.Focus()
                Return False
            End If


            If (String.IsNullOrEmpty(strDestinationURL) = True) Then

                MessageBox.Show("Please enter URL.", My.Settings.strMessageCaption)
                txtURL.Text = String.Empty
                txtURL.Focus()
                Return False
            End If


            If (strDestinationURL.StartsWith("http://", StringComparison.OrdinalIgnoreCase) = False) And (strDestinationURL.StartsWith("https://", StringComparison.OrdinalIgnoreCase) = False) Then
                strDestinationURL = "http://" + strDestinationURL

            End If


            ' The URL format check sees the prefixed value, so a bare host name can pass.
            If (Common.isValidURL(strDestinationURL) = False) Then
                MessageBox.Show("URL should be in correct format.", My.Settings.strMessageCaption)
                txtURL.Focus()
                Return False
            End If


            Return True

        Catch ex As Exception
            Throw ex
        End Try

    End Function


    Private Function CheckURLParameter() As Boolean

        Try


            Return True


        Catch ex As Exception
            Throw ex
        End Try

    End Function


End Class
