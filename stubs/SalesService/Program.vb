' Starts the sales service stand-in at the address in App.config and keeps it running.
Module Program
    Sub Main()
        Dim server As New SalesServer(AppDomain.CurrentDomain.BaseDirectory)
        Dim url As String = Configuration.ConfigurationManager.AppSettings("ServiceUrl")
        server.Start(url)
        Console.WriteLine("Sales service stand-in listening on " & url)
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub
End Module
