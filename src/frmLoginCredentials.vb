' Drives a two-step sign-in dialog. The user name is checked first against a web service, and then
' a password panel or a create-account prompt takes the same spot. A successful token request
' stores encrypted credentials and closes the form. The fields strUserID and strPassword carry
' state between steps: Load fills them from saved credentials, btnSubmit_Click keeps the saved
' password only when the name is unchanged, and btnLogin_Click overwrites them with encrypted
' values before saving. Option Compare Text makes the = string tests, such as the validation-type
' checks, case-insensitive, while String.Compare calls stay case-sensitive.
Option Compare Text
Imports System
Imports System.Windows.Forms
Imports System.Diagnostics

Public Class frmLoginCredentials

#Region "Variables"
    ''' <summary>
    ''' User name in use. It is loaded from storage, then replaced by the trimmed text box value on
    ''' submit.
    ''' </summary>
    Dim strUserID As String = String.Empty
    ''' <summary>
    ''' Saved password kept from Load so it can prefill the password box, and cleared when a
    ''' different user name is submitted.
    ''' </summary>
    Dim strPassword As String = String.Empty
    Dim strToken As String = String.Empty
    Dim flag_TrackStatus As Boolean
    ''' <summary>
    ''' Set by btnSubmit_Click to True when the service reports a Valid account and False when it
    ''' reports Invalid. btnYes_Click reads it to decide whether to show the forgot-password link.
    ''' </summary>
    Dim flag_AccountExist As Boolean
    ''' <summary>
    ''' Tells CheckUIFieldData which step to validate: False checks the user name and True checks
    ''' the password.
    ''' </summary>
    Dim flag_Credentials As Boolean
#End Region
#Region "Constructor"

    Public Sub New()

        Try
            InitializeComponent()
            lblVersionNo.Text = Common.GetAppVersion()
            ' The handler is attached here instead of with Handles. It resets the progress text
            ' each time the label is shown or hidden.
            AddHandler lblProgressStatus.VisibleChanged, AddressOf lblProgressStatus_VisibleChanged
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.strErrorMessageCaption)
        End Try
    End Sub

