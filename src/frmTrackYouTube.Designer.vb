<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTrackYouTube
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Me.pnlParent = New System.Windows.Forms.Panel()
        Me.pnlProgressStatus = New System.Windows.Forms.Panel()
        Me.lblProgressStatus = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.pnlAssetOption = New System.Windows.Forms.Panel()
        Me.cmbYouTubeLocation = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblVersionNo = New System.Windows.Forms.Label()
        Me.pnlAssetLibrary = New System.Windows.Forms.Panel()
        Me.lblAsset = New System.Windows.Forms.Label()
        Me.cmbAsset = New System.Windows.Forms.ComboBox()
        Me.pnlMailInfo = New System.Windows.Forms.Panel()
        Me.txtTextToDisplay = New System.Windows.Forms.TextBox()
        Me.txtEmailID = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.pnlAssetLink = New System.Windows.Forms.Panel()
        Me.txtVideoName = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtURL = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.pnlParent.SuspendLayout()
        Me.pnlProgressStatus.SuspendLayout()
        Me.pnlAssetOption.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.pnlAssetLibrary.SuspendLayout()
        Me.pnlMailInfo.SuspendLayout()
        Me.pnlAssetLink.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlParent
        '
        Me.pnlParent.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlParent.Controls.Add(Me.pnlProgressStatus)
        Me.pnlParent.Controls.Add(Me.pnlAssetOption)
        Me.pnlParent.Location = New System.Drawing.Point(0, 106)
        Me.pnlParent.Name = "pnlParent"
        Me.pnlParent.Size = New System.Drawing.Size(484, 306)
        Me.pnlParent.TabIndex = 2
        '
        'pnlProgressStatus
        '
        Me.pnlProgressStatus.Controls.Add(Me.lblProgressStatus)
        Me.pnlProgressStatus.Controls.Add(Me.btnCancel)
        Me.pnlProgressStatus.Controls.Add(Me.btnSave)
        Me.pnlProgressStatus.Location = New System.Drawing.Point(0, 240)
        Me.pnlProgressStatus.Name = "pnlProgressStatus"
        Me.pnlProgressStatus.Size = New System.Drawing.Size(480, 60)
        Me.pnlProgressStatus.TabIndex = 19
        '
        'lblProgressStatus
        '
        Me.lblProgressStatus.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblProgressStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProgressStatus.Location = New System.Drawing.Point(150, 5)
        Me.lblProgressStatus.Name = "lblProgressStatus"
        Me.lblProgressStatus.Size = New System.Drawing.Size(240, 20)
        Me.lblProgressStatus.TabIndex = 20
        Me.lblProgressStatus.Text = "In Progress..."
        Me.lblProgressStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblProgressStatus.Visible = False
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(275, 27)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 22
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(195, 27)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 21
        Me.btnSave.Text = "Insert Link"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'pnlAssetOption
        '
        Me.pnlAssetOption.Controls.Add(Me.cmbYouTubeLocation)
        Me.pnlAssetOption.Controls.Add(Me.Label6)
        Me.pnlAssetOption.Location = New System.Drawing.Point(0, 0)
        Me.pnlAssetOption.Name = "pnlAssetOption"
        Me.pnlAssetOption.Size = New System.Drawing.Size(480, 50)
        Me.pnlAssetOption.TabIndex = 3
        Me.pnlAssetOption.Visible = False
        '
        'cmbYouTubeLocation
        '
        Me.cmbYouTubeLocation.FormattingEnabled = True
        Me.cmbYouTubeLocation.Location = New System.Drawing.Point(150, 20)
        Me.cmbYouTubeLocation.Name = "cmbYouTubeLocation"
        Me.cmbYouTubeLocation.Size = New System.Drawing.Size(120, 21)
        Me.cmbYouTubeLocation.TabIndex = 5
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(28, 20)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(120, 20)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "YouTube Location : "
        '
        'Panel1
        '
        Me.Panel1.BackgroundImage = My.Resources.Resources.beltavo_logo
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.lblVersionNo)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(484, 100)
        Me.Panel1.TabIndex = 0
        '
        'lblVersionNo
        '
        Me.lblVersionNo.Location = New System.Drawing.Point(0, 76)
        Me.lblVersionNo.Name = "lblVersionNo"
        Me.lblVersionNo.Size = New System.Drawing.Size(480, 20)
        Me.lblVersionNo.TabIndex = 1
        Me.lblVersionNo.Text = "Version 1.0"
        Me.lblVersionNo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlAssetLibrary
        '
        Me.pnlAssetLibrary.Controls.Add(Me.lblAsset)
        Me.pnlAssetLibrary.Controls.Add(Me.cmbAsset)
        Me.pnlAssetLibrary.Location = New System.Drawing.Point(0, 450)
        Me.pnlAssetLibrary.Name = "pnlAssetLibrary"
        Me.pnlAssetLibrary.Size = New System.Drawing.Size(480, 40)
        Me.pnlAssetLibrary.TabIndex = 6
        '
        'lblAsset
        '
        Me.lblAsset.Location = New System.Drawing.Point(28, 10)
        Me.lblAsset.Name = "lblAsset"
        Me.lblAsset.Size = New System.Drawing.Size(120, 20)
        Me.lblAsset.TabIndex = 7
        Me.lblAsset.Text = "YouTube Videos : "
        '
        'cmbAsset
        '
        Me.cmbAsset.FormattingEnabled = True
        Me.cmbAsset.Location = New System.Drawing.Point(150, 10)
        Me.cmbAsset.Name = "cmbAsset"
        Me.cmbAsset.Size = New System.Drawing.Size(240, 21)
        Me.cmbAsset.TabIndex = 8
        '
        'pnlMailInfo
        '
        Me.pnlMailInfo.Controls.Add(Me.txtTextToDisplay)
        Me.pnlMailInfo.Controls.Add(Me.txtEmailID)
        Me.pnlMailInfo.Controls.Add(Me.Label5)
        Me.pnlMailInfo.Controls.Add(Me.Label7)
        Me.pnlMailInfo.Location = New System.Drawing.Point(0, 650)
        Me.pnlMailInfo.Name = "pnlMailInfo"
        Me.pnlMailInfo.Size = New System.Drawing.Size(480, 80)
        Me.pnlMailInfo.TabIndex = 9
        '
        'txtTextToDisplay
        '
        Me.txtTextToDisplay.Location = New System.Drawing.Point(150, 10)
        Me.txtTextToDisplay.MaxLength = 200
        Me.txtTextToDisplay.Name = "txtTextToDisplay"
        Me.txtTextToDisplay.Size = New System.Drawing.Size(240, 20)
        Me.txtTextToDisplay.TabIndex = 11
        '
        'txtEmailID
        '
        Me.txtEmailID.Location = New System.Drawing.Point(150, 50)
        Me.txtEmailID.MaxLength = 100
        Me.txtEmailID.Name = "txtEmailID"
        Me.txtEmailID.Size = New System.Drawing.Size(240, 20)
        Me.txtEmailID.TabIndex = 13
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(28, 50)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(120, 20)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Email Address : "
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(28, 10)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(120, 20)
        Me.Label7.TabIndex = 10
        Me.Label7.Text = "Text to Display : "
        '
        'pnlAssetLink
        '
        Me.pnlAssetLink.Controls.Add(Me.txtVideoName)
        Me.pnlAssetLink.Controls.Add(Me.Label4)
        Me.pnlAssetLink.Controls.Add(Me.txtURL)
        Me.pnlAssetLink.Controls.Add(Me.Label3)
        Me.pnlAssetLink.Location = New System.Drawing.Point(0, 500)
        Me.pnlAssetLink.Name = "pnlAssetLink"
        Me.pnlAssetLink.Size = New System.Drawing.Size(480, 100)
        Me.pnlAssetLink.TabIndex = 14
        Me.pnlAssetLink.Visible = False
        '
        'txtVideoName
        '
        Me.txtVideoName.Location = New System.Drawing.Point(150, 10)
        Me.txtVideoName.Name = "txtVideoName"
        Me.txtVideoName.Size = New System.Drawing.Size(240, 20)
        Me.txtVideoName.TabIndex = 16
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(28, 10)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(120, 20)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "Video Name : "
        '
        'txtURL
        '
        Me.txtURL.Location = New System.Drawing.Point(150, 50)
        Me.txtURL.Multiline = True
        Me.txtURL.Name = "txtURL"
        Me.txtURL.Size = New System.Drawing.Size(240, 40)
        Me.txtURL.TabIndex = 18
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(28, 50)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(120, 20)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "YouTube URL : "
        '
        'frmTrackYouTube
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(569, 742)
        Me.Controls.Add(Me.pnlAssetLink)
        Me.Controls.Add(Me.pnlMailInfo)
        Me.Controls.Add(Me.pnlAssetLibrary)
        Me.Controls.Add(Me.pnlParent)
        Me.Controls.Add(Me.Panel1)
        Me.MaximizeBox = False
        Me.Name = "frmTrackYouTube"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Track YouTube"
        Me.pnlParent.ResumeLayout(False)
        Me.pnlProgressStatus.ResumeLayout(False)
        Me.pnlAssetOption.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.pnlAssetLibrary.ResumeLayout(False)
        Me.pnlMailInfo.ResumeLayout(False)
        Me.pnlMailInfo.PerformLayout()
        Me.pnlAssetLink.ResumeLayout(False)
        Me.pnlAssetLink.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents pnlParent As System.Windows.Forms.Panel
    Friend WithEvents lblVersionNo As System.Windows.Forms.Label
    Friend WithEvents pnlAssetOption As System.Windows.Forms.Panel
    Friend WithEvents cmbYouTubeLocation As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents pnlAssetLibrary As System.Windows.Forms.Panel
    Friend WithEvents lblAsset As System.Windows.Forms.Label
    Friend WithEvents cmbAsset As System.Windows.Forms.ComboBox
    Friend WithEvents pnlMailInfo As System.Windows.Forms.Panel
    Friend WithEvents txtTextToDisplay As System.Windows.Forms.TextBox
    Friend WithEvents txtEmailID As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents pnlAssetLink As System.Windows.Forms.Panel
    Friend WithEvents txtVideoName As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtURL As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents pnlProgressStatus As System.Windows.Forms.Panel
    Friend WithEvents lblProgressStatus As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
End Class
