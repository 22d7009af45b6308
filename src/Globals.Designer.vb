<System.CodeDom.Compiler.GeneratedCode("Microsoft.VisualStudio.Tools.Office.ProgrammingModel.dll", "12.0.0.0")> _
<System.Diagnostics.DebuggerNonUserCode()> _
Friend NotInheritable Class ThisRibbonCollection
    Inherits Microsoft.Office.Tools.Ribbon.RibbonCollectionBase

    <System.Diagnostics.DebuggerNonUserCode()> _
    Friend ReadOnly Property RibbonMainMenu() As RibbonMainMenu
        Get
            Return Me.GetRibbon(Of RibbonMainMenu)()
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCode()> _
    Friend ReadOnly Property RibbonMessageWriteMode() As RibbonMessageWriteMode
        Get
            Return Me.GetRibbon(Of RibbonMessageWriteMode)()
        End Get
    End Property

    Friend Sub New(ByVal factory As Microsoft.Office.Tools.Ribbon.RibbonFactory)
        MyBase.New(factory)
    End Sub

    Default Friend ReadOnly Property Item(ByVal inspector As Microsoft.Office.Interop.Outlook.Inspector) As ThisRibbonCollection
        Get
            Return Me.GetRibbonContextCollection(Of ThisRibbonCollection)(inspector)
        End Get
    End Property

    Default Friend ReadOnly Property Item(ByVal explorer As Microsoft.Office.Interop.Outlook.Explorer) As ThisRibbonCollection
        Get
            Return Me.GetRibbonContextCollection(Of ThisRibbonCollection)(explorer)
        End Get
    End Property
End Class

<System.Diagnostics.DebuggerNonUserCode()> _
Friend NotInheritable Class ThisFormRegionCollection
    Inherits Microsoft.Office.Tools.Outlook.FormRegionCollectionBase
    Public Sub New(ByVal list As System.Collections.Generic.IList(Of Microsoft.Office.Tools.Outlook.IFormRegion))
        MyBase.New(list)
    End Sub

    '''<summary>
    '''Returns the object that represents the form regions of the specified explorer.
    '''</summary>
    Default Friend ReadOnly Property Item(ByVal explorer As Microsoft.Office.Interop.Outlook.Explorer) As WindowFormRegionCollection
        Get
            Return CType(Globals.ThisAddIn.GetFormRegions(explorer, GetType(WindowFormRegionCollection)), WindowFormRegionCollection)
        End Get
    End Property

    '''<summary>
    '''Returns the object that represents the form regions of the specified inspector.
    '''</summary>
    Default Friend ReadOnly Property Item(ByVal inspector As Microsoft.Office.Interop.Outlook.Inspector) As WindowFormRegionCollection
        Get
            Return CType(Globals.ThisAddIn.GetFormRegions(inspector, GetType(WindowFormRegionCollection)), WindowFormRegionCollection)
        End Get
    End Property
End Class

<System.Diagnostics.DebuggerNonUserCode()> _
Friend NotInheritable Class WindowFormRegionCollection
    Inherits Microsoft.Office.Tools.Outlook.FormRegionCollectionBase
    Public Sub New(ByVal list As System.Collections.Generic.IList(Of Microsoft.Office.Tools.Outlook.IFormRegion))
        MyBase.New(list)
    End Sub
End Class
