' Wraps a SOAP sales-enablement service in shared functions that keep no state between calls: each
' one creates a fresh service proxy, sends credentials and a request object, and turns the reply
' into a string, a list of key/value pairs or a flag set through a ByRef Boolean. Every function
' catches exceptions and returns Nothing only when the message matches a fixed cannot-resolve-host
' text, so callers can read Nothing as offline; every other exception is rethrown. Option Compare
' Text makes every = string comparison here case-insensitive.
Option Compare Text
#Region "Imports"

Imports OutlookAddIn1.com.beltavo.SalesEnablement
Imports System.IO
#End Region

Public Class WebServiceOperations

#Region "Enums"

    ''' <summary>
    ''' The member name, not its number, is sent to getSalesCampaigns through Enum.GetName, so
    ''' renaming a member changes the text the service receives.
    ''' </summary>
    Public Enum AssetType
        PDF
        YouTube
    End Enum

    ''' <summary>
    ''' The brackets on Call are needed because Call is a keyword; Enum.GetName still yields "Call",
    ''' which insertCRMActivity sends as the task type text.
    ''' </summary>
    Public Enum TaskType
        [Call]
        Email
    End Enum

    Public Enum TransactionType
        Open
        Click
        Send
    End Enum

    Public Enum UserValidationType
        Invalid
        Disabled
        Valid
    End Enum

#End Region

#Region "Data & Constructor"

    Dim objService As New com.beltavo.apisoap.Service

#End Region

