Imports Outlook = Microsoft.Office.Interop.Outlook
Imports System.Security.Cryptography
Imports System.Runtime.InteropServices
Imports System.Text.RegularExpressions
Imports OutlookAddIn1.com.beltavo.SalesEnablement
Imports OutlookAddIn1.com.beltavo.apisoap
Imports System.IO

''' <summary>
''' Shared helpers and state for the add-in. Every member except the empty constructor is Shared, so
''' callers use the class name directly. Fields such as objRegExp hold one value for the whole
''' process, which every caller sees.
''' </summary>
Friend NotInheritable Class Common

    ''' <summary>
    '''     Panel width 
    ''' </summary>
    ''' <remarks></remarks>
    Public Shared PanelWidth As Integer

    ''' <summary>
    '''     Panel height 
    ''' </summary>
    ''' <remarks></remarks>
    Public Shared PanelHeight As Integer
    ''' <summary>
    ''' Starts as True, which matches the TrackStatus default that GetTrackStatus and
    ''' getApplicationSettings use when no settings file exists.
    ''' </summary>
    Public Shared EnableTrackStatus As Boolean = True
    ''' <summary>
    ''' Starts as False, which matches the PushToCRM default in getApplicationSettings.
    ''' </summary>
    Public Shared EnableTrackCRM As Boolean = False
    ''' <summary>
    ''' Starts with an empty pattern. isValidEmail and isValidURL each replace it, so after either
    ''' call it holds the pattern that was used last.
    ''' </summary>
    Public Shared objRegExp As Regex = New Regex(String.Empty)
    Public Shared strSearchValue As String = String.Empty
    Public Shared strReplaceValue As String = String.Empty
    Public Shared flag_AddInStart As Boolean = False

    ''' <summary>
    '''    Summary for Common sub
    ''' </summary>
    ''' <remarks> </remarks>
    Public Sub New()
        Try
        Catch exception As System.Exception
            Throw exception
        End Try
    End Sub

    Public Shared Function getApplicationVersion() As String
        Dim strVersion As String = String.Empty
        Try
            strVersion = Convert.ToString(My.Application.Info.Version.Major).Trim + "." + Convert.ToString(My.Application.Info.Version.Revision).Trim
            Return strVersion
        Catch exception As System.Exception
            Throw exception
        End Try
    End Function

    Public Shared Function getApplicationCurrentVersion() As String
        Dim strVersion As String = String.Empty
        Try
            ' Reads the ClickOnce deployment version in the same Major.Revision form.
            ' CurrentDeployment throws when the add-in was not network-deployed, and that
            ' exception reaches the caller.
            strVersion = Convert.ToString(Deployment.Application.ApplicationDeployment.CurrentDeployment.CurrentVersion.Major).Trim + "." + Convert.ToString(Deployment.Application.ApplicationDeployment.CurrentDeployment.CurrentVersion.Revision).Trim
            Return strVersion
        Catch exception As System.Exception
            Throw exception
        End Try
    End Function

    Public Shared Function GetAppVersion() As String
        Try
            ' Returns fixed text instead of reading the assembly or deployment version, so it
            ' changes only when this literal is edited.
            Return "Ver. 2.3.4"
        Catch exception As System.Exception
            Throw exception
        End Try
    End Function


    ''' <summary>
    '''     The IsValidEmail() sub checks if the parameter value strEmailID is a valid email address. If it is a valid email address then it returns true else false.
    ''' </summary>
    ''' <param name="strEmailID"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function isValidEmail(ByVal strEmailID As String) As Boolean
        Dim strValidEmailRegEx As String = String.Empty
        Try
            strValidEmailRegEx = "^\w+([-+.']\w+)*@\w+([-.]\w+)*\.\w+([-.]\w+)*$"
            objRegExp = New Regex(strValidEmailRegEx)
            If (objRegExp.IsMatch(strEmailID)) Then
                Return True
            Else
                Return False
            End If
        Catch exception As System.Exception
            Throw exception
        End Try
    End Function

    ''' <summary>
    '''     The isValidURL() sub checks if the parameter value strURL is a valid web address. If it is a valid web address then it returns true else false.
    ''' </summary>
    ''' <param name="strURL"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function isValidURL(ByVal strURL As String) As Boolean
        Dim strValidURLRegEx As String = String.Empty
        Try
            strValidURLRegEx = "http(s)?://([\w-]+\.)+[\w-]+(/[\w- ./?%&=]*)?"
            objRegExp = New Regex(strValidURLRegEx, RegexOptions.IgnoreCase Or RegexOptions.Compiled)
            If (objRegExp.IsMatch(strURL)) Then
                Return True
            Else
                Return False
            End If
        Catch exception As System.Exception
            Throw exception
        End Try
    End Function

    Public Shared Function GetFilePath() As String
        Dim strPath As String = String.Empty
        Dim strFileName As String = String.Empty
        Try
            ' The folder part ends with a backslash, so Path.GetDirectoryName on the full path
            ' returns exactly this folder under My Documents.
            strPath = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) + "\Beltavo Outlook\"
            ' The single file that stores the encrypted credentials, the token and its expiry, and
            ' the settings flags. The credential and settings methods below all read or write this
            ' file.
            strFileName = "BeltavoSRC.xml"

            Return strPath + strFileName
        Catch exception As System.Exception
            Throw exception
        End Try
    End Function

    ''' <summary>
    '''     Save login token returned by the API server for the current user.  
    ''' </summary>
    ''' <param name="objUserRegistration"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function SaveCredentialDetails(ByVal objUserRegistration As UserRegistration) As Boolean
        Try
            Dim objXMLFileStorage As New XMLFileStorage

            ' The folder is created on first save, because the XML write cannot create missing
            ' directories itself.
            If Not Directory.Exists(Path.GetDirectoryName(GetFilePath)) Then
                Directory.CreateDirectory(Path.GetDirectoryName(GetFilePath))
            End If
            ' Writes the whole object and replaces the earlier file content. Any failure is
            ' thrown, so this method only ever returns True.
            objXMLFileStorage.WriteToXMLFile(GetFilePath, objUserRegistration)
            Return True
        Catch exception As System.Exception
            Throw exception
        End Try
    End Function

    Public Shared Function CheckCredentialDetails() As Boolean
        Try
            ' Checks only that the file exists; it does not read or validate the stored
            ' credentials.
            If (File.Exists(GetFilePath)) Then
                Return True
            Else
                Return False
            End If
        Catch exception As System.Exception
            Throw exception
        End Try
    End Function

    Public Shared Function GetCredentialDetails(ByRef strUserID As String, ByRef strPassword As String) As Boolean
        Dim objUserRegistration As New UserRegistration
        Dim objXMLFileStorage As New XMLFileStorage
        Try
            If (File.Exists(GetFilePath)) Then
                ' The user ID and password are stored encrypted, so they are decrypted before
                ' being handed back through the ByRef parameters.
                objUserRegistration = objXMLFileStorage.ReadFromXMLFile(GetFilePath, objUserRegistration.GetType())
                Dim ed As New EncryptionDecryption
                strUserID = ed.DecryptData(objUserRegistration.UserID)
                strPassword = ed.DecryptData(objUserRegistration.Password)
                Return True
            Else
                ' With no file, both outputs are cleared, so callers never keep stale values from
                ' an earlier call.
                strUserID = String.Empty
                strPassword = String.Empty
                Return False
            End If

        Catch exception As System.Exception
            Throw exception
        End Try
    End Function

    Public Shared Function GetTrackStatus() As Boolean
        ' True is the default used when no settings file exists yet.
        Dim trackStatus As Boolean = True
        Dim objUserRegistration As New UserRegistration
        Dim objXMLFileStorage As New XMLFileStorage
        Try
            If (File.Exists(GetFilePath)) Then
                objUserRegistration = objXMLFileStorage.ReadFromXMLFile(GetFilePath, objUserRegistration.GetType())
                trackStatus = objUserRegistration.TrackStatus
            End If
            Return trackStatus
        Catch exception As System.Exception
            Throw exception
        End Try
    End Function


    Public Shared Function getApplicationSettings() As AppSettings
        Try
            Dim objUserRegistration As New UserRegistration
            Dim objXMLFileStorage As New XMLFileStorage
            Dim objAppSettings As New AppSettings
            If (File.Exists(GetFilePath)) Then
                ' Reads the file again on every call; nothing is cached, so changes saved by
                ' SaveCredentialDetails show up on the next call.
                objUserRegistration = objXMLFileStorage.ReadFromXMLFile(GetFilePath, objUserRegistration.GetType())
                objAppSettings.TrackStatus = objUserRegistration.TrackStatus
                objAppSettings.PushToCRM = objUserRegistration.PushToCRM
                objAppSettings.PDFDownload = objUserRegistration.PDFDownload
                objAppSettings.WarnforRecipients = objUserRegistration.WarnforRecipients

            Else
                ' Defaults when nothing has been saved: tracking on, CRM push off, PDF download
                ' off, recipient warning on.
                objAppSettings.TrackStatus = True
                objAppSettings.PushToCRM = False
                objAppSettings.PDFDownload = False
                objAppSettings.WarnforRecipients = True
            End If

            Return objAppSettings

        Catch exception As System.Exception
            Throw exception
        End Try
    End Function

    ''' <summary>
    '''     The getCurrentUserEmailID() sub returns the e-mail address of the current Outlook user.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function getCurrentUserEmailID() As String
        Dim objOutlookApp As Outlook.Application = Nothing
        Dim objNameSpace As Outlook.NameSpace = Nothing
        Dim currentUserEmailID As String = String.Empty

        Try
            objOutlookApp = Globals.ThisAddIn.Application
            objNameSpace = objOutlookApp.Session
            ' Returns the Address of the current user's address entry as Outlook holds it. Unlike
            ' getCurrentEmailSenderEmailID, it does not look up an Exchange user's SMTP address.
            currentUserEmailID = objNameSpace.CurrentUser.AddressEntry.Address

            Return currentUserEmailID
        Catch exception As System.Exception
            Throw exception
        End Try
    End Function

    ''' <summary>
    '''     The getCurrentEmailSenderEmailID() sub returns the sender address of the first selected mail item.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function getCurrentEmailSenderEmailID() As String
        Dim objMailItem As Outlook.MailItem = Nothing
        Dim objOutlookApp As Outlook.Application = Nothing
        Dim currentUserEmailID As String = String.Empty

        Try
            objOutlookApp = Globals.ThisAddIn.Application
            ' Outlook collections are 1-based, so Selection(1) is the first selected item. With
            ' nothing selected, or a first item that is not a mail item, the result stays empty.
            If objOutlookApp.ActiveExplorer().Selection.Count > 0 Then
                If TypeOf (objOutlookApp.ActiveExplorer().Selection(1)) Is Outlook.MailItem Then
                    objMailItem = TryCast(objOutlookApp.ActiveExplorer().Selection(1), Outlook.MailItem)

                    Dim eu As Outlook.ExchangeUser = Nothing
                    If Not objMailItem.Sender Is Nothing Then
                        ' Sender can be Nothing, and GetExchangeUser returns Nothing for
                        ' non-Exchange senders. In both cases the code falls back to
                        ' SenderEmailAddress, and otherwise it prefers the Exchange user's primary
                        ' SMTP address.
                        eu = objMailItem.Sender.GetExchangeUser
                    End If
                    If eu Is Nothing Then
                        currentUserEmailID = objMailItem.SenderEmailAddress
                    Else
                        currentUserEmailID = eu.PrimarySmtpAddress
                    End If
                End If
            End If
            Return currentUserEmailID
        Catch exception As System.Exception
            Throw exception
        End Try
    End Function

    ''' <summary>
    '''     The getCurrentComposeRecipientEmailID() sub returns the first To recipient of the mail being written.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function getCurrentComposeRecipientEmailID() As String
        Dim objMailItem As Outlook.MailItem = Nothing
        Dim strEmailID As String = String.Empty
        Try
            ' This needs an open inspector. TryCast leaves objMailItem as Nothing when the current
            ' item is not a mail item, such as a meeting request, and the result is then empty.
            objMailItem = TryCast(Globals.ThisAddIn.Application.ActiveInspector().CurrentItem, Outlook.MailItem)
            If objMailItem IsNot Nothing Then
                For Each recipient As KeyValuePair(Of String, String) In GetAllRecipients(objMailItem)
                    ' GetAllRecipients labels each entry with the enum name, so this compares
                    ' against the name of olTo. Only the first resolved To address is returned,
                    ' and CC and BCC entries are skipped.
                    If recipient.Key = [Enum].GetName(GetType(Outlook.OlMailRecipientType), Outlook.OlMailRecipientType.olTo) Then
                        strEmailID = recipient.Value
                        Exit For
                    End If
                Next
            End If
            Return strEmailID
        Catch exception As System.Exception
            Throw exception
        End Try
    End Function

    ''' <summary>
    '''     The insertIntoCurrentEmail() sub puts the HTML into the mail being written, before its first "</body>".
    ''' </summary>
    ''' <param name="strHTML"></param>
    ''' <remarks></remarks>
    Public Shared Sub insertIntoCurrentEmail(ByVal strHTML As String)
        Dim objMailItem As Outlook.MailItem = Nothing
        Try
            objMailItem = Globals.ThisAddIn.Application.ActiveInspector().CurrentItem
            ' Only the first "</body>" is replaced, and the match ignores case, so "</BODY>" also
            ' counts. If the body has no closing body tag, the HTML is not inserted and the body
            ' stays the same.
            objMailItem.HTMLBody = Replace(objMailItem.HTMLBody, "</body>", strHTML + "</body>", , 1, vbTextCompare)
        Catch exception As System.Exception
            Throw exception
        End Try
    End Sub

    ''' <summary>
    '''     The insertLinkIntoCurrentEmail() sub puts a link with the text to display into the mail being written.
    ''' </summary>
    ''' <param name="strURL"></param>
    ''' <param name="strTextToDisplay"></param>
    ''' <remarks></remarks>
    Public Shared Sub insertLinkIntoCurrentEmail(ByVal strURL As String, ByVal strTextToDisplay As String)
        ' Only the display text is HTML-encoded, so "A&B" appears as "A&amp;B". The URL is placed
        ' inside single quotes as it was given.
        insertIntoCurrentEmail(String.Format("<a href='{0}'>{1}</a>", strURL, Net.WebUtility.HtmlEncode(strTextToDisplay)))
    End Sub

    Public Shared Function GetSMTPAddressForRecipients(ByVal objMailItem As Outlook.MailItem, ByVal RecipientType As Outlook.OlMailRecipientType) As List(Of String)
        Dim oPA As Outlook.PropertyAccessor
        Dim oRecips As Outlook.Recipients
        Dim oRecip As Outlook.Recipient
        Dim recipientList As New List(Of String)

        Try
            oRecips = objMailItem.Recipients
            ' Indexes run from 1 to Count because the Recipients collection is 1-based.
            For i As Integer = 1 To oRecips.Count
                oRecip = oRecips.Item(i)
                ' AndAlso runs Resolve first, so every recipient is resolved before its type is
                ' checked. Recipients that cannot be resolved are skipped whatever their type.
                If oRecip.Resolve AndAlso oRecip.Type = RecipientType Then
                    oPA = oRecip.PropertyAccessor
                    ' Reads the recipient's address property through the PropertyAccessor. Blank
                    ' or whitespace-only values are dropped, and the value is trimmed before it is
                    ' added.
                    If Not String.IsNullOrEmpty(Convert.ToString(oPA.GetProperty("http://schemas.microsoft.com/mapi/proptag/0x39FE001E")).Trim) Then
                        recipientList.Add(Convert.ToString(oPA.GetProperty("http://schemas.microsoft.com/mapi/proptag/0x39FE001E")).Trim)
                    End If
                End If
            Next
            ' Distinct removes repeats, so an address entered twice in the same field is returned
            ' once.
            Return recipientList.Distinct.ToList
        Catch exception As System.Exception
            Throw exception
        End Try
    End Function

    Public Shared Function GetAllRecipients(ByVal objMailItem As Outlook.MailItem) As List(Of KeyValuePair(Of String, String))
        Dim recipients As New List(Of KeyValuePair(Of String, String))
        Dim oPA As Outlook.PropertyAccessor
        Dim recipientType As Outlook.OlMailRecipientType
        Dim recipient As Outlook.Recipient
        Try
            Dim recips As Outlook.Recipients
            recips = objMailItem.Recipients

            For Each recipient In recips
                ' The type is read before Resolve, and only the recipients that resolve and have a
                ' non-blank address are kept.
                recipientType = recipient.Type
                If recipient.Resolve Then
                    oPA = recipient.PropertyAccessor
                    If Not String.IsNullOrEmpty(Convert.ToString(oPA.GetProperty("http://schemas.microsoft.com/mapi/proptag/0x39FE001E")).Trim) Then
                        ' Each entry pairs the enum name of the recipient type, such as "olTo" or
                        ' "olCC", with the trimmed address.
                        recipients.Add(New KeyValuePair(Of String, String)(System.Enum.GetName(GetType(Outlook.OlMailRecipientType), recipientType), Convert.ToString(oPA.GetProperty("http://schemas.microsoft.com/mapi/proptag/0x39FE001E")).Trim()))
                    End If
                End If
            Next

            ' Distinct compares both parts of each pair. The same address as To and as CC
            ' therefore stays twice, while a repeated To address is kept once.
            Return recipients.Distinct.ToList
        Catch exception As System.Exception
            Throw exception
        End Try
    End Function


    ''' <summary>
    '''     The getCurrentEmailBody() sub returns the body of the first selected mail item.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function getCurrentEmailBody() As String
        Dim objMailItem As Outlook.MailItem = Nothing
        Dim objOutlookApp As Outlook.Application = Nothing
        Dim emailBody As String = String.Empty

        Try
            objOutlookApp = Globals.ThisAddIn.Application
            If objOutlookApp.ActiveExplorer().Selection.Count > 0 Then
                If TypeOf (objOutlookApp.ActiveExplorer().Selection(1)) Is Outlook.MailItem Then
                    objMailItem = TryCast(objOutlookApp.ActiveExplorer().Selection(1), Outlook.MailItem)
                    ' Body is the plain-text form of the message, not its HTML.
                    emailBody = objMailItem.Body
                End If
            End If
            Return emailBody
        Catch exception As System.Exception
            Throw exception
        End Try
    End Function

    ''' <summary>
    '''     The getToken() sub reads the saved login token and requests a new one when it has expired.
    ''' </summary>
    ''' <param name="strUserID"></param>
    ''' <param name="strPassword"></param>
    ''' <param name="isTokenExpired"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function getToken(ByVal strUserID As String, ByVal strPassword As String, Optional ByRef isTokenExpired As Boolean = False) As String
        Dim strToken As String = String.Empty
        Try
            Dim objUserRegistration As New UserRegistration
            Dim objXMLFileStorage As New XMLFileStorage
            Dim tokenExpiry As DateTime
            Dim objType As Type = objUserRegistration.GetType()
            Dim strFilePath As String = GetFilePath()
            ' With no saved file, the method returns an empty token and does not contact the
            ' server.
            If File.Exists(strFilePath) Then
                objUserRegistration = objXMLFileStorage.ReadFromXMLFile(strFilePath, objType)
                ' The stored token is encrypted. It is trimmed here and decrypted later, only if
                ' it is still valid.
                strToken = objUserRegistration.Token.Trim

                'Check if the Token is Expired and Get a new token
                tokenExpiry = objUserRegistration.Expiry
                ' A new token is requested when the expiry is earlier than now or the caller sets
                ' isTokenExpired. Or evaluates both operands.
                If Date.Compare(tokenExpiry, DateTime.Now()) < 0 Or isTokenExpired = True Then
                    Dim ed As New EncryptionDecryption
                    Dim tokenResp As RestTokenResponse

                    ' Logs in with the credentials passed to this method, not the ones in the
                    ' file. On success those credentials are the ones that get saved.
                    tokenResp = WebServiceOperations.getLoginToken(strUserID, strPassword)
                    If Not tokenResp Is Nothing Then
                        objUserRegistration.UserID = ed.EncryptData(strUserID)
                        objUserRegistration.Password = ed.EncryptData(strPassword)

                        objUserRegistration.Token = ed.EncryptData(tokenResp.access_token)
                        ' expires_in is in seconds, and / gives a Double. 7200 gives
                        ' AddHours(2.0), and 5400 gives 1.5 hours.
                        objUserRegistration.Expiry = DateTime.Now.AddHours(tokenResp.expires_in / 3600)
                        ' Saves the new encrypted token, the new expiry and the re-encrypted
                        ' credentials together before the plain token is returned.
                        SaveCredentialDetails(objUserRegistration)
                        strToken = tokenResp.access_token
                    Else
                        ' When the login gives no response, the file is left unchanged and an
                        ' empty token is returned.
                        strToken = String.Empty
                    End If
                Else
                    ' An empty stored token stays empty rather than being passed to DecryptData.
                    If String.IsNullOrEmpty(strToken) Then
                        strToken = String.Empty
                    Else
                        Dim ed As New EncryptionDecryption
                        ' The cached token is still within its expiry, so it is decrypted and
                        ' returned without a server call.
                        strToken = ed.DecryptData(strToken)
                    End If
                End If
            End If
            Return strToken
        Catch exception As System.Exception
            Throw exception
        End Try
    End Function
End Class
