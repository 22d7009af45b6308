' Stand-in for Microsoft.Office.Tools.Ribbon (the Office tools ribbon runtime): designer ribbons
' as plain objects whose events the host raises. Not the Office ribbon.
Imports System.ComponentModel
Imports System.Drawing

Namespace Microsoft.Office.Tools.Ribbon

    Public Enum RibbonControlIdType
        Custom = 0
        Office = 1
    End Enum

    Public Class RibbonControlEventArgs
        Inherits EventArgs
        Public ReadOnly Property Control As RibbonControl

        Public Sub New(ByVal control As RibbonControl)
            Me.Control = control
        End Sub
    End Class

    Public Class RibbonUIEventArgs
        Inherits EventArgs
    End Class

    Public Delegate Sub RibbonControlEventHandler(ByVal sender As Object, ByVal e As RibbonControlEventArgs)
    Public Delegate Sub RibbonUIEventHandler(ByVal sender As Object, ByVal e As RibbonUIEventArgs)

    Public Class RibbonControlId
        Public Property ControlIdType As RibbonControlIdType
        Public Property OfficeId As String
    End Class

    ''' <summary>Where a group goes among Office's own groups.</summary>
    Public Class RibbonPosition
        Public Property OfficeId As String
        Public Property After As Boolean

        Public Function AfterOfficeId(ByVal officeId As String) As RibbonPosition
            Return New RibbonPosition With {.OfficeId = officeId, .After = True}
        End Function

        Public Function BeforeOfficeId(ByVal officeId As String) As RibbonPosition
            Return New RibbonPosition With {.OfficeId = officeId}
        End Function
    End Class

    Public MustInherit Class RibbonControl
        Inherits Component
        Public Property Name As String = String.Empty
        Public Property Label As String = String.Empty

        ''' <summary>
        ''' Empty, as are ResumeLayout and PerformLayout, so layout is never suspended or performed,
        ''' unlike the Office tools ribbon, which defers layout between these calls.
        ''' </summary>
        Public Sub SuspendLayout()
        End Sub

        Public Sub ResumeLayout(ByVal performLayout As Boolean)
        End Sub

        Public Sub PerformLayout()
        End Sub
    End Class

    Public Class RibbonButton
        Inherits RibbonControl
        Public Event Click As RibbonControlEventHandler
        Public Property Image As Image
        Public Property ShowImage As Boolean
        Public Property ControlSize As Microsoft.Office.Core.RibbonControlSize

        ''' <summary>What the host does when the user clicks the button.</summary>
        Public Overridable Sub PerformClick()
            RaiseEvent Click(Me, New RibbonControlEventArgs(Me))
        End Sub
    End Class

    Public Class RibbonToggleButton
        Inherits RibbonButton
        Public Property Checked As Boolean

        ''' <summary>A click flips Checked, then raises Click.</summary>
        Public Overrides Sub PerformClick()
            Checked = Not Checked
            MyBase.PerformClick()
        End Sub
    End Class

    Public Class RibbonSeparator
        Inherits RibbonControl
    End Class

    Public Class RibbonMenu
        Inherits RibbonControl
        Public Event ItemsLoading As RibbonControlEventHandler
        Public ReadOnly Property Items As New List(Of RibbonControl)
        Public Property Dynamic As Boolean
        Public Property Title As String
        Public Property Image As Image
        Public Property ShowImage As Boolean
        Public Property ControlSize As Microsoft.Office.Core.RibbonControlSize

        ''' <summary>What the host does when the user opens the menu.</summary>
        Public Sub PerformItemsLoading()
            RaiseEvent ItemsLoading(Me, New RibbonControlEventArgs(Me))
        End Sub
    End Class

    Public Class RibbonGroup
        Inherits RibbonControl
        Public ReadOnly Property Items As New List(Of RibbonControl)
        Public Property Position As RibbonPosition
    End Class

    Public Class RibbonTab
        Inherits RibbonControl
        Public ReadOnly Property Groups As New List(Of RibbonGroup)
        Public ReadOnly Property ControlId As New RibbonControlId()
    End Class

    Public Class RibbonFactory
        Friend ReadOnly Ribbons As New List(Of RibbonBase)
        Public ReadOnly Property RibbonPosition As New RibbonPosition()

        Public Function CreateRibbonTab() As RibbonTab
            Return New RibbonTab()
        End Function

        Public Function CreateRibbonGroup() As RibbonGroup
            Return New RibbonGroup()
        End Function

        Public Function CreateRibbonButton() As RibbonButton
            Return New RibbonButton()
        End Function

        Public Function CreateRibbonToggleButton() As RibbonToggleButton
            Return New RibbonToggleButton()
        End Function

        Public Function CreateRibbonMenu() As RibbonMenu
            Return New RibbonMenu()
        End Function

        Public Function CreateRibbonSeparator() As RibbonSeparator
            Return New RibbonSeparator()
        End Function
    End Class

    ''' <summary>A designer ribbon: its tabs, its ribbon type, and the Load the host raises when it shows it.</summary>
    Public Class RibbonBase
        Inherits Component
        Public Event Load As RibbonUIEventHandler
        Public ReadOnly Property Factory As RibbonFactory
        Public Property Name As String
        Public Property RibbonType As String
        Public ReadOnly Property Tabs As New List(Of RibbonTab)

        Public Sub New(ByVal factory As RibbonFactory)
            Me.Factory = factory
            factory.Ribbons.Add(Me)
        End Sub

        Public Sub PerformLoad()
            RaiseEvent Load(Me, New RibbonUIEventArgs())
        End Sub
    End Class

    ''' <summary>The add-in's ribbons, found among those its factory made.</summary>
    Public Class RibbonCollectionBase
        Private ReadOnly _factory As RibbonFactory

        Public Sub New(ByVal factory As RibbonFactory)
            _factory = factory
        End Sub

        Protected Function GetRibbon(Of T As RibbonBase)() As T
            Return _factory.Ribbons.OfType(Of T)().FirstOrDefault()
        End Function

        ''' <summary>This host keeps one ribbon of each kind for all its windows.</summary>
        Protected Function GetRibbonContextCollection(Of T)(ByVal context As Object) As T
            ' Gives back this same collection whatever the window, where the Office tools runtime
            ' keeps a separate ribbon instance for each Outlook window.
            Return CType(CObj(Me), T)
        End Function
    End Class

End Namespace
