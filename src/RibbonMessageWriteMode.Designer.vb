Partial Class RibbonMessageWriteMode
    Inherits Microsoft.Office.Tools.Ribbon.RibbonBase

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New(ByVal container As System.ComponentModel.IContainer)
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        If (container IsNot Nothing) Then
            container.Add(Me)
        End If

    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        MyBase.New(Globals.Factory.GetRibbonFactory())

        'This call is required by the designer.
        InitializeComponent()

    End Sub

    'Component overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Component Designer.
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Component Designer.
    'It can be modified using the Component Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.TabWriteMessage = Me.Factory.CreateRibbonTab
        Me.grpTrack = Me.Factory.CreateRibbonGroup
        Me.btntgTrack = Me.Factory.CreateRibbonToggleButton
        Me.btnTrackLink = Me.Factory.CreateRibbonButton
        Me.btnTrackFile = Me.Factory.CreateRibbonButton
        Me.btnTrackYouTube = Me.Factory.CreateRibbonButton
        Me.btntgTrackCRM = Me.Factory.CreateRibbonToggleButton
        Me.btnInsertTemplate = Me.Factory.CreateRibbonButton
        Me.TabWriteMessage.SuspendLayout()
        Me.grpTrack.SuspendLayout()
        '
        'TabWriteMessage
        '
        Me.TabWriteMessage.ControlId.ControlIdType = Microsoft.Office.Tools.Ribbon.RibbonControlIdType.Office
        Me.TabWriteMessage.ControlId.OfficeId = "TabNewMailMessage"
        Me.TabWriteMessage.Groups.Add(Me.grpTrack)
        Me.TabWriteMessage.Label = "MESSAGE"
        Me.TabWriteMessage.Name = "TabWriteMessage"
        '
        'grpTrack
        '
        Me.grpTrack.Items.Add(Me.btntgTrack)
        Me.grpTrack.Items.Add(Me.btnTrackLink)
        Me.grpTrack.Items.Add(Me.btnTrackFile)
        Me.grpTrack.Items.Add(Me.btnTrackYouTube)
        Me.grpTrack.Items.Add(Me.btntgTrackCRM)
        Me.grpTrack.Items.Add(Me.btnInsertTemplate)
        Me.grpTrack.Label = "Beltavo Platform"
        Me.grpTrack.Name = "grpTrack"
        Me.grpTrack.Position = Me.Factory.RibbonPosition.BeforeOfficeId("GroupClipboard")
        '
        'btntgTrack
        '
        Me.btntgTrack.Checked = True
        Me.btntgTrack.ControlSize = Microsoft.Office.Core.RibbonControlSize.RibbonControlSizeLarge
        Me.btntgTrack.Image = My.Resources.Resources.beltavo_outlook_icon_TrackOpen
        Me.btntgTrack.Label = "Track Open"
        Me.btntgTrack.Name = "btntgTrack"
        Me.btntgTrack.ShowImage = True
        '
        'btnTrackLink
        '
        Me.btnTrackLink.ControlSize = Microsoft.Office.Core.RibbonControlSize.RibbonControlSizeLarge
        Me.btnTrackLink.Image = My.Resources.Resources.beltavo_outlook_icon_TrackLinks
        Me.btnTrackLink.Label = "Track Links"
        Me.btnTrackLink.Name = "btnTrackLink"
        Me.btnTrackLink.ShowImage = True
        '
        'btnTrackFile
        '
        Me.btnTrackFile.ControlSize = Microsoft.Office.Core.RibbonControlSize.RibbonControlSizeLarge
        Me.btnTrackFile.Image = My.Resources.Resources.beltavo_outlook_icon_TrackPDF
        Me.btnTrackFile.Label = "Track PDF"
        Me.btnTrackFile.Name = "btnTrackFile"
        Me.btnTrackFile.ShowImage = True
        '
        'btnTrackYouTube
        '
        Me.btnTrackYouTube.ControlSize = Microsoft.Office.Core.RibbonControlSize.RibbonControlSizeLarge
        Me.btnTrackYouTube.Image = My.Resources.Resources.beltavo_outlook_icon_TrackVideo
        Me.btnTrackYouTube.Label = "Track Video"
        Me.btnTrackYouTube.Name = "btnTrackYouTube"
        Me.btnTrackYouTube.ShowImage = True
        '
        'btntgTrackCRM
        '
        Me.btntgTrackCRM.ControlSize = Microsoft.Office.Core.RibbonControlSize.RibbonControlSizeLarge
        Me.btntgTrackCRM.Image = My.Resources.Resources.beltavo_outlook_icon_TrackCRM
        Me.btntgTrackCRM.Label = "Track CRM"
        Me.btntgTrackCRM.Name = "btntgTrackCRM"
        Me.btntgTrackCRM.ShowImage = True
        '
        'btnInsertTemplate
        '
        Me.btnInsertTemplate.ControlSize = Microsoft.Office.Core.RibbonControlSize.RibbonControlSizeLarge
        Me.btnInsertTemplate.Image = My.Resources.Resources.beltavo_outlook_icon_InsertTemplate
        Me.btnInsertTemplate.Label = "Insert Template"
        Me.btnInsertTemplate.Name = "btnInsertTemplate"
        Me.btnInsertTemplate.ShowImage = True
        '
        'RibbonMessageWriteMode
        '
        Me.Name = "RibbonMessageWriteMode"
        Me.RibbonType = "Microsoft.Outlook.Mail.Compose"
        Me.Tabs.Add(Me.TabWriteMessage)
        Me.TabWriteMessage.ResumeLayout(False)
        Me.TabWriteMessage.PerformLayout()
        Me.grpTrack.ResumeLayout(False)
        Me.grpTrack.PerformLayout()

    End Sub

    Public WithEvents TabWriteMessage As Microsoft.Office.Tools.Ribbon.RibbonTab
    Friend WithEvents grpTrack As Microsoft.Office.Tools.Ribbon.RibbonGroup
    Friend WithEvents btntgTrack As Microsoft.Office.Tools.Ribbon.RibbonToggleButton
    Friend WithEvents btnTrackLink As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents btnTrackFile As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents btnTrackYouTube As Microsoft.Office.Tools.Ribbon.RibbonButton
    Friend WithEvents btntgTrackCRM As Microsoft.Office.Tools.Ribbon.RibbonToggleButton
    Friend WithEvents btnInsertTemplate As Microsoft.Office.Tools.Ribbon.RibbonButton

End Class
