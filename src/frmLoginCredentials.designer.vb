<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLoginCredentials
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
        Me.pnlUserName = New System.Windows.Forms.Panel()
        Me.lblMsgforUserName = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnSubmit = New System.Windows.Forms.Button()
        Me.txtUserName = New System.Windows.Forms.TextBox()
        Me.pnlYesNoOption = New System.Windows.Forms.Panel()
        Me.lblMsgforAccount = New System.Windows.Forms.Label()
        Me.btnYes = New System.Windows.Forms.Button()
        Me.btnNo = New System.Windows.Forms.Button()
        Me.pnlPassword = New System.Windows.Forms.Panel()
        Me.lblProgressStatus = New System.Windows.Forms.Label()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.lblForgetPassword = New System.Windows.Forms.LinkLabel()
        Me.btnLogin = New System.Windows.Forms.Button()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.lblMsgforPassword = New System.Windows.Forms.Label()
        Me.pnlLogo = New System.Windows.Forms.Panel()
        Me.lblVersionNo = New System.Windows.Forms.Label()
        Me.pnlUserName.SuspendLayout()
        Me.pnlYesNoOption.SuspendLayout()
        Me.pnlPassword.SuspendLayout()
        Me.pnlLogo.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlUserName
        '
        Me.pnlUserName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlUserName.Controls.Add(Me.lblMsgforUserName)
        Me.pnlUserName.Controls.Add(Me.btnCancel)
        Me.pnlUserName.Controls.Add(Me.btnSubmit)
        Me.pnlUserName.Controls.Add(Me.txtUserName)
        Me.pnlUserName.Location = New System.Drawing.Point(0, 106)
        Me.pnlUserName.Name = "pnlUserName"
        Me.pnlUserName.Size = New System.Drawing.Size(384, 175)
        Me.pnlUserName.TabIndex = 2
        '
        'lblMsgforUserName
        '
        Me.lblMsgforUserName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMsgforUserName.Location = New System.Drawing.Point(110, 25)
        Me.lblMsgforUserName.Name = "lblMsgforUserName"
        Me.lblMsgforUserName.Size = New System.Drawing.Size(170, 40)
        Me.lblMsgforUserName.TabIndex = 2
        Me.lblMsgforUserName.Text = "Enter email to login, or create" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "a new account:"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(110, 120)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnSubmit
        '
        Me.btnSubmit.Location = New System.Drawing.Point(190, 120)
        Me.btnSubmit.Name = "btnSubmit"
        Me.btnSubmit.Size = New System.Drawing.Size(75, 23)
        Me.btnSubmit.TabIndex = 4
        Me.btnSubmit.Text = "Next"
        Me.btnSubmit.UseVisualStyleBackColor = True
        '
        'txtUserName
        '
        Me.txtUserName.Location = New System.Drawing.Point(65, 70)
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.Size = New System.Drawing.Size(250, 20)
        Me.txtUserName.TabIndex = 3
        '
        'pnlYesNoOption
        '
        Me.pnlYesNoOption.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlYesNoOption.Controls.Add(Me.lblMsgforAccount)
        Me.pnlYesNoOption.Controls.Add(Me.btnYes)
        Me.pnlYesNoOption.Controls.Add(Me.btnNo)
        Me.pnlYesNoOption.Location = New System.Drawing.Point(0, 300)
        Me.pnlYesNoOption.Name = "pnlYesNoOption"
        Me.pnlYesNoOption.Size = New System.Drawing.Size(384, 175)
        Me.pnlYesNoOption.TabIndex = 6
        Me.pnlYesNoOption.Visible = False
        '
        'lblMsgforAccount
        '
        Me.lblMsgforAccount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMsgforAccount.Location = New System.Drawing.Point(40, 40)
        Me.lblMsgforAccount.Name = "lblMsgforAccount"
        Me.lblMsgforAccount.Size = New System.Drawing.Size(290, 40)
        Me.lblMsgforAccount.TabIndex = 7
        Me.lblMsgforAccount.Text = "No account exists for """"" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Would you like to create a new account?"
        '
        'btnYes
        '
        Me.btnYes.Location = New System.Drawing.Point(200, 100)
        Me.btnYes.Name = "btnYes"
        Me.btnYes.Size = New System.Drawing.Size(75, 24)
        Me.btnYes.TabIndex = 8
        Me.btnYes.Text = "Yes"
        Me.btnYes.UseVisualStyleBackColor = True
        '
        'btnNo
        '
        Me.btnNo.Location = New System.Drawing.Point(120, 100)
        Me.btnNo.Name = "btnNo"
        Me.btnNo.Size = New System.Drawing.Size(75, 24)
        Me.btnNo.TabIndex = 9
        Me.btnNo.Text = "No"
        Me.btnNo.UseVisualStyleBackColor = True
        '
        'pnlPassword
        '
        Me.pnlPassword.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlPassword.Controls.Add(Me.lblProgressStatus)
        Me.pnlPassword.Controls.Add(Me.btnClose)
        Me.pnlPassword.Controls.Add(Me.lblForgetPassword)
        Me.pnlPassword.Controls.Add(Me.btnLogin)
        Me.pnlPassword.Controls.Add(Me.txtPassword)
        Me.pnlPassword.Controls.Add(Me.lblMsgforPassword)
        Me.pnlPassword.Location = New System.Drawing.Point(0, 500)
        Me.pnlPassword.Name = "pnlPassword"
        Me.pnlPassword.Size = New System.Drawing.Size(384, 175)
        Me.pnlPassword.TabIndex = 7
        Me.pnlPassword.Visible = False
        '
        'lblProgressStatus
        '
        Me.lblProgressStatus.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblProgressStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProgressStatus.Location = New System.Drawing.Point(86, 147)
        Me.lblProgressStatus.Name = "lblProgressStatus"
        Me.lblProgressStatus.Size = New System.Drawing.Size(200, 20)
        Me.lblProgressStatus.TabIndex = 15
        Me.lblProgressStatus.Text = "In Progress..."
        Me.lblProgressStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblProgressStatus.Visible = False
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(110, 118)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 14
        Me.btnClose.Text = "Cancel"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'lblForgetPassword
        '
        Me.lblForgetPassword.AutoSize = True
        Me.lblForgetPassword.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblForgetPassword.Location = New System.Drawing.Point(135, 97)
        Me.lblForgetPassword.Name = "lblForgetPassword"
        Me.lblForgetPassword.Size = New System.Drawing.Size(106, 15)
        Me.lblForgetPassword.TabIndex = 13
        Me.lblForgetPassword.TabStop = True
        Me.lblForgetPassword.Text = "Forgot Password?"
        '
        'btnLogin
        '
        Me.btnLogin.Location = New System.Drawing.Point(190, 118)
        Me.btnLogin.Name = "btnLogin"
        Me.btnLogin.Size = New System.Drawing.Size(75, 23)
        Me.btnLogin.TabIndex = 12
        Me.btnLogin.Text = "Login"
        Me.btnLogin.UseVisualStyleBackColor = True
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(65, 70)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Size = New System.Drawing.Size(250, 20)
        Me.txtPassword.TabIndex = 11
        Me.txtPassword.UseSystemPasswordChar = True
        '
        'lblMsgforPassword
        '
        Me.lblMsgforPassword.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMsgforPassword.Location = New System.Drawing.Point(140, 25)
        Me.lblMsgforPassword.Name = "lblMsgforPassword"
        Me.lblMsgforPassword.Size = New System.Drawing.Size(120, 40)
        Me.lblMsgforPassword.TabIndex = 10
        Me.lblMsgforPassword.Text = "Confirmed email." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Enter Password:"
        '
        'pnlLogo
        '
        Me.pnlLogo.BackgroundImage = My.Resources.Resources.beltavo_logo
        Me.pnlLogo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.pnlLogo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlLogo.Controls.Add(Me.lblVersionNo)
        Me.pnlLogo.Location = New System.Drawing.Point(0, 0)
        Me.pnlLogo.Name = "pnlLogo"
        Me.pnlLogo.Size = New System.Drawing.Size(384, 100)
        Me.pnlLogo.TabIndex = 0
        '
        'lblVersionNo
        '
        Me.lblVersionNo.Location = New System.Drawing.Point(0, 76)
        Me.lblVersionNo.Name = "lblVersionNo"
        Me.lblVersionNo.Size = New System.Drawing.Size(380, 20)
        Me.lblVersionNo.TabIndex = 1
        Me.lblVersionNo.Text = "Version 1.0"
        Me.lblVersionNo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmLoginCredentials
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(384, 282)
        Me.Controls.Add(Me.pnlPassword)
        Me.Controls.Add(Me.pnlYesNoOption)
        Me.Controls.Add(Me.pnlUserName)
        Me.Controls.Add(Me.pnlLogo)
        Me.MaximizeBox = False
        Me.Name = "frmLoginCredentials"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Login Credentials"
        Me.pnlUserName.ResumeLayout(False)
        Me.pnlUserName.PerformLayout()
        Me.pnlYesNoOption.ResumeLayout(False)
        Me.pnlPassword.ResumeLayout(False)
        Me.pnlPassword.PerformLayout()
        Me.pnlLogo.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlLogo As System.Windows.Forms.Panel
    Friend WithEvents pnlUserName As System.Windows.Forms.Panel
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnSubmit As System.Windows.Forms.Button
    Friend WithEvents txtUserName As System.Windows.Forms.TextBox
    Friend WithEvents lblVersionNo As System.Windows.Forms.Label
    Friend WithEvents lblMsgforUserName As System.Windows.Forms.Label
    Friend WithEvents pnlYesNoOption As System.Windows.Forms.Panel
    Friend WithEvents btnYes As System.Windows.Forms.Button
    Friend WithEvents btnNo As System.Windows.Forms.Button
    Friend WithEvents lblMsgforAccount As System.Windows.Forms.Label
    Friend WithEvents pnlPassword As System.Windows.Forms.Panel
    Friend WithEvents lblMsgforPassword As System.Windows.Forms.Label
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents btnLogin As System.Windows.Forms.Button
    Friend WithEvents lblForgetPassword As System.Windows.Forms.LinkLabel
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents lblProgressStatus As System.Windows.Forms.Label
End Class