#Region "SOAP Web Service Operations"

    ''' <summary>
    ''' Hands the caller's credential straight to the service and returns its userValidation
    ''' unchanged, or Nothing when the host cannot be resolved.
    ''' </summary>
    Shared Function loginValidationEmail(UserCredentialObj As UserCredential) As userValidation
        Try

            Dim objService As New com.beltavo.SalesEnablement.SalesEnablement
            Dim objuserValidation As New com.beltavo.SalesEnablement.userValidation
            objuserValidation = objService.loginValidationEmail(UserCredentialObj)
            Return objuserValidation

        Catch ex As Exception

            ' The whole message must match, ignoring case, for the offline path to be taken; any
            ' other wording, such as a timeout or a refused connection, goes to the rethrow
            ' branch.
            If (ex.Message.ToLower = "The remote name could not be resolved: 'apisoap.salesservice.example'".ToLower) Then

                Return Nothing

            Else

                Throw ex

            End If

        End Try

    End Function

    ''' <summary>
    ''' Builds a credential from the plain user ID and password and returns the service's token
    ''' response unchanged, or Nothing when offline.
    ''' </summary>
    Shared Function getLoginToken(strUserID As String, strPassword As String) As RestTokenResponse
        Try

            Dim objService As New com.beltavo.SalesEnablement.SalesEnablement
            Dim objUserCredential As New com.beltavo.SalesEnablement.UserCredential
            objUserCredential.UserName = strUserID
            objUserCredential.Password = strPassword
            Dim objRestTokenResponse As com.beltavo.SalesEnablement.RestTokenResponse = objService.loginToken(objUserCredential)
            Return objRestTokenResponse

        Catch ex As Exception

            If (ex.Message.ToLower = "The remote name could not be resolved: 'apisoap.salesservice.example'".ToLower) Then

                Return Nothing

            Else

                Throw ex

            End If

        End Try

    End Function

    ''' <summary>
    ''' Uploads a local file's bytes with the campaign and reports through flag whether the service
    ''' accepted it; on the offline path Nothing is returned and flag is left as the caller set it.
    ''' </summary>
    Shared Function getQuickSalesCampaignforPDFFile(UserCredentialObj As UserCredential, QuickCampaignObj As com.beltavo.SalesEnablement.QuickCampaign, strFilePath As String, ByRef flag As Boolean) As String

        Try

            Dim objService As New com.beltavo.SalesEnablement.SalesEnablement

            ' The file is opened read-only, so a missing file or a denied read throws here and is
            ' rethrown, since its message does not match the offline text.
            Dim fs As New FileStream(strFilePath, IO.FileMode.Open, IO.FileAccess.Read)
            ' CInt throws OverflowException for a file longer than Integer.MaxValue bytes, and
            ' that error is rethrown as well.
            Dim intFileLength As Integer = CInt(fs.Length)
            ' VB array bounds are upper indexes, so a 1,024-byte file gives New Byte(1023), which
            ' holds indexes 0 to 1023, exactly 1,024 bytes.
            Dim fileBytes As Byte() = New Byte(intFileLength - 1) {}

            fs.Read(fileBytes, 0, intFileLength)
            fs.Close()
            Dim objResponseService As com.beltavo.SalesEnablement.ResponseService = objService.quickSalesCampaign(UserCredentialObj, QuickCampaignObj, fileBytes)
            If objResponseService.validRequest = True Then

                flag = True

            Else

                flag = False

            End If

            ' The service's message is returned whether or not the request was valid; flag is the
            ' only way to tell the two outcomes apart.
            Return objResponseService.RequestMessage


        Catch ex As Exception

            If (ex.Message.ToLower = "The remote name could not be resolved: 'apisoap.salesservice.example'".ToLower) Then

                Return Nothing

            Else

                Throw ex

            End If

        End Try

    End Function

    ''' <summary>
    ''' Uses the same quickSalesCampaign call as the file upload but passes Nothing for the bytes,
    ''' so the campaign object is everything the service receives.
    ''' </summary>
    Shared Function getQuickSalesCampaignforYouTube(UserCredentialObj As UserCredential, QuickCampaignObj As com.beltavo.SalesEnablement.QuickCampaign, ByRef flag As Boolean) As String

        Try

            Dim objService As New com.beltavo.SalesEnablement.SalesEnablement
            Dim objResponseService As com.beltavo.SalesEnablement.ResponseService = objService.quickSalesCampaign(UserCredentialObj, QuickCampaignObj, Nothing)

            If objResponseService.validRequest = True Then

                flag = True

            Else

                flag = False

            End If

            Return objResponseService.RequestMessage


        Catch ex As Exception

            If (ex.Message.ToLower = "The remote name could not be resolved: 'apisoap.salesservice.example'".ToLower) Then

                Return Nothing

            Else

                Throw ex

            End If

        End Try

    End Function

    ''' <summary>
    ''' Asks the service for a campaign from its library and returns the reply message, with flag
    ''' mirroring validRequest.
    ''' </summary>
    Shared Function getCampaignFromLibrary(UserCredentialObj As UserCredential, QuickCampaignObj As com.beltavo.SalesEnablement.QuickCampaign, ByRef flag As Boolean) As String


        Try

            Dim objService As New com.beltavo.SalesEnablement.SalesEnablement
            Dim objresponse As com.beltavo.SalesEnablement.ResponseService = objService.getCampaignFromLibrary(UserCredentialObj, QuickCampaignObj)

            If objresponse.validRequest = True Then

                flag = True

            Else

                flag = False

            End If

            Return objresponse.RequestMessage

        Catch ex As Exception

            If (ex.Message.ToLower = "The remote name could not be resolved: 'apisoap.salesservice.example'".ToLower) Then

                Return Nothing

            Else

                Throw ex

            End If

        End Try

    End Function

    ''' <summary>
    ''' Returns one pair per campaign, with AssetURLId as the key and DisplayName as the value. For
    ''' AssetType.YouTube, the text "YouTube" is sent as the asset filter.
    ''' </summary>
    Shared Function getSalesCampaigns(UserCredentialObj As UserCredential, AssetType As AssetType) As List(Of KeyValuePair(Of String, String))

        ' The list is created before the call, so a null array from the service yields an empty
        ' list rather than Nothing, which keeps "no campaigns" distinct from offline.
        Dim lstSalesCampaign As New List(Of KeyValuePair(Of String, String))

        Try

            Dim objService As New com.beltavo.SalesEnablement.SalesEnablement
            Dim objSalesCampaigns As com.beltavo.SalesEnablement.SalesCampaign() = objService.getSalesCampaigns(UserCredentialObj, [Enum].GetName(GetType(AssetType), AssetType))

            If objSalesCampaigns IsNot Nothing Then

                For i As Integer = 0 To objSalesCampaigns.Length - 1

                    lstSalesCampaign.Add(New KeyValuePair(Of String, String)(objSalesCampaigns(i).AssetURLId, objSalesCampaigns(i).DisplayName))

                Next

            End If

            Return lstSalesCampaign

        Catch ex As Exception

            If (ex.Message.ToLower = "The remote name could not be resolved: 'apisoap.salesservice.example'".ToLower) Then

                Return Nothing

            Else

                Throw ex

            End If

        End Try

    End Function


    ''' <summary>
    ''' Returns pairs of RegionsTimeZonesId and DisplayName, and hands back through selectedItem the
    ''' pair of the zone the service marks as the user's default. The result is Nothing when offline.
    ''' </summary>
    Shared Function getTimeZones(UserCredentialObj As UserCredential, ByRef selectedItem As KeyValuePair(Of String, String)) As List(Of KeyValuePair(Of String, String))

        Dim lstTimeZones As New List(Of KeyValuePair(Of String, String))

        Try

            Dim objService As New com.beltavo.SalesEnablement.SalesEnablement
            Dim objTimeZones As com.beltavo.SalesEnablement.RegionsTimeZones() = objService.getTimeZones(UserCredentialObj)

            If objTimeZones IsNot Nothing Then

                For i As Integer = 0 To objTimeZones.Length - 1

                    ' The numeric zone ID is turned into text so that it fits the string key.
                    Dim kvpTimeZone As New KeyValuePair(Of String, String)(Convert.ToString(objTimeZones(i).RegionsTimeZonesId), objTimeZones(i).DisplayName)
                    lstTimeZones.Add(kvpTimeZone)
                    ' Under Option Compare Text, "True" or "TRUE" also match. If several zones are
                    ' flagged, the last one wins; if none is flagged, selectedItem keeps whatever
                    ' the caller passed in.
                    If objTimeZones(i)._userDefault = "true" Then selectedItem = kvpTimeZone

                Next

            End If

            Return lstTimeZones

        Catch ex As Exception

            If (ex.Message.ToLower = "The remote name could not be resolved: 'apisoap.salesservice.example'".ToLower) Then

                Return Nothing

            Else

                Throw ex

            End If

        End Try

    End Function

    ''' <summary>
    ''' Unlike the other insert calls, a valid request returns the service's URL, not its message,
    ''' so callers must check flag to know which kind of string they received.
    ''' </summary>
    Shared Function insertEmail(UserCredentialObj As UserCredential, EmailObj As Email, ByRef flag As Boolean) As String

        Try

            Dim objService As New com.beltavo.SalesEnablement.SalesEnablement

            Dim objresponse As com.beltavo.SalesEnablement.ResponseService = objService.insertEmail(UserCredentialObj, EmailObj)

            If objresponse.validRequest = True Then

                flag = True

                Return objresponse.URL

            Else

                flag = False

                Return objresponse.RequestMessage

            End If

        Catch ex As Exception

            If (ex.Message.ToLower = "The remote name could not be resolved: 'apisoap.salesservice.example'".ToLower) Then

                Return Nothing

            Else

                Throw ex

            End If

        End Try


    End Function


    ''' <summary>
    ''' Fills three ByRef strings, each trimmed, and returns the lists as ListId/ListName pairs. If
    ''' the service call itself throws, the ByRef strings are left as the caller passed them.
    ''' </summary>
    Shared Function getMAP(UserCredentialObj As UserCredential, ByRef strMessage As String, ByRef strTitle As String, ByRef strListSelect As String) As List(Of KeyValuePair(Of String, String))

        Dim lstKVP As New List(Of KeyValuePair(Of String, String))

        Try

            Dim objService As New com.beltavo.SalesEnablement.SalesEnablement

            Dim objMarketingAutomation As com.beltavo.SalesEnablement.MarketingAutomation = objService.getMAP(UserCredentialObj)

            strMessage = objMarketingAutomation.Message.Trim
            strTitle = objMarketingAutomation.ConnectorName.Trim
            strListSelect = objMarketingAutomation.ListSelect.Trim

            If objMarketingAutomation.maList IsNot Nothing Then

                For i As Integer = 0 To objMarketingAutomation.maList.Count - 1

                    lstKVP.Add(New KeyValuePair(Of String, String)(objMarketingAutomation.maList(i).ListId, objMarketingAutomation.maList(i).ListName))

                Next

            End If

        Catch ex As Exception

            If (ex.Message.ToLower = "The remote name could not be resolved: 'apisoap.salesservice.example'".ToLower) Then

                Return Nothing

            Else

                Throw ex

            End If

        End Try

        ' Reached only when no exception was thrown; a null maList still yields an empty list.
        Return lstKVP

    End Function

    ''' <summary>
    ''' Builds the credential and the list-subscription request from plain strings and returns the
    ''' service message; no validity flag is reported.
    ''' </summary>
    Shared Function insertMap(userName As String, password As String, ListID As String, ListName As String, strEmailID As String) As String

        Try

            Dim objService As New com.beltavo.SalesEnablement.SalesEnablement

            Dim objUserCredential As New com.beltavo.SalesEnablement.UserCredential
            Dim objMarketingAutomation As New com.beltavo.SalesEnablement.MarketingAutomationAddList
            objUserCredential.UserName = userName
            objUserCredential.Password = password
            objMarketingAutomation.ListName = ListName
            objMarketingAutomation.ListID = ListID
            objMarketingAutomation.EmailAddress = strEmailID
            Dim objResponseService As com.beltavo.SalesEnablement.ResponseService = objService.insertMAPList(objUserCredential, objMarketingAutomation)

            Return objResponseService.RequestMessage


        Catch ex As Exception

            If (ex.Message.ToLower = "The remote name could not be resolved: 'apisoap.salesservice.example'".ToLower) Then

                Return Nothing

            Else

                Throw ex

            End If

        End Try


    End Function

    ''' <summary>
    ''' Logs a call or email task against the given email address. The entry ID travels in the
    ''' task's ID field, and the duration is always 2.
    ''' </summary>
    Shared Function insertCRMActivity(strUserID As String, strPassword As String, strEmailID As String, strSubjet As String, strBody As String, strEntryID As String, TaskType As TaskType) As String
        Try

            Dim objService As New com.beltavo.SalesEnablement.SalesEnablement
            Dim objUserCredential As New com.beltavo.SalesEnablement.UserCredential
            Dim objGenericTask As New com.beltavo.SalesEnablement.GenericTask
            objUserCredential.UserName = strUserID
            objUserCredential.Password = strPassword
            ' For TaskType.Email, the task type sent is the text "Email".
            objGenericTask.TaskType = [Enum].GetName(GetType(TaskType), TaskType)
            objGenericTask.Description = strBody
            objGenericTask.Duration = 2
            objGenericTask.Email = strEmailID
            ' Date.Now is read separately for the end and start dates, so the two values can
            ' differ by the short time between the reads.
            objGenericTask.EndDate = Date.Now
            objGenericTask.ID = strEntryID
            objGenericTask.StartDate = Date.Now
            objGenericTask.Subject = strSubjet
            Dim objResponseService As com.beltavo.SalesEnablement.ResponseService = objService.insertCRMActivity(objUserCredential, objGenericTask)
            Return objResponseService.RequestMessage

        Catch ex As Exception

            If (ex.Message.ToLower = "The remote name could not be resolved: 'apisoap.salesservice.example'".ToLower) Then

                Return Nothing

            Else

                Throw ex

            End If

        End Try

    End Function

    ''' <summary>
    ''' Same as insertEmail, but the body text is sent as a separate argument, and the message is
    ''' returned in both outcomes instead of a URL on success.
    ''' </summary>
    Shared Function insertEmailWithBody(UserCredentialObj As UserCredential, EmailObj As Email, strBodyText As String, ByRef flag As Boolean) As String

        Try

            Dim objService As New com.beltavo.SalesEnablement.SalesEnablement

            Dim objresponse As com.beltavo.SalesEnablement.ResponseService = objService.insertEmailWithBody(UserCredentialObj, EmailObj, strBodyText)

            If objresponse.validRequest = True Then

                flag = True

            Else

                flag = False

            End If

            Return objresponse.RequestMessage

        Catch ex As Exception

            If (ex.Message.ToLower = "The remote name could not be resolved: 'apisoap.salesservice.example'".ToLower) Then

                Return Nothing

            Else

                Throw ex

            End If

        End Try


    End Function

    ''' <summary>
    ''' Sends a lead and returns the service message, with flag mirroring validRequest.
    ''' </summary>
    Shared Function insertLead(UserCredentialObj As UserCredential, LeadObj As com.beltavo.SalesEnablement.Lead, ByRef flag As Boolean) As String

        Try

            Dim objService As New com.beltavo.SalesEnablement.SalesEnablement

            Dim objresponse As com.beltavo.SalesEnablement.ResponseService = objService.insertLead(UserCredentialObj, LeadObj)

            If objresponse.validRequest = True Then

                flag = True

            Else

                flag = False

            End If

            Return objresponse.RequestMessage


        Catch ex As Exception

            If (ex.Message.ToLower = "The remote name could not be resolved: 'apisoap.salesservice.example'".ToLower) Then

                Return Nothing

            Else

                Throw ex

            End If

        End Try


    End Function

    ''' <summary>
    ''' Sends a reminder and returns only the service message, without reporting validity.
    ''' </summary>
    Shared Function insertReminder(UserCredentialObj As UserCredential, RemindersRestObj As com.beltavo.SalesEnablement.RemindersRest) As String

        Try

            Dim objService As New com.beltavo.SalesEnablement.SalesEnablement

            Dim objresponse As com.beltavo.SalesEnablement.ResponseService = objService.insertReminder(UserCredentialObj, RemindersRestObj)

            Return objresponse.RequestMessage


        Catch ex As Exception

            If (ex.Message.ToLower = "The remote name could not be resolved: 'apisoap.salesservice.example'".ToLower) Then

                Return Nothing

            Else

                Throw ex

            End If

        End Try

    End Function


    ''' <summary>
    ''' Returns the templates as EmailTemplateId/TemplateName pairs; a null array from the service
    ''' gives an empty list.
    ''' </summary>
    Shared Function getEmailTemplates(UserCredentialObj As UserCredential) As List(Of KeyValuePair(Of String, String))

        Dim lstemailTemplate As New List(Of KeyValuePair(Of String, String))

        Try

            Dim objService As New com.beltavo.SalesEnablement.SalesEnablement
            Dim objemailTemplate As com.beltavo.SalesEnablement.EmailTemplate() = objService.getEmailTemplates(UserCredentialObj)

            If objemailTemplate IsNot Nothing Then

                For i As Integer = 0 To objemailTemplate.Count - 1

                    lstemailTemplate.Add(New KeyValuePair(Of String, String)(objemailTemplate(i).EmailTemplateId, objemailTemplate(i).TemplateName))

                Next

            End If

            Return lstemailTemplate

        Catch ex As Exception

            If (ex.Message.ToLower = "The remote name could not be resolved: 'apisoap.salesservice.example'".ToLower) Then

                Return Nothing

            Else

                Throw ex

            End If

        End Try

    End Function

    ''' <summary>
    ''' Asks the service to merge the email into a template and returns the merged body with
    ''' surrounding whitespace trimmed, or Nothing when offline.
    ''' </summary>
    Shared Function getEmailTemplatesMerge(UserCredentialObj As UserCredential, EmailObj As Email) As String

        Dim strMessage As String = String.Empty

        Try

            Dim objService As New com.beltavo.SalesEnablement.SalesEnablement
            Dim objEmailTemplateMergeResult As com.beltavo.SalesEnablement.EmailTemplateMergeResult
            objEmailTemplateMergeResult = New com.beltavo.SalesEnablement.EmailTemplateMergeResult

            objEmailTemplateMergeResult = objService.getEmailTemplatesMerge(UserCredentialObj, EmailObj)

            strMessage = objEmailTemplateMergeResult.TemplateBody.Trim

            Return strMessage

        Catch ex As Exception

            If (ex.Message.ToLower = "The remote name could not be resolved: 'apisoap.salesservice.example'".ToLower) Then

                Return Nothing

            Else

                Throw ex

            End If

        End Try

    End Function

#End Region

End Class
