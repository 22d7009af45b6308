''' <summary>
''' Form that records the selected Outlook email as a CRM activity, using the sender address and
''' body text the user can edit first.
''' </summary>
Public Class frmForwardEmailtoCRM

#Region "Local Variables"

    Dim strUserID As String = String.Empty
    Dim strPassword As String = String.Empty
    Dim strEmailID As String = String.Empty
    ''' <summary>
    ''' Holds the pre-filled body on load, then the web service reply after Send.
    ''' </summary>
    Dim strMessage As String = String.Empty

#End Region

#Region "Form Events"

    ''' <summary>
    ''' Show form on initialization
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
        Try
            ' This call is required by the designer.
            InitializeComponent()
            ' Add any initialization after the InitializeComponent() call.
            lblVersionNo.Text = Common.GetAppVersion()
            ' Wired here so the status label repaints the moment it is shown, before the blocking
            ' web service call.
            AddHandler lblProgressStatus.VisibleChanged, AddressOf lblProgressStatus_VisibleChanged

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.MySettings.Default.strErrorMessageCaption)
        End Try
    End Sub

    ''' <summary>
    ''' Set values in form from the current email
    ''' </summary>
    ''' <param name="sender">Any</param>
    ''' <param name="e">Any</param>
    ''' <remarks></remarks>
    Private Sub frmForwardEmailtoCRM_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Only pre-fills the fields; Send uses whatever the text boxes hold at that time.
            strEmailID = Common.getCurrentEmailSenderEmailID()
            strMessage = Common.getCurrentEmailBody()
            txtEmailID.Text = strEmailID
            txtMailBody.Text = strMessage
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.MySettings.Default.strErrorMessageCaption)
        End Try
    End Sub


    ''' <summary>
    ''' Add email as activity to the lead contact
    ''' </summary>
    ''' <param name="sender">Any</param>
    ''' <param name="e">Any</param>
    ''' <remarks></remarks>
    Private Sub btnSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSend.Click
        Dim outApplication As Microsoft.Office.Interop.Outlook.Application = Nothing
        Dim email As Microsoft.Office.Interop.Outlook.MailItem = Nothing
        Dim strEntryID As String = String.Empty
        Dim strSubject As String = String.Empty
        Dim strMessageBody As String = String.Empty
        Try

            ' If credentials are missing, the login dialog is shown modally before continuing.
            Dim blnResult As Boolean = Common.CheckCredentialDetails()

            If blnResult = False Then
                MessageBox.Show("Beltavo credentials are required.", My.MySettings.Default.strMessageCaption)
                Dim objfrmLoginCredentials As New OutlookAddIn1.frmLoginCredentials
                objfrmLoginCredentials.ShowDialog()
                objfrmLoginCredentials.Dispose()
            End If

            If ValidateUIFieldData() = False Then Exit Sub
            ' Credentials are read after the login dialog closes, so values entered there are
            ' used; a False result ends the send with no further message.
            If Common.GetCredentialDetails(strUserID, strPassword) = False Then Exit Sub
            strEmailID = txtEmailID.Text.Trim()
            outApplication = Globals.ThisAddIn.Application
            strMessageBody = txtMailBody.Text.Trim()
            ' Only the first selected item is used. If nothing is selected, or it is not a
            ' MailItem, entry ID and subject stay empty and the activity is still sent.
            If outApplication.ActiveExplorer().Selection.Count > 0 Then
                If TypeOf outApplication.ActiveExplorer().Selection.Item(1) Is Microsoft.Office.Interop.Outlook.MailItem Then
                    email = TryCast(outApplication.ActiveExplorer().Selection.Item(1), Microsoft.Office.Interop.Outlook.MailItem)
                    strEntryID = email.EntryID()
                    strSubject = email.Subject
                End If
            End If

            lblProgressStatus.Visible = True
            strMessage = WebServiceOperations.insertCRMActivity(strUserID, strPassword, strEmailID, strSubject, strMessageBody, strEntryID, WebServiceOperations.TaskType.Email)
            lblProgressStatus.Visible = False
            ' The form closes only when the service returns a non-empty message; otherwise it
            ' stays open for another try.
            If Not String.IsNullOrEmpty(strMessage) Then
                MessageBox.Show(strMessage, My.MySettings.Default.strMessageCaption)
                Me.Close()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.MySettings.Default.strErrorMessageCaption)
            lblProgressStatus.Visible = False
        End Try
    End Sub

    ''' <summary>
    ''' Close the form
    ''' </summary>
    ''' <param name="sender">Any</param>
    ''' <param name="e">Any</param>
    ''' <remarks></remarks>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.MySettings.Default.strErrorMessageCaption)
        End Try
    End Sub

    ''' <summary>
    ''' Change Form controller
    ''' </summary>
    ''' <param name="sender">Any</param>
    ''' <param name="e">Any</param>
    ''' <remarks></remarks>
    Private Sub lblProgressStatus_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            ' The UI thread is busy in the web service call, so a synchronous repaint is needed
            ' for the label to appear.
            lblProgressStatus.Refresh()
            lblProgressStatus.Text = "In Progress..."
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.MySettings.Default.strErrorMessageCaption)
        End Try
    End Sub

#End Region

#Region "Class Methods"

    ''' <summary>
    ''' Validate data entered by the user
    ''' </summary>
    ''' <returns>True if valid data is present
    ''' False if invalid data is present
    ''' </returns>
    ''' <remarks></remarks>
    Private Function ValidateUIFieldData() As Boolean
        Try
            strEmailID = txtEmailID.Text.Trim()
            ' Whitespace-only input counts as empty and is cleared from the box.
            If (String.IsNullOrEmpty(strEmailID)) Then
                MessageBox.Show("Please enter email address.", My.MySettings.Default.strMessageCaption)
                txtEmailID.Text = String.Empty
                txtEmailID.Focus()
                Return False
            ElseIf (Not Common.isValidEmail(strEmailID)) Then
                MessageBox.Show("Email address should be in correct format.", My.MySettings.Default.strMessageCaption)
                txtEmailID.Focus()
                Return False
            End If
            Return True
        Catch ex As Exception
            Throw ex
        End Try
    End Function

#End Region

End Class
