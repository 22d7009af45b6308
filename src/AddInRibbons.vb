Imports Microsoft.Office.Tools.Ribbon

''' <summary>
''' The add-in's ribbon extensibility object. It holds the two designer ribbons and hands the host
''' each one by its ribbon type: RibbonMainMenu for the Explorer, RibbonMessageWriteMode for a mail
''' being written.
''' </summary>
Public Class AddInRibbons
    Implements Microsoft.Office.Core.IRibbonExtensibility

    Private ReadOnly ribbons As New List(Of RibbonBase)

    Public Shared Function Create() As AddInRibbons
        Dim objRibbon As New AddInRibbons
        objRibbon.ribbons.Add(New RibbonMainMenu())
        objRibbon.ribbons.Add(New RibbonMessageWriteMode())
        Return objRibbon
    End Function

    ''' <summary>
    ''' Returns the ribbon whose RibbonType is RibbonID, or Nothing for any other ribbon type.
    ''' </summary>
    Public Function GetCustomUI(RibbonID As String) As Object Implements Microsoft.Office.Core.IRibbonExtensibility.GetCustomUI
        Return ribbons.FirstOrDefault(Function(r) r.RibbonType = RibbonID)
    End Function

End Class
