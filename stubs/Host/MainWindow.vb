' The host's main window, as Outlook's Explorer: the Explorer ribbon, the Inbox with one mail
' selected, the add-in's task pane at the side and the HTML of the last mail sent.
Public Class MainWindow
    Inherits Form

    Public ReadOnly Property Host As OutlookHost
    Public ReadOnly Property Ribbon As RibbonBar
    Public ReadOnly Property MailList As New ListBox With {.Dock = DockStyle.Fill, .FormattingEnabled = True}
    Public ReadOnly Property SentView As New TextBox With {.Dock = DockStyle.Bottom, .Height = 160, .Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Both}

    Public Sub New(ByVal host As OutlookHost)
        Me.Host = host
        Text = "Inbox - Outlook (stand-in)"
        Size = New Size(1100, 700)
        host.ExplorerRibbon.PerformLoad()
        Ribbon = New RibbonBar(host.ExplorerRibbon) With {.Dock = DockStyle.Top}
        Ribbon.Items.Insert(0, New ToolStripButton("New Email", Nothing, Sub() NewEmail()) With {.Name = "btnNewEmail"})

        Dim pane As Control = host.AddIn.TaskPane.Control
        pane.Dock = DockStyle.Right

        AddHandler MailList.Format, Sub(sender, e) e.Value = CType(e.ListItem, Outlook.MailItem).SenderEmailAddress & " - " & CType(e.ListItem, Outlook.MailItem).Subject
        MailList.DataSource = host.Inbox.Items
        AddHandler MailList.SelectedIndexChanged, Sub() If MailList.SelectedItem IsNot Nothing Then host.SelectMail(CType(MailList.SelectedItem, Outlook.MailItem))
        If host.Inbox.Items.Count > 0 Then host.SelectMail(host.Inbox.Items(0))

        Controls.Add(MailList)
        Controls.Add(SentView)
        Controls.Add(pane)
        Controls.Add(Ribbon)
        AddHandler FormClosed, Sub() host.Shutdown()
    End Sub

    ''' <summary>Opens a compose window on a new mail item.</summary>
    Public Function NewEmail() As ComposeWindow
        Dim window As New ComposeWindow(Host, New Outlook.MailItem(Host.Application))
        AddHandler window.Sent, Sub(sender, e) SentView.Text = window.Mail.HTMLBody
        window.Show(Me)
        Return window
    End Function
End Class
