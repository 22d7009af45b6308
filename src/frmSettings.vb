' Lets the user pick four default behaviours (tracking, pushing to CRM, allowing PDF download and
' warning about recipients), then saves them with the stored credentials after a fresh login
' succeeds. The constructor binds each combo box to a two-entry list, Load selects entries from
' the saved settings or from fixed defaults, and Submit logs in with the stored user ID and
' password. On a Success reply, Submit encrypts the user ID, password and token and stores them
' with the chosen flags and an expiry. Option Compare Text makes string comparisons with = ignore
' case.
Option Compare Text

Public Class frmSettings
    ''' <summary>
    ''' Credentials read from storage and the returned token; Submit overwrites them with their
    ''' encrypted forms before saving.
    ''' </summary>
    Dim strUserID As String = String.Empty
    Dim strPassword As String = String.Empty
    Dim strToken As String = String.Empty

    ''' <summary>
    ''' Each combo box gets two entries keyed "1" and "2", so index 0 is always the On or checked
    ''' choice and index 1 the Off or unchecked one; Load and Submit rely on this order.
    ''' </summary>
    Sub New()
        Try
            ' This call is required by the designer.
            InitializeComponent()


            Dim SettingTrackStatus As New Dictionary(Of String, String)
            SettingTrackStatus.Add("1", "Default track open On")
            SettingTrackStatus.Add("2", "Default track open Off")

            cmbTrackStatus.DataSource = New BindingSource(SettingTrackStatus, Nothing)
            cmbTrackStatus.ValueMember = "Key"
            cmbTrackStatus.DisplayMember = "Value"

            Dim SettingPushToCRM As New Dictionary(Of String, String)
            SettingPushToCRM.Add("1", "Default Push to CRM On")
            SettingPushToCRM.Add("2", "Default Push to CRM Off")

            cmbPushToCRM.DataSource = New BindingSource(SettingPushToCRM, Nothing)
            cmbPushToCRM.ValueMember = "Key"
            cmbPushToCRM.DisplayMember = "Value"

            Dim SettingPDFDownload As New Dictionary(Of String, String)
            SettingPDFDownload.Add("1", "Default Allow PDF download checked")
            SettingPDFDownload.Add("2", "Default Allow PDF download unchecked")

            cmbPDFDownload.DataSource = New BindingSource(SettingPDFDownload, Nothing)
            cmbPDFDownload.ValueMember = "Key"
            cmbPDFDownload.DisplayMember = "Value"


            Dim SettingWarnRecipients As New Dictionary(Of String, String)
            SettingWarnRecipients.Add("1", "Warning On")
            SettingWarnRecipients.Add("2", "Warning Off")

            cmbWarnforRecipients.DataSource = New BindingSource(SettingWarnRecipients, Nothing)
            cmbWarnforRecipients.ValueMember = "Key"
            cmbWarnforRecipients.DisplayMember = "Value"

            lblVersionNo.Text = Common.GetAppVersion()

            ' Wired here rather than with Handles; it runs whenever the label is shown or hidden.
            AddHandler lblProgressStatus.VisibleChanged, AddressOf lblProgressStatus_VisibleChanged

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.MySettings.Default.strErrorMessageCaption)
        End Try

    End Sub
    ''' <summary>
    ''' Saved settings are shown only when both a stored user ID and password are non-blank; a
    ''' failed or missing read blanks both so the check below fails.
    ''' </summary>
    Private Sub frmSettings_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            If Common.CheckCredentialDetails() = True Then
                If Common.GetCredentialDetails(strUserID, strPassword) = False Then
                    strUserID = String.Empty
                    strPassword = String.Empty
                End If
            Else
                strUserID = String.Empty
                strPassword = String.Empty
            End If

            ' Each saved flag maps True to index 0 and False to index 1.
            If Not (strUserID.Trim = String.Empty) And Not (strPassword.Trim = String.Empty) Then

                Dim AppSettingsItem As New AppSettings
                AppSettingsItem = Common.getApplicationSettings()

                If AppSettingsItem.TrackStatus = True Then
                    cmbTrackStatus.SelectedIndex = 0
                Else
                    cmbTrackStatus.SelectedIndex = 1
                End If

                If AppSettingsItem.PushToCRM = True Then
                    cmbPushToCRM.SelectedIndex = 0
                Else
                    cmbPushToCRM.SelectedIndex = 1
                End If

                If AppSettingsItem.PDFDownload = True Then
                    cmbPDFDownload.SelectedIndex = 0
                Else
                    cmbPDFDownload.SelectedIndex = 1
                End If

                If AppSettingsItem.WarnforRecipients = True Then
                    cmbWarnforRecipients.SelectedIndex = 0
                Else
                    cmbWarnforRecipients.SelectedIndex = 1
                End If
            Else
                cmbTrackStatus.SelectedIndex = 0
                cmbPushToCRM.SelectedIndex = 1
                cmbPDFDownload.SelectedIndex = 1
                cmbWarnforRecipients.SelectedIndex = 0
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.MySettings.Default.strErrorMessageCaption)
        End Try

    End Sub
    ''' <summary>
    ''' Credentials are read from storage again on each click rather than reused from Load.
    ''' </summary>
    Private Sub btnSubmit_Click(sender As Object, e As EventArgs) Handles btnSubmit.Click
        Dim strmessage As String = String.Empty
        Try
            If Common.CheckCredentialDetails() = True Then
                If Common.GetCredentialDetails(strUserID, strPassword) = False Then
                    strUserID = String.Empty
                    strPassword = String.Empty
                End If
            Else
                strUserID = String.Empty
                strPassword = String.Empty
            End If

            If Not (strUserID.Trim = String.Empty) And Not (strPassword.Trim = String.Empty) Then

                ' Shown before the login call so the user sees progress while the request runs.
                lblProgressStatus.Visible = True

                Dim restToken As com.beltavo.SalesEnablement.RestTokenResponse = WebServiceOperations.getLoginToken(strUserID, strPassword)

                ' A null response shows no message; the label is simply hidden below.
                If Not restToken Is Nothing Then
                    strmessage = restToken.message
                    strToken = restToken.access_token
                    ' String.Compare is case-sensitive and is not affected by Option Compare, so
                    ' only the exact text "Success" saves settings.
                    If String.Compare(strmessage, "Success") = 0 Then
                        Dim objUser As New UserRegistration
                        Dim objEncryptDecrypt As EncryptionDecryption = New EncryptionDecryption

                        strUserID = objEncryptDecrypt.EncryptData(strUserID)
                        strPassword = objEncryptDecrypt.EncryptData(strPassword)
                        strToken = objEncryptDecrypt.EncryptData(strToken)


                        objUser.UserID = strUserID
                        objUser.Password = strPassword
                        objUser.Token = strToken

                        ' expires_in is divided by 3600 and added as hours, with floating-point
                        ' division: 7200 gives 2 hours, 1800 gives half an hour from now.
                        objUser.Expiry = DateTime.Now.AddHours(restToken.expires_in / 3600)

                        ' For tracking and the recipient warning, any index other than 1 counts as
                        ' on, so an unselected box (-1) gives True.
                        If cmbTrackStatus.SelectedIndex = 1 Then
                            objUser.TrackStatus = False
                        Else
                            objUser.TrackStatus = True
                        End If

                        ' For push to CRM and PDF download, only index 0 counts as on, so an
                        ' unselected box gives False.
                        If cmbPushToCRM.SelectedIndex = 0 Then
                            objUser.PushToCRM = True
                        Else
                            objUser.PushToCRM = False
                        End If


                        If cmbPDFDownload.SelectedIndex = 0 Then
                            objUser.PDFDownload = True
                        Else
                            objUser.PDFDownload = False
                        End If

                        If cmbWarnforRecipients.SelectedIndex = 1 Then
                            objUser.WarnforRecipients = False
                        Else
                            objUser.WarnforRecipients = True
                        End If

                        ' The saved object holds the encrypted user ID, password and token along
                        ' with the four flags and the expiry.
                        Common.SaveCredentialDetails(objUser)

                        lblProgressStatus.Visible = False
                        MessageBox.Show(strmessage, My.MySettings.Default.strMessageCaption)
                        ' The form closes only after a successful save; any other message leaves
                        ' it open so the user can try again.
                        Me.Close()
                    Else
                        lblProgressStatus.Visible = False
                        MessageBox.Show(strmessage, My.MySettings.Default.strMessageCaption)
                    End If
                End If
                lblProgressStatus.Visible = False
            Else
                ' Reached when no complete credentials are stored, so no login is attempted.
                MessageBox.Show("Settings can't be saved.")
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.MySettings.Default.strErrorMessageCaption)

            ' Hides the progress label that may have been shown before the exception.
            lblProgressStatus.Visible = False
        End Try
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Try

            Me.Close()

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.MySettings.Default.strErrorMessageCaption)
        End Try
    End Sub
    ''' <summary>
    ''' Repaints the label at once and sets its text, on hiding as well as on showing.
    ''' </summary>
    Private Sub lblProgressStatus_VisibleChanged(sender As Object, e As EventArgs)
        Try
            lblProgressStatus.Refresh()
            lblProgressStatus.Text = "In Progress..."


        Catch ex As Exception
            MessageBox.Show(ex.Message, My.MySettings.Default.strErrorMessageCaption)
        End Try
    End Sub

End Class
