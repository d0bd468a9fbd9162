<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFileUpload
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFileUpload))
        Me.btnUpload = New System.Windows.Forms.Button
        Me.btnBrowse = New System.Windows.Forms.Button
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.btnCancel = New System.Windows.Forms.Button
        Me.panelSelectFile = New System.Windows.Forms.Panel
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.lblTotalSize = New System.Windows.Forms.Label
        Me.lblFiles = New System.Windows.Forms.Label
        Me.btnClear = New System.Windows.Forms.Button
        Me.lstFiles = New System.Windows.Forms.ListBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.btnClose = New System.Windows.Forms.Button
        Me.HowToUseLabel = New System.Windows.Forms.LinkLabel
        Me.LoginAgainLabel = New System.Windows.Forms.LinkLabel
        Me.panelProgress = New System.Windows.Forms.Panel
        Me.speedBurst = New System.Windows.Forms.PictureBox
        Me.lblPercentage = New System.Windows.Forms.Label
        Me.lblUploadSpeed = New System.Windows.Forms.Label
        Me.lblUploaded = New System.Windows.Forms.Label
        Me.lblTimeLeft = New System.Windows.Forms.Label
        Me.lblElapsed = New System.Windows.Forms.Label
        Me.lblProgress = New System.Windows.Forms.Label
        Me.lblUploading = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.UsernameLabel = New System.Windows.Forms.Label
        Me.lblCancelling = New System.Windows.Forms.Label
        Me.LogoPictureBox = New System.Windows.Forms.PictureBox
        Me.txtPassword = New System.Windows.Forms.TextBox
        Me.PasswordLabel = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.PanelPassword = New System.Windows.Forms.Panel
        Me.panelSelectFile.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelProgress.SuspendLayout()
        CType(Me.speedBurst, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelPassword.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnUpload
        '
        Me.btnUpload.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUpload.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnUpload.Location = New System.Drawing.Point(355, 52)
        Me.btnUpload.Name = "btnUpload"
        Me.btnUpload.Size = New System.Drawing.Size(102, 23)
        Me.btnUpload.TabIndex = 2
        Me.btnUpload.Text = "UPLOAD NOW"
        Me.btnUpload.UseVisualStyleBackColor = True
        Me.btnUpload.Visible = False
        '
        'btnBrowse
        '
        Me.btnBrowse.Location = New System.Drawing.Point(355, 23)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(102, 23)
        Me.btnBrowse.TabIndex = 1
        Me.btnBrowse.Text = "Add Files..."
        Me.btnBrowse.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        Me.OpenFileDialog1.Multiselect = True
        '
        'ProgressBar1
        '
        Me.ProgressBar1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ProgressBar1.Location = New System.Drawing.Point(6, 101)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(404, 23)
        Me.ProgressBar1.Step = 1
        Me.ProgressBar1.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.ProgressBar1.TabIndex = 9
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(157, 157)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(116, 23)
        Me.btnCancel.TabIndex = 10
        Me.btnCancel.Text = "Cancel Upload"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'panelSelectFile
        '
        Me.panelSelectFile.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.panelSelectFile.Controls.Add(Me.PictureBox1)
        Me.panelSelectFile.Controls.Add(Me.lblTotalSize)
        Me.panelSelectFile.Controls.Add(Me.lblFiles)
        Me.panelSelectFile.Controls.Add(Me.btnClear)
        Me.panelSelectFile.Controls.Add(Me.lstFiles)
        Me.panelSelectFile.Controls.Add(Me.Label6)
        Me.panelSelectFile.Controls.Add(Me.btnClose)
        Me.panelSelectFile.Controls.Add(Me.btnUpload)
        Me.panelSelectFile.Controls.Add(Me.btnBrowse)
        Me.panelSelectFile.Location = New System.Drawing.Point(119, 12)
        Me.panelSelectFile.Name = "panelSelectFile"
        Me.panelSelectFile.Size = New System.Drawing.Size(461, 218)
        Me.panelSelectFile.TabIndex = 11
        '
        'PictureBox1
        '
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox1.Image = Global.BribeLio.My.Resources.Resources.ssltransfers
        Me.PictureBox1.Location = New System.Drawing.Point(355, 194)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(106, 24)
        Me.PictureBox1.TabIndex = 19
        Me.PictureBox1.TabStop = False
        '
        'lblTotalSize
        '
        Me.lblTotalSize.Location = New System.Drawing.Point(154, 191)
        Me.lblTotalSize.Name = "lblTotalSize"
        Me.lblTotalSize.Size = New System.Drawing.Size(164, 23)
        Me.lblTotalSize.TabIndex = 18
        Me.lblTotalSize.Text = "Total Size to Upload: 0 bytes"
        Me.lblTotalSize.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFiles
        '
        Me.lblFiles.Location = New System.Drawing.Point(-2, 191)
        Me.lblFiles.Name = "lblFiles"
        Me.lblFiles.Size = New System.Drawing.Size(127, 23)
        Me.lblFiles.TabIndex = 17
        Me.lblFiles.Text = "Selected  Files: 0"
        Me.lblFiles.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnClear
        '
        Me.btnClear.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.btnClear.Location = New System.Drawing.Point(355, 96)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(102, 23)
        Me.btnClear.TabIndex = 3
        Me.btnClear.Text = "Clear List"
        Me.btnClear.UseVisualStyleBackColor = False
        '
        'lstFiles
        '
        Me.lstFiles.FormattingEnabled = True
        Me.lstFiles.Location = New System.Drawing.Point(1, 23)
        Me.lstFiles.Name = "lstFiles"
        Me.lstFiles.Size = New System.Drawing.Size(343, 160)
        Me.lstFiles.TabIndex = 15
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(0, -3)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(365, 23)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "Click ""Add Files"" to choose files you want to upload and Send as a link."
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(355, 146)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(102, 23)
        Me.btnClose.TabIndex = 4
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'HowToUseLabel
        '
        Me.HowToUseLabel.AutoSize = True
        Me.HowToUseLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.HowToUseLabel.LinkColor = System.Drawing.Color.Black
        Me.HowToUseLabel.Location = New System.Drawing.Point(17, 182)
        Me.HowToUseLabel.Name = "HowToUseLabel"
        Me.HowToUseLabel.Size = New System.Drawing.Size(63, 13)
        Me.HowToUseLabel.TabIndex = 23
        Me.HowToUseLabel.TabStop = True
        Me.HowToUseLabel.Text = "How to Use"
        '
        'LoginAgainLabel
        '
        Me.LoginAgainLabel.AutoSize = True
        Me.LoginAgainLabel.LinkColor = System.Drawing.Color.Black
        Me.LoginAgainLabel.Location = New System.Drawing.Point(17, 208)
        Me.LoginAgainLabel.Name = "LoginAgainLabel"
        Me.LoginAgainLabel.Size = New System.Drawing.Size(56, 13)
        Me.LoginAgainLabel.TabIndex = 19
        Me.LoginAgainLabel.TabStop = True
        Me.LoginAgainLabel.Text = "Login as..."
        '
        'panelProgress
        '
        Me.panelProgress.Controls.Add(Me.speedBurst)
        Me.panelProgress.Controls.Add(Me.lblPercentage)
        Me.panelProgress.Controls.Add(Me.lblUploadSpeed)
        Me.panelProgress.Controls.Add(Me.lblUploaded)
        Me.panelProgress.Controls.Add(Me.lblTimeLeft)
        Me.panelProgress.Controls.Add(Me.lblElapsed)
        Me.panelProgress.Controls.Add(Me.lblProgress)
        Me.panelProgress.Controls.Add(Me.lblUploading)
        Me.panelProgress.Controls.Add(Me.Label5)
        Me.panelProgress.Controls.Add(Me.Label4)
        Me.panelProgress.Controls.Add(Me.btnCancel)
        Me.panelProgress.Controls.Add(Me.Label3)
        Me.panelProgress.Controls.Add(Me.Label2)
        Me.panelProgress.Controls.Add(Me.Label1)
        Me.panelProgress.Controls.Add(Me.ProgressBar1)
        Me.panelProgress.Controls.Add(Me.UsernameLabel)
        Me.panelProgress.Location = New System.Drawing.Point(70, 279)
        Me.panelProgress.Name = "panelProgress"
        Me.panelProgress.Size = New System.Drawing.Size(461, 183)
        Me.panelProgress.TabIndex = 12
        Me.panelProgress.Visible = False
        '
        'speedBurst
        '
        Me.speedBurst.Cursor = System.Windows.Forms.Cursors.Hand
        Me.speedBurst.Image = Global.BribeLio.My.Resources.Resources.SpeedBurst
        Me.speedBurst.Location = New System.Drawing.Point(363, 135)
        Me.speedBurst.Name = "speedBurst"
        Me.speedBurst.Size = New System.Drawing.Size(92, 13)
        Me.speedBurst.TabIndex = 29
        Me.speedBurst.TabStop = False
        Me.speedBurst.Visible = False
        '
        'lblPercentage
        '
        Me.lblPercentage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPercentage.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblPercentage.Location = New System.Drawing.Point(416, 101)
        Me.lblPercentage.Name = "lblPercentage"
        Me.lblPercentage.Size = New System.Drawing.Size(39, 23)
        Me.lblPercentage.TabIndex = 18
        Me.lblPercentage.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblUploadSpeed
        '
        Me.lblUploadSpeed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUploadSpeed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblUploadSpeed.Location = New System.Drawing.Point(278, 127)
        Me.lblUploadSpeed.Name = "lblUploadSpeed"
        Me.lblUploadSpeed.Size = New System.Drawing.Size(98, 23)
        Me.lblUploadSpeed.TabIndex = 17
        Me.lblUploadSpeed.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblUploaded
        '
        Me.lblUploaded.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUploaded.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblUploaded.Location = New System.Drawing.Point(61, 127)
        Me.lblUploaded.Name = "lblUploaded"
        Me.lblUploaded.Size = New System.Drawing.Size(135, 23)
        Me.lblUploaded.TabIndex = 16
        Me.lblUploaded.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTimeLeft
        '
        Me.lblTimeLeft.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimeLeft.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblTimeLeft.Location = New System.Drawing.Point(67, 75)
        Me.lblTimeLeft.Name = "lblTimeLeft"
        Me.lblTimeLeft.Size = New System.Drawing.Size(309, 23)
        Me.lblTimeLeft.TabIndex = 15
        Me.lblTimeLeft.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblElapsed
        '
        Me.lblElapsed.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblElapsed.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblElapsed.Location = New System.Drawing.Point(67, 52)
        Me.lblElapsed.Name = "lblElapsed"
        Me.lblElapsed.Size = New System.Drawing.Size(309, 23)
        Me.lblElapsed.TabIndex = 14
        Me.lblElapsed.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblProgress
        '
        Me.lblProgress.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProgress.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblProgress.Location = New System.Drawing.Point(67, 29)
        Me.lblProgress.Name = "lblProgress"
        Me.lblProgress.Size = New System.Drawing.Size(309, 23)
        Me.lblProgress.TabIndex = 13
        Me.lblProgress.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblUploading
        '
        Me.lblUploading.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUploading.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lblUploading.Location = New System.Drawing.Point(67, 6)
        Me.lblUploading.Name = "lblUploading"
        Me.lblUploading.Size = New System.Drawing.Size(390, 23)
        Me.lblUploading.TabIndex = 12
        Me.lblUploading.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(202, 127)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 23)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Upload Speed:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(3, 127)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(58, 23)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Uploaded:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(3, 75)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(58, 23)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Time left:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(3, 52)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(58, 23)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Elapsed:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(3, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(58, 23)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Progress:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'UsernameLabel
        '
        Me.UsernameLabel.Location = New System.Drawing.Point(3, 6)
        Me.UsernameLabel.Name = "UsernameLabel"
        Me.UsernameLabel.Size = New System.Drawing.Size(58, 23)
        Me.UsernameLabel.TabIndex = 1
        Me.UsernameLabel.Text = "Uploading:"
        Me.UsernameLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCancelling
        '
        Me.lblCancelling.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCancelling.Location = New System.Drawing.Point(204, 94)
        Me.lblCancelling.Name = "lblCancelling"
        Me.lblCancelling.Size = New System.Drawing.Size(144, 23)
        Me.lblCancelling.TabIndex = 13
        Me.lblCancelling.Text = "Please wait ... cancelling ..."
        Me.lblCancelling.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCancelling.Visible = False
        '
        'LogoPictureBox
        '
        Me.LogoPictureBox.Image = Global.BribeLio.My.Resources.Resources.outlookaddinsmall
        Me.LogoPictureBox.Location = New System.Drawing.Point(12, 38)
        Me.LogoPictureBox.Name = "LogoPictureBox"
        Me.LogoPictureBox.Size = New System.Drawing.Size(98, 131)
        Me.LogoPictureBox.TabIndex = 14
        Me.LogoPictureBox.TabStop = False
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(199, 7)
        Me.txtPassword.MaxLength = 15
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Size = New System.Drawing.Size(97, 20)
        Me.txtPassword.TabIndex = 5
        '
        'PasswordLabel
        '
        Me.PasswordLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.PasswordLabel.Location = New System.Drawing.Point(2, 5)
        Me.PasswordLabel.Name = "PasswordLabel"
        Me.PasswordLabel.Size = New System.Drawing.Size(225, 23)
        Me.PasswordLabel.TabIndex = 24
        Me.PasswordLabel.Text = "Password for Guests to open the Link:"
        Me.PasswordLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(299, 5)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(66, 23)
        Me.Label8.TabIndex = 27
        Me.Label8.Text = "(optional)"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PanelPassword
        '
        Me.PanelPassword.Controls.Add(Me.txtPassword)
        Me.PanelPassword.Controls.Add(Me.Label8)
        Me.PanelPassword.Controls.Add(Me.PasswordLabel)
        Me.PanelPassword.Location = New System.Drawing.Point(118, 231)
        Me.PanelPassword.Name = "PanelPassword"
        Me.PanelPassword.Size = New System.Drawing.Size(362, 37)
        Me.PanelPassword.TabIndex = 28
        '
        'frmFileUpload
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(588, 274)
        Me.Controls.Add(Me.PanelPassword)
        Me.Controls.Add(Me.LoginAgainLabel)
        Me.Controls.Add(Me.HowToUseLabel)
        Me.Controls.Add(Me.LogoPictureBox)
        Me.Controls.Add(Me.panelSelectFile)
        Me.Controls.Add(Me.lblCancelling)
        Me.Controls.Add(Me.panelProgress)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmFileUpload"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Upload Files to Send"
        Me.panelSelectFile.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelProgress.ResumeLayout(False)
        CType(Me.speedBurst, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LogoPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelPassword.ResumeLayout(False)
        Me.PanelPassword.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents btnUpload As System.Windows.Forms.Button
    Private WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Private WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents panelSelectFile As System.Windows.Forms.Panel
    Friend WithEvents panelProgress As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents UsernameLabel As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblUploadSpeed As System.Windows.Forms.Label
    Friend WithEvents lblUploaded As System.Windows.Forms.Label
    Friend WithEvents lblTimeLeft As System.Windows.Forms.Label
    Friend WithEvents lblElapsed As System.Windows.Forms.Label
    Friend WithEvents lblProgress As System.Windows.Forms.Label
    Friend WithEvents lblUploading As System.Windows.Forms.Label
    Friend WithEvents lblPercentage As System.Windows.Forms.Label
    Friend WithEvents lblCancelling As System.Windows.Forms.Label
    Private WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lstFiles As System.Windows.Forms.ListBox
    Private WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents lblTotalSize As System.Windows.Forms.Label
    Friend WithEvents lblFiles As System.Windows.Forms.Label
    Friend WithEvents LoginAgainLabel As System.Windows.Forms.LinkLabel
    Friend WithEvents LogoPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents HowToUseLabel As System.Windows.Forms.LinkLabel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents PasswordLabel As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents PanelPassword As System.Windows.Forms.Panel
    Friend WithEvents speedBurst As System.Windows.Forms.PictureBox
End Class
