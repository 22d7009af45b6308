' Hooks the Outlook application's item-load and item-send events to add open tracking and CRM
' logging to outgoing mail, alongside the startup and shutdown plumbing the add-in needs. Each
' item load refreshes two shared flags on Common from the stored settings, and the send handler
' reads those flags to decide what to do. On send, a mail item is saved, its first To address and
' entry ID are collected, and the URL returned by insertEmail becomes a hidden image carrying the
' marker text "kuvanaimg" before the closing body tag. RemoveBeltavoLink strips such an image when
' tracking is off or before a fresh one is added, and any exception in the send path cancels the
' send. Option Compare Text makes the = string tests in this file, such as the recipient-type
' check, ignore case.
Option Compare Text

Imports Outlook = Microsoft.Office.Interop.Outlook
Imports Microsoft.Office.Interop
Imports OutlookAddIn1.com.beltavo.SalesEnablement

<Global.Microsoft.VisualStudio.Tools.Applications.Runtime.StartupObjectAttribute(0), _
 Global.System.Security.Permissions.PermissionSetAttribute(Global.System.Security.Permissions.SecurityAction.Demand, Name:="FullTrust")> _
Partial Public NotInheritable Class ThisAddIn
    Inherits Global.Microsoft.Office.Tools.Outlook.OutlookAddInBase

    ''' <summary>
    ''' Created in InitializeControls through Globals.Factory, bracketed by BeginInit and EndInit
    ''' during data binding, and disposed in OnShutdown, so it must exist before
    ''' InitializeDataBindings runs.
    ''' </summary>
    Friend WithEvents CustomTaskPanes As Global.Microsoft.Office.Tools.CustomTaskPaneCollection
    ''' <summary>
    ''' Assigned from the host in Initialize; because it is declared WithEvents, the Handles clauses
    ''' on MailItem_ItemLoad and MailItem_SendMail take effect only once that assignment has
    ''' happened.
    ''' </summary>
    Friend WithEvents Application As Outlook.Application
