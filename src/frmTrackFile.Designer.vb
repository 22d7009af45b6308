<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTrackFile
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
        Me.pnlAssetOption = New System.Windows.Forms.Panel()
        Me.cmbPDFLocation = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.pnlProgressStatus = New System.Windows.Forms.Panel()
        Me.lblProgressStatus = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.openFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.pnlHeader = New System.Windows.Forms.Panel()
        Me.lblVersionNo = New System.Windows.Forms.Label()
        Me.pnlDocInfo = New System.Windows.Forms.Panel()
        Me.txtDocumentName = New System.Windows.Forms.TextBox()
        Me.lblDocName = New System.Windows.Forms.Label()
        Me.chkAllowDownload = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.pnlAssetLibrary = New System.Windows.Forms.Panel()
        Me.lblAsset = New System.Windows.Forms.Label()
        Me.cmbAsset = New System.Windows.Forms.ComboBox()
        Me.pnlMailID = New System.Windows.Forms.Panel()
        Me.txtEmailID = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.pnlTextDisplay = New System.Windows.Forms.Panel()
        Me.txtTexttoDisplay = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pnlAssetMyPC = New System.Windows.Forms.Panel()
        Me.txtFilePath = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnBrowse = New System.Windows.Forms.Button()
        Me.pnlParent.SuspendLayout()
        Me.pnlAssetOption.SuspendLayout()
        Me.pnlProgressStatus.SuspendLayout()
        Me.pnlHeader.SuspendLayout()
        Me.pnlDocInfo.SuspendLayout()
        Me.pnlAssetLibrary.SuspendLayout()
        Me.pnlMailID.SuspendLayout()
        Me.pnlTextDisplay.SuspendLayout()
        Me.pnlAssetMyPC.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlParent
        '
        Me.pnlParent.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlParent.Controls.Add(Me.pnlAssetOption)
        Me.pnlParent.Controls.Add(Me.pnlProgressStatus)
        Me.pnlParent.Location = New System.Drawing.Point(0, 106)
        Me.pnlParent.Name = "pnlParent"
        Me.pnlParent.Size = New System.Drawing.Size(484, 325)
        Me.pnlParent.TabIndex = 2
        '
        'pnlAssetOption
        '
        Me.pnlAssetOption.Controls.Add(Me.cmbPDFLocation)
        Me.pnlAssetOption.Controls.Add(Me.Label6)
        Me.pnlAssetOption.Location = New System.Drawing.Point(0, 0)
        Me.pnlAssetOption.Name = "pnlAssetOption"
        Me.pnlAssetOption.Size = New System.Drawing.Size(480, 50)
        Me.pnlAssetOption.TabIndex = 3
        '
        'cmbPDFLocation
        '
        Me.cmbPDFLocation.FormattingEnabled = True
        Me.cmbPDFLocation.Location = New System.Drawing.Point(150, 20)
        Me.cmbPDFLocation.Name = "cmbPDFLocation"
        Me.cmbPDFLocation.Size = New System.Drawing.Size(120, 21)
        Me.cmbPDFLocation.TabIndex = 5
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(28, 20)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(120, 20)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "PDF Location : "
        '
        'pnlProgressStatus
        '
        Me.pnlProgressStatus.Controls.Add(Me.lblProgressStatus)
        Me.pnlProgressStatus.Controls.Add(Me.btnCancel)
        Me.pnlProgressStatus.Controls.Add(Me.btnSave)
        Me.pnlProgressStatus.Location = New System.Drawing.Point(0, 251)
        Me.pnlProgressStatus.Name = "pnlProgressStatus"
        Me.pnlProgressStatus.Size = New System.Drawing.Size(480, 70)
        Me.pnlProgressStatus.TabIndex = 24
        '
        'lblProgressStatus
        '
        Me.lblProgressStatus.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.lblProgressStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProgressStatus.Location = New System.Drawing.Point(150, 2)
        Me.lblProgressStatus.Name = "lblProgressStatus"
        Me.lblProgressStatus.Size = New System.Drawing.Size(240, 20)
        Me.lblProgressStatus.TabIndex = 27
        Me.lblProgressStatus.Text = "In Progress..."
        Me.lblProgressStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblProgressStatus.Visible = False
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(275, 27)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 26
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(195, 27)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 25
        Me.btnSave.Text = "Insert Link"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'openFileDialog
        '
        Me.openFileDialog.Filter = "PDF files (*.pdf)|*.pdf|All files (*.*)|*.*"
        Me.openFileDialog.Title = "Open"
        '
        'pnlHeader
        '
        Me.pnlHeader.BackgroundImage = My.Resources.Resources.beltavo_logo
        Me.pnlHeader.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.pnlHeader.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlHeader.Controls.Add(Me.lblVersionNo)
        Me.pnlHeader.Location = New System.Drawing.Point(0, 0)
        Me.pnlHeader.Name = "pnlHeader"
        Me.pnlHeader.Size = New System.Drawing.Size(484, 100)
        Me.pnlHeader.TabIndex = 0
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
        'pnlDocInfo
        '
        Me.pnlDocInfo.Controls.Add(Me.txtDocumentName)
        Me.pnlDocInfo.Controls.Add(Me.lblDocName)
        Me.pnlDocInfo.Controls.Add(Me.chkAllowDownload)
        Me.pnlDocInfo.Controls.Add(Me.Label4)
        Me.pnlDocInfo.Location = New System.Drawing.Point(0, 666)
        Me.pnlDocInfo.Name = "pnlDocInfo"
        Me.pnlDocInfo.Size = New System.Drawing.Size(480, 63)
        Me.pnlDocInfo.TabIndex = 19
        '
        'txtDocumentName
        '
        Me.txtDocumentName.Location = New System.Drawing.Point(150, 10)
        Me.txtDocumentName.Name = "txtDocumentName"
        Me.txtDocumentName.Size = New System.Drawing.Size(240, 20)
        Me.txtDocumentName.TabIndex = 21
        '
        'lblDocName
        '
        Me.lblDocName.Location = New System.Drawing.Point(28, 10)
        Me.lblDocName.Name = "lblDocName"
        Me.lblDocName.Size = New System.Drawing.Size(120, 20)
        Me.lblDocName.TabIndex = 20
        Me.lblDocName.Text = "Document Name : "
        '
        'chkAllowDownload
        '
        Me.chkAllowDownload.Location = New System.Drawing.Point(150, 40)
        Me.chkAllowDownload.Name = "chkAllowDownload"
        Me.chkAllowDownload.Size = New System.Drawing.Size(20, 20)
        Me.chkAllowDownload.TabIndex = 23
        Me.chkAllowDownload.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(28, 40)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(120, 20)
        Me.Label4.TabIndex = 22
        Me.Label4.Text = "Allow PDF Download : "
        '
        'pnlAssetLibrary
        '
        Me.pnlAssetLibrary.Controls.Add(Me.lblAsset)
        Me.pnlAssetLibrary.Controls.Add(Me.cmbAsset)
        Me.pnlAssetLibrary.Location = New System.Drawing.Point(0, 508)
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
        Me.lblAsset.Text = "PDF Assets : "
        '
        'cmbAsset
        '
        Me.cmbAsset.FormattingEnabled = True
        Me.cmbAsset.Location = New System.Drawing.Point(150, 10)
        Me.cmbAsset.Name = "cmbAsset"
        Me.cmbAsset.Size = New System.Drawing.Size(240, 21)
        Me.cmbAsset.TabIndex = 8
        '
        'pnlMailID
        '
        Me.pnlMailID.Controls.Add(Me.txtEmailID)
        Me.pnlMailID.Controls.Add(Me.Label2)
        Me.pnlMailID.Location = New System.Drawing.Point(0, 562)
        Me.pnlMailID.Name = "pnlMailID"
        Me.pnlMailID.Size = New System.Drawing.Size(480, 40)
        Me.pnlMailID.TabIndex = 9
        '
        'txtEmailID
        '
        Me.txtEmailID.Location = New System.Drawing.Point(150, 10)
        Me.txtEmailID.MaxLength = 200
        Me.txtEmailID.Name = "txtEmailID"
        Me.txtEmailID.Size = New System.Drawing.Size(240, 20)
        Me.txtEmailID.TabIndex = 11
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(28, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 20)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Email Address : "
        '
        'pnlTextDisplay
        '
        Me.pnlTextDisplay.Controls.Add(Me.txtTexttoDisplay)
        Me.pnlTextDisplay.Controls.Add(Me.Label1)
        Me.pnlTextDisplay.Location = New System.Drawing.Point(0, 610)
        Me.pnlTextDisplay.Name = "pnlTextDisplay"
        Me.pnlTextDisplay.Size = New System.Drawing.Size(480, 40)
        Me.pnlTextDisplay.TabIndex = 16
        '
        'txtTexttoDisplay
        '
        Me.txtTexttoDisplay.Location = New System.Drawing.Point(150, 10)
        Me.txtTexttoDisplay.MaxLength = 100
        Me.txtTexttoDisplay.Name = "txtTexttoDisplay"
        Me.txtTexttoDisplay.Size = New System.Drawing.Size(240, 20)
        Me.txtTexttoDisplay.TabIndex = 18
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(28, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 20)
        Me.Label1.TabIndex = 17
        Me.Label1.Text = "Text to Display : "
        '
        'pnlAssetMyPC
        '
        Me.pnlAssetMyPC.Controls.Add(Me.txtFilePath)
        Me.pnlAssetMyPC.Controls.Add(Me.Label3)
        Me.pnlAssetMyPC.Controls.Add(Me.btnBrowse)
        Me.pnlAssetMyPC.Location = New System.Drawing.Point(0, 440)
        Me.pnlAssetMyPC.Name = "pnlAssetMyPC"
        Me.pnlAssetMyPC.Size = New System.Drawing.Size(480, 60)
        Me.pnlAssetMyPC.TabIndex = 12
        '
        'txtFilePath
        '
        Me.txtFilePath.BackColor = System.Drawing.SystemColors.Window
        Me.txtFilePath.Location = New System.Drawing.Point(150, 10)
        Me.txtFilePath.Multiline = True
        Me.txtFilePath.Name = "txtFilePath"
        Me.txtFilePath.ReadOnly = True
        Me.txtFilePath.Size = New System.Drawing.Size(240, 40)
        Me.txtFilePath.TabIndex = 14
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(28, 10)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(120, 20)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "PDF File : "
        '
        'btnBrowse
        '
        Me.btnBrowse.Location = New System.Drawing.Point(400, 10)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(75, 23)
        Me.btnBrowse.TabIndex = 15
        Me.btnBrowse.Text = "Browse"
        Me.btnBrowse.UseVisualStyleBackColor = True
        '
        'frmTrackFile
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.HighlightText
        Me.ClientSize = New System.Drawing.Size(484, 432)
        Me.Controls.Add(Me.pnlAssetMyPC)
        Me.Controls.Add(Me.pnlTextDisplay)
        Me.Controls.Add(Me.pnlMailID)
        Me.Controls.Add(Me.pnlAssetLibrary)
        Me.Controls.Add(Me.pnlDocInfo)
        Me.Controls.Add(Me.pnlParent)
        Me.Controls.Add(Me.pnlHeader)
        Me.MaximizeBox = False
        Me.Name = "frmTrackFile"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Track PDF"
        Me.pnlParent.ResumeLayout(False)
        Me.pnlAssetOption.ResumeLayout(False)
        Me.pnlProgressStatus.ResumeLayout(False)
        Me.pnlHeader.ResumeLayout(False)
        Me.pnlDocInfo.ResumeLayout(False)
        Me.pnlDocInfo.PerformLayout()
        Me.pnlAssetLibrary.ResumeLayout(False)
        Me.pnlMailID.ResumeLayout(False)
        Me.pnlMailID.PerformLayout()
        Me.pnlTextDisplay.ResumeLayout(False)
        Me.pnlTextDisplay.PerformLayout()
        Me.pnlAssetMyPC.ResumeLayout(False)
        Me.pnlAssetMyPC.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlHeader As System.Windows.Forms.Panel
    Friend WithEvents pnlParent As System.Windows.Forms.Panel
    Friend WithEvents openFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents lblVersionNo As System.Windows.Forms.Label
    Friend WithEvents pnlProgressStatus As System.Windows.Forms.Panel
    Friend WithEvents lblProgressStatus As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents pnlAssetOption As System.Windows.Forms.Panel
    Friend WithEvents cmbPDFLocation As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents pnlDocInfo As System.Windows.Forms.Panel
    Friend WithEvents txtDocumentName As System.Windows.Forms.TextBox
    Friend WithEvents lblDocName As System.Windows.Forms.Label
    Friend WithEvents chkAllowDownload As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents pnlAssetLibrary As System.Windows.Forms.Panel
    Friend WithEvents lblAsset As System.Windows.Forms.Label
    Friend WithEvents cmbAsset As System.Windows.Forms.ComboBox
    Friend WithEvents pnlMailID As System.Windows.Forms.Panel
    Friend WithEvents txtEmailID As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents pnlTextDisplay As System.Windows.Forms.Panel
    Friend WithEvents txtTexttoDisplay As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pnlAssetMyPC As System.Windows.Forms.Panel
    Friend WithEvents txtFilePath As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
End Class
