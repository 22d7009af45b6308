<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSettings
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
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.cmbWarnforRecipients = New System.Windows.Forms.ComboBox()
        Me.lblWarningforRecipients = New System.Windows.Forms.Label()
        Me.cmbPDFDownload = New System.Windows.Forms.ComboBox()
        Me.cmbPushToCRM = New System.Windows.Forms.ComboBox()
        Me.lblPDFDownload = New System.Windows.Forms.Label()
        Me.lblPushtoCRM = New System.Windows.Forms.Label()
        Me.cmbTrackStatus = New System.Windows.Forms.ComboBox()
        Me.lblOpenTracking = New System.Windows.Forms.Label()
        Me.lblProgressStatus = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnSubmit = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblVersionNo = New System.Windows.Forms.Label()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.cmbWarnforRecipients)
        Me.Panel2.Controls.Add(Me.lblWarningforRecipients)
        Me.Panel2.Controls.Add(Me.cmbPDFDownload)
        Me.Panel2.Controls.Add(Me.cmbPushToCRM)
        Me.Panel2.Controls.Add(Me.lblPDFDownload)
        Me.Panel2.Controls.Add(Me.lblPushtoCRM)
        Me.Panel2.Controls.Add(Me.cmbTrackStatus)
        Me.Panel2.Controls.Add(Me.lblOpenTracking)
        Me.Panel2.Controls.Add(Me.lblProgressStatus)
        Me.Panel2.Controls.Add(Me.btnCancel)
        Me.Panel2.Controls.Add(Me.btnSubmit)
        Me.Panel2.Location = New System.Drawing.Point(0, 106)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(434, 255)
        Me.Panel2.TabIndex = 2
        '
        'cmbWarnforRecipients
        '
        Me.cmbWarnforRecipients.FormattingEnabled = True
        Me.cmbWarnforRecipients.Location = New System.Drawing.Point(150, 160)
        Me.cmbWarnforRecipients.Name = "cmbWarnforRecipients"
        Me.cmbWarnforRecipients.Size = New System.Drawing.Size(220, 21)
        Me.cmbWarnforRecipients.TabIndex = 10
        '
        'lblWarningforRecipients
        '
        Me.lblWarningforRecipients.Location = New System.Drawing.Point(20, 160)
        Me.lblWarningforRecipients.Name = "lblWarningforRecipients"
        Me.lblWarningforRecipients.Size = New System.Drawing.Size(120, 40)
        Me.lblWarningforRecipients.TabIndex = 9
        Me.lblWarningforRecipients.Text = "Warn me about multiple recipients : "
        '
        'cmbPDFDownload
        '
        Me.cmbPDFDownload.FormattingEnabled = True
        Me.cmbPDFDownload.Location = New System.Drawing.Point(150, 120)
        Me.cmbPDFDownload.Name = "cmbPDFDownload"
        Me.cmbPDFDownload.Size = New System.Drawing.Size(220, 21)
        Me.cmbPDFDownload.TabIndex = 8
        '
        'cmbPushToCRM
        '
        Me.cmbPushToCRM.FormattingEnabled = True
        Me.cmbPushToCRM.Location = New System.Drawing.Point(150, 80)
        Me.cmbPushToCRM.Name = "cmbPushToCRM"
        Me.cmbPushToCRM.Size = New System.Drawing.Size(220, 21)
        Me.cmbPushToCRM.TabIndex = 6
        '
        'lblPDFDownload
        '
        Me.lblPDFDownload.Location = New System.Drawing.Point(20, 120)
        Me.lblPDFDownload.Name = "lblPDFDownload"
        Me.lblPDFDownload.Size = New System.Drawing.Size(100, 20)
        Me.lblPDFDownload.TabIndex = 7
        Me.lblPDFDownload.Text = "PDF Download : "
        '
        'lblPushtoCRM
        '
        Me.lblPushtoCRM.Location = New System.Drawing.Point(20, 80)
        Me.lblPushtoCRM.Name = "lblPushtoCRM"
        Me.lblPushtoCRM.Size = New System.Drawing.Size(100, 20)
        Me.lblPushtoCRM.TabIndex = 5
        Me.lblPushtoCRM.Text = "Push to CRM : "
        '
        'cmbTrackStatus
        '
        Me.cmbTrackStatus.FormattingEnabled = True
        Me.cmbTrackStatus.Location = New System.Drawing.Point(150, 40)
        Me.cmbTrackStatus.Name = "cmbTrackStatus"
        Me.cmbTrackStatus.Size = New System.Drawing.Size(220, 21)
        Me.cmbTrackStatus.TabIndex = 4
        '
        'lblOpenTracking
        '
        Me.lblOpenTracking.Location = New System.Drawing.Point(20, 40)
        Me.lblOpenTracking.Name = "lblOpenTracking"
        Me.lblOpenTracking.Size = New System.Drawing.Size(100, 20)
        Me.lblOpenTracking.TabIndex = 3
        Me.lblOpenTracking.Text = "Open Tracking : "
        '
        'lblProgressStatus
        '
        Me.lblProgressStatus.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblProgressStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProgressStatus.Location = New System.Drawing.Point(150, 186)
        Me.lblProgressStatus.Name = "lblProgressStatus"
        Me.lblProgressStatus.Size = New System.Drawing.Size(220, 20)
        Me.lblProgressStatus.TabIndex = 13
        Me.lblProgressStatus.Text = "In Progress..."
        Me.lblProgressStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblProgressStatus.Visible = False
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(260, 212)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 12
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnSubmit
        '
        Me.btnSubmit.Location = New System.Drawing.Point(180, 212)
        Me.btnSubmit.Name = "btnSubmit"
        Me.btnSubmit.Size = New System.Drawing.Size(75, 23)
        Me.btnSubmit.TabIndex = 11
        Me.btnSubmit.Text = "Save"
        Me.btnSubmit.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackgroundImage = My.Resources.Resources.beltavo_logo
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.lblVersionNo)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(434, 100)
        Me.Panel1.TabIndex = 0
        '
        'lblVersionNo
        '
        Me.lblVersionNo.Location = New System.Drawing.Point(0, 76)
        Me.lblVersionNo.Name = "lblVersionNo"
        Me.lblVersionNo.Size = New System.Drawing.Size(430, 20)
        Me.lblVersionNo.TabIndex = 1
        Me.lblVersionNo.Text = "Version 1.0"
        Me.lblVersionNo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(434, 362)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.MaximizeBox = False
        Me.Name = "frmSettings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Settings"
        Me.Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnSubmit As System.Windows.Forms.Button
    Friend WithEvents lblProgressStatus As System.Windows.Forms.Label
    Friend WithEvents lblVersionNo As System.Windows.Forms.Label
    Friend WithEvents lblOpenTracking As System.Windows.Forms.Label
    Friend WithEvents cmbTrackStatus As System.Windows.Forms.ComboBox
    Friend WithEvents cmbPDFDownload As System.Windows.Forms.ComboBox
    Friend WithEvents cmbPushToCRM As System.Windows.Forms.ComboBox
    Friend WithEvents lblPDFDownload As System.Windows.Forms.Label
    Friend WithEvents lblPushtoCRM As System.Windows.Forms.Label
    Friend WithEvents lblWarningforRecipients As System.Windows.Forms.Label
    Friend WithEvents cmbWarnforRecipients As System.Windows.Forms.ComboBox
End Class
