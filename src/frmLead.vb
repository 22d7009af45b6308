''' <summary>
''' Form that collects a sales lead, sends it through a web service and closes once the service
''' returns a message. On load, the email box is filled from the current email sender. On Insert, it
''' makes sure credentials are stored, showing the login dialog if they are not. It then reads the
''' stored credentials and copies the trimmed text boxes into the class fields, which
''' CheckUIFieldData validates. Only after that does it build the credential and lead objects for
''' WebServiceOperations.insertLead. A progress label stays visible only while that call runs.
''' </summary>
Public Class frmLead

#Region "Declare Variables"
    Dim strUserID As String = String.Empty
    Dim strPassword As String = String.Empty
    Dim strFirstName As String = String.Empty
    Dim strLastName As String = String.Empty
    Dim strEmailID As String = String.Empty
    Dim strCompanyName As String = String.Empty
    Dim strPhoneNo As String = String.Empty
    Dim strMessage As String = String.Empty
#End Region

    Public Sub New()
        Try
            InitializeComponent()
            'Get current build version details and assign to Version Label control.
            lblVersionNo.Text = Common.GetAppVersion
            ' The handler is attached here rather than with Handles, and it fires both when the
            ' label is shown and when it is hidden.
            AddHandler lblProgressStatus.VisibleChanged, AddressOf lblProgressStatus_VisibleChanged

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.strErrorMessageCaption)
        End Try
    End Sub

    'Page Loading Here
    Private Sub frmLead_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' This is only a prefill: the Insert click reads txtEmailID again, so any edit the
            ' user makes is what gets sent.
            strEmailID = Common.getCurrentEmailSenderEmailID()
            txtEmailID.Text = strEmailID

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.strErrorMessageCaption)
        End Try
    End Sub

    'Insert lead details into CRM
    Private Sub btnInsertLead_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnInsertLead.Click
        Try
            'Check user credential specific field value
            Dim CredentialStatus As Boolean = Common.CheckCredentialDetails()
            ' After the modal login dialog closes, the stored credentials are read again below; if
            ' they are still missing, the click ends without any message.
            If Not CredentialStatus Then
                MessageBox.Show("Beltavo credentials are required.", My.Settings.strMessageCaption)

                Dim objfrmCredentials As New frmLoginCredentials
                objfrmCredentials.ShowDialog()
                objfrmCredentials.Dispose()
            End If

            '##### Check the stored credential values #####
            If Common.GetCredentialDetails(strUserID, strPassword) Then
                ' Trimming makes whitespace-only input count as empty, so a last name of only
                ' spaces fails validation.
                strFirstName = txtFirstName.Text.Trim
                strLastName = txtLastName.Text.Trim
                strEmailID = txtEmailID.Text.Trim
                strCompanyName = txtCompanyName.Text.Trim
                strPhoneNo = txtPhoneNo.Text.Trim

                'Checked lead form field value
                Dim UIFieldValueResult As Boolean
                ' The validator reads the class fields rather than the text boxes, so the
                ' assignments above must come first.
                UIFieldValueResult = CheckUIFieldData()

                If UIFieldValueResult Then
                    Dim CreatedLeadResult As Boolean
                    'Show label visible
                    lblProgressStatus.Visible = True

                    'Create Instance for user credential parameters
                    Dim UserCredential As New com.beltavo.SalesEnablement.UserCredential
                    UserCredential.UserName = strUserID
                    UserCredential.Password = strPassword

                    'Create Instance for lead parameters
                    Dim objLead As New com.beltavo.SalesEnablement.Lead
                    objLead.FirstName = strFirstName
                    objLead.LastName = strLastName
                    objLead.Email = strEmailID
                    objLead.CompanyName = strCompanyName
                    objLead.Phone = strPhoneNo
                    'Insert lead details using Web method
                    strMessage = WebServiceOperations.insertLead(UserCredential, objLead, CreatedLeadResult)

                    lblProgressStatus.Visible = False
                    ' An empty message leaves the form open with its input intact; any non-empty
                    ' message is shown and the form closes.
                    If Not String.IsNullOrEmpty(strMessage) Then
                        MessageBox.Show(strMessage, My.Settings.strMessageCaption)
                        Close()
                    End If
                End If
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.strErrorMessageCaption)
            ' The label is hidden here too, so it does not stay on screen after a failed call.
            lblProgressStatus.Visible = False
        End Try
    End Sub

    'Close button control
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.strErrorMessageCaption)
        End Try
    End Sub

    'Label control popup process here
    Private Sub lblProgressStatus_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            ' The text is reset on every visibility change, so the label always reads the same
            ' message whenever it is shown.
            lblProgressStatus.Refresh()
            lblProgressStatus.Text = "In Progress..."

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.strErrorMessageCaption)
        End Try
    End Sub

    'Check form field value
    Private Function CheckUIFieldData() As Boolean
        Try
            'lastname
            If String.IsNullOrEmpty(strLastName) Then
                MessageBox.Show("Please enter last name.", My.Settings.strMessageCaption)
                ' Clearing the box removes any leftover whitespace, because the trimmed value was
                ' empty.
                txtLastName.Text = String.Empty
                txtLastName.Focus()
                Return False
            End If
            'emailid
            If String.IsNullOrEmpty(strEmailID) Then
                MessageBox.Show("Please enter email address.", My.Settings.strMessageCaption)
                txtEmailID.Text = String.Empty
                txtEmailID.Focus()
                Return False
            End If
            'valid email address
            If Not Common.isValidEmail(strEmailID) Then
                MessageBox.Show("Email address should be in correct format.", My.Settings.strMessageCaption)
                ' Unlike the empty case, the text is kept so the user can correct it.
                txtEmailID.Focus()
                Return False
            End If
            Return True
        Catch ex As Exception
            ' The exception is rethrown to the Insert click handler, whose Catch shows it and
            ' hides the progress label.
            Throw ex
        End Try
    End Function

End Class
