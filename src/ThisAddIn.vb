Imports Outlook = Microsoft.Office.Interop.Outlook
Imports Office = Microsoft.Office.Core
Imports System.IO
Imports OutlookAddIn1.com.beltavo.apisoap
Imports System
Imports System.Windows.Forms

Partial Public Class ThisAddIn

    Dim WithEvents explorers As Outlook.Explorers
    Private _ribbon As AddInRibbons
    Private _explorer As Outlook.Explorer
    Private _item As Outlook.MailItem
    Private _inspector As Outlook.Inspector
    Public Shared userDetails As UserRegistration
    Public flag_SignedIn As Boolean
    Public flag_Connected As Boolean
    Dim flag_Credentials As Boolean

    Protected Overrides Function CreateRibbonExtensibilityObject() As Microsoft.Office.Core.IRibbonExtensibility
        _ribbon = AddInRibbons.Create()
        Return _ribbon
    End Function

#Region "Helpers"
    Public Function CurrentUserName() As String

        'Returns the current Outlook user name.
        Try
            CurrentUserName = Me.Application.Session.CurrentUser.Name
        Catch ex As Exception
            Throw
        End Try
    End Function
#End Region

    Private Sub ThisAddIn_Startup() Handles Me.Startup
        Try
            explorers = Me.Application.Explorers
            Common.flag_AddInStart = True
            flag_SignedIn = False
            flag_Connected = True
            Dim objUserControl As New MyUserControl()
            myCustomTaskPane = Me.CustomTaskPanes.Add(objUserControl, "Beltavo")
            objUserControl.SetControl(myCustomTaskPane)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Beltavo Error", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Private Sub ThisAddIn_Shutdown() Handles Me.Shutdown
        '' Note: Outlook no longer raises this event. If you have code that 
        ''    must run when Outlook shuts down, see http://go.microsoft.com/fwlink/?LinkId=506785

    End Sub

    ''' <summary>
    '''    Start-up is over once the user opens the pane, so it loads its page.
    ''' </summary>
    Private Sub myCustomTaskPane_VisibleChanged(sender As Object, e As EventArgs) Handles myCustomTaskPane.VisibleChanged
        Common.flag_AddInStart = False
    End Sub

    Protected Overrides Sub Finalize()
        MyBase.Finalize()
        Common.flag_AddInStart = False
        flag_SignedIn = False
        _ribbon = Nothing
    End Sub

    ''' <summary>
    '''    Initializes the explorer object when the user views 
    '''    the folder from where the new item will be retrieved.
    ''' </summary>
    ''' <param name="Explorer"></param>
    Private Sub explorers_NewExplorer(ByVal Explorer As Outlook.Explorer) Handles explorers.NewExplorer
        Try
            _explorer = Explorer
        Catch ex As Exception
            Throw
        End Try
    End Sub
End Class
