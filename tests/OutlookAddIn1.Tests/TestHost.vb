''' <summary>The host's main window with the add-in loaded, started once for all tests, and the user's saved sign-in.</summary>
Public Module TestHost
    Private ReadOnly instance As New Lazy(Of OutlookHost.MainWindow)(
        Function()
            Dim unused = Service.Server
            Dim window As New OutlookHost.MainWindow(New OutlookHost.OutlookHost(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Mailbox.xml")))
            window.Show()
            Application.DoEvents()
            Return window
        End Function)

    ''' <summary>Created on the UI thread: call it inside UI.Run.</summary>
    Public ReadOnly Property Window As OutlookHost.MainWindow
        Get
            Return instance.Value
        End Get
    End Property

    ''' <summary>Saves the demo account's credentials and settings as the login dialog and Settings do.</summary>
    Public Sub SignIn(Optional trackOpen As Boolean = True, Optional pushToCrm As Boolean = False, Optional warn As Boolean = True, Optional pdfDownload As Boolean = False, Optional token As String = "token-1", Optional expiry As Date = Nothing)
        Dim ed As New EncryptionDecryption
        Common.SaveCredentialDetails(New UserRegistration With {.UserID = ed.EncryptData("demo@example.com"), .Password = ed.EncryptData("demo123"), .Token = ed.EncryptData(token),
                                     .Expiry = If(expiry = Nothing, Date.Now.AddHours(1), expiry), .TrackStatus = trackOpen, .PushToCRM = pushToCrm, .WarnforRecipients = warn, .PDFDownload = pdfDownload})
    End Sub

    Public Sub SignOut()
        File.Delete(Common.GetFilePath())
    End Sub

    ''' <summary>Clicks the ribbon item of that name in the host window's ribbon bar.</summary>
    Public Sub Click(bar As ToolStrip, name As String)
        Find(bar.Items, name).Single().PerformClick()
    End Sub

    ''' <summary>The items of that name in a ribbon bar, its menus included.</summary>
    Public Function Find(items As ToolStripItemCollection, name As String) As IEnumerable(Of ToolStripItem)
        Return items.Cast(Of ToolStripItem)().SelectMany(Function(i) If(TypeOf i Is ToolStripDropDownItem, Find(CType(i, ToolStripDropDownItem).DropDownItems, name), {}).Concat(If(i.Name = name, {i}, {})))
    End Function

    ''' <summary>Reads a private field of the add-in's own code.</summary>
    Public Function Field(Of T)(target As Object, name As String) As T
        Return CType(target.GetType().GetField(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(target), T)
    End Function
End Module

''' <summary>Helpers for the add-in's dialogs.</summary>
Public Module DialogHelpers
    ''' <summary>Raises a control's Click, as Mono does for a click of the user (it never raises MouseClick on a ComboBox).</summary>
    Public Sub UserClickOn(control As Control)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(control, {EventArgs.Empty})
    End Sub

    ''' <summary>Opens a compose window to the given recipients, as the user fills it in.</summary>
    Public Function Compose(recipients As String, body As String, Optional subject As String = "Proposal") As OutlookHost.ComposeWindow
        Dim window = TestHost.Window.NewEmail()
        window.ToBox.Text = recipients
        window.SubjectBox.Text = subject
        window.BodyBox.Text = "<html><body>" & body & "</body></html>"
        Return window
    End Function
End Module
