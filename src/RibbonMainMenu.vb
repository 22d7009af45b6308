' Adds a custom group to the Outlook Explorer's Mail home tab with a Reminder button and three
' menus, and fills those menus with buttons in code when the ribbon loads. Every button added in
' code is wired to the one shared handler MenuItem_Click, which picks an action by the button's
' Name. Unless the button is the credentials button, that handler checks the stored credentials,
' asking for them with a login form when they are missing, and fetches a token. It then opens a
' web page in the browser with the token and a Location value, or shows a modal form, or toggles
' the task pane. Option Compare Text makes every Name comparison in that dispatch
' case-insensitive. The class fields keep the last credentials, token, URL and sender address
' between clicks.
Option Compare Text
Imports Microsoft.Office.Tools.Ribbon
Imports Microsoft.Office.Core
Imports System.Windows.Forms.MessageBox
Imports System.Web.Services.Protocols
Imports Microsoft.Office.Interop
Imports System.Diagnostics
''' <summary>
''' Ribbon for the Outlook Explorer window that adds the Beltavo group to the Mail home tab, right
''' after the New group. The three menus are filled at load time, and every item is routed by its
''' Name through MenuItem_Click.
''' </summary>
Public Class RibbonMainMenu
    Inherits Microsoft.Office.Tools.Ribbon.RibbonBase

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New(ByVal container As System.ComponentModel.IContainer)
        ' MyClass.New runs this class's parameterless constructor, so the designer controls exist
        ' before the ribbon is registered with the container.
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        If (container IsNot Nothing) Then
            ' Adding the ribbon to the container ties its disposal to the container's disposal.
            container.Add(Me)
        End If

    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        ' The base ribbon needs the add-in's ribbon factory, and InitializeComponent uses the same
        ' factory (Me.Factory) to create each control.
        MyBase.New(Globals.Factory.GetRibbonFactory)

        'This call is required by the Component Designer.
        InitializeComponent()

    End Sub

    'Component overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base class is disposed even if disposing the component
        ' list throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TabAddIns = Me.Factory.CreateRibbonTab
        Me.TabHOME = Me.Factory.CreateRibbonTab
        Me.grpBeltavo = Me.Factory.CreateRibbonGroup
        Me.btnReminder = Me.Factory.CreateRibbonButton
        Me.menuReport = Me.Factory.CreateRibbonMenu
        Me.menuCRM = Me.Factory.CreateRibbonMenu
        Me.MenuBeltavo = Me.Factory.CreateRibbonMenu
        Me.TabAddIns.SuspendLayout()
        Me.TabHOME.SuspendLayout()
        Me.grpBeltavo.SuspendLayout()
        '
        'TabAddIns
        '
        Me.TabAddIns.ControlId.ControlIdType = Microsoft.Office.Tools.Ribbon.RibbonControlIdType.Office
        Me.TabAddIns.Label = "ADD-INS"
        Me.TabAddIns.Name = "TabAddIns"
        '
        'TabHOME
        '
        Me.TabHOME.ControlId.ControlIdType = Microsoft.Office.Tools.Ribbon.RibbonControlIdType.Office
        Me.TabHOME.ControlId.OfficeId = "TabMail"
        Me.TabHOME.Groups.Add(Me.grpBeltavo)
        Me.TabHOME.Label = "HOME"
        Me.TabHOME.Name = "TabHOME"
        '
        'grpBeltavo
        '
        Me.grpBeltavo.Items.Add(Me.btnReminder)
        Me.grpBeltavo.Items.Add(Me.menuReport)
        Me.grpBeltavo.Items.Add(Me.menuCRM)
        Me.grpBeltavo.Items.Add(Me.MenuBeltavo)
        Me.grpBeltavo.Label = "Beltavo"
        Me.grpBeltavo.Name = "grpBeltavo"
        Me.grpBeltavo.Position = Me.Factory.RibbonPosition.AfterOfficeId("GroupMailNew")
        '
        'btnReminder
        '
        Me.btnReminder.Image = Global.OutlookAddIn1.My.Resources.Resources.Reminder
        Me.btnReminder.Label = "Reminder"
        Me.btnReminder.Name = "btnReminder"
        Me.btnReminder.ShowImage = True
        '
        'menuReport
        '
        Me.menuReport.Dynamic = True
        Me.menuReport.Image = Global.OutlookAddIn1.My.Resources.Resources.Report
        Me.menuReport.Label = "Reports"
        Me.menuReport.Name = "menuReport"
        Me.menuReport.ShowImage = True
        '
        'menuCRM
        '
        Me.menuCRM.Dynamic = True
        Me.menuCRM.Image = Global.OutlookAddIn1.My.Resources.Resources.CRM
        Me.menuCRM.Label = "CRM"
        Me.menuCRM.Name = "menuCRM"
        Me.menuCRM.ShowImage = True
        '
        'MenuBeltavo
        '
        Me.MenuBeltavo.ControlSize = Microsoft.Office.Core.RibbonControlSize.RibbonControlSizeLarge
        Me.MenuBeltavo.Dynamic = True
        Me.MenuBeltavo.Image = Global.OutlookAddIn1.My.Resources.Resources.beltavo_outlook_icon_menu
        Me.MenuBeltavo.Label = "Menu"
        Me.MenuBeltavo.Name = "MenuBeltavo"
        Me.MenuBeltavo.ShowImage = True
        '
        'RibbonMainMenu
        '
        Me.Name = "RibbonMainMenu"
        Me.RibbonType = "Microsoft.Outlook.Explorer"
        Me.Tabs.Add(Me.TabAddIns)
        Me.Tabs.Add(Me.TabHOME)
        Me.TabAddIns.ResumeLayout(False)
        Me.TabAddIns.PerformLayout()
        Me.TabHOME.ResumeLayout(False)
        Me.TabHOME.PerformLayout()
        Me.grpBeltavo.ResumeLayout(False)
        Me.grpBeltavo.PerformLayout()

    End Sub

    ''' <summary>
    ''' WithEvents lets the Handles clauses below attach to these controls, for example
    ''' btnReminder.Click, without AddHandler.
    ''' </summary>
    Friend WithEvents TabAddIns As Microsoft.Office.Tools.Ribbon.RibbonTab
    Friend WithEvents TabHOME As Microsoft.Office.Tools.Ribbon.RibbonTab
    Friend WithEvents grpBeltavo As Microsoft.Office.Tools.Ribbon.RibbonGroup
    Friend WithEvents MenuBeltavo As Microsoft.Office.Tools.Ribbon.RibbonMenu
    Friend WithEvents btnReminder As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents menuReport As Microsoft.Office.Tools.Ribbon.RibbonMenu
    Friend WithEvents menuCRM As Microsoft.Office.Tools.Ribbon.RibbonMenu

    ''' <summary>
    ''' Variable Declarations
    ''' </summary>
    Dim strUserID As String = String.Empty
    ''' <summary>
    ''' The user ID and password fields are passed to Common.GetCredentialDetails on every routed
    ''' click and then to Common.getToken, so they hold whatever the last click left in them.
    ''' </summary>
    Dim strPassword As String = String.Empty
    ''' <summary>
    ''' The token is fetched again on every click other than the credentials button. When it is
    ''' empty, the web-page actions do nothing, but the form actions still run.
    ''' </summary>
    Dim strToken As String = String.Empty
    Dim flag_TrackStatus As Boolean
    ''' <summary>
    ''' Holds the most recently built page address. It is overwritten before each Process.Start, so
    ''' nothing reads an old value.
    ''' </summary>
    Dim strURL As String = String.Empty
    ''' <summary>
    ''' Set on each routed click from Common.CheckCredentialDetails. It only decides whether the
    ''' login form is shown first.
    ''' </summary>
    Dim flag_Credentials As Boolean
    ''' <summary>
    ''' Sender address of the current mail item, used only by the LeadCard action and refreshed on
    ''' each such click.
    ''' </summary>
    Dim strEmailID As String = String.Empty

    ''' <summary>
    ''' Any failure while building the menus is shown in a message box and does not reach Outlook,
    ''' so the ribbon may load with menus only partly filled.
    ''' </summary>
    Private Sub RibbonMainMenu_Load(ByVal sender As Object, ByVal e As RibbonUIEventArgs) Handles MyBase.Load
        Try

            Call BuildBeltavoMenuItem()

        Catch ex As Exception

            MessageBox.Show(ex.Message, MySettings.Default.strErrorMessageCaption)

        End Try

    End Sub

    ''' <summary>
    ''' The designer marks all three menus Dynamic, which lets their item lists be changed at run
    ''' time. Each Name given here must match a string tested in MenuItem_Click (case aside), or a
    ''' click on that button does nothing.
    ''' </summary>
    Private Sub BuildBeltavoMenuItem()
        Try

            'Beltavo Main Menu
            MenuBeltavo.Title = "Beltavo Menu"

            ''Beltavo Main Menu > Credentials
            MenuBeltavo.Items.Add(Factory.CreateRibbonButton)
            ' Items.Last is the button added on the line above. Each group of setters depends on
            ' nothing else being added between the Add call and them.
            DirectCast(MenuBeltavo.Items.Last, RibbonButton).Label = "Login Credentials"
            DirectCast(MenuBeltavo.Items.Last, RibbonButton).Name = "btnCredentials"
            DirectCast(MenuBeltavo.Items.Last, RibbonButton).Image = My.Resources.Credentials

            ''Beltavo Main Menu >  Templates
            MenuBeltavo.Items.Add(Factory.CreateRibbonButton)
            DirectCast(MenuBeltavo.Items.Last, RibbonButton).Label = "Create Email Templates"
            DirectCast(MenuBeltavo.Items.Last, RibbonButton).Name = "btnEmailTemplates"
            DirectCast(MenuBeltavo.Items.Last, RibbonButton).Image = My.Resources.EmailTemplate

            ' Manage Subscription gets no image, unlike the buttons around it.
            MenuBeltavo.Items.Add(Factory.CreateRibbonButton)
            DirectCast(MenuBeltavo.Items.Last, RibbonButton).Label = "Manage Subscription"
            DirectCast(MenuBeltavo.Items.Last, RibbonButton).Name = "btnManageSubscription"

            ''Beltavo Main Menu >  Preferences
            MenuBeltavo.Items.Add(Factory.CreateRibbonButton)
            DirectCast(MenuBeltavo.Items.Last, RibbonButton).Label = "Preferences"
            DirectCast(MenuBeltavo.Items.Last, RibbonButton).Name = "btnPreferences"
            DirectCast(MenuBeltavo.Items.Last, RibbonButton).Image = My.Resources.Preferences

            ''Beltavo Main Menu >  Panel open/close
            MenuBeltavo.Items.Add(Factory.CreateRibbonButton)
            DirectCast(MenuBeltavo.Items.Last, RibbonButton).Label = "Outlook Panel open/close"
            DirectCast(MenuBeltavo.Items.Last, RibbonButton).Name = "btnBeltavoPanel"
            DirectCast(MenuBeltavo.Items.Last, RibbonButton).Image = My.Resources.Panel_OpenClose


            MenuBeltavo.Items.Add(Factory.CreateRibbonButton)
            DirectCast(MenuBeltavo.Items.Last, RibbonButton).Label = "Help"
            DirectCast(MenuBeltavo.Items.Last, RibbonButton).Name = "btnHelp"
            DirectCast(MenuBeltavo.Items.Last, RibbonButton).Image = My.Resources.Help

            MenuBeltavo.Items.Add(Factory.CreateRibbonButton)
            DirectCast(MenuBeltavo.Items.Last, RibbonButton).Label = "Settings"
            ' This button is not in the web-page list in MenuItem_Click, so it takes the form
            ' branch and opens the settings dialog.
            DirectCast(MenuBeltavo.Items.Last, RibbonButton).Name = "btnTrackSettings"
            ''Beltavo Main Menu >  Invite Friends
            MenuBeltavo.Items.Add(Factory.CreateRibbonButton)
            DirectCast(MenuBeltavo.Items.Last, RibbonButton).Label = "Invite Friends"
            DirectCast(MenuBeltavo.Items.Last, RibbonButton).Name = "btnInviteFriends"
            DirectCast(MenuBeltavo.Items.Last, RibbonButton).Image = My.Resources.Invite_Friends


            ' Handlers are attached only after all of this menu's items exist. A button added
            ' after this call would get no Click handler, and calling it twice would attach the
            ' handler twice, so one click would run the action twice.
            Call SetEventHandlerforMainMenuItem(MenuBeltavo)

            'Reports

            ''Reports > Flash Reports
            menuReport.Items.Add(Factory.CreateRibbonButton)
            DirectCast(menuReport.Items.Last, RibbonButton).Label = "Flash Reports"
            DirectCast(menuReport.Items.Last, RibbonButton).Name = "btnFlashReport"
            DirectCast(menuReport.Items.Last, RibbonButton).Image = My.Resources.FlashReport

            ''Reports > My Activity
            menuReport.Items.Add(Factory.CreateRibbonButton)
            DirectCast(menuReport.Items.Last, RibbonButton).Label = "All Contact Activity History"
            DirectCast(menuReport.Items.Last, RibbonButton).Name = "btnMyActivity"
            DirectCast(menuReport.Items.Last, RibbonButton).Image = My.Resources.AllContactActivity

            '' Reports > Lead Card
            menuReport.Items.Add(Factory.CreateRibbonButton)
            DirectCast(menuReport.Items.Last, RibbonButton).Label = "Selected Contact’s Activity"
            DirectCast(menuReport.Items.Last, RibbonButton).Name = "btnLeadCard"
            DirectCast(menuReport.Items.Last, RibbonButton).Image = My.Resources.SelectContactActivity

            SetEventHandlerforMainMenuItem(menuReport)

            '' CRM
            ''CRM > Market Automation
            menuCRM.Items.Add(Factory.CreateRibbonButton)
            DirectCast(menuCRM.Items.Last, RibbonButton).Label = "Add to Marketing List"
            DirectCast(menuCRM.Items.Last, RibbonButton).Name = "btnMarketingAutomation"
            DirectCast(menuCRM.Items.Last, RibbonButton).Image = My.Resources.MarketingList

            ''CRM > Forward Email to CRM
            menuCRM.Items.Add(Factory.CreateRibbonButton)
            DirectCast(menuCRM.Items.Last, RibbonButton).Label = "Forward Email to CRM"
            DirectCast(menuCRM.Items.Last, RibbonButton).Name = "btnPushEmailtoCRM"
            DirectCast(menuCRM.Items.Last, RibbonButton).Image = My.Resources.EmailtoCRM

            ''CRM > New CRM Lead
            menuCRM.Items.Add(Factory.CreateRibbonButton)
            DirectCast(menuCRM.Items.Last, RibbonButton).Label = "Create New CRM Lead"
            DirectCast(menuCRM.Items.Last, RibbonButton).Name = "btnLead"
            DirectCast(menuCRM.Items.Last, RibbonButton).Image = My.Resources.CRMLead

            ''CRM > Log a Call
            menuCRM.Items.Add(Factory.CreateRibbonButton)
            DirectCast(menuCRM.Items.Last, RibbonButton).Label = "Log a Call"
            DirectCast(menuCRM.Items.Last, RibbonButton).Name = "btnLogCall"
            DirectCast(menuCRM.Items.Last, RibbonButton).Image = My.Resources.LogCall

            ''CRM > Configure CRM
            menuCRM.Items.Add(Factory.CreateRibbonSeparator)
            menuCRM.Items.Add(Factory.CreateRibbonButton)
            DirectCast(menuCRM.Items.Last, RibbonButton).Label = "Configure CRM"
            DirectCast(menuCRM.Items.Last, RibbonButton).Name = "btnConfigureCRM"

            SetEventHandlerforMainMenuItem(menuCRM)

        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Walks the menu's direct items and attaches MenuItem_Click to each button. Menus built here
    ''' contain only buttons and one separator, so only the button branch runs for them.
    ''' </summary>
    Private Sub SetEventHandlerforMainMenuItem(MainMenuItem As RibbonMenu)
        Try

            ' Indexing by position over Items.Count covers every direct child once. Items that are
            ' neither a menu nor a button are ignored.
            For i = 0 To MainMenuItem.Items.Count - 1
                If TypeOf (MainMenuItem.Items(i)) Is RibbonMenu Then
                    SetEventHandlerforSubMenuItem(MainMenuItem.Items(i))
                End If

                If TypeOf (MainMenuItem.Items(i)) Is RibbonButton Then
                    AddHandler CType(MainMenuItem.Items(i), RibbonButton).Click, AddressOf MenuItem_Click
                End If

            Next

        Catch ex As Exception
            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Does the same button wiring as the routine above, but for a menu found inside another menu.
    ''' </summary>
    Private Sub SetEventHandlerforSubMenuItem(SubMenuItem As RibbonMenu)
        Try

            For i = 0 To SubMenuItem.Items.Count - 1
                If TypeOf (SubMenuItem.Items(i)) Is RibbonMenu Then
                    SetEventHandlerforMainMenuItem(SubMenuItem)
                End If

                If TypeOf (SubMenuItem.Items(i)) Is RibbonButton Then
                    AddHandler CType(SubMenuItem.Items(i), RibbonButton).Click, AddressOf MenuItem_Click
                End If

            Next

        Catch ex As Exception
            Throw ex
        End Try

    End Sub
    ''' <summary>
    ''' Dispatches by the clicked button's Name. The credentials button only opens the login form.
    ''' Every other button goes through the credential check and token fetch, then either a web
    ''' page, chosen from a fixed list of nine names, or a local action.
    ''' </summary>
    Private Sub MenuItem_Click(sender As Object, e As EventArgs)
        Try
            Dim objRibbonButton As RibbonButton = DirectCast(sender, RibbonButton)
            ' The credentials button skips the check so the user can always enter or change their
            ' login, even when none is stored.
            If objRibbonButton.Name = "btnCredentials" Then
                Dim frmCredentials As frmLoginCredentials = New frmLoginCredentials()
                frmCredentials.ShowDialog()
                frmCredentials.Dispose()
            Else
                flag_Credentials = Common.CheckCredentialDetails()

                ' After the login form closes, execution goes on whether or not the user saved
                ' anything. GetCredentialDetails below decides whether the action runs.
                If flag_Credentials = False Then
                    System.Windows.Forms.MessageBox.Show("Beltavo credentials are required.", MySettings.Default.strMessageCaption)
                    Dim frmCredentials As frmLoginCredentials = New frmLoginCredentials()
                    frmCredentials.ShowDialog()
                    frmCredentials.Dispose()
                End If

                ' If no credentials can be read, even after the prompt, the click ends here with
                ' no further message.
                If Common.GetCredentialDetails(strUserID, strPassword) = True Then

                    strToken = Common.getToken(strUserID, strPassword, False)

                    ' These nine names open pages on the site. All other names, including
                    ' btnTrackSettings and btnBeltavoPanel, go to the Else branch, which needs no
                    ' valid token.
                    If objRibbonButton.Name = "btnPreferences" OrElse objRibbonButton.Name = "btnMyActivity" OrElse objRibbonButton.Name = "btnEmailTemplates" OrElse objRibbonButton.Name = "btnManageSubscription" _
                            OrElse objRibbonButton.Name = "btnInviteFriends" OrElse objRibbonButton.Name = "btnConfigureCRM" OrElse objRibbonButton.Name = "btnFlashReport" OrElse objRibbonButton.Name = "btnLeadCard" OrElse objRibbonButton.Name = "btnHelp" Then

                        ' An empty token means none of the web pages opens, and the user is not
                        ' told.
                        If String.IsNullOrEmpty(strToken) = False Then
                            Select Case objRibbonButton.Name
                                Case "btnPreferences"
                                    ' Every page URL differs only in its Location value. For this
                                    ' button the query ends with Location=MyAccount after the
                                    ' token and Source=Outlook.
                                    strURL = "https://app.example/OAuth.aspx?Token=" & strToken & "&Source=Outlook&Location=MyAccount"
                                    Dim psi As ProcessStartInfo = New ProcessStartInfo(strURL)
                                    ' Starting a process with a URL lets the shell open it in the
                                    ' default browser, because UseShellExecute defaults to true on
                                    ' .NET Framework.
                                    Process.Start(psi)
                                Case "btnMyActivity"
                                    strURL = "https://app.example/OAuth.aspx?Token=" & strToken & "&Source=Outlook&Location=ViewEvents"
                                    Dim psi As ProcessStartInfo = New ProcessStartInfo(strURL)
                                    Process.Start(psi)

                                Case "btnEmailTemplates"
                                    strURL = "https://app.example/OAuth.aspx?Token=" & strToken & "&Source=Outlook&Location=Templates"
                                    Dim psi As ProcessStartInfo = New ProcessStartInfo(strURL)
                                    Process.Start(psi)

                                Case "btnManageSubscription"

                                    strURL = "https://app.example/OAuth.aspx?Token=" & strToken & "&Source=Outlook&Location=Subscription"
                                    Dim psi As ProcessStartInfo = New ProcessStartInfo(strURL)
                                    Process.Start(psi)

                                Case "btnInviteFriends"

                                    strURL = "https://app.example/OAuth.aspx?Token=" & strToken & "&Source=Outlook&Location=Invite"
                                    Dim psi As ProcessStartInfo = New ProcessStartInfo(strURL)
                                    Process.Start(psi)

                                Case "btnConfigureCRM"

                                    strURL = "https://app.example/OAuth.aspx?Token=" & strToken & "&Source=Outlook&Location=Connector"
                                    Dim psi As ProcessStartInfo = New ProcessStartInfo(strURL)
                                    Process.Start(psi)

                                Case "btnFlashReport"

                                    strURL = "https://app.example/OAuth.aspx?Token=" & strToken & "&Source=Outlook&Location=FlashReport"
                                    Dim psi As ProcessStartInfo = New ProcessStartInfo(strURL)
                                    Process.Start(psi)

                                Case "btnLeadCard"

                                    ' Needs a mail item to be current. When no sender address
                                    ' comes back, a prompt is shown instead of opening the page.
                                    strEmailID = Common.getCurrentEmailSenderEmailID()
                                    If String.IsNullOrEmpty(strEmailID) = False Then
                                        strURL = "https://app.example/OAuth.aspx?Token=" & strToken & "&Source=Outlook&Location=LeadCard&EmailAddress=" & Uri.EscapeDataString(strEmailID)
                                        Dim psi As ProcessStartInfo = New ProcessStartInfo(strURL)
                                        Process.Start(psi)
                                    Else
                                        System.Windows.Forms.MessageBox.Show("Please select mail item.")

                                    End If
                                Case "btnHelp"

                                    strURL = "https://app.example/OAuth.aspx?Token=" & strToken & "&Source=Outlook&Location=Help"
                                    Dim psi As ProcessStartInfo = New ProcessStartInfo(strURL)
                                    Process.Start(psi)

                                Case Else

                            End Select

                        End If

                    Else
                        ' Each form is shown modally, so ShowDialog blocks until it closes. It is
                        ' then disposed, and the next click creates a new instance.
                        Select Case objRibbonButton.Name
                            Case "btnMarketingAutomation"
                                Dim frmMarketingList As frmMarketingAutomation = New frmMarketingAutomation()
                                frmMarketingList.ShowDialog()
                                frmMarketingList.Dispose()

                            Case "btnPushEmailtoCRM"

                                Dim frmForwardEmail As frmForwardEmailtoCRM = New frmForwardEmailtoCRM()
                                frmForwardEmail.ShowDialog()
                                frmForwardEmail.Dispose()

                            Case "btnLead"

                                Dim msgCRMLead As frmLead = New frmLead()
                                msgCRMLead.ShowDialog()
                                msgCRMLead.Dispose()

                            Case "btnLogCall"

                                Dim msgCRMCalls As frmLogCall = New frmLogCall()
                                msgCRMCalls.ShowDialog()
                                msgCRMCalls.Dispose()

                            Case "btnTrackSettings"

                                Dim frmSettings As frmSettings = New frmSettings()
                                frmSettings.ShowDialog()
                                frmSettings.Dispose()
                            Case "btnBeltavoPanel"
                                ' Toggles the add-in's task pane, so repeated clicks alternate
                                ' between showing and hiding it.
                                Globals.ThisAddIn.TaskPane.Visible = Not Globals.ThisAddIn.TaskPane.Visible

                            Case Else

                                ' Names not matched here, such as a web-page name that reached
                                ' this branch, do nothing.
                                Exit Select
                        End Select

                    End If

                End If
            End If
        Catch ex As Exception

            ' Any exception from the forms, the token call or starting the browser is shown with
            ' the error caption from settings instead of reaching the ribbon.
            MessageBox.Show(ex.Message, MySettings.Default.strErrorMessageCaption)

        End Try

    End Sub

    Private Sub MenuBeltavo_ItemsLoading(sender As Object, e As RibbonControlEventArgs) Handles MenuBeltavo.ItemsLoading
        Try

        Catch ex As Exception
            MessageBox.Show(ex.Message, MySettings.Default.strErrorMessageCaption)

        End Try
    End Sub

    ''' <summary>
    ''' This button is wired through Handles, not MenuItem_Click, so it opens the reminders form
    ''' without any credential check or token fetch.
    ''' </summary>
    Private Sub btnReminder_Click(sender As Object, e As RibbonControlEventArgs) Handles btnReminder.Click
        Try

            Dim frmReminder As frmReminders = New frmReminders
            frmReminder.ShowDialog()
            frmReminder.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, MySettings.Default.strErrorMessageCaption)

        End Try
    End Sub
End Class
