Option Compare Text
Public Class frmMarketingAutomation


#Region "Variable Declaration"
    Dim strUserID As String = String.Empty
    Dim strPassword As String = String.Empty
    Dim strName As String = String.Empty
    Dim strID As String = String.Empty
    Dim strEmailID As String = String.Empty
    Dim strMessage As String = String.Empty
#End Region


#Region "Constructor"
    Public Sub New()
        Try
            ' This call is required by the Windows Form Designer.
            InitializeComponent()
            ' Add any initialization after the InitializeComponent() call.
            lblVersionNo.Text = Common.GetAppVersion()
            ' This handler fires on both show and hide, so the label is repainted before and after
            ' each service call.
            AddHandler lblProgressStatus.VisibleChanged, AddressOf lblProgressStatus_VisibleChanged
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.strErrorMessageCaption)
        End Try
    End Sub
#End Region

#Region "Form Functions"
    ''' <summary>
    ''' Populate email ID of current mail into textbox
    ''' </summary>
    Private Sub frmMarketingAutomation_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Try
            '' getting user emailID
            strEmailID = getCurrentEmailSenderEmailID()

            '' populated into the form
            txtEmailID.Text = strEmailID
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.strErrorMessageCaption)
        End Try
    End Sub

    ''' <summary>
    ''' Click on Save button
    ''' </summary>    
    Private Sub btnSave_Click(sender As System.Object, e As System.EventArgs) Handles btnSave.Click
        Try
            '' check if UserID/Passwrd credentials are populated for user
            Dim bIsFilled As Boolean = CheckCredentialDetails()
            If bIsFilled = False Then
                MessageBox.Show("Beltavo credentials are required.", My.Settings.strMessageCaption)
                ''load the login credentials form
                Dim showForm As New frmLoginCredentials()
                showForm.ShowDialog()
                showForm.Dispose()
            End If

            ' The credentials are read again after the login dialog. If they are still missing,
            ' the click quietly does nothing more.
            If GetCredentialDetails(strUserID, strPassword) Then
                ' Convert.ToString turns a Nothing value into an empty string, so Trim cannot fail
                ' when nothing is selected.
                strID = Convert.ToString(cmbSelectNurture.SelectedValue).Trim
                strName = cmbSelectNurture.Text.Trim
                ' The field is overwritten with the user's edited, trimmed text, and validation
                ' checks this value rather than the textbox.
                strEmailID = txtEmailID.Text.Trim

                '' validations for entered data on UI
                Dim bIsValidateField As Boolean = ValidateUIFieldData()

                If bIsValidateField = True Then
                    '' display the status
                    lblProgressStatus.Visible = True

                    '' calling web service to submit the selection
                    strMessage = WebServiceOperations.insertMap(strUserID, strPassword, strID, strName, strEmailID)

                    '' hide the status
                    lblProgressStatus.Visible = False

                    '' if message is returned from the Web Service display message
                    If String.IsNullOrEmpty(strMessage) = False Then
                        MessageBox.Show(strMessage, My.Settings.strMessageCaption)
                        ' The form closes only when the service returns a message. An empty reply
                        ' leaves the dialog open.
                        Me.Close()
                    End If
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.strErrorMessageCaption)
            lblProgressStatus.Visible = False
        End Try
    End Sub

    ''' <summary>
    ''' click on Cancel button
    ''' </summary>    
    Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click
        Try
            ''close the current form
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.strErrorMessageCaption)
        End Try
    End Sub

    ''' <summary>
    ''' show the status label according to the current form operation
    ''' </summary>  
    Private Sub lblProgressStatus_VisibleChanged(sender As Object, e As EventArgs)
        Try
            ' The service calls run on the UI thread and block it, so the label is repainted here
            ' or it would never show before the call.
            lblProgressStatus.Refresh()
            lblProgressStatus.Text = "In Progress..."
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.strErrorMessageCaption)
        End Try
    End Sub
#End Region

