' Runs a task-pane control whose two tabs each show a web portal page opened with a token. Load,
' tab changes and user resizes all call SetBeltavoURL. It gets a token once from stored
' credentials and navigates only the selected tab's browser. When either page reports "Invalid
' Token", its DocumentCompleted handler clears the token and calls SetBeltavoURL again to get a
' new one. SetControl must run before the minimise label is clicked, since both use the stored
' pane. With Option Compare Text, the "=" string comparisons here ignore case.
Option Compare Text

Imports System.Drawing
Imports System.Windows.Forms
Imports Microsoft.Office.Tools

Public Class MyUserControl

    ''' <summary>
    ''' These are passed to GetCredentialDetails and getToken. They are blanked whenever no
    ''' credentials are found or they can't be read.
    ''' </summary>
    Dim strUserID As String = String.Empty
    Dim strPassword As String = String.Empty
    ''' <summary>
    ''' Empty means no token is held; SetBeltavoURL requests one only while this is empty.
    ''' </summary>
    Dim strToken As String = String.Empty

    Dim flag_Credentials As Boolean
    Dim strURL As String = String.Empty
    ''' <summary>
    ''' This is True only while lblPanelMinMax_Click changes the pane width. It keeps SizeChanged
    ''' from taking that width as the user's chosen width.
    ''' </summary>
    Dim flagResize As Boolean
    Public Sub New()
        ' A failure in InitializeComponent is shown in a message box, not thrown.
        Try
            InitializeComponent()
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.strErrorMessageCaption)
        End Try
    End Sub
    Private Sub MyUserControl_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Try
            SetBeltavoURL()
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.strErrorMessageCaption)
        End Try
    End Sub
    ''' <summary>
    ''' SetBeltavoURL navigates only the selected tab's browser, so switching tabs loads the newly
    ''' shown page.
    ''' </summary>
    Private Sub tabBeltavo_SelectedIndexChanged(sender As Object, e As EventArgs) Handles tabBeltavo.SelectedIndexChanged
        Try
            SetBeltavoURL()
        Catch ex As Exception
            MessageBox.Show(ex.Message, My.Settings.strErrorMessageCaption)
        End Try
    End Sub
    ''' <summary>
    ''' This is set by SetControl. lblPanelMinMax_Click reads it without a null check.
    ''' </summary>
    Friend _ctp As CustomTaskPane
    ''' <summary>
    ''' A pane wider than 80 collapses to 80 and hides the tabs. Otherwise it widens back to
    ''' PanelWidth. The label stays 40 px from the right edge, so at width 80 it sits at x = 40.
    ''' </summary>
    Private Sub lblPanelMinMax_Click(sender As Object, e As EventArgs) Handles lblPanelMinMax.Click
        flagResize = True
        If _ctp.Width > 80 Then
            lblPanelMinMax.Text = "<<"
            tabBeltavo.Visible = False
            _ctp.Width = 80
            lblPanelMinMax.Location = New Point(_ctp.Width - 40, 1)
        Else
            _ctp.Width = PanelWidth
            lblPanelMinMax.Location = New Point(_ctp.Width - 40, 1)
            lblPanelMinMax.Text = ">>"
            tabBeltavo.Visible = True
        End If
        flagResize = False
    End Sub
    Public Sub SetControl(ByRef ctp As CustomTaskPane)
        _ctp = ctp
        ' 340 is the restore width until the user resizes the pane.
        PanelWidth = 340
        lblPanelMinMax.Location = New Point(_ctp.Width - 40, 1)
        lblPanelMinMax.Text = ">>"
    End Sub
    Private Sub MyUserControl_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        If flagResize = False Then
            ' A user resize saves the restore width as the control width plus 20. For example, a
            ' control 320 wide gives PanelWidth 340.
            PanelWidth = CType(sender, MyUserControl).Width + 20
            lblPanelMinMax.Location = New Point(PanelWidth - 40, 1)
            lblPanelMinMax.Text = ">>"
            SetBeltavoURL()
        End If
        ' Tab height follows the control's height even during a programmatic resize.
        tabBeltavo.Height = CType(sender, MyUserControl).Height
    End Sub
    ''' <summary>
    ''' This does nothing while flag_AddInStart is True. A token is requested only when none is
    ''' held. If credentials exist but can't be read, getToken is still called, with blank values.
    ''' isTokenExpired is passed through to getToken. If the token stays empty, neither browser
    ''' navigates.
    ''' </summary>
    Private Sub SetBeltavoURL(Optional ByRef isTokenExpired As Boolean = False)
        Try
            If flag_AddInStart = False Then

                Dim strAppVersion As String = String.Empty

                If strToken = String.Empty Then
                    If CheckCredentialDetails() Then
                        If Not GetCredentialDetails(strUserID, strPassword) Then
                            strUserID = String.Empty
                            strPassword = String.Empty
                        End If
                        strToken = getToken(strUserID, strPassword, isTokenExpired)
                    Else
                        strUserID = String.Empty
                        strPassword = String.Empty
                    End If
                End If

                strAppVersion = GetAppVersion()

                If Not String.IsNullOrEmpty(strToken) Then

                    ' Only indexes 0 and 1 navigate; any other index leaves the browsers as they
                    ' are.
                    If tabBeltavo.SelectedIndex = 0 Then
                        ' The token and version go into the query string as they are. Only the
                        ' Location value differs between the two tabs.
                        strURL = "https://app.salesportal.example/OAuth.aspx?Token=" & strToken & "&Source=Outlook&Location=OutlookActivity&Ver=" & strAppVersion
                        wbActivity.Url = New Uri(strURL)
                    End If

                    If tabBeltavo.SelectedIndex = 1 Then
                        strURL = "https://app.salesportal.example/OAuth.aspx?Token=" & strToken & "&Source=Outlook&Location=OutlookCRM&Ver=" & strAppVersion
                        wbCRM.Url = New Uri(strURL)
                    End If
                End If


            End If
        Catch ex As Exception
            ' Any failure here, token requests included, shows a message box and is not thrown.
            MessageBox.Show(ex.Message, "Beltavo Alert", MessageBoxButtons.OK)
        End Try
    End Sub


    Private Sub wbActivity_DocumentCompleted(sender As Object, e As WebBrowserDocumentCompletedEventArgs) Handles wbActivity.DocumentCompleted
        Dim flagInvalidToken As Boolean
        ' The rejection is found either in the label text or anywhere in the page. The token must
        ' be cleared first, or SetBeltavoURL reuses it. Each rejected token starts another
        ' request.
        If CType(sender, WebBrowser).Document.GetElementById("ContentPlaceHolder1_Label1") IsNot Nothing Then
            If CType(sender, WebBrowser).Document.GetElementById("ContentPlaceHolder1_Label1").InnerText.Contains("Invalid Token") Then
                flagInvalidToken = True
            End If
        ElseIf CType(sender, WebBrowser).DocumentText.Contains("Invalid Token") Then
            flagInvalidToken = True
        End If
        If flagInvalidToken Then
            strToken = String.Empty
            SetBeltavoURL(True)
        End If
    End Sub

    ''' <summary>
    ''' This repeats the Activity handler's invalid-token check and retry for the CRM tab.
    ''' </summary>
    Private Sub wbCRM_DocumentCompleted(sender As Object, e As WebBrowserDocumentCompletedEventArgs) Handles wbCRM.DocumentCompleted
        Dim flagInvalidToken As Boolean
        If CType(sender, WebBrowser).Document.GetElementById("ContentPlaceHolder1_Label1") IsNot Nothing Then
            If CType(sender, WebBrowser).Document.GetElementById("ContentPlaceHolder1_Label1").InnerText.Contains("Invalid Token") Then
                flagInvalidToken = True
            End If
        ElseIf CType(sender, WebBrowser).DocumentText.Contains("Invalid Token") Then
            flagInvalidToken = True
        End If
        If flagInvalidToken Then
            strToken = String.Empty
            SetBeltavoURL(True)
        End If
    End Sub

End Class
