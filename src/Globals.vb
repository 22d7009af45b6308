' Keeps process-wide shared references to the add-in instance and the Outlook factory, and builds
' the ribbon and form-region collections from them on first use. Each reference can be assigned
' only once. Ribbons reads the factory and FormRegions reads the add-in, so each setter must run
' before its collection is first read, or the getter dereferences Nothing. Once built, a
' collection stays cached for the rest of the process.
Option Strict On
Option Explicit On

<System.Diagnostics.DebuggerNonUserCode()> _
<System.CodeDom.Compiler.GeneratedCode("Microsoft.VisualStudio.Tools.Office.ProgrammingModel.dll", "12.0.0.0")> _
Partial Friend NotInheritable Class Globals

    Private Shared _ThisAddIn As ThisAddIn
    Private Shared _factory As Microsoft.Office.Tools.Outlook.Factory
    Private Shared _ThisRibbonCollection As ThisRibbonCollection
    Private Shared _ThisFormRegionCollection As ThisFormRegionCollection

    ''' <summary>
    ''' The private constructor blocks instantiation, since every member is shared.
    ''' </summary>
    Private Sub New()
        MyBase.New()
    End Sub

    Friend Shared Property ThisAddIn() As OutlookAddIn1.ThisAddIn
        Get
            Return _ThisAddIn
        End Get
        Set(value As OutlookAddIn1.ThisAddIn)
            ' Write-once rule: the first assignment is kept and any later one throws
            ' NotSupportedException, although assigning Nothing while the property is still unset
            ' leaves it assignable.
            If (_ThisAddIn Is Nothing) Then
                _ThisAddIn = value
            Else
                Throw New System.NotSupportedException()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Provides access to the factory that controls the creation of 
    ''' office objects.
    ''' </summary>
    Friend Shared Property Factory() As Microsoft.Office.Tools.Outlook.Factory
        Get
            Return _factory
        End Get
        Set(value As Microsoft.Office.Tools.Outlook.Factory)
            ' Same write-once rule as ThisAddIn, so the factory cannot be swapped after it is set.
            If (_factory Is Nothing) Then
                _factory = value
            Else
                Throw New System.NotSupportedException()
            End If
        End Set
    End Property

    '''<summary>
    '''Returns the object that represents the ribbons of the add-in.
    '''</summary>
    Friend Shared ReadOnly Property Ribbons() As ThisRibbonCollection
        Get
            ' Built on first read and reused afterwards, and this needs Factory to be set already.
            If _ThisRibbonCollection Is Nothing Then
                _ThisRibbonCollection = New ThisRibbonCollection(_factory.GetRibbonFactory())
            End If
            Return _ThisRibbonCollection
        End Get
    End Property

    '''<summary>
    '''Returns the object that represents the form regions of the add-in.
    '''</summary>
    Friend Shared ReadOnly Property FormRegions() As ThisFormRegionCollection
        Get
            ' Built once from the add-in's form regions on first read, and this needs ThisAddIn to
            ' be set already.
            If _ThisFormRegionCollection Is Nothing Then
                _ThisFormRegionCollection = New ThisFormRegionCollection(Globals.ThisAddIn.GetFormRegions())
            End If
            Return _ThisFormRegionCollection
        End Get
    End Property

End Class
