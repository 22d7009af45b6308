' Stand-in for Microsoft.Office.Core (office.dll): the ribbon extensibility contract and ribbon
' control sizes. Not Office.

Namespace Microsoft.Office.Core

    Public Enum RibbonControlSize
        RibbonControlSizeRegular = 0
        RibbonControlSizeLarge = 1
    End Enum

    ''' <summary>
    ''' What an add-in hands its host for its ribbons. Where Office asks for Ribbon XML, this host
    ''' asks for the ribbon object of a ribbon type, such as "Microsoft.Outlook.Explorer".
    ''' </summary>
    Public Interface IRibbonExtensibility
        Function GetCustomUI(ByVal RibbonID As String) As Object
    End Interface

End Namespace

Namespace Microsoft.VisualStudio.Tools.Applications.Runtime

    ''' <summary>Marks the class that the host starts as the add-in.</summary>
    <AttributeUsage(AttributeTargets.Class)>
    Public NotInheritable Class StartupObjectAttribute
        Inherits Attribute

        Public Sub New(ByVal index As Integer)
        End Sub
    End Class

    ''' <summary>The start-up steps a host runs on an add-in, in this order.</summary>
    Public Interface IEntryPoint
        Sub Initialize()
        Sub InitializeDataBindings()
        Sub FinishInitialization()
        Sub OnShutdown()
    End Interface

End Namespace
