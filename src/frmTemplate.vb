Option Compare Text

''' <summary>
''' Inserts an email template, merged by the service for the email address, into the mail being
''' written.
''' </summary>
Public Class frmTemplate
    ''' <summary>
    ''' FillTemplateList and btnInsert_Click both pass these two fields to GetCredentialDetails and
    ''' then copy them into a new UserCredential.
    ''' </summary>
    Dim strUserID As String = String.Empty
    Dim strPassword As String = String.Empty
    ''' <summary>
    ''' Set only by ValidateUIFieldData from the trimmed address box, and btnInsert_Click reads it
    ''' only after that validation has passed.
    ''' </summary>
    Dim strEmailID As String = String.Empty
    Dim strMessage As String = String.Empty

    Public Sub New()
        Try
            InitializeComponent()
            lblVersionNo.Text = GetAppVersion()
            ' VisibleChanged fires on both showing and hiding, so the handler below runs twice
            ' around each service call.
            AddHandler lblProgressStatus.VisibleChanged, AddressOf lblProgressStatus_VisibleChanged
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.strErrorMessageCaption)
        End Try
    End Sub

    Private Sub frmTemplate_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The address box starts with the recipient of the current compose window, and the
            ' user may change it before inserting.
            txtEmailID.Text = getCurrentComposeRecipientEmailID()
            FillTemplateList()
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.strErrorMessageCaption)
        End Try
    End Sub

    Private Sub btnInsert_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnInsert.Click
        Try
            ' AndAlso runs validation first, which also fills strEmailID, and looks up credentials
            ' only when the fields pass.
            If ValidateUIFieldData() AndAlso GetCredentialDetails(strUserID, strPassword) Then
                Dim objCredential As New com.beltavo.SalesEnablement.UserCredential
                objCredential.UserName = strUserID
                objCredential.Password = strPassword
                Dim objEmail As New com.beltavo.SalesEnablement.Email
                ' Because ValueMember is Key, SelectedValue is the template's key, not its display
                ' text, and Convert.ToString turns Nothing into an empty string.
                objEmail.EmailTemplateId = Convert.ToString(cmbTemplate.SelectedValue)
                objEmail.EmailAddress = strEmailID

                lblProgressStatus.Visible = True
                ' The call runs on the UI thread, so the form does not respond until it returns.
                strMessage = WebServiceOperations.getEmailTemplatesMerge(objCredential, objEmail)
                lblProgressStatus.Visible = False

                ' The form closes only when the service returns a merged body.
                If Not String.IsNullOrEmpty(strMessage) Then
                    insertIntoCurrentEmail(strMessage)
                    Me.Close()
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.strErrorMessageCaption)
            ' Hides the progress label again when the service call threw after the label was
            ' shown.
            lblProgressStatus.Visible = False
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.strErrorMessageCaption)
        End Try
    End Sub

    Private Sub lblProgressStatus_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            ' Refresh repaints at once, which matters because the UI thread is about to block in
            ' the service call.
            lblProgressStatus.Refresh()
            lblProgressStatus.Text = "In Progress..."
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.strErrorMessageCaption)
        End Try
    End Sub

    Private Function ValidateUIFieldData() As Boolean
        Try
            ' Trimming first makes an address of only spaces count as empty in the next check.
            strEmailID = txtEmailID.Text.Trim()
            ' Index 0 is the blank entry, so both it and no selection count as no template.
            If cmbTemplate.SelectedIndex <= 0 Then
                MessageBox.Show("Please select template.", My.Settings.strMessageCaption)
                cmbTemplate.Focus()
                Return False
            ElseIf String.IsNullOrEmpty(strEmailID) Then
                MessageBox.Show("Please enter email address.", My.Settings.strMessageCaption)
                txtEmailID.Text = String.Empty
                txtEmailID.Focus()
                Return False
            ElseIf Not isValidEmail(strEmailID) Then
                MessageBox.Show("Email address should be in correct format.", My.Settings.strMessageCaption)
                txtEmailID.Focus()
                Return False
            End If
            Return True
        Catch ex As Exception
            ' The exception goes on to btnInsert_Click, whose Catch shows its message.
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Fills the template list from the service, with a blank first entry.
    ''' </summary>
    Private Sub FillTemplateList()
        Dim lstTemplates As List(Of KeyValuePair(Of String, String))
        Try
            ' The credentials are read again right after this, so a login entered in the dialog is
            ' used for this same list request.
            If CheckCredentialDetails() = False Then
                MessageBox.Show("Beltavo credentials are required.", My.Settings.strMessageCaption)
                Dim objfrmLoginCredentials As New frmLoginCredentials
                objfrmLoginCredentials.ShowDialog()
                objfrmLoginCredentials.Dispose()
            End If

            If GetCredentialDetails(strUserID, strPassword) Then
                Dim objCredential As New com.beltavo.SalesEnablement.UserCredential
                objCredential.UserName = strUserID
                objCredential.Password = strPassword
                lstTemplates = WebServiceOperations.getEmailTemplates(objCredential)

                ' A Nothing or empty result leaves the combo box unbound, so ValidateUIFieldData
                ' refuses an insert while no template is selected.
                If lstTemplates IsNot Nothing AndAlso lstTemplates.Count > 0 Then
                    ' For example, a service list of one pair with key T1 becomes two entries, the
                    ' blank pair at index 0 and T1 at index 1, the first index that
                    ' ValidateUIFieldData accepts.
                    lstTemplates.Insert(0, New KeyValuePair(Of String, String)(String.Empty, String.Empty))
                    cmbTemplate.DataSource = New BindingSource(lstTemplates, Nothing)
                    cmbTemplate.ValueMember = "Key"
                    cmbTemplate.DisplayMember = "Value"
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.strErrorMessageCaption)
        End Try
    End Sub

End Class
