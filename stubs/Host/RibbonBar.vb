' Shows a designer ribbon of the add-in as a tool strip: each group's buttons, toggle buttons and
' menus become items that raise the ribbon control's Click, named as the control.
Public Class RibbonBar
    Inherits ToolStrip

    ''' <summary>Raised before and after a ribbon control's Click runs.</summary>
    Public Event Clicking As EventHandler
    Public Event Clicked As EventHandler

    Public Sub New(ByVal ribbon As RibbonBase)
        MyBase.New()
        ' All tabs' groups share one strip here, each headed tab > group, whereas Office shows one
        ' tab at a time.
        For Each tab As RibbonTab In ribbon.Tabs
            For Each group As RibbonGroup In tab.Groups
                Items.Add(New ToolStripLabel(tab.Label & " > " & group.Label))
                For Each control As RibbonControl In group.Items
                    Items.Add(ItemFor(control, False))
                Next
                Items.Add(New ToolStripSeparator())
            Next
        Next
    End Sub

    ''' <summary>Shows each toggle button's Checked.</summary>
    Public Sub ShowChecked()
        For Each item As ToolStripItem In Items
            If TypeOf item.Tag Is RibbonToggleButton Then CType(item, ToolStripButton).Checked = CType(item.Tag, RibbonToggleButton).Checked
        Next
    End Sub

    Private Function ItemFor(ByVal control As RibbonControl, ByVal inMenu As Boolean) As ToolStripItem
        If TypeOf control Is RibbonSeparator Then Return New ToolStripSeparator()
        If TypeOf control Is RibbonMenu Then
            Dim menu = CType(control, RibbonMenu)
            Dim dropDown As New ToolStripDropDownButton(menu.Label, menu.Image) With {.Name = menu.Name, .Tag = menu}
            FillMenu(dropDown, menu)
            AddHandler dropDown.DropDownOpening, Sub()
                                                     menu.PerformItemsLoading()
                                                     FillMenu(dropDown, menu)
                                                 End Sub
            Return dropDown
        End If
        Dim button = CType(control, RibbonButton)
        Dim item As ToolStripItem = If(inMenu, New ToolStripMenuItem(button.Label, button.Image), New ToolStripButton(button.Label, button.Image))
        item.Name = button.Name
        item.Tag = button
        AddHandler item.Click, Sub()
                                   RaiseEvent Clicking(Me, EventArgs.Empty)
                                   button.PerformClick()
                                   ' Toggle states are redrawn only after a click here, whereas a
                                   ' VSTO ribbon shows a Checked value set by code at once.
                                   ShowChecked()
                                   RaiseEvent Clicked(Me, EventArgs.Empty)
                               End Sub
        Return item
    End Function

    Private Sub FillMenu(ByVal dropDown As ToolStripDropDownButton, ByVal menu As RibbonMenu)
        dropDown.DropDownItems.Clear()
        For Each control As RibbonControl In menu.Items
            dropDown.DropDownItems.Add(ItemFor(control, True))
        Next
    End Sub
End Class
