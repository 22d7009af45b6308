' Stand-in for Microsoft.Office.Interop.Outlook: plain in-memory Outlook objects with only the
' members the add-in and its host use. Not Outlook; no MAPI store, no COM.
Imports System.Text.RegularExpressions

Namespace Microsoft.Office.Interop.Outlook

    Public Enum OlMailRecipientType
        olOriginator = 0
        olTo = 1
        olCC = 2
        olBCC = 3
    End Enum

    Public Delegate Sub ApplicationEvents_11_ItemLoadEventHandler(ByVal Item As Object)
    Public Delegate Sub ApplicationEvents_11_ItemSendEventHandler(ByVal Item As Object, ByRef Cancel As Boolean)
    Public Delegate Sub ExplorersEvents_NewExplorerEventHandler(ByVal Explorer As Explorer)

    ''' <summary>The running Outlook: its windows, its session and the item events.</summary>
    Public Class Application
        Public Event ItemLoad As ApplicationEvents_11_ItemLoadEventHandler
        Public Event ItemSend As ApplicationEvents_11_ItemSendEventHandler

        Public ReadOnly Property Explorers As New Explorers()
        Public ReadOnly Property Session As New [NameSpace]()
        Private _inspector As Inspector

        Public Function ActiveExplorer() As Explorer
            ' The last explorer added stands as the active one here, while Outlook returns the
            ' explorer window the user has in front.
            Return If(Explorers.Count > 0, Explorers.Item(Explorers.Count), Nothing)
        End Function

        Public Function ActiveInspector() As Inspector
            Return _inspector
        End Function

        ''' <summary>Opens an inspector on the item, makes it the active one and raises ItemLoad.</summary>
        Public Function ShowInspector(ByVal item As Object) As Inspector
            _inspector = If(item Is Nothing, Nothing, New Inspector(item))
            If item IsNot Nothing Then RaiseEvent ItemLoad(item)
            Return _inspector
        End Function

        ''' <summary>Raises ItemSend and tells whether a handler cancelled the send.</summary>
        Public Function Send(ByVal item As MailItem) As Boolean
            ' Outlook's Application has no Send; this only raises ItemSend and reports whether a
            ' handler cancelled it, and no mail is delivered.
            Dim cancel As Boolean = False
            RaiseEvent ItemSend(item, cancel)
            Return Not cancel
        End Function
    End Class

    Public Class Explorers
        Public Event NewExplorer As ExplorersEvents_NewExplorerEventHandler
        Private ReadOnly _items As New List(Of Explorer)

        Public ReadOnly Property Count As Integer
            Get
                Return _items.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As Explorer
            Get
                Return _items(index - 1)
            End Get
        End Property

        Public Function Add(ByVal folder As Folder) As Explorer
            Dim explorer As New Explorer(folder)
            _items.Add(explorer)
            RaiseEvent NewExplorer(explorer)
            Return explorer
        End Function
    End Class

    Public Class Folder
        Public Property Name As String
        Public ReadOnly Property Items As New List(Of MailItem)
    End Class

    Public Class Explorer
        Public ReadOnly Property CurrentFolder As Folder
        Public ReadOnly Property Selection As New Selection()

        Public Sub New(ByVal folder As Folder)
            CurrentFolder = folder
        End Sub
    End Class

    ''' <summary>The selected items of an explorer, 1-based as in Outlook.</summary>
    Public Class Selection
        Private ReadOnly _items As New List(Of Object)

        Public ReadOnly Property Count As Integer
            Get
                Return _items.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As Object
            Get
                Return _items(index - 1)
            End Get
        End Property

        Public Sub SetItems(ByVal ParamArray items() As Object)
            _items.Clear()
            _items.AddRange(items)
        End Sub
    End Class

    Public Class Inspector
        Public ReadOnly Property CurrentItem As Object

        Public Sub New(ByVal item As Object)
            CurrentItem = item
        End Sub
    End Class

    Public Class [NameSpace]
        ''' <summary>
        ''' A fixed user with a fixed address, where Outlook gives the user signed in to the
        ''' profile.
        ''' </summary>
        Public Property CurrentUser As New Recipient("Outlook User", "user@localhost.localdomain")
    End Class

    Public Class ExchangeUser
        Public Property PrimarySmtpAddress As String
    End Class

    Public Class AddressEntry
        Public Property Address As String
        ''' <summary>Set only for an Exchange sender; a plain SMTP sender has none.</summary>
        Public Property ExchangeUser As ExchangeUser

        Public Function GetExchangeUser() As ExchangeUser
            Return ExchangeUser
        End Function
    End Class

    ''' <summary>Reads MAPI properties by their schema name.</summary>
    Public Class PropertyAccessor
        Public Const PR_SMTP_ADDRESS As String = "http://schemas.microsoft.com/mapi/proptag/0x39FE001E"
        Private ReadOnly _values As New Dictionary(Of String, Object)

        Public Function GetProperty(ByVal SchemaName As String) As Object
            Dim value As Object = Nothing
            ' A property that was never set gives Nothing here, whereas Outlook's GetProperty
            ' raises an error for a property the item does not have.
            _values.TryGetValue(SchemaName, value)
            Return value
        End Function

        Public Sub SetProperty(ByVal SchemaName As String, ByVal Value As Object)
            _values(SchemaName) = Value
        End Sub
    End Class

    Public Class Recipient
        Public ReadOnly Property Name As String
        Public ReadOnly Property Address As String
        Public Property Type As Integer = OlMailRecipientType.olTo
        Public ReadOnly Property AddressEntry As AddressEntry
        Public ReadOnly Property PropertyAccessor As New PropertyAccessor()

        Public Sub New(ByVal name As String, ByVal address As String)
            Me.Name = name
            Me.Address = address
            AddressEntry = New AddressEntry With {.Address = address}
        End Sub

        ''' <summary>An entry resolves when it is an SMTP address; it then carries PR_SMTP_ADDRESS.</summary>
        Public Function Resolve() As Boolean
            ' Resolving here is only a check for one @ between non-blank text, with no address
            ' book lookup as in Outlook, so a plain display name never resolves.
            Dim resolved As Boolean = Regex.IsMatch(Address, "^[^@\s]+@[^@\s]+$")
            If resolved Then PropertyAccessor.SetProperty(PropertyAccessor.PR_SMTP_ADDRESS, Address)
            Return resolved
        End Function
    End Class

    Public Class Recipients
        Implements IEnumerable
        Private ReadOnly _items As New List(Of Recipient)

        Public ReadOnly Property Count As Integer
            Get
                Return _items.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal index As Integer) As Recipient
            Get
                Return _items(index - 1)
            End Get
        End Property

        Public Function Add(ByVal Name As String) As Recipient
            ' The name is also taken as the address at once, while Outlook leaves a newly added
            ' recipient's address empty until it resolves.
            Dim recipient As New Recipient(Name, Name)
            _items.Add(recipient)
            Return recipient
        End Function

        Public Sub Clear()
            _items.Clear()
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _items.GetEnumerator()
        End Function
    End Class

    ''' <summary>A mail item. Body is the text of HTMLBody, and setting Body rewrites HTMLBody, as in Outlook.</summary>
    Public Class MailItem
        Public ReadOnly Property Application As Application
        Public Property Subject As String = String.Empty
        Public Property HTMLBody As String = "<html><body></body></html>"
        Public Property EntryID As String = String.Empty
        Public Property SenderEmailAddress As String = String.Empty
        Public Property Sender As AddressEntry
        Public ReadOnly Property Recipients As New Recipients()

        Public Sub New(ByVal application As Application)
            Me.Application = application
        End Sub

        Public Property Body As String
            Get
                Dim text As String = Regex.Replace(Regex.Replace(HTMLBody, "<br\s*/?>", vbLf), "<[^>]*>", String.Empty)
                Return System.Net.WebUtility.HtmlDecode(text).Trim()
            End Get
            Set(value As String)
                HTMLBody = "<html><body>" & System.Net.WebUtility.HtmlEncode(value).Replace(vbLf, "<br>") & "</body></html>"
            End Set
        End Property

        ''' <summary>Saving gives the item its store id.</summary>
        Public Sub Save()
            If String.IsNullOrEmpty(EntryID) Then EntryID = Guid.NewGuid().ToString("N").ToUpperInvariant()
        End Sub
    End Class

End Namespace
