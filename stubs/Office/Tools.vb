' Stand-in for Microsoft.Office.Tools and Microsoft.Office.Tools.Outlook (the Office tools
' runtime): the add-in base class, its factory, custom task panes and form region collections.
' Not the Office tools runtime; it runs an add-in inside the host in stubs/Host.
Imports System.ComponentModel
Imports System.Windows.Forms
Imports Microsoft.VisualStudio.Tools.Applications.Runtime

Namespace Microsoft.Office.Tools

    ''' <summary>A side pane holding one of the add-in's user controls.</summary>
    Public Class CustomTaskPane
        Public Event VisibleChanged As EventHandler
        Public ReadOnly Property Control As UserControl
        Private _visible As Boolean

        Public Sub New(ByVal control As UserControl)
            Me.Control = control
        End Sub

        ''' <summary>The width of the pane is the width of its control.</summary>
        Public Property Width As Integer
            Get
                Return Control.Width
            End Get
            Set(value As Integer)
                Control.Width = value
            End Set
        End Property

        ''' <summary>VisibleChanged is raised before the control is shown or hidden.</summary>
        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                If value = _visible Then Return
                _visible = value
                RaiseEvent VisibleChanged(Me, EventArgs.Empty)
                Control.Visible = value
            End Set
        End Property
    End Class

    Public Class CustomTaskPaneCollection
        Implements IDisposable
        Private ReadOnly _panes As New List(Of CustomTaskPane)

        Public Function Add(ByVal control As UserControl, ByVal title As String) As CustomTaskPane
            control.Visible = False
            Dim pane As New CustomTaskPane(control)
            _panes.Add(pane)
            Return pane
        End Function

        Public Sub BeginInit()
        End Sub

        Public Sub EndInit()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            For Each pane As CustomTaskPane In _panes
                pane.Control.Dispose()
            Next
            _panes.Clear()
        End Sub
    End Class

End Namespace

Namespace Microsoft.Office.Tools.Outlook

    Public Interface IFormRegion
    End Interface

    Public Class FormRegionCollectionBase
        Public ReadOnly Property FormRegions As IList(Of IFormRegion)

        Public Sub New(ByVal list As IList(Of IFormRegion))
            FormRegions = list
        End Sub
    End Class

    ''' <summary>Creates the tools objects an add-in asks for.</summary>
    Public Class Factory
        Private ReadOnly _ribbonFactory As New Microsoft.Office.Tools.Ribbon.RibbonFactory()

        Public Function GetRibbonFactory() As Microsoft.Office.Tools.Ribbon.RibbonFactory
            Return _ribbonFactory
        End Function

        Public Function CreateCustomTaskPaneCollection(ByVal hostItemProvider As Object, ByVal serviceProvider As Object, ByVal primaryCookie As String, ByVal identifier As String, ByVal container As Object) As Microsoft.Office.Tools.CustomTaskPaneCollection
            Return New Microsoft.Office.Tools.CustomTaskPaneCollection()
        End Function
    End Class

    ''' <summary>
    ''' The base of ThisAddIn. The host runs IEntryPoint's steps; the host's service provider
    ''' gives the host items, such as the Outlook Application.
    ''' </summary>
    Public MustInherit Class OutlookAddInBase
        Inherits Component
        Implements IEntryPoint, ISupportInitialize

        Public Event Startup As EventHandler
        Public Event Shutdown As EventHandler
        Private ReadOnly _serviceProvider As IServiceProvider

        Protected Sub New(ByVal factory As Factory, ByVal serviceProvider As IServiceProvider, ByVal primaryCookie As String, ByVal identifier As String)
            _serviceProvider = serviceProvider
        End Sub

        ''' <summary>No cached data is kept by this host.</summary>
        Protected ReadOnly Property DataHost As Object
            Get
                Return Nothing
            End Get
        End Property

        Protected Function GetHostItem(Of T)(ByVal type As Type, ByVal primaryCookie As String) As T
            Return CType(_serviceProvider.GetService(type), T)
        End Function

        Protected Overridable Sub Initialize() Implements IEntryPoint.Initialize
        End Sub

        Protected Overridable Sub InitializeDataBindings() Implements IEntryPoint.InitializeDataBindings
        End Sub

        Protected Overridable Sub FinishInitialization() Implements IEntryPoint.FinishInitialization
        End Sub

        Protected Overridable Sub OnStartup()
            RaiseEvent Startup(Me, EventArgs.Empty)
        End Sub

        Protected Overridable Sub OnShutdown() Implements IEntryPoint.OnShutdown
            RaiseEvent Shutdown(Me, EventArgs.Empty)
        End Sub

        Protected Overridable Function CreateRibbonExtensibilityObject() As Microsoft.Office.Core.IRibbonExtensibility
            Return Nothing
        End Function

        ''' <summary>What the host asks the add-in for its ribbons.</summary>
        Public Function RequestService(ByVal serviceType As Type) As Object
            If serviceType Is GetType(Microsoft.Office.Core.IRibbonExtensibility) Then Return CreateRibbonExtensibilityObject()
            Return Nothing
        End Function

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Public Function GetFormRegions() As IList(Of IFormRegion)
            Return New List(Of IFormRegion)()
        End Function

        Public Function GetFormRegions(ByVal window As Object, ByVal collectionType As Type) As Object
            Return Activator.CreateInstance(collectionType, New List(Of IFormRegion)())
        End Function
    End Class

End Namespace
