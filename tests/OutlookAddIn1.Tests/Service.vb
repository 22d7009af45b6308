Imports System.Configuration

''' <summary>Starts the tests' sales service stand-in once, at the address of the add-in's setting.</summary>
Public Module Service
    Private Const UrlSetting As String = "MineBex_com_beltavo_SalesEnablement_SalesEnablement"

    Private ReadOnly instance As New Lazy(Of SalesService.SalesServer)(
        Function()
            ' Mono's settings provider reads the running program's config, here the xunit runner's,
            ' so the add-in is handed the address from the tests' own config.
            Dim section = CType(ConfigurationManager.GetSection("applicationSettings/OutlookAddIn1.My.MySettings"), ClientSettingsSection)
            Dim url As String = section.Settings.Get(UrlSetting).Value.ValueXml.InnerText
            OutlookAddIn1.My.MySettings.Default(UrlSetting) = url
            Dim s As New SalesService.SalesServer(AppDomain.CurrentDomain.BaseDirectory)
            s.Start(New Uri(url).GetLeftPart(UriPartial.Authority) & "/")
            Return s
        End Function)

    Public ReadOnly Property Server As SalesService.SalesServer
        Get
            Return instance.Value
        End Get
    End Property

    ''' <summary>Fetches a tracked address without following its redirect.</summary>
    Public Function Fetch(url As String) As Net.HttpWebResponse
        Dim request = CType(Net.WebRequest.Create(url), Net.HttpWebRequest)
        request.AllowAutoRedirect = False
        Return CType(request.GetResponse(), Net.HttpWebResponse)
    End Function

    Public Function Credential(user As String, password As String) As UserCredential
        Dim unused = Server
        Return New UserCredential With {.UserName = user, .Password = password}
    End Function
End Module
