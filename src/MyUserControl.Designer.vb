Option Strict On
Option Explicit On


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MyUserControl
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.tabBeltavo = New System.Windows.Forms.TabControl()
        Me.TabActivity = New System.Windows.Forms.TabPage()
        Me.wbActivity = New System.Windows.Forms.WebBrowser()
        Me.TabCRM = New System.Windows.Forms.TabPage()
        Me.wbCRM = New System.Windows.Forms.WebBrowser()
        Me.lblPanelMinMax = New System.Windows.Forms.Label()
        Me.tabBeltavo.SuspendLayout()
        Me.TabActivity.SuspendLayout()
        Me.TabCRM.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabBeltavo
        '
        Me.tabBeltavo.Controls.Add(Me.TabActivity)
        Me.tabBeltavo.Controls.Add(Me.TabCRM)
        Me.tabBeltavo.Dock = System.Windows.Forms.DockStyle.Top
        Me.tabBeltavo.Location = New System.Drawing.Point(0, 0)
        Me.tabBeltavo.Name = "tabBeltavo"
        Me.tabBeltavo.SelectedIndex = 0
        Me.tabBeltavo.Size = New System.Drawing.Size(299, 327)
        Me.tabBeltavo.TabIndex = 0
        '
        'TabActivity
        '
        Me.TabActivity.Controls.Add(Me.wbActivity)
        Me.TabActivity.Location = New System.Drawing.Point(4, 22)
        Me.TabActivity.Name = "TabActivity"
        Me.TabActivity.Padding = New System.Windows.Forms.Padding(3)
        Me.TabActivity.Size = New System.Drawing.Size(291, 301)
        Me.TabActivity.TabIndex = 0
        Me.TabActivity.Text = "Activity"
        Me.TabActivity.UseVisualStyleBackColor = True
        Me.TabActivity.UseWaitCursor = True
        '
        'wbActivity
        '
        Me.wbActivity.Dock = System.Windows.Forms.DockStyle.Fill
        Me.wbActivity.Location = New System.Drawing.Point(3, 3)
        Me.wbActivity.MinimumSize = New System.Drawing.Size(20, 20)
        Me.wbActivity.Name = "wbActivity"
        Me.wbActivity.ScriptErrorsSuppressed = True
        Me.wbActivity.Size = New System.Drawing.Size(285, 295)
        Me.wbActivity.TabIndex = 0
        Me.wbActivity.Url = New System.Uri("", System.UriKind.Relative)
        '
        'TabCRM
        '
        Me.TabCRM.Controls.Add(Me.wbCRM)
        Me.TabCRM.Location = New System.Drawing.Point(4, 22)
        Me.TabCRM.Name = "TabCRM"
        Me.TabCRM.Padding = New System.Windows.Forms.Padding(3)
        Me.TabCRM.Size = New System.Drawing.Size(291, 301)
        Me.TabCRM.TabIndex = 1
        Me.TabCRM.Text = "Who's On"
        Me.TabCRM.UseVisualStyleBackColor = True
        Me.TabCRM.UseWaitCursor = True
        '
        'wbCRM
        '
        Me.wbCRM.Dock = System.Windows.Forms.DockStyle.Fill
        Me.wbCRM.Location = New System.Drawing.Point(3, 3)
        Me.wbCRM.MinimumSize = New System.Drawing.Size(20, 20)
        Me.wbCRM.Name = "wbCRM"
        Me.wbCRM.ScriptErrorsSuppressed = True
        Me.wbCRM.Size = New System.Drawing.Size(285, 295)
        Me.wbCRM.TabIndex = 0
        '
        'lblPanelMinMax
        '
        Me.lblPanelMinMax.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPanelMinMax.Location = New System.Drawing.Point(277, 1)
        Me.lblPanelMinMax.Name = "lblPanelMinMax"
        Me.lblPanelMinMax.Size = New System.Drawing.Size(19, 15)
        Me.lblPanelMinMax.TabIndex = 1
        Me.lblPanelMinMax.Text = ">>"
        Me.lblPanelMinMax.UseCompatibleTextRendering = True
        '
        'MyUserControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Controls.Add(Me.lblPanelMinMax)
        Me.Controls.Add(Me.tabBeltavo)
        Me.Name = "MyUserControl"
        Me.Size = New System.Drawing.Size(299, 600)
        Me.tabBeltavo.ResumeLayout(False)
        Me.TabActivity.ResumeLayout(False)
        Me.TabCRM.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents tabBeltavo As System.Windows.Forms.TabControl
    Friend WithEvents TabActivity As System.Windows.Forms.TabPage
    Friend WithEvents wbActivity As System.Windows.Forms.WebBrowser
    Friend WithEvents TabCRM As System.Windows.Forms.TabPage
    Friend WithEvents wbCRM As System.Windows.Forms.WebBrowser
    Friend WithEvents lblPanelMinMax As System.Windows.Forms.Label
End Class
