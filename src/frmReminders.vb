' Windows form inside an Outlook add-in that schedules a reminder about the mail item currently
' selected in Outlook by sending it to a web service. On load it fills in the sender's address,
' picks a default time of tomorrow at 13:00 and loads the time zone list from the service. The
' radio buttons write preset times into dtPicker. The Send button checks for stored credentials
' and opens the login dialog if they are missing, validates the fields, builds credential and
' reminder objects and calls insertReminder. The service calls share strUserID and strPassword,
' which GetCredentialDetails fills just before each call.
Imports System
Imports Microsoft
Imports Outlook = Microsoft.Office.Interop.Outlook
Public Class frmReminders
    ''' <summary>
    ''' Filled by Common.GetCredentialDetails before each service call, so they always hold the
    ''' stored credentials rather than anything typed on this form.
    ''' </summary>
    Private strUserID As String = System.String.Empty
    Private strPassword As String = System.String.Empty
    Private strEmailID As String = System.String.Empty
    ''' <summary>
    ''' Holds the reply text from the last insertReminder call; a non-empty reply is shown to the
    ''' user and closes the form.
    ''' </summary>
    Private strMessage As String = String.Empty

    Public Sub New()
        Try
            InitializeComponent()
            Me.lblVersionNo.Text = Common.GetAppVersion()
            ' Wired here so that every show or hide of the progress label repaints it before the
            ' blocking service call that follows.
            AddHandler lblProgressStatus.VisibleChanged, AddressOf lblProgressStatus_VisibleChanged
        Catch ex As Exception
            MessageBox.Show(ex.Message, MySettings.Default.strErrorMessageCaption)
        End Try
    End Sub

    Private Sub frmReminders_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            strEmailID = Common.getCurrentEmailSenderEmailID()
            txtEmailID.Text = strEmailID
            rdbtn4.Checked = True
            ' Gives tomorrow at 13:00, for example 10:00 today becomes tomorrow 13:00, which
            ' matches the rdbtn4 preset checked on the line above.
            dtPicker.Value = Date.Today.AddDays(1).AddHours(13)
            ' This may open the login dialog during load, because the time zone fetch needs
            ' credentials.
            FillSelectTimeZoneList()
        Catch ex As Exception
            MessageBox.Show(ex.Message, MySettings.Default.strErrorMessageCaption)
        End Try
    End Sub

    Private Sub btnSend_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSend.Click
        Dim objApplication As Outlook.Application = Nothing
        Dim strEmailBody As String = String.Empty
        Dim strSenderEmailEntryID As String = String.Empty
        Dim objSenderEmail As Outlook.MailItem = Nothing
        Dim dtMyReminder As DateTime = DateTime.Now
        Dim strMessagetoSend As String = String.Empty
        Dim subjectLine As String = String.Empty

        Try
            ' Checking user credentials
            Dim blnValidCred As Boolean = Common.CheckCredentialDetails()
            If Not blnValidCred Then
                MessageBox.Show("Beltavo credentials are required.", MySettings.Default.strMessageCaption)
                Dim objfrmLoginCredentials As New frmLoginCredentials
                objfrmLoginCredentials.ShowDialog()
                objfrmLoginCredentials.Dispose()
            End If
            ' Read into the field before validation because ValidateUIFieldData checks strEmailID
            ' and not the text box.
            strEmailID = txtEmailID.Text.Trim
            If ValidateUIFieldData() Then
                ' If the stored credentials still cannot be read, for example because the login
                ' dialog was cancelled, nothing is sent and no message is shown.
                If Common.GetCredentialDetails(strUserID, strPassword) Then
                    objApplication = Globals.ThisAddIn.Application

                    'Getting current active E-mail
                    If objApplication.ActiveExplorer().Selection.Count > 0 Then
                        If TypeOf objApplication.ActiveExplorer().Selection.Item(1) Is Outlook.MailItem Then
                            objSenderEmail = TryCast(objApplication.ActiveExplorer().Selection(1), Outlook.MailItem)
                            strSenderEmailEntryID = objSenderEmail.EntryID
                            subjectLine = objSenderEmail.Subject
                            strEmailBody = objSenderEmail.Body
                        End If
                    End If
                    strMessagetoSend = txtNote.Text.Trim
                    dtMyReminder = dtPicker.Value
                    Dim objCredential As com.beltavo.SalesEnablement.UserCredential = New com.beltavo.SalesEnablement.UserCredential()
                    objCredential.UserName = strUserID
                    objCredential.Password = strPassword

                    Dim objReminder As com.beltavo.SalesEnablement.RemindersRest = New com.beltavo.SalesEnablement.RemindersRest()
                    objReminder.EmailAddress = strEmailID
                    ' The plain-text body is wrapped in bold tags, so the service receives it as
                    ' HTML.
                    objReminder.EmailText = "<b>" & strEmailBody & "</b>"
                    ' SelectedValue is the Key half of the chosen pair because ValueMember is
                    ' "Key"; the displayed text is the Value half.
                    objReminder.RegionsTimeZonesId = CStr(cmbTimeZone.SelectedValue)
                    objReminder.ReminderDate = dtMyReminder
                    objReminder.ReminderNote = strMessagetoSend
                    objReminder.SubjectLine = subjectLine
                    objReminder.EmailClient = "Outlook"
                    objReminder.EmailClientVersion = Common.GetAppVersion()

                    ' The call below runs on the UI thread, so the label stays visible only
                    ' because the VisibleChanged handler forces a repaint.
                    lblProgressStatus.Visible = True
                    strMessage = WebServiceOperations.insertReminder(objCredential, objReminder)
                    lblProgressStatus.Visible = False

                    ' An empty reply leaves the form open with no notice, so the user can try
                    ' again.
                    If Not String.IsNullOrEmpty(strMessage) Then
                        MessageBox.Show(strMessage, MySettings.Default.strMessageCaption)
                        Me.Close()
                    End If
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, MySettings.Default.strErrorMessageCaption)
            ' Hides the label when the service call throws, since the line that normally hides it
            ' is skipped.
            lblProgressStatus.Visible = False
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, MySettings.Default.strErrorMessageCaption)
        End Try
    End Sub

    Private Sub lblProgressStatus_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            ' Forces the label to repaint at once, because the message loop does not run while the
            ' service call is blocking.
            lblProgressStatus.Refresh()
            lblProgressStatus.Text = "In Progress..."
        Catch ex As Exception
            MessageBox.Show(ex.Message, MySettings.Default.strErrorMessageCaption)
        End Try
    End Sub


    ' This method checks if emailid is blank or not. If it is blank then focus will be set to that field.
    ' If emailid is not null, then it checks email address format. Any invalid format will throw an error.
    ' and sets the focus to that field.
    Private Function ValidateUIFieldData() As Boolean
        Try
            If String.IsNullOrEmpty(strEmailID) Then
                MessageBox.Show("Please enter email address.", MySettings.Default.strMessageCaption)
                txtEmailID.Text = String.Empty
                txtEmailID.Focus()
                Return False
            ElseIf Not Common.isValidEmail(strEmailID) Then
                MessageBox.Show("Email address should be in correct format.", MySettings.Default.strMessageCaption)
                txtEmailID.Focus()
                Return False
            ElseIf cmbTimeZone.SelectedIndex <= 0 Then
                MessageBox.Show("Please select time zone.", MySettings.Default.strMessageCaption)
                cmbTimeZone.Focus()
                Return False
            Else
                Return True
            End If
        Catch ex As Exception
            ' The exception goes back to the caller's handler, which shows its message.
            Throw ex
        End Try
    End Function

    Private Sub cmbTimeZone_MouseClick(sender As Object, e As System.EventArgs) Handles cmbTimeZone.MouseClick, cmbTimeZone.Click
        Try
            ' The list is fetched again only while it is empty, for example when loading failed or
            ' credentials were missing at startup.
            If Me.cmbTimeZone.Items.Count <= 0 Then
                lblProgressStatus.Visible = True
                FillSelectTimeZoneList()
                lblProgressStatus.Visible = False
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, MySettings.Default.strErrorMessageCaption)
        End Try
    End Sub

    ' This method to fill time zone list.
    Private Sub FillSelectTimeZoneList()
        Dim strTimeZoneList As List(Of KeyValuePair(Of String, String)) = New List(Of KeyValuePair(Of String, String))()
        Dim valuemsg As New KeyValuePair(Of String, String)(String.Empty, String.Empty)
        Try
            'Checking user cred is there or not.
            Dim blnValidCred As Boolean = Common.CheckCredentialDetails()
            If Not blnValidCred Then
                MessageBox.Show("Beltavo credentials are required.", MySettings.Default.strMessageCaption)
                Dim objfrmLoginCredentials As New frmLoginCredentials
                objfrmLoginCredentials.ShowDialog()
                objfrmLoginCredentials.Dispose()
            End If
            If (Common.GetCredentialDetails(strUserID, strPassword)) Then
                Dim objCredential As com.beltavo.SalesEnablement.UserCredential = New com.beltavo.SalesEnablement.UserCredential()
                objCredential.UserName = strUserID
                objCredential.Password = strPassword
                Dim selectedItem As KeyValuePair(Of String, String) = New KeyValuePair(Of String, String)(String.Empty, String.Empty)
                ' selectedItem starts as an empty pair and is later used to choose the initial
                ' selection.
                strTimeZoneList = WebServiceOperations.getTimeZones(objCredential, selectedItem)

                If (strTimeZoneList IsNot Nothing) AndAlso (strTimeZoneList.Count > 0) Then
                    valuemsg = New KeyValuePair(Of String, String)(String.Empty, String.Empty)
                    ' Adds a blank entry at the top so the user must make an explicit choice;
                    ' validation rejects index 0.
                    strTimeZoneList.Insert(0, valuemsg)
                    Me.cmbTimeZone.DataSource = New BindingSource(strTimeZoneList, Nothing)
                    Me.cmbTimeZone.ValueMember = "Key"
                    Me.cmbTimeZone.DisplayMember = "Value"
                    ' IndexOf returns the first pair equal to selectedItem. If that is still two
                    ' empty strings, the match is the placeholder at index 0; if there is no
                    ' match, the result is -1. Either way validation still requires a choice.
                    Me.cmbTimeZone.SelectedIndex = strTimeZoneList.IndexOf(selectedItem)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, MySettings.Default.strErrorMessageCaption)
        End Try
    End Sub

    Private Sub rdbtn1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rdbtn1.CheckedChanged
        Try
            If rdbtn1.Checked Then
                ' Sets tomorrow at 08:00 on any day of the week.
                dtPicker.Value = Date.Today.AddDays(1).AddHours(8)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, MySettings.Default.strErrorMessageCaption)
        End Try
    End Sub

    Private Sub rdbtn2_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rdbtn2.CheckedChanged
        Try
            If rdbtn2.Checked Then
                ' On a Friday, adding three days gives Monday at 08:00; on every other day,
                ' including weekends, the time is the next day at 08:00.
                If Date.Today.DayOfWeek = DayOfWeek.Friday Then
                    dtPicker.Value = Date.Today.AddDays(3).AddHours(8)
                Else
                    dtPicker.Value = Date.Today.AddDays(1).AddHours(8)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, MySettings.Default.strErrorMessageCaption)
        End Try
    End Sub

    Private Sub rdbtn3_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rdbtn3.CheckedChanged
        Try
            If rdbtn3.Checked Then
                ' Sets tomorrow at 13:00, the same value as the rdbtn4 preset and the load
                ' default.
                dtPicker.Value = Date.Today.AddDays(1).AddHours(13)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, MySettings.Default.strErrorMessageCaption)
        End Try
    End Sub

    Private Sub rdbtn4_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles rdbtn4.CheckedChanged
        Try
            If rdbtn4.Checked Then
                ' This also runs during load, when rdbtn4 is checked, before the load handler sets
                ' the same time directly.
                dtPicker.Value = Date.Today.AddDays(1).AddHours(13)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, MySettings.Default.strErrorMessageCaption)
        End Try
    End Sub
End Class
