Option Compare Text
Imports System.Windows.Forms
Imports Microsoft.Office.Interop
Public Class frmLogCall
    Dim strUserID As String = String.Empty
    Dim strPassword As String = String.Empty
    Dim strEmailID As String = String.Empty
    Dim strMessage As String = String.Empty

    Public Sub New()
        Try
            ' This call is required by the designer.
            InitializeComponent()
            ' Add any initialization after the InitializeComponent() call.

            lblVersionNo.Text = GetAppVersion()
            ' This handler is wired here rather than with Handles.
            AddHandler lblProgressStatus.VisibleChanged, AddressOf lblProgressStatus_VisibleChanged
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.strErrorMessageCaption)
        End Try
    End Sub

    Private Sub frmLogCall_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            strEmailID = getCurrentEmailSenderEmailID() 'retrieve and set email id in its textbox
            txtEmailID.Text = strEmailID
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.strErrorMessageCaption)
        End Try
    End Sub

    Private Sub btnSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSend.Click
        Dim objOutlookApplication As Outlook.Application = Nothing
        Dim objActiveMailItem As Outlook.MailItem = Nothing
        Dim strEntryID As String = String.Empty
        Dim strSubject As String = String.Empty
        Dim strBody As String = String.Empty
        Dim blnCredentials As Boolean = False
        Try
            ' Check if credentials are provided in My Settings window or not
            blnCredentials = CheckCredentialDetails()
            If Not blnCredentials Then
                MessageBox.Show("Beltavo credentials are required.", My.Settings.strMessageCaption)
                Dim objfrmLoginCredentials As New frmLoginCredentials()
                ' The dialog is modal, so the credential check on the next step sees whatever the
                ' user saved here.
                objfrmLoginCredentials.ShowDialog()
                objfrmLoginCredentials.Dispose()
            End If

            ' AndAlso keeps the order: stored credentials are read only after the email field
            ' passes validation. If either check fails, nothing is sent and the form stays open.
            If ValidateUIFieldData() AndAlso GetCredentialDetails(strUserID, strPassword) Then ' if all the UI text field data is validated as given format then go ahead or else prompt user to enter data
                strEmailID = Me.txtEmailID.Text.Trim()
                objOutlookApplication = Globals.ThisAddIn.Application
                strBody = Me.txtMailBody.Text.Trim()
                ' Outlook collections are 1-based, so Item(1) is the first selected item. Only
                ' that item is used, and if it is not a mail item the subject and entry ID are
                ' sent empty.
                If objOutlookApplication.ActiveExplorer().Selection.Count > 0 AndAlso TypeOf (objOutlookApplication.ActiveExplorer().Selection.Item(1)) Is Outlook.MailItem Then
                    objActiveMailItem = TryCast(objOutlookApplication.ActiveExplorer().Selection.Item(1), Outlook.MailItem)
                    strEntryID = objActiveMailItem.EntryID
                    strSubject = objActiveMailItem.Subject
                End If
                ' The web service call below blocks the UI thread, so the label can only show
                ' because its VisibleChanged handler forces a repaint.
                lblProgressStatus.Visible = True
                strMessage = WebServiceOperations.insertCRMActivity(strUserID, strPassword, strEmailID, strSubject, strBody, strEntryID, WebServiceOperations.TaskType.Call)
                ' If the call throws, the Catch below hides the label.
                lblProgressStatus.Visible = False
                ' The form closes only when the service returns a non-empty message. An empty
                ' result leaves the form open with no feedback.
                If Not String.IsNullOrEmpty(strMessage) Then
                    MessageBox.Show(strMessage, My.Settings.strMessageCaption)
                    Me.Close()
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.strErrorMessageCaption)
            lblProgressStatus.Visible = False
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.strErrorMessageCaption)
        End Try
    End Sub

    Private Sub lblProgressStatus_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            lblProgressStatus.Refresh()
            lblProgressStatus.Text = "In Progress..."
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.strErrorMessageCaption)
        End Try
    End Sub

    Private Function ValidateUIFieldData() As Boolean
        Try
            'validate text fields only when log call form button is clicked
            strEmailID = txtEmailID.Text.Trim()
            'validate email address
            If String.IsNullOrEmpty(strEmailID) Then
                MessageBox.Show("Please enter email address.", My.Settings.strMessageCaption)
                ' This clears input that was only whitespace.
                txtEmailID.Text = String.Empty
                txtEmailID.Focus()
                Return False
            ElseIf Not isValidEmail(strEmailID) Then
                MessageBox.Show("Email address should be in correct format.", My.Settings.strMessageCaption)
                txtEmailID.Focus()
                Return False
            Else
                Return True
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function
End Class
