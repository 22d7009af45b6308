' Builds a dialog that sends a PDF to a web service as a tracked campaign and inserts the returned
' link into the Outlook mail being composed. The PDF comes either from a file on disk or from a
' library list that is fetched the first time the asset combo is clicked. The PDF location combo
' drives everything: its selected index (0 for the disk, 1 for the library) sets which panels are
' stacked and how tall the form is, which inputs are cleared, which checks run and which service
' call is made. The stacked layout depends on Load having recorded the designed sizes before any
' resize. Option Compare Text makes this file's string comparisons with "=" ignore case.
Option Compare Text

Imports System
Imports System.ComponentModel
Imports System.IO
Imports System.Collections.Generic
Imports OutlookAddIn1.com.beltavo.SalesEnablement

Partial Public Class frmTrackFile

#Region "Global Variables Declaration"

    ''' <summary>
    ''' Credentials are passed to GetCredentialDetails before each service call and then copied into
    ''' a UserCredential.
    ''' </summary>
    Dim strUserID As String = String.Empty
    Dim strPassword As String = String.Empty
    Dim strFileType As String = String.Empty
    Dim strDirectoryPath As String = String.Empty
    ''' <summary>
    ''' The file fields are filled both when a file is picked and when Save is clicked, and are
    ''' emptied by setDefaultValue when the library is chosen.
    ''' </summary>
    Dim strFilePath As String = String.Empty
    Dim strFileName As String = String.Empty
    Dim strFileExtension As String = String.Empty
    Dim strTexttoDisplay As String = String.Empty
    Dim strEmailID As String = String.Empty
    Dim strPath As String = String.Empty
    Dim strAssetID As String = String.Empty
    Dim strAssetName As String = String.Empty
    Dim flag_AllowDownload As Boolean

    ''' <summary>
    ''' Designed sizes recorded in Load; zero until then, which the layout code uses to skip
    ''' resizing.
    ''' </summary>
    Dim frmWidth As Integer = 0
    Dim frmHeight As Integer = 0
    Dim pnlParentWidth As Integer = 0
    Dim pnlParentHeight As Integer = 0

#End Region ' End Global Variables Declaration

#Region "Constructor"
    ''' <summary>
    ''' Lays out the panels for the My PC source and binds the location combo, whose first item is
    ''' selected.
    ''' </summary>
    Public Sub New()
        Try

            Call InitializeComponent()

            pnlAssetMyPC.Visible = True
            pnlAssetLibrary.Visible = False
            pnlMailID.Parent = pnlParent
            ' Each panel is placed at the bottom edge of the one above it, so the order of these
            ' assignments sets the vertical stacking.
            pnlMailID.Location = New Point(0, pnlAssetOption.Location.Y + pnlAssetOption.Height)
            pnlMailID.Visible = True
            pnlAssetMyPC.Parent = pnlParent
            pnlAssetMyPC.Location = New Point(0, pnlMailID.Location.Y + pnlMailID.Height)
            pnlAssetMyPC.Visible = True

            pnlTextDisplay.Parent = pnlParent
            pnlTextDisplay.Location = New Point(0, pnlAssetMyPC.Location.Y + pnlAssetMyPC.Height)
            pnlTextDisplay.Visible = True

            pnlDocInfo.Parent = pnlParent
            pnlDocInfo.Location = New Point(0, pnlTextDisplay.Location.Y + pnlTextDisplay.Height)
            pnlDocInfo.Visible = True

            pnlProgressStatus.Parent = pnlParent
            pnlProgressStatus.Location = New Point(0, pnlDocInfo.Location.Y + pnlDocInfo.Height)
            pnlProgressStatus.Visible = True

            lblVersionNo.Text = GetAppVersion()
            AddHandler lblProgressStatus.VisibleChanged, AddressOf lblProgressStatus_VisibleChanged

            '********* Bind PDF location combo data *********'
            Dim dictPDFLocation As New Dictionary(Of String, String)
            dictPDFLocation.Add("1", "My PC")
            dictPDFLocation.Add("2", "PDF Library")

            ' A BindingSource over a dictionary lists KeyValuePair items, so "Key" and "Value" are
            ' the member names, and the items keep their insertion order: index 0 is My PC and
            ' index 1 is the PDF Library.
            cmbPDFLocation.DataSource = New BindingSource(dictPDFLocation, Nothing)
            cmbPDFLocation.ValueMember = "Key"
            cmbPDFLocation.DisplayMember = "Value"
            cmbPDFLocation.SelectedIndex = 0

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.MySettings.Default.strErrorMessageCaption)
        End Try

        ' Added outside the Try, so Load and Save are still wired even if the setup above throws.
        AddHandler Me.Load, AddressOf frmTrackFile_Load
        AddHandler btnSave.Click, AddressOf btnSave_Click
    End Sub