#End Region
#Region "Form Events"

    Private Sub frmLoginCredentials_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' Both failure paths leave the fields empty, so a missing or unreadable store gives an
            ' empty user name box.
            If (Common.CheckCredentialDetails()) Then
                If (Common.GetCredentialDetails(strUserID, strPassword) = False) Then
                    strUserID = String.Empty
                    strPassword = String.Empty
                End If
            Else
                strUserID = String.Empty
                strPassword = String.Empty
            End If
            txtUserName.Text = strUserID.Trim
            txtUserName.Focus()
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.strErrorMessageCaption)
        End Try

    End Sub
    Private Sub btnSubmit_Click(sender As Object, e As EventArgs) Handles btnSubmit.Click
        Dim strMessage As String = String.Empty

        Try

            If String.Compare(strUserID, txtUserName.Text.Trim) = 0 Then
                strUserID = txtUserName.Text.Trim
            Else
                strUserID = txtUserName.Text.Trim
                strPassword = String.Empty
            End If
            flag_Credentials = False
            If (CheckUIFieldData(flag_Credentials) = True) Then
                ' The progress label is moved into the panel currently on screen so it shows
                ' there.
                lblProgressStatus.Parent = pnlUserName
                lblProgressStatus.Visible = True
                Dim objusercredential As New com.beltavo.SalesEnablement.UserCredential
                Dim objuservalidation As New com.beltavo.SalesEnablement.userValidation
                objusercredential.UserName = strUserID
                ' Only the name is checked at this stage, so the password goes out empty.
                objusercredential.Password = String.Empty

                ' The call runs synchronously on the UI thread, which is why the label is shown
                ' before it and hidden right after.
                objuservalidation = WebServiceOperations.loginValidationEmail(objusercredential)

                lblProgressStatus.Visible = False
                ' A Nothing result leaves the name panel in place with no message.
                If objuservalidation IsNot Nothing Then
                    strMessage = objuservalidation.RequestMessage

                    'Check the existing userstatus whether he is registered one or not
                    If (objuservalidation.validationType = [Enum].GetName(GetType(WebServiceOperations.UserValidationType), WebServiceOperations.UserValidationType.Disabled)) Then
                        ' Disabled accounts get the service message and stay on the name step.
                        MessageBox.Show(strMessage)
                    ElseIf (objuservalidation.validationType = [Enum].GetName(GetType(WebServiceOperations.UserValidationType), WebServiceOperations.UserValidationType.Invalid)) Then

                        pnlYesNoOption.Visible = True
                        pnlUserName.Visible = False
                        pnlPassword.Visible = False
                        ' The prompt panel is moved onto the name panel's spot so the steps appear
                        ' to replace each other.
                        pnlYesNoOption.Location = pnlUserName.Location
                        lblMsgforAccount.Text = "No account exists for " & String.Format("""{0}""", strUserID) & " Would you like to create a new account?"
                        flag_AccountExist = False
                    ElseIf (objuservalidation.validationType = [Enum].GetName(GetType(WebServiceOperations.UserValidationType), WebServiceOperations.UserValidationType.Valid)) Then
                        pnlPassword.Visible = True
                        pnlUserName.Visible = False
                        pnlYesNoOption.Visible = False
                        pnlPassword.Location = pnlUserName.Location
                        ' Prefilled only when the submitted name matched the saved one, otherwise
                        ' empty.
                        txtPassword.Text = strPassword
                        txtPassword.Focus()
                        flag_AccountExist = True
                    End If
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.strErrorMessageCaption)
            lblProgressStatus.Visible = False
        End Try
    End Sub
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Try
            Me.Close()

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.strErrorMessageCaption)
        End Try
    End Sub
    ''' <summary>
    ''' The parameter shadows the field of the same name. False requires a non-empty name that
    ''' passes Common.isValidEmail, and True requires a non-empty password. Each failure shows a
    ''' message, focuses the relevant box and returns False.
    ''' </summary>
    Private Function CheckUIFieldData(ByVal flag_Credentials As Object) As Boolean
        Try
            If (flag_Credentials = False) Then
                If (String.IsNullOrEmpty(strUserID)) Then
                    MessageBox.Show("Please enter user name.", My.Settings.strMessageCaption)
                    txtUserName.Text = String.Empty
                    txtUserName.Focus()
                    Return False
                ElseIf (Common.isValidEmail(strUserID) = False) Then
                    MessageBox.Show("User name must be an email address. It should not be free text.", My.Settings.strMessageCaption)
                    txtUserName.Focus()
                    Return False
                End If
            Else
                If (String.IsNullOrEmpty(strPassword)) Then
                    MessageBox.Show("Please enter password.", My.Settings.strMessageCaption)
                    txtPassword.Text = String.Empty
                    txtPassword.Focus()
                    Return False
                End If
            End If
            Return True
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' Fires on both show and hide, forcing a repaint before setting the text.
    ''' </summary>
    Private Sub lblProgressStatus_VisibleChanged(sender As Object, e As EventArgs)
        Try
            lblProgressStatus.Refresh()
            lblProgressStatus.Text = "In Progress..."
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.strErrorMessageCaption)
        End Try
    End Sub
    Private Sub txtUserName_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtUserName.KeyPress
        Try
            ' Character 13 is Enter, so pressing it in the name box acts like the submit button.
            If (e.KeyChar = ChrW(13)) Then
                btnSubmit_Click(sender, e)
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    Private Sub txtPassword_KeyPress(sender As Object, e As KeyPressEventArgs)
        Try
            If (e.KeyChar = ChrW(13)) Then
                btnSubmit_Click(sender, e)
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Declining account creation returns to an empty name step.
    ''' </summary>
    Private Sub btnNo_Click(sender As Object, e As EventArgs) Handles btnNo.Click
        Try
            pnlYesNoOption.Visible = False
            pnlUserName.Visible = True
            pnlPassword.Visible = False
            txtUserName.Text = String.Empty
            txtUserName.Focus()
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.strErrorMessageCaption)
        End Try
    End Sub

    Private Sub btnYes_Click(sender As Object, e As EventArgs) Handles btnYes.Click
        Try
            pnlYesNoOption.Visible = False
            pnlPassword.Visible = True
            pnlUserName.Visible = False
            pnlPassword.Location = pnlUserName.Location
            txtPassword.Text = String.Empty
            txtPassword.Focus()
            ' The link appears only when the last submit found an existing account.
            If (flag_AccountExist = True) Then
                lblForgetPassword.Visible = True
            Else
                lblForgetPassword.Visible = False
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.strErrorMessageCaption)
        End Try
    End Sub

    Private Sub lblForgetPassword_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblForgetPassword.LinkClicked
        Try
            Dim resetUrl As String = String.Empty
            resetUrl = "https://app.salesportal.example/DefaultReset.aspx"
            ' Process.Start receives the reset page address instead of an executable.
            Dim p As New ProcessStartInfo(resetUrl)
            Process.Start(p)
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.strErrorMessageCaption)
        End Try
    End Sub

    Private Sub btnLogin_Click(sender As Object, e As EventArgs) Handles btnLogin.Click
        Dim response As com.beltavo.SalesEnablement.RestTokenResponse
        Dim strMessage As String = String.Empty
        Try
            ' Trimmed, so a password of only spaces fails the empty check.
            strPassword = txtPassword.Text.Trim
            flag_Credentials = True
            If (CheckUIFieldData(flag_Credentials) = True) Then
                'Show the status message
                lblProgressStatus.Parent = pnlPassword
                lblProgressStatus.Visible = True
                'Request a login token for the entered credentials
                response = WebServiceOperations.getLoginToken(strUserID, strPassword)

                'If user is valid then store the encrypted info
                If response IsNot Nothing Then
                    strMessage = response.message
                    strToken = response.access_token
                    ' Only the exact, case-sensitive message "Success" logs in. Any other message
                    ' from the service is shown to the user as is.
                    If (String.Compare(strMessage, "Success") = 0) Then

                        'Save entered username and pwd in credential details
                        Dim objCredentialDetail As New UserRegistration
                        Dim objEncryption As New EncryptionDecryption
                        ' From here on the fields hold encrypted text, not the values the user
                        ' typed.
                        strUserID = objEncryption.EncryptData(strUserID)
                        strPassword = objEncryption.EncryptData(strPassword)
                        strToken = objEncryption.EncryptData(strToken)

                        objCredentialDetail.UserID = strUserID
                        objCredentialDetail.Password = strPassword
                        objCredentialDetail.Token = strToken
                        ' expires_in is treated as seconds and turned into hours with floating
                        ' division, so 5400 gives 1.5 hours from now.
                        objCredentialDetail.Expiry = Date.Now.AddHours((response.expires_in) / 3600)
                        objCredentialDetail.TrackStatus = True
                        objCredentialDetail.WarnforRecipients = True
                        Common.SaveCredentialDetails(objCredentialDetail)
                        lblProgressStatus.Visible = False
                        strMessage = "You are now logged in."
                        MessageBox.Show(strMessage, My.Settings.strMessageCaption)
                        Me.Close()
                    Else
                        lblProgressStatus.Visible = False
                        MessageBox.Show(strMessage, My.Settings.strMessageCaption)
                    End If
                End If
                ' Also hides the label when the token response is Nothing, a case in which no
                ' message is shown.
                lblProgressStatus.Visible = False
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.strErrorMessageCaption)
            lblProgressStatus.Visible = False
        End Try
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.strErrorMessageCaption)
        End Try
    End Sub

#End Region

End Class