#Region "Add-In Property and Methods"
    ''' <summary>
    ''' The user ID and password fields are passed to GetCredentialDetails in MailItem_SendMail and
    ''' then copied into the UserCredential sent with both service calls; they keep their values
    ''' between sends.
    ''' </summary>
    Dim strUserID As String = String.Empty
    Dim strPassword As String = String.Empty
    Dim strToken As String = String.Empty
    ''' <summary>
    ''' Holds the last string returned by insertEmail, read as an image URL when bClientSide is True
    ''' and shown as a message when it is False.
    ''' </summary>
    Dim strURL As String = String.Empty
    Private WithEvents myCustomTaskPane As Microsoft.Office.Tools.CustomTaskPane

    ''' <summary>
    ''' Provides function to return the custom task pane in other code
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property TaskPane() As Microsoft.Office.Tools.CustomTaskPane
        Get
            ' Returns the WithEvents pane field as it stands, so other code can reach it through
            ' the add-in instance.
            Return myCustomTaskPane
        End Get
    End Property

#End Region

#Region "Outlook Add-In Code"


    ''' <summary>
    ''' Handles the Tracking params for new Outlook Inspector
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub MailItem_ItemLoad() Handles Application.ItemLoad
        Try
            ' Settings are re-read on every item load, so a change to TrackStatus or PushToCRM
            ' takes effect on the next item loaded rather than only at startup; the two flags set
            ' here are what MailItem_SendMail later tests.
            Dim apps As AppSettings = Common.getApplicationSettings()
            Common.EnableTrackStatus = apps.TrackStatus
            Common.EnableTrackCRM = apps.PushToCRM
        Catch ex As Exception
            ' A failure here only shows the message, and both flags keep whatever values they had
            ' from the previous load.
            Windows.Forms.MessageBox.Show(ex.Message, MySettings.Default.strMessageCaption)
        End Try
    End Sub

    ''' <summary>
    ''' Handles the Item.Send Button Click event
    ''' </summary>
    ''' <param name="Item"></param>
    ''' <param name="Cancel"></param>
    ''' <remarks></remarks>
    Private Sub MailItem_SendMail(ByVal Item As Object, ByRef Cancel As Boolean) Handles Application.ItemSend
        ' Starts False and is read after each service call to decide whether the returned string
        ' is a usable value or a message to show the user.
        Dim bClientSide As Boolean
        Dim lstRecipient As List(Of KeyValuePair(Of String, String)) = New List(Of KeyValuePair(Of String, String))
        Dim mailItemCurrent As Outlook.MailItem = Nothing
        Dim strExternalEmailId As String = String.Empty
        Dim strEmailAddress As String = String.Empty
        Dim result As String = String.Empty
        Dim strSubject As String = String.Empty
        Dim strBody As String = String.Empty
        Try
            ' TryCast yields Nothing for any item that is not a MailItem, and such items skip
            ' every step below and are sent as Outlook passed them.
            mailItemCurrent = TryCast(Item, Outlook.MailItem)
            'This handles the Inspector Checking. In case, Outlook has Multiple instances Of mailitem are created then tis ensures the existence of the current mailitem class in the cloned mailitem from same class

            If mailItemCurrent IsNot Nothing Then
                'THis is for Track Status Checking. The Inspector if contains the Tracked element, it wil remove the Tracked content created by the server response.
                If Common.EnableTrackStatus Then

                ElseIf Not Common.EnableTrackStatus Then
                    ' With tracking off, an image left from an earlier tracked send of this item
                    ' is stripped so the outgoing copy carries no marker; String.Contains is
                    ' case-sensitive even under Option Compare Text.
                    If mailItemCurrent.HTMLBody.Contains("kuvanaimg") Then
                        mailItemCurrent.HTMLBody = RemoveBeltavoLink(mailItemCurrent.HTMLBody)
                    End If
                End If
                If (Common.EnableTrackCRM = True) Or (Common.EnableTrackStatus = True) Then
                    ' The check result is kept in flag_Credentials; when it is False the login
                    ' form is shown modally, and only the GetCredentialDetails call below decides
                    ' whether tracking and CRM work go ahead.
                    flag_Credentials = Common.CheckCredentialDetails()
                    If Not (flag_Credentials) Then
                        Windows.Forms.MessageBox.Show("Beltavo credentials are required.", MySettings.Default.strMessageCaption)
                        Dim objfrmLogin As frmLoginCredentials = New frmLoginCredentials()
                        objfrmLogin.ShowDialog()
                        objfrmLogin.Dispose()
                    End If
                    ' If no credentials are available even after the login form, everything below
                    ' is skipped and the mail is sent unchanged, with Cancel left as Outlook
                    ' passed it.
                    If Common.GetCredentialDetails(strUserID, strPassword) Then
                        'This forces the MailItem to save so we get a valid EntryID
                        mailItemCurrent.Save()

                        ' The entry ID of the saved item becomes ExternalEmailId on both Email
                        ' objects built below.
                        strExternalEmailId = mailItemCurrent.EntryID
                        lstRecipient = Common.GetAllRecipients(mailItemCurrent)
                        If lstRecipient.Count > 0 Then
                            For nRecipient As Integer = 0 To lstRecipient.Count - 1
                                Dim recipient As KeyValuePair(Of String, String) = lstRecipient.Item(nRecipient)
                                ' Enum.GetName gives "olTo", and the = test ignores case under
                                ' Option Compare Text; the first matching entry wins. Example:
                                ' entries (olCC, a), (olTo, b), (olTo, c) give b. With no To
                                ' entry, strEmailAddress stays empty.
                                If recipient.Key = [Enum].GetName(GetType(Outlook.OlMailRecipientType), Outlook.OlMailRecipientType.olTo) Then
                                    strEmailAddress = recipient.Value
                                    Exit For
                                End If
                            Next nRecipient
                        End If
                        ' Count covers every entry the list holds, so one To plus one Cc already
                        ' counts as multiple and raises the warning when tracking and
                        ' WarnforRecipients are both on.
                        If lstRecipient.Count > 1 Then
                            If Common.EnableTrackStatus Then
                                Dim apps As AppSettings = Common.getApplicationSettings()
                                If apps.WarnforRecipients Then
                                    result = "If you send a tracked email to multiple recipients, all activity will be aggregated under the first address in the To... box. To avoid this scenario, please limit the email to a single address (including Cc... and Bcc...) or do not track this email. Do you want to continue?"
                                    ' Cancel is ByRef from Outlook; setting it True here stops the
                                    ' send and, through the Not Cancel test below, also skips both
                                    ' service calls.
                                    Dim warningResult As DialogResult = System.Windows.Forms.MessageBox.Show(result, "Beltavo Warning", MessageBoxButtons.YesNo)
                                    If warningResult = DialogResult.Yes Then
                                        'Code for Yes
                                        Cancel = False
                                    End If
                                    If warningResult = DialogResult.No Then
                                        Cancel = True
                                    End If
                                Else
                                    Cancel = False
                                End If
                            Else
                                Cancel = False
                            End If

                        Else
                            Cancel = False
                        End If

                        If Not Cancel Then
                            ' Subject and plain-text body are captured before any tracking image
                            ' is inserted, so the CRM call gets the content as it was before that
                            ' change.
                            strSubject = mailItemCurrent.Subject
                            strBody = mailItemCurrent.Body
                            Dim objUserCredential As UserCredential = New UserCredential()
                            objUserCredential.UserName = strUserID
                            objUserCredential.Password = strPassword
                            If Common.EnableTrackStatus Then
                                ' An old marker image is removed first so the Not Contains test
                                ' below passes and a fresh URL is requested; if a marker is still
                                ' present after removal, tracking is skipped for this send.
                                If mailItemCurrent.HTMLBody.Contains("kuvanaimg") Then
                                    mailItemCurrent.HTMLBody = RemoveBeltavoLink(mailItemCurrent.HTMLBody)
                                End If
                                If Not mailItemCurrent.HTMLBody.Contains("kuvanaimg") Then
                                    Dim objBeltavoEmail As Email = New Email()
                                    ' TransactionType is sent as the enum member's name text, here
                                    ' "Open", not its numeric value.
                                    objBeltavoEmail.TransactionType = [Enum].GetName(GetType(WebServiceOperations.TransactionType), WebServiceOperations.TransactionType.Open)
                                    objBeltavoEmail.RedirectURL = ""
                                    objBeltavoEmail.SubjectLine = strSubject
                                    objBeltavoEmail.ExternalEmailId = strExternalEmailId
                                    objBeltavoEmail.EmailAddress = strEmailAddress
                                    objBeltavoEmail.EmailClient = "Outlook"
                                    objBeltavoEmail.EmailClientVersion = Common.GetAppVersion()
                                    ' An empty reply leaves the body unchanged and the send goes
                                    ' ahead untracked.
                                    strURL = WebServiceOperations.insertEmail(objUserCredential, objBeltavoEmail, bClientSide)
                                    If Not String.IsNullOrEmpty(strURL) Then
                                        If bClientSide Then
                                            ' The name carries the marker that RemoveBeltavoLink
                                            ' and the checks above search for. Changing the text
                                            ' on either side stops removal from working.
                                            Dim strImg As String = String.Format("<img style='visibility: hidden' src='{0}'  name=kuvanaimg>", strURL)
                                            ' Replace with count 1 and vbTextCompare inserts the
                                            ' image before the first closing body tag in any
                                            ' letter case; a body with no such tag comes back
                                            ' unchanged, so no image is added.
                                            mailItemCurrent.HTMLBody = Replace(mailItemCurrent.HTMLBody, "</body>", strImg + "</body>", , 1, vbTextCompare)
                                        Else
                                            ' When bClientSide is False the reply is treated as a
                                            ' message for the user, and the send is cancelled so
                                            ' the mail stays open for the user to act on.
                                            System.Windows.Forms.MessageBox.Show(strURL, MySettings.Default.strMessageCaption)
                                            Cancel = True
                                        End If
                                    End If

                                End If

                            End If
                            ' A send cancelled by the tracking reply above is not pushed to the CRM.
                            If Common.EnableTrackCRM AndAlso Not Cancel Then
                                Dim objEmail As Email = New Email()
                                ' Send is used here, as opposed to Open for the tracking record,
                                ' and the plain-text body captured earlier travels with it.
                                objEmail.TransactionType = [Enum].GetName(GetType(WebServiceOperations.TransactionType), WebServiceOperations.TransactionType.Send)
                                objEmail.RedirectURL = ""
                                objEmail.SubjectLine = strSubject
                                objEmail.ExternalEmailId = strExternalEmailId
                                objEmail.EmailAddress = strEmailAddress
                                result = WebServiceOperations.insertEmailWithBody(objUserCredential, objEmail, strBody, bClientSide)

                                ' As with tracking, a non-empty reply with bClientSide True is
                                ' accepted silently, while with it False the reply is shown and
                                ' the send cancelled.
                                If Not String.IsNullOrEmpty(result) Then
                                    If Not bClientSide Then
                                        System.Windows.Forms.MessageBox.Show(result, MySettings.Default.strMessageCaption)
                                        Cancel = True
                                    End If
                                End If
                            End If


                        End If
                    End If
                End If

            End If
            Return
        Catch ex As Exception
            ' Any exception, whether from Outlook properties, settings, the login form or the
            ' service calls, cancels the send before its message is shown.
            Cancel = True
            System.Windows.Forms.MessageBox.Show(ex.Message, MySettings.Default.strMessageCaption)
        Finally

        End Try
    End Sub
    ''' <summary>
    ''' Hides the disabled Beltavo Elements.
    ''' </summary>
    ''' <param name="strHTMLBody"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function RemoveBeltavoLink(strHTMLBody As String) As String
        Dim strResult As String = String.Empty
        Try
            Dim nImgStart, nMarkerStart As Integer
            ' Only the last image tag and the last marker are located; removal happens only when
            ' the tag starts after index 0 and the marker follows it. Example: tag at 100 and
            ' marker at 150 give a cut of 60 characters, 100 through 159, which is the
            ' nine-character marker plus one following character.
            nImgStart = strHTMLBody.LastIndexOf("<img")
            nMarkerStart = strHTMLBody.LastIndexOf("kuvanaimg")
            If nImgStart > 0 And nMarkerStart > nImgStart Then
                ' This tests the whole body, not just the last marker; when "kuvanaimg>" appears
                ' nowhere, the cut is one character longer and takes two characters after the
                ' marker.
                If strHTMLBody.Contains("kuvanaimg>") Then
                    ' String.Replace removes every occurrence of the cut text, so identical image
                    ' tags elsewhere in the body vanish as well.
                    strResult = strHTMLBody.Replace(strHTMLBody.Substring(nImgStart, nMarkerStart - nImgStart + 10), "")
                Else
                    strResult = strHTMLBody.Replace(strHTMLBody.Substring(nImgStart, nMarkerStart - nImgStart + 11), "")
                End If
                Return strResult
            Else
                ' A body with no marker after its last image tag comes back unchanged, which also
                ' covers an empty body, where both searches return -1.
                Return strHTMLBody
            End If

        Catch ex As Exception
            ' Rethrowing passes the failure to the send handler's Catch, which cancels the send
            ' and shows the message.
            Throw ex
        End Try
    End Function

#End Region

#Region "VSTO generated code"

    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Never), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub New(ByVal factory As Global.Microsoft.Office.Tools.Outlook.Factory, ByVal serviceProvider As Global.System.IServiceProvider)
        ' The factory must be stored here because InitializeControls reads Globals.Factory to
        ' build the task pane collection.
        MyBase.New(factory, serviceProvider, "AddIn", "ThisAddIn")
        Globals.Factory = factory
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Tools.Office.ProgrammingModel.dll", "12.0.0.0"), _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Never)> _
    Protected Overrides Sub Initialize()
        MyBase.Initialize()
        ' The host Application is fetched before the control and data steps, so the WithEvents
        ' handlers are wired before any of those steps run.
        Me.Application = Me.GetHostItem(Of Global.Microsoft.Office.Interop.Outlook.Application)(GetType(Global.Microsoft.Office.Interop.Outlook.Application), "Application")
        ' Globals.ThisAddIn is set before the remaining steps so code they run can reach this
        ' instance.
        Globals.ThisAddIn = Me
        Global.System.Windows.Forms.Application.EnableVisualStyles()
        Me.InitializeCachedData()
        Me.InitializeControls()
        Me.InitializeComponents()
        Me.InitializeData()
    End Sub

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Tools.Office.ProgrammingModel.dll", "12.0.0.0"), _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Never), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub FinishInitialization()
        ' Startup work for the add-in runs through OnStartup from here.
        Me.OnStartup()
    End Sub

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Tools.Office.ProgrammingModel.dll", "12.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Never)> _
    Protected Overrides Sub InitializeDataBindings()
        ' BindToData is bracketed by BeginInit and EndInit on both the add-in and its task pane
        ' collection, and the closing calls run in reverse order of the opening ones.
        Me.BeginInitialization()
        Me.BindToData()
        Me.EndInitialization()
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Never), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Tools.Office.ProgrammingModel.dll", "12.0.0.0")> _
    Private Sub InitializeCachedData()
        ' Without a data host there is nothing to restore, and cached values are filled only once
        ' the host reports its cache initialized.
        If (Me.DataHost Is Nothing) Then
            Return
        End If
        If Me.DataHost.IsCacheInitialized Then
            Me.DataHost.FillCachedData(Me)
        End If
    End Sub

    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Never), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Tools.Office.ProgrammingModel.dll", "12.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub InitializeData()
    End Sub

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Tools.Office.ProgrammingModel.dll", "12.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Never)> _
    Private Sub BindToData()
    End Sub

    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub StartCaching(ByVal MemberName As String)
        ' The caching helpers forward to DataHost with this instance and the member name, and
        ' unlike InitializeCachedData they do not check DataHost for Nothing.
        Me.DataHost.StartCaching(Me, MemberName)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Private Sub StopCaching(ByVal MemberName As String)
        Me.DataHost.StopCaching(Me, MemberName)
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Private Function IsCached(ByVal MemberName As String) As Boolean
        Return Me.DataHost.IsCached(Me, MemberName)
    End Function

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Tools.Office.ProgrammingModel.dll", "12.0.0.0"), _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Never), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub BeginInitialization()
        Me.BeginInit()
        Me.CustomTaskPanes.BeginInit()
    End Sub

    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Never), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Tools.Office.ProgrammingModel.dll", "12.0.0.0")> _
    Private Sub EndInitialization()
        Me.CustomTaskPanes.EndInit()
        Me.EndInit()
    End Sub

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Tools.Office.ProgrammingModel.dll", "12.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Never)> _
    Private Sub InitializeControls()
        ' Must run after the constructor has stored Globals.Factory; the collection built here is
        ' the one disposed in OnShutdown.
        Me.CustomTaskPanes = Globals.Factory.CreateCustomTaskPaneCollection(Nothing, Nothing, "CustomTaskPanes", "CustomTaskPanes", Me)
    End Sub

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Tools.Office.ProgrammingModel.dll", "12.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Never)> _
    Private Sub InitializeComponents()
    End Sub

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Private Function NeedsFill(ByVal MemberName As String) As Boolean
        ' Reports from the data host whether the named member still needs its cached value filled.
        Return Me.DataHost.NeedsFill(Me, MemberName)
    End Function

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Tools.Office.ProgrammingModel.dll", "12.0.0.0"), _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Never), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub OnShutdown()
        ' The task panes are disposed before the base shutdown runs, while the add-in instance is
        ' still in place.
        Me.CustomTaskPanes.Dispose()
        MyBase.OnShutdown()
    End Sub

#End Region

End Class