#Region "Functionality Functions"
    ''' <summary>
    ''' validate user entered data on form and if fails then give the messages accordingly
    ''' </summary> 
    ''' <returns>true/false</returns>  
    Private Function ValidateUIFieldData() As Boolean
        Try
            ' Index -1 means nothing is selected and index 0 is the blank placeholder, so both
            ' count as no choice.
            If cmbSelectNurture.SelectedIndex <= 0 Then
                MessageBox.Show("Please select Nurture.", My.Settings.strMessageCaption)
                cmbSelectNurture.SelectedIndex = -1
                cmbSelectNurture.Focus()
                Return False
            ElseIf String.IsNullOrEmpty(strEmailID) Then
                MessageBox.Show("Please enter email address.", My.Settings.strMessageCaption)
                ' This clears any whitespace-only input that trimmed to empty.
                txtEmailID.Text = String.Empty
                txtEmailID.Focus()
                Return False
            ElseIf isValidEmail(strEmailID) = False Then
                MessageBox.Show("Email address should be in correct format.", My.Settings.strMessageCaption)
                txtEmailID.Focus()
                Return False
            End If
            Return True
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' click on ComboBox to get the list of the Select Nurture
    ''' </summary>    
    Private Sub cmbSelectNurture_MouseClick(sender As Object, e As System.EventArgs) Handles cmbSelectNurture.MouseClick, cmbSelectNurture.Click
        Try
            ' The list is fetched from the service only once. When a fetch shows a message or
            ' returns no items, no data source is bound, the count stays zero, and the next click
            ' tries again.
            If cmbSelectNurture.Items.Count <= 0 Then
                '' display the status
                lblProgressStatus.Visible = True

                '' get the list of Select Nurture from webservice
                FillSelectNurtureList()

                '' hide the status
                lblProgressStatus.Visible = False
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.strErrorMessageCaption)
        End Try
    End Sub

    ''' <summary>
    ''' get the list of Select Nurture from webservice
    ''' </summary>    
    Private Sub FillSelectNurtureList()
        Dim lstNurtures As List(Of KeyValuePair(Of String, String)) = New List(Of KeyValuePair(Of String, String))
        Dim defaultValue As KeyValuePair(Of String, String) = New KeyValuePair(Of String, String)
        Dim livePageTitle As String = String.Empty
        Dim liveSelectNurture As String = String.Empty
        ''To store the message received from the webservice
        Dim strMessage As String = String.Empty
        Try
            '' check if UserID/Passwrd credentials are populated for user
            Dim bIsFilled As Boolean = CheckCredentialDetails()
            If bIsFilled = False Then
                MessageBox.Show("Beltavo credentials are required.", My.Settings.strMessageCaption)
                ''load the login credentials form
                Dim showForm As New frmLoginCredentials()
                showForm.ShowDialog()
                showForm.Dispose()
            End If

            '' if user credentials are populated then
            If GetCredentialDetails(strUserID, strPassword) Then
                '' create WEbservice object and assign the values
                Dim userCred As com.beltavo.SalesEnablement.UserCredential = New com.beltavo.SalesEnablement.UserCredential()
                userCred.UserName = strUserID
                userCred.Password = strPassword

                ' A non-empty message from the service wins over any returned list, and the combo
                ' box is left unbound.
                lstNurtures = WebServiceOperations.getMAP(userCred, strMessage, livePageTitle, liveSelectNurture)

                '' if message is returned from the Web Service display message
                If String.IsNullOrEmpty(strMessage) = False Then
                    MessageBox.Show(strMessage, My.Settings.strMessageCaption)
                    cmbSelectNurture.Text = String.Empty
                ElseIf lstNurtures IsNot Nothing AndAlso lstNurtures.Count > 0 Then
                    '' set the title of the Marketing Automation
                    Me.Text = livePageTitle
                    lblSelectNurture.Text = liveSelectNurture
                    defaultValue = New KeyValuePair(Of String, String)(String.Empty, String.Empty)
                    ' The blank entry at index 0 is what ValidateUIFieldData treats as "nothing
                    ' chosen", so it must stay first or the first real program could never be
                    ' submitted.
                    lstNurtures.Insert(0, defaultValue)

                    '' draw the ComboBox
                    Me.cmbSelectNurture.DataSource = New BindingSource(lstNurtures, Nothing)
                    ' "Key" and "Value" are the KeyValuePair property names, so SelectedValue
                    ' gives the program id and Text gives its name.
                    cmbSelectNurture.ValueMember = "Key"
                    cmbSelectNurture.DisplayMember = "Value"
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.strErrorMessageCaption)
        End Try
    End Sub
#End Region
End Class
