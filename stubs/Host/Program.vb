' Starts the Outlook stand-in with the add-in loaded.
Imports System.IO

Module Program
    <STAThread>
    Sub Main()
        Dim host As New OutlookHost(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Mailbox.xml"))
        System.Windows.Forms.Application.Run(New MainWindow(host))
    End Sub
End Module
