' Lets the user attach a tracked YouTube video to the Outlook mail being composed, either from a
' typed link or from a library list fetched from the sales web service. The location combo drives
' everything: its index 0 (link) or 1 (library) decides which panels are stacked, which inputs are
' cleared, which checks CheckUIFieldData runs and which service call btnSave_Click makes. Form
' fields carry trimmed input from btnSave_Click into the checks and into the campaign request. The
' asset list is loaded only when its combo is first clicked. Text comparison is case-insensitive
' for the whole file.
Option Compare Text

Imports OutlookAddIn1.com.beltavo.SalesEnablement

Public Class frmTrackYouTube
    ''' <summary>
    ''' Working copies of the inputs, taken trimmed from the controls when Save is clicked; the user
    ''' ID and password are passed to GetCredentialDetails and then sent as the service credentials.
    ''' </summary>
    Private strUserID As String = String.Empty
    Private strPassword As String = String.Empty
    Private strTexttoDisplay As String = String.Empty
    Private strEmailID As String = String.Empty
    Private strURL As String = String.Empty
    Private strAssetID As String = String.Empty
    Private strAssetName As String = String.Empty

    Public Sub New()
        Try
            ' This call is required by the designer.
            InitializeComponent()

            ' Add any initialization after the InitializeComponent() call.

            pnlAssetOption.Visible = True
            pnlAssetLibrary.Visible = False

            ' Panels are stacked top to bottom by setting each one's Y to the previous panel's Y
            ' plus its height, so the link layout reads option, mail info, link, then progress
            ' status. The same layout is repeated in cmbYouTubeLocation_SelectedIndexChanged, so
            ' change both together.
            pnlMailInfo.Parent = pnlParent
            pnlMailInfo.Location = New Point(0, pnlAssetOption.Location.Y + pnlAssetOption.Height)
            pnlMailInfo.Visible = True

            pnlAssetLink.Parent = pnlParent
            pnlAssetLink.Location = New Point(0, pnlMailInfo.Location.Y + pnlMailInfo.Height)
            pnlAssetLink.Visible = True

            pnlProgressStatus.Location = New Point(0, pnlAssetLink.Location.Y + pnlAssetLink.Height)

            lblVersionNo.Text = GetAppVersion()

            AddHandler lblProgressStatus.VisibleChanged, AddressOf lblProgressStatus_VisibleChanged


            ' Keys are bound as values, but the rest of the form works on SelectedIndex, so the
            ' entry order (link at 0, library at 1) is what matters.
            Dim comboSource As New Dictionary(Of String, String)()
            comboSource.Add("1", "YouTube Link")
            comboSource.Add("2", "YouTube Library")
            Me.cmbYouTubeLocation.DataSource = New BindingSource(comboSource, Nothing)
            Me.cmbYouTubeLocation.ValueMember = "Key"
            Me.cmbYouTubeLocation.DisplayMember = "Value"
            Me.cmbYouTubeLocation.SelectedIndex = 0

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.MySettings.Default.strErrorMessageCaption)
        End Try

        ' Save is wired here rather than by a Handles clause, after the Try block, so it is
        ' attached even if the setup above failed.
        AddHandler btnSave.Click, AddressOf btnSave_Click
    End Sub

    ''' <summary>
    ''' Prefills the email box with the first To recipient of the mail being written.
    ''' </summary>
    Private Sub frmTrackYouTube_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            txtEmailID.Text = getCurrentComposeRecipientEmailID()
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.MySettings.Default.strErrorMessageCaption)
        End Try
    End Sub

    ''' <summary>
    ''' Sends the video, a typed link or a library video, as a campaign for the email address and
    ''' puts the tracked link into the mail being written.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs)
        Dim flag As Boolean
        Dim strMessage As String = String.Empty
        Try
            ' If no credentials are stored the login dialog is shown; GetCredentialDetails below
            ' checks again, so cancelling the dialog ends the save without any message.
            If CheckCredentialDetails() = False Then
                MessageBox.Show("Beltavo credentials are required.", My.MySettings.Default.strMessageCaption)
                Dim frm As New frmLoginCredentials()
                frm.ShowDialog()
                frm.Dispose()
            End If

            strTexttoDisplay = txtTextToDisplay.Text.Trim
            strEmailID = txtEmailID.Text.Trim
            ' Only the inputs of the chosen source are copied; the other source's fields keep
            ' whatever setDefaultValue last left in them.
            If cmbYouTubeLocation.SelectedIndex = 0 Then
                strURL = txtURL.Text.Trim
                strAssetName = txtVideoName.Text.Trim
            Else
                strAssetID = Convert.ToString(cmbAsset.SelectedValue).Trim
                strAssetName = cmbAsset.Text.Trim
            End If

            If CheckUIFieldData() AndAlso GetCredentialDetails(strUserID, strPassword) Then
                Dim objMailItem As Microsoft.Office.Interop.Outlook.MailItem = Globals.ThisAddIn.Application.ActiveInspector().CurrentItem
                ' Saving first gives a new mail its EntryID, which is sent as the external email
                ' id.
                objMailItem.Save()

                Dim uc As New UserCredential()
                uc.UserName = strUserID
                uc.Password = strPassword
                Dim objQuickCampaign As New QuickCampaign()
                objQuickCampaign.AssetType = [Enum].GetName(GetType(WebServiceOperations.AssetType), WebServiceOperations.AssetType.YouTube)
                objQuickCampaign.AssetName = strAssetName
                objQuickCampaign.EmailAddress = strEmailID
                objQuickCampaign.Subject = objMailItem.Subject
                objQuickCampaign.ExternalEmailId = objMailItem.EntryID
                objQuickCampaign.EmailClient = "Outlook"
                objQuickCampaign.EmailClientVersion = GetAppVersion()

                ' The service calls run on the UI thread and block it; the label is shown before
                ' and hidden after, and its VisibleChanged handler repaints it so it appears while
                ' the thread is blocked.
                lblProgressStatus.Visible = True
                If cmbYouTubeLocation.SelectedIndex = 0 Then
                    objQuickCampaign.WebLink = strURL
                    strMessage = WebServiceOperations.getQuickSalesCampaignforYouTube(uc, objQuickCampaign, flag)
                Else
                    objQuickCampaign.AssetUrlId = strAssetID
                    strMessage = WebServiceOperations.getCampaignFromLibrary(uc, objQuickCampaign, flag)
                End If
                lblProgressStatus.Visible = False

                ' flag is read as the success result of the service call. On success strMessage
                ' holds the link, which is inserted into the mail under the display text before
                ' the form closes; otherwise a non-empty strMessage is shown as the error and the
                ' form stays open.
                If flag Then
                    insertLinkIntoCurrentEmail(strMessage, strTexttoDisplay)
                    Me.Close()
                ElseIf Not String.IsNullOrEmpty(strMessage) Then
                    MessageBox.Show(strMessage, My.MySettings.Default.strMessageCaption)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.MySettings.Default.strErrorMessageCaption)
            lblProgressStatus.Visible = False
        End Try
    End Sub

    ''' <summary>
    ''' Clears the inputs of the source just left: the library choice when back on the link, the link
    ''' and video name when on the library.
    ''' </summary>
    Private Sub setDefaultValue()
        Try
            ' The list choice goes back to index 0, the blank placeholder FillAssetList inserts,
            ' and only when the list has been loaded.
            If cmbYouTubeLocation.SelectedIndex = 0 Then
                If cmbAsset.Items.Count > 0 Then cmbAsset.SelectedIndex = 0
                strAssetID = String.Empty
                strAssetName = String.Empty
            Else
                txtURL.Text = String.Empty
                txtVideoName.Text = String.Empty
                strURL = String.Empty
            End If
        Catch ex As Exception
            ' Errors are passed up to cmbYouTubeLocation_SelectedIndexChanged, which shows them.
            Throw ex
        End Try
    End Sub

    Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click
        Try
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.MySettings.Default.strErrorMessageCaption)
        End Try
    End Sub


    Private Sub lblProgressStatus_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblProgressStatus.VisibleChanged
        Try
            ' Refresh forces an immediate paint, since the caller holds the UI thread in a web
            ' call right after showing the label.
            lblProgressStatus.Refresh()
            lblProgressStatus.Text = "In Progress..."
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.MySettings.Default.strErrorMessageCaption)
        End Try
    End Sub


    ''' <summary>
    ''' Validates in order and stops at the first failure, showing a message and focusing the
    ''' offending control; it returns True only when every check for the chosen source passes. It
    ''' reads the fields btnSave_Click filled, not the controls.
    ''' </summary>
    Private Function CheckUIFieldData() As Boolean
        Try

            If (cmbYouTubeLocation.SelectedIndex < 0) Then
                MessageBox.Show("Please select YouTube Location.", My.MySettings.Default.strMessageCaption)
                cmbYouTubeLocation.Focus()
                Return False
            End If

            ' Index 0 of the asset list is the blank placeholder, so anything below 1 (including
            ' -1 when the list was never loaded) means no video chosen.
            If cmbYouTubeLocation.SelectedIndex = 1 AndAlso cmbAsset.SelectedIndex < 1 Then
                MessageBox.Show("Please select asset.", My.MySettings.Default.strMessageCaption)
                cmbAsset.Focus()
                Return False
            End If

            If cmbYouTubeLocation.SelectedIndex = 0 Or cmbYouTubeLocation.SelectedIndex = 1 Then


                If String.IsNullOrEmpty(strTexttoDisplay) Then
                    MessageBox.Show("Please enter text to display.", My.MySettings.Default.strMessageCaption)
                    ' Clearing the box drops any whitespace the user typed, since the value was
                    ' trimmed to empty.
                    txtTextToDisplay.Text = String.Empty
                    txtTextToDisplay.Focus()
                    Return False
                End If

                If String.IsNullOrEmpty(strEmailID) Then
                    MessageBox.Show("Please enter email address.", My.MySettings.Default.strMessageCaption)
                    txtEmailID.Text = String.Empty
                    txtEmailID.Focus()
                    Return False
                End If

                If isValidEmail(strEmailID) = False Then
                    MessageBox.Show("Email address should be in correct format.", My.MySettings.Default.strMessageCaption)
                    txtEmailID.Focus()
                    Return False
                End If

            End If

            If cmbYouTubeLocation.SelectedIndex = 0 Then
                If String.IsNullOrEmpty(strURL) Then
                    MessageBox.Show("Please enter YouTube URL.", My.MySettings.Default.strMessageCaption)
                    txtURL.Text = String.Empty
                    txtURL.Focus()
                    Return False
                Else
                    If (Not strURL.StartsWith("https://", StringComparison.OrdinalIgnoreCase)) AndAlso (Not strURL.StartsWith("http://", StringComparison.OrdinalIgnoreCase)) Then
                        strURL = "https://" + strURL
                    End If

                End If

                If isValidURL(strURL) = False Then
                    MessageBox.Show("URL should be in correct format.", My.MySettings.Default.strMessageCaption)
                    txtURL.Focus()
                    Return False
                End If

            End If

            Return True

        Catch ex As Exception
            Throw ex
        End Try
    End Function


    ''' <summary>
    ''' Rebuilds the stacked layout for the chosen source: link mode stacks option, mail info, link
    ''' and progress, while library mode hides the link panel and stacks option, library, mail info
    ''' and progress. setDefaultValue then clears the inputs of the other source.
    ''' </summary>
    Private Sub cmbYouTubeLocation_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbYouTubeLocation.SelectedIndexChanged
        Try
            If cmbYouTubeLocation.SelectedIndex = 0 Then
                pnlAssetOption.Visible = True
                pnlAssetLibrary.Visible = False

                pnlMailInfo.Parent = pnlParent
                pnlMailInfo.Location = New Point(0, pnlAssetOption.Location.Y + pnlAssetOption.Height)
                pnlMailInfo.Visible = True

                pnlAssetLink.Parent = pnlParent
                pnlAssetLink.Location = New Point(0, pnlMailInfo.Location.Y + pnlMailInfo.Height)
                pnlAssetLink.Visible = True

                pnlProgressStatus.Location = New Point(0, pnlAssetLink.Location.Y + pnlAssetLink.Height)
                setDefaultValue()

            ElseIf cmbYouTubeLocation.SelectedIndex = 1 Then

                pnlAssetOption.Visible = True
                pnlAssetLink.Visible = False

                pnlAssetLibrary.Parent = pnlParent
                pnlAssetLibrary.Location = New Point(0, pnlAssetOption.Location.Y + pnlAssetOption.Height)
                pnlAssetLibrary.Visible = True

                pnlMailInfo.Parent = pnlParent
                pnlMailInfo.Location = New Point(0, pnlAssetLibrary.Location.Y + pnlAssetLibrary.Height)
                pnlMailInfo.Visible = True

                pnlProgressStatus.Location = New Point(0, pnlMailInfo.Location.Y + pnlMailInfo.Height)
                setDefaultValue()

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.MySettings.Default.strErrorMessageCaption)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the video list lazily on the first click; if the service returns nothing, no data
    ''' source is bound, so the next click tries again.
    ''' </summary>
    Private Sub cmbAsset_MouseClick(sender As Object, e As EventArgs) Handles cmbAsset.MouseClick, cmbAsset.Click
        Try

            If cmbAsset.Items.Count <= 0 Then
                lblProgressStatus.Visible = True
                FillAssetList()
                lblProgressStatus.Visible = False
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.MySettings.Default.strErrorMessageCaption)
        End Try
    End Sub

    ''' <summary>
    ''' Asks for login if needed, fetches the YouTube assets for the stored credentials and binds
    ''' them with Key as the value read into strAssetID and Value as the shown name. Nothing is
    ''' bound when the result is null or empty, or when credentials are still missing after the
    ''' dialog.
    ''' </summary>
    Private Sub FillAssetList()

        Dim lstAsset As New List(Of KeyValuePair(Of String, String))

        Dim kvResult As KeyValuePair(Of String, String) = New KeyValuePair(Of String, String)()

        Try

            If CheckCredentialDetails() = False Then
                MessageBox.Show("Beltavo credentials are required.", My.MySettings.Default.strMessageCaption)
                Dim frm As New frmLoginCredentials()
                frm.ShowDialog()
                frm.Dispose()
            End If

            If (GetCredentialDetails(strUserID, strPassword)) Then

                Dim uc As New UserCredential()
                uc.UserName = strUserID
                uc.Password = strPassword
                lstAsset = WebServiceOperations.getSalesCampaigns(uc, WebServiceOperations.AssetType.YouTube)

                If Not lstAsset Is Nothing AndAlso lstAsset.Count > 0 Then
                    ' A blank first entry keeps the combo from starting on a real video;
                    ' CheckUIFieldData treats index 0 as nothing selected.
                    kvResult = New KeyValuePair(Of String, String)(String.Empty, String.Empty)
                    lstAsset.Insert(0, kvResult)
                    Me.cmbAsset.DataSource = New BindingSource(lstAsset, Nothing)
                    Me.cmbAsset.ValueMember = "Key"
                    Me.cmbAsset.DisplayMember = "Value"
                End If

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.MySettings.Default.strErrorMessageCaption)
        End Try
    End Sub

End Class