#End Region ' End Constructor

#Region "Form Events"

    ''' <summary>
    ''' Prefills the email box, records the designed sizes that the layout code resizes from, and
    ''' starts Allow PDF Download from the saved setting.
    ''' </summary>
    Private Sub frmTrackFile_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            txtEmailID.Text = getCurrentComposeRecipientEmailID()
            frmWidth = Me.Width
            frmHeight = Me.Height
            pnlParentWidth = pnlParent.Width
            pnlParentHeight = pnlParent.Height
            chkAllowDownload.Checked = getApplicationSettings().PDFDownload
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.MySettings.Default.strErrorMessageCaption)
        End Try
    End Sub

    ''' <summary>
    ''' Sends the chosen PDF, from disk or from the library, as a campaign for the email address and
    ''' puts the tracked link into the mail being written.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim flag As Boolean
        Dim strMessage As String = String.Empty
        Try
            ' A missing credential only opens the login dialog; the send then goes on and depends
            ' on GetCredentialDetails below.
            If CheckCredentialDetails() = False Then
                MessageBox.Show("Beltavo credentials are required.", My.MySettings.Default.strMessageCaption)
                Dim frmLogin As New frmLoginCredentials
                frmLogin.ShowDialog()
                frmLogin.Dispose()
            End If

            ' Inputs are copied into the fields first, because CheckUIFieldData validates these
            ' fields rather than the controls.
            strTexttoDisplay = txtTexttoDisplay.Text.Trim
            strEmailID = txtEmailID.Text.Trim
            flag_AllowDownload = chkAllowDownload.Checked
            If cmbPDFLocation.SelectedIndex = 0 Then
                strFilePath = txtFilePath.Text.Trim
                strFileName = Path.GetFileName(strFilePath)
                strFileExtension = Path.GetExtension(strFilePath)
                strAssetName = txtDocumentName.Text.Trim
            Else
                ' Convert.ToString turns an unset SelectedValue into an empty string instead of
                ' throwing.
                strAssetID = Convert.ToString(cmbAsset.SelectedValue).Trim
                strAssetName = cmbAsset.Text.Trim
            End If

            ' AndAlso reads the credentials only after every field check has passed.
            If CheckUIFieldData() AndAlso GetCredentialDetails(strUserID, strPassword) Then
                Dim objMailItem As Microsoft.Office.Interop.Outlook.MailItem = Globals.ThisAddIn.Application.ActiveInspector().CurrentItem
                ' The item is saved first because Outlook assigns an EntryID only to a saved item,
                ' and that ID is read below as the external email ID.
                objMailItem.Save()

                Dim objCredential As New UserCredential
                objCredential.UserName = strUserID
                objCredential.Password = strPassword
                Dim objQuickCampaign As New QuickCampaign
                ' Enum.GetName yields the member name "PDF" as the asset type string.
                objQuickCampaign.AssetType = [Enum].GetName(GetType(WebServiceOperations.AssetType), WebServiceOperations.AssetType.PDF)
                objQuickCampaign.AssetName = strAssetName
                objQuickCampaign.PDFName = strFileName
                ' Convert.ToString of a Boolean gives "True" or "False".
                objQuickCampaign.AllowDownload = Convert.ToString(flag_AllowDownload)
                objQuickCampaign.EmailAddress = strEmailID
                objQuickCampaign.Subject = objMailItem.Subject
                objQuickCampaign.ExternalEmailId = objMailItem.EntryID
                objQuickCampaign.EmailClient = "Outlook"
                objQuickCampaign.EmailClientVersion = GetAppVersion()

                ' The service calls run on the UI thread, so the label is shown before and hidden
                ' after them.
                lblProgressStatus.Visible = True
                If cmbPDFLocation.SelectedIndex = 0 Then
                    strMessage = WebServiceOperations.getQuickSalesCampaignforPDFFile(objCredential, objQuickCampaign, strFilePath, flag)
                Else
                    objQuickCampaign.AssetUrlId = strAssetID
                    strMessage = WebServiceOperations.getCampaignFromLibrary(objCredential, objQuickCampaign, flag)
                End If
                lblProgressStatus.Visible = False

                ' On success the returned string is inserted as the link and the dialog closes;
                ' otherwise a non-empty string is shown as a message and the dialog stays open.
                If flag Then
                    insertLinkIntoCurrentEmail(strMessage, strTexttoDisplay)
                    Me.Close()
                ElseIf Not String.IsNullOrEmpty(strMessage) Then
                    MessageBox.Show(strMessage, My.MySettings.Default.strMessageCaption)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.MySettings.Default.strErrorMessageCaption)
            ' Hides the progress label in case the exception happened during the service call.
            lblProgressStatus.Visible = False
        End Try
    End Sub

#End Region

#Region "Function For File"
    Private Sub btnBrowse_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        Try

            openFileDialog.ShowDialog()

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.MySettings.Default.strErrorMessageCaption)
        End Try
    End Sub

    Private Sub openFileDialog_FileOK(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles openFileDialog.FileOk
        Try

            ' The FileOk event fires only when the user confirms a file, so cancelling the dialog
            ' leaves the earlier selection unchanged.
            txtFilePath.Text = openFileDialog.FileName.Trim()
            strFilePath = openFileDialog.FileName.Trim()
            strFileName = Path.GetFileName(strFilePath)
            strFileExtension = Path.GetExtension(strFilePath)

            ' Both boxes are prefilled only when both are empty, so text the user typed is kept.
            ' For example, picking C:\Docs\Quote.pdf fills both with "Quote".
            If txtTexttoDisplay.Text.Trim = String.Empty And txtDocumentName.Text.Trim = String.Empty Then
                txtTexttoDisplay.Text = Path.GetFileNameWithoutExtension(strFilePath)
                txtDocumentName.Text = Path.GetFileNameWithoutExtension(strFilePath)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.MySettings.Default.strErrorMessageCaption)
        End Try
    End Sub

#End Region ' End Function For File

#Region "Insert Link"

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try

            Me.Close()

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.MySettings.Default.strErrorMessageCaption)
        End Try
    End Sub

    'Added for show inprogress message for desired time'
    Private Sub lblProgressStatus_VisibleChanged(sender As Object, e As EventArgs) Handles lblProgressStatus.VisibleChanged
        Try

            ' Refresh repaints the label at once, because the blocking service call that follows
            ' would otherwise hold off normal painting.
            lblProgressStatus.Refresh()
            lblProgressStatus.Text = "In Progress..."

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.MySettings.Default.strErrorMessageCaption)
        End Try
    End Sub

#End Region

#Region "Common Function"
    ''' <summary>
    ''' Checks the inputs in a fixed order, shows a message and focuses the first bad field, and
    ''' returns False at the first failure. Exceptions are passed on to the calling handler.
    ''' </summary>
    Private Function CheckUIFieldData() As Boolean

        Try
            '******** Checking Entered field Data ***********'
            If cmbPDFLocation.SelectedIndex < 0 Then
                MessageBox.Show("Please select PDF Location.", My.MySettings.Default.strMessageCaption)
                cmbPDFLocation.Focus()
                Return False

            ElseIf cmbPDFLocation.SelectedIndex = 1 And cmbAsset.SelectedIndex < 1 Then
                MessageBox.Show("Please select asset.", My.MySettings.Default.strMessageCaption)
                cmbAsset.Focus()
                Return False

            ElseIf cmbPDFLocation.SelectedIndex = 0 Or cmbPDFLocation.SelectedIndex = 1 Then
                If String.IsNullOrEmpty(strTexttoDisplay) Then
                    MessageBox.Show("Please enter text to display.", My.MySettings.Default.strMessageCaption)
                    txtTexttoDisplay.Text = String.Empty
                    txtTexttoDisplay.Focus()
                    Return False
                ElseIf String.IsNullOrEmpty(strEmailID) Then
                    MessageBox.Show("Please enter email address.", My.MySettings.Default.strMessageCaption)
                    txtEmailID.Text = String.Empty
                    txtEmailID.Focus()
                    Return False
                ElseIf Not isValidEmail(strEmailID) Then
                    MessageBox.Show("Invalid email address.", My.MySettings.Default.strMessageCaption)
                    txtEmailID.Focus()
                    Return False
                End If
            End If

            ' Only the disk source needs a path, a .pdf extension (any case) and the size limit.
            If cmbPDFLocation.SelectedIndex = 0 Then
                If String.IsNullOrEmpty(strFilePath) Then
                    MessageBox.Show("Please select PDF file.", My.MySettings.Default.strMessageCaption)
                    btnBrowse.Focus()
                    Return False
                ElseIf String.Compare(strFileExtension, ".pdf", True) <> 0 Then
                    MessageBox.Show("Select PDF file only.", My.MySettings.Default.strMessageCaption)
                    btnBrowse.Focus()
                    Return False
                End If

                Dim file_Size_In_Bytes As Long = 0
                Dim file_Size_In_MB As Decimal = Decimal.Zero
                file_Size_In_Bytes = getFileSize(strFilePath)
                ' Not rounded, so a file even a few bytes over 8 MB is rejected.
                file_Size_In_MB = (file_Size_In_Bytes / 1024) / 1024

                If file_Size_In_MB > 8 Then
                    MessageBox.Show("Maximum file size allowed is 8 MB.", My.MySettings.Default.strMessageCaption)
                    btnBrowse.Focus()
                    Return False
                End If

            End If

            Return True

        Catch ex As Exception
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Returns the length in bytes from the file's FileInfo. Reading Length on a missing file
    ''' throws, and that exception reaches Save's handler through CheckUIFieldData.
    ''' </summary>
    Private Function getFileSize(ByVal strFilePath As String) As Long
        Dim FileSize As Long = 0
        Try
            Dim objFileInfo = My.Computer.FileSystem.GetFileInfo(strFilePath)
            FileSize = objFileInfo.Length
            Return FileSize
        Catch ex As Exception
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Restacks the panels for the chosen source, resizes the form to match, and then clears the
    ''' inputs of the source just left.
    ''' </summary>
    Private Sub cmbPDFLocation_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPDFLocation.SelectedIndexChanged
        Try

            '************** My PC ***************
            If cmbPDFLocation.SelectedIndex = 0 Then

                pnlAssetMyPC.Visible = True
                pnlAssetLibrary.Visible = False

                pnlMailID.Parent = pnlParent
                pnlMailID.Location = New Point(0, pnlAssetOption.Location.Y + pnlAssetOption.Height)
                pnlMailID.Visible = True
                pnlAssetMyPC.Parent = pnlParent
                pnlAssetMyPC.Location = New Point(0, pnlMailID.Location.Y + pnlMailID.Height)
                pnlAssetMyPC.Visible = True

                pnlTextDisplay.Parent = pnlParent
                pnlTextDisplay.Location = New Point(0, pnlAssetMyPC.Location.Y + pnlAssetMyPC.Height)
                pnlTextDisplay.Visible = True

                pnlDocInfo.Parent = pnlParent
                pnlDocInfo.Location = New Point(0, pnlTextDisplay.Location.Y + pnlTextDisplay.Height)
                pnlDocInfo.Visible = True

                pnlProgressStatus.Parent = pnlParent
                pnlProgressStatus.Location = New Point(0, pnlDocInfo.Location.Y + pnlDocInfo.Height)
                pnlProgressStatus.Visible = True

                ' Skipped until Load has recorded the designed sizes, for example when the index
                ' changes while the constructor binds the combo. The My PC layout is the designed
                ' one, so it restores the recorded sizes exactly.
                If frmWidth > 0 And frmHeight > 0 Then
                    pnlParent.Size = New Size(pnlParentWidth, pnlParentHeight)
                    Me.Size = New Size(frmWidth, frmHeight)
                End If

                setDefaultValue()

            ElseIf cmbPDFLocation.SelectedIndex = 1 Then

                pnlAssetMyPC.Visible = False
                pnlAssetLibrary.Visible = True

                ' The library panel takes the slot under the option panel, and the mail panel
                ' moves below it, so the order is reversed from the My PC layout.
                pnlAssetLibrary.Parent = pnlParent
                pnlAssetLibrary.Location = New Point(0, pnlAssetOption.Location.Y + pnlAssetOption.Height)
                pnlAssetLibrary.Visible = True
                pnlMailID.Parent = pnlParent
                pnlMailID.Location = New Point(0, pnlAssetLibrary.Location.Y + pnlAssetLibrary.Height)
                pnlMailID.Visible = True

                pnlTextDisplay.Parent = pnlParent
                pnlTextDisplay.Location = New Point(0, pnlMailID.Location.Y + pnlMailID.Height)
                pnlTextDisplay.Visible = True

                pnlDocInfo.Visible = False
                pnlProgressStatus.Parent = pnlParent
                pnlProgressStatus.Location = New Point(0, pnlTextDisplay.Location.Y + pnlTextDisplay.Height)
                pnlProgressStatus.Visible = True

                If frmWidth > 0 And frmHeight > 0 Then
                    Dim intToBeSubtracted As Integer = 0
                    ' The form shrinks by the hidden doc info panel plus the height difference
                    ' between the two source panels. For example, heights of 60 for doc info, 80
                    ' for My PC and 50 for the library give 60 + 30 = 90.
                    intToBeSubtracted = pnlDocInfo.Height + Math.Abs(pnlAssetMyPC.Height - pnlAssetLibrary.Height)
                    pnlParent.Size = New Size(pnlParentWidth, pnlParentHeight - intToBeSubtracted)
                    Me.Size = New Size(frmWidth, frmHeight - intToBeSubtracted)
                End If

                setDefaultValue()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.MySettings.Default.strErrorMessageCaption)
        End Try
    End Sub
    ''' <summary>
    ''' Clears the inputs of the source just left: the library choice when back on My PC, the file
    ''' and document name when on the PDF Library.
    ''' </summary>
    Private Sub setDefaultValue()
        Try
            ' This reads the index that has just been selected, so each branch clears the other
            ' source's inputs.
            If cmbPDFLocation.SelectedIndex = 0 Then
                ' Selects the blank placeholder when the asset list has been loaded.
                If cmbAsset.Items.Count > 0 Then cmbAsset.SelectedIndex = 0
                strAssetID = String.Empty
                strAssetName = String.Empty
            Else
                txtFilePath.Text = String.Empty
                txtDocumentName.Text = String.Empty
                strFilePath = String.Empty
                strFileName = String.Empty
                strFileExtension = String.Empty
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
#End Region

#Region "Asset Library"


    ''' <summary>
    ''' Loads the asset list on the first click only. Because the combo is bound only when the
    ''' service returns items, an empty result lets a later click try again. Both Click and
    ''' MouseClick are handled, so a second call finds the list already filled.
    ''' </summary>
    Private Sub cmbAsset_MouseClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbAsset.MouseClick, cmbAsset.Click
        Try


            If cmbAsset.Items.Count <= 0 Then
                lblProgressStatus.Visible = True
                Call FillAssetList()
                lblProgressStatus.Visible = False
            End If


        Catch ex As Exception
            MessageBox.Show(ex.Message, My.MySettings.Default.strErrorMessageCaption)
        End Try
    End Sub

    ''' <summary>
    ''' Fetches the PDF assets and binds them to the asset combo with the key as the value and the
    ''' name as the display text. Any error is shown in a message box rather than thrown.
    ''' </summary>
    Private Sub FillAssetList()

        Dim assetList As List(Of KeyValuePair(Of String, String)) = New List(Of KeyValuePair(Of String, String))
        Dim assetvalue As KeyValuePair(Of String, String) = New KeyValuePair(Of String, String)

        Try

            Dim isCredentialExists As Boolean = CheckCredentialDetails()
            If isCredentialExists = False Then
                MessageBox.Show("Beltavo credentials are required.", My.MySettings.Default.strMessageCaption)
                Dim frmLogin As New frmLoginCredentials
                frmLogin.ShowDialog()
                frmLogin.Dispose()
            End If

            ' Skips the fetch when no credentials are available, even after the login dialog.
            If GetCredentialDetails(strUserID, strPassword) Then

                Dim objCredential As New UserCredential
                objCredential.UserName = strUserID
                objCredential.Password = strPassword

                assetList = WebServiceOperations.getSalesCampaigns(objCredential, WebServiceOperations.AssetType.PDF)

                ' A null or empty result leaves the combo unbound, so cmbAsset.Items stays at
                ' zero.
                If Not assetList Is Nothing AndAlso assetList.Count > 0 Then

                    assetvalue = New KeyValuePair(Of String, String)(String.Empty, String.Empty)
                    ' The blank entry at index 0 means no real asset is selected at first, which
                    ' CheckUIFieldData rejects and setDefaultValue returns to.
                    assetList.Insert(0, assetvalue)


                    cmbAsset.DataSource = New BindingSource(assetList, Nothing)
                    cmbAsset.ValueMember = "Key"
                    cmbAsset.DisplayMember = "Value"

                End If

            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, My.MySettings.Default.strErrorMessageCaption)
        End Try

    End Sub

#End Region

End Class
