' Stand-in for Outlook as an add-in's host: keeps the Inbox read from Mailbox.xml, creates the
' add-in's factory and ThisAddIn, runs its start-up as Outlook does and asks it for its ribbons.
Imports System.IO
Imports Microsoft.Office.Core
Imports Microsoft.VisualStudio.Tools.Applications.Runtime

Public Class OutlookHost
    Implements IServiceProvider

    Public ReadOnly Property Application As New Outlook.Application()
    Public ReadOnly Property Inbox As New Outlook.Folder With {.Name = "Inbox"}
    Public ReadOnly Property SentItems As New Outlook.Folder With {.Name = "Sent Items"}
    Public ReadOnly Property AddIn As OutlookAddIn1.ThisAddIn
    Public ReadOnly Property ExplorerRibbon As RibbonBase
    Public ReadOnly Property ComposeRibbon As RibbonBase

    Public Sub New(ByVal mailbox As String)
        For Each mail As XElement In XElement.Load(mailbox).Elements("Mail")
            Dim item As New Outlook.MailItem(Application) With {.Subject = mail.@Subject, .Body = mail.Value, .SenderEmailAddress = mail.@From}
            item.Sender = New Outlook.AddressEntry With {.Address = mail.@From}
            AddRecipients(item, mail.@To, Outlook.OlMailRecipientType.olTo)
            AddRecipients(item, mail.@Cc, Outlook.OlMailRecipientType.olCC)
            item.Save()
            Inbox.Items.Add(item)
        Next
        Application.Explorers.Add(Inbox)

        AddIn = New OutlookAddIn1.ThisAddIn(New Microsoft.Office.Tools.Outlook.Factory(), Me)
        Dim entry As IEntryPoint = AddIn
        entry.Initialize()
        entry.InitializeDataBindings()
        Dim ribbons = CType(AddIn.RequestService(GetType(IRibbonExtensibility)), IRibbonExtensibility)
        ExplorerRibbon = CType(ribbons.GetCustomUI("Microsoft.Outlook.Explorer"), RibbonBase)
        ComposeRibbon = CType(ribbons.GetCustomUI("Microsoft.Outlook.Mail.Compose"), RibbonBase)
        entry.FinishInitialization()
    End Sub

    ''' <summary>Adds each address of a list separated by ; or , as a recipient of the given type.</summary>
    Public Shared Sub AddRecipients(ByVal mail As Outlook.MailItem, ByVal addresses As String, ByVal type As Outlook.OlMailRecipientType)
        For Each address As String In If(addresses, String.Empty).Split({";"c, ","c}, StringSplitOptions.RemoveEmptyEntries)
            mail.Recipients.Add(address.Trim()).Type = type
        Next
    End Sub

    Public Function GetService(ByVal serviceType As Type) As Object Implements IServiceProvider.GetService
        Return If(serviceType Is GetType(Outlook.Application), Application, Nothing)
    End Function

    ''' <summary>Selects the given mail in the Explorer, as the user does in the mail list.</summary>
    Public Sub SelectMail(ByVal mail As Outlook.MailItem)
        Application.ActiveExplorer().Selection.SetItems(mail)
    End Sub

    Public Sub Shutdown()
        CType(AddIn, IEntryPoint).OnShutdown()
    End Sub
End Class
