' The host's compose window, as Outlook's Inspector for a new mail: To, Cc, Bcc, Subject, the
' HTML body and the compose ribbon. Send raises ItemSend and sends unless a handler cancels.
Public Class ComposeWindow
    Inherits Form

    Public Event Sent As EventHandler
    Public ReadOnly Property Host As OutlookHost
    Public ReadOnly Property Mail As Outlook.MailItem
    Public ReadOnly Property Ribbon As RibbonBar
    Public ReadOnly Property ToBox As New TextBox With {.Dock = DockStyle.Fill}
    Public ReadOnly Property CcBox As New TextBox With {.Dock = DockStyle.Fill}
    Public ReadOnly Property BccBox As New TextBox With {.Dock = DockStyle.Fill}
    Public ReadOnly Property SubjectBox As New TextBox With {.Dock = DockStyle.Fill}
    Public ReadOnly Property BodyBox As New TextBox With {.Dock = DockStyle.Fill, .Multiline = True, .ScrollBars = ScrollBars.Both}
    Public ReadOnly Property SendButton As New Button With {.Text = "Send", .Dock = DockStyle.Left}

    Public Sub New(ByVal host As OutlookHost, ByVal mail As Outlook.MailItem)
        Me.Host = host
        Me.Mail = mail
        Text = "Untitled - Message (HTML)"
        Size = New Size(1000, 560)
        BodyBox.Text = mail.HTMLBody

        host.Application.ShowInspector(mail)
        host.ComposeRibbon.PerformLoad()
        Ribbon = New RibbonBar(host.ComposeRibbon) With {.Dock = DockStyle.Top}
        Ribbon.ShowChecked()
        AddHandler Ribbon.Clicking, Sub() FlushToMail()
        AddHandler Ribbon.Clicked, Sub() BodyBox.Text = mail.HTMLBody
        AddHandler SendButton.Click, Sub() Send()

        Dim fields As New TableLayoutPanel With {.Dock = DockStyle.Fill, .ColumnCount = 2}
        fields.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 70))
        fields.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100))
        For Each row In {Tuple.Create("To...", CType(ToBox, Control)), Tuple.Create("Cc...", CType(CcBox, Control)), Tuple.Create("Bcc...", CType(BccBox, Control)), Tuple.Create("Subject", CType(SubjectBox, Control))}
            fields.RowStyles.Add(New RowStyle(SizeType.Absolute, 28))
            fields.Controls.Add(New Label With {.Text = row.Item1, .Dock = DockStyle.Fill})
            fields.Controls.Add(row.Item2)
        Next
        fields.RowStyles.Add(New RowStyle(SizeType.Percent, 100))
        fields.Controls.Add(SendButton)
        fields.Controls.Add(BodyBox)
        Controls.Add(fields)
        Controls.Add(Ribbon)
        AddHandler FormClosed, Sub() If host.Application.ActiveInspector()?.CurrentItem Is mail Then host.Application.ShowInspector(Nothing)
    End Sub

    ''' <summary>Copies the window's fields into the mail item.</summary>
    Public Sub FlushToMail()
        Mail.Subject = SubjectBox.Text
        Mail.HTMLBody = BodyBox.Text
        ' Outlook's Recipients collection has no Clear method; this stub's Clear empties the list
        ' in one call, whereas in Outlook recipients are removed one at a time with Remove.
        Mail.Recipients.Clear()
        OutlookHost.AddRecipients(Mail, ToBox.Text, Outlook.OlMailRecipientType.olTo)
        OutlookHost.AddRecipients(Mail, CcBox.Text, Outlook.OlMailRecipientType.olCC)
        OutlookHost.AddRecipients(Mail, BccBox.Text, Outlook.OlMailRecipientType.olBCC)
    End Sub

    ''' <summary>Raises ItemSend; when no handler cancels, the mail goes to Sent Items and the window closes.</summary>
    Public Function Send() As Boolean
        FlushToMail()
        ' Outlook's Application has no Send method, and MailItem.Send returns nothing; this stub's
        ' Send reports a send cancelled in ItemSend as False.
        If Not Host.Application.Send(Mail) Then
            BodyBox.Text = Mail.HTMLBody
            Return False
        End If
        Host.SentItems.Items.Add(Mail)
        RaiseEvent Sent(Me, EventArgs.Empty)
        Close()
        Return True
    End Function
End Class
