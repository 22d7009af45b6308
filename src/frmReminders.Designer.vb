<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReminders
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
        Me.cmbTimeZone = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.dtPicker = New System.Windows.Forms.DateTimePicker()
        Me.rdbtn4 = New System.Windows.Forms.RadioButton()
        Me.lbldt3 = New System.Windows.Forms.Label()
        Me.lbldt2 = New System.Windows.Forms.Label()
        Me.lbldt1 = New System.Windows.Forms.Label()
        Me.rdbtn3 = New System.Windows.Forms.RadioButton()
        Me.rdbtn2 = New System.Windows.Forms.RadioButton()
        Me.rdbtn1 = New System.Windows.Forms.RadioButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtNote = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblProgressStatus = New System.Windows.Forms.Label()
        Me.btnSend = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.txtEmailID = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblVersionNo = New System.Windows.Forms.Label()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel2.Controls.Add(Me.cmbTimeZone)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.dtPicker)
        Me.Panel2.Controls.Add(Me.rdbtn4)
        Me.Panel2.Controls.Add(Me.lbldt3)
        Me.Panel2.Controls.Add(Me.lbldt2)
        Me.Panel2.Controls.Add(Me.lbldt1)
        Me.Panel2.Controls.Add(Me.rdbtn3)
        Me.Panel2.Controls.Add(Me.rdbtn2)
        Me.Panel2.Controls.Add(Me.rdbtn1)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.txtNote)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.lblProgressStatus)
        Me.Panel2.Controls.Add(Me.btnSend)
        Me.Panel2.Controls.Add(Me.btnCancel)
        Me.Panel2.Controls.Add(Me.txtEmailID)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Location = New System.Drawing.Point(0, 106)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(484, 365)
        Me.Panel2.TabIndex = 2
        '
        'cmbTimeZone
        '
        Me.cmbTimeZone.FormattingEnabled = True
        Me.cmbTimeZone.Location = New System.Drawing.Point(125, 260)
        Me.cmbTimeZone.Name = "cmbTimeZone"
        Me.cmbTimeZone.Size = New System.Drawing.Size(260, 21)
        Me.cmbTimeZone.TabIndex = 17
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(19, 260)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(100, 20)
        Me.Label7.TabIndex = 16
        Me.Label7.Text = "Time Zone : "
        '
        'dtPicker
        '
        Me.dtPicker.CustomFormat = "MM/dd/yyyy     hh:mm tt"
        Me.dtPicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtPicker.Location = New System.Drawing.Point(125, 229)
        Me.dtPicker.Name = "dtPicker"
        Me.dtPicker.Size = New System.Drawing.Size(190, 20)
        Me.dtPicker.TabIndex = 15
        '
        'rdbtn4
        '
        Me.rdbtn4.Location = New System.Drawing.Point(125, 205)
        Me.rdbtn4.Name = "rdbtn4"
        Me.rdbtn4.Size = New System.Drawing.Size(150, 18)
        Me.rdbtn4.TabIndex = 14
        Me.rdbtn4.TabStop = True
        Me.rdbtn4.Text = "Custom"
        Me.rdbtn4.UseVisualStyleBackColor = True
        '
        'lbldt3
        '
        Me.lbldt3.Location = New System.Drawing.Point(285, 181)
        Me.lbldt3.Name = "lbldt3"
        Me.lbldt3.Size = New System.Drawing.Size(100, 18)
        Me.lbldt3.TabIndex = 13
        Me.lbldt3.Text = "01:00 pm"
        '
        'lbldt2
        '
        Me.lbldt2.Location = New System.Drawing.Point(285, 158)
        Me.lbldt2.Name = "lbldt2"
        Me.lbldt2.Size = New System.Drawing.Size(100, 18)
        Me.lbldt2.TabIndex = 11
        Me.lbldt2.Text = "08:00 am"
        '
        'lbldt1
        '
        Me.lbldt1.Location = New System.Drawing.Point(285, 135)
        Me.lbldt1.Name = "lbldt1"
        Me.lbldt1.Size = New System.Drawing.Size(100, 18)
        Me.lbldt1.TabIndex = 9
        Me.lbldt1.Text = "08:00 am"
        '
        'rdbtn3
        '
        Me.rdbtn3.Location = New System.Drawing.Point(125, 181)
        Me.rdbtn3.Name = "rdbtn3"
        Me.rdbtn3.Size = New System.Drawing.Size(150, 18)
        Me.rdbtn3.TabIndex = 12
        Me.rdbtn3.TabStop = True
        Me.rdbtn3.Text = "Tomorrow afternoon"
        Me.rdbtn3.UseVisualStyleBackColor = True
        '
        'rdbtn2
        '
        Me.rdbtn2.Location = New System.Drawing.Point(125, 158)
        Me.rdbtn2.Name = "rdbtn2"
        Me.rdbtn2.Size = New System.Drawing.Size(150, 18)
        Me.rdbtn2.TabIndex = 10
        Me.rdbtn2.TabStop = True
        Me.rdbtn2.Text = "Next business day"
        Me.rdbtn2.UseVisualStyleBackColor = True
        '
        'rdbtn1
        '
        Me.rdbtn1.Location = New System.Drawing.Point(125, 135)
        Me.rdbtn1.Name = "rdbtn1"
        Me.rdbtn1.Size = New System.Drawing.Size(150, 18)
        Me.rdbtn1.TabIndex = 8
        Me.rdbtn1.TabStop = True
        Me.rdbtn1.Text = "Tomorrow morning"
        Me.rdbtn1.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(7, 135)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(120, 20)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Reminder Date/Time : "
        '
        'txtNote
        '
        Me.txtNote.Location = New System.Drawing.Point(125, 60)
        Me.txtNote.Multiline = True
        Me.txtNote.Name = "txtNote"
        Me.txtNote.Size = New System.Drawing.Size(334, 60)
        Me.txtNote.TabIndex = 6
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(19, 60)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 20)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Note to Myself : "
        '
        'lblProgressStatus
        '
        Me.lblProgressStatus.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblProgressStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProgressStatus.Location = New System.Drawing.Point(160, 288)
        Me.lblProgressStatus.Name = "lblProgressStatus"
        Me.lblProgressStatus.Size = New System.Drawing.Size(240, 20)
        Me.lblProgressStatus.TabIndex = 18
        Me.lblProgressStatus.Text = "In Progress..."
        Me.lblProgressStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblProgressStatus.Visible = False
        '
        'btnSend
        '
        Me.btnSend.Location = New System.Drawing.Point(202, 310)
        Me.btnSend.Name = "btnSend"
        Me.btnSend.Size = New System.Drawing.Size(75, 23)
        Me.btnSend.TabIndex = 19
        Me.btnSend.Text = "Send"
        Me.btnSend.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(283, 310)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 20
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'txtEmailID
        '
        Me.txtEmailID.Location = New System.Drawing.Point(125, 24)
        Me.txtEmailID.MaxLength = 200
        Me.txtEmailID.Name = "txtEmailID"
        Me.txtEmailID.Size = New System.Drawing.Size(334, 20)
        Me.txtEmailID.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(19, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 20)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Email Address : "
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
        'frmReminders
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(484, 472)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.MaximizeBox = False
        Me.Name = "frmReminders"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Add Reminder"
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtEmailID As System.Windows.Forms.TextBox
    Friend WithEvents btnSend As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblProgressStatus As System.Windows.Forms.Label
    Friend WithEvents lblVersionNo As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtNote As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents rdbtn3 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbtn2 As System.Windows.Forms.RadioButton
    Friend WithEvents rdbtn1 As System.Windows.Forms.RadioButton
    Friend WithEvents lbldt3 As System.Windows.Forms.Label
    Friend WithEvents lbldt2 As System.Windows.Forms.Label
    Friend WithEvents lbldt1 As System.Windows.Forms.Label
    Friend WithEvents rdbtn4 As System.Windows.Forms.RadioButton
    Friend WithEvents dtPicker As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmbTimeZone As System.Windows.Forms.ComboBox

End Class
