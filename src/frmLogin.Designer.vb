<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLogin
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents UsernameLabel As System.Windows.Forms.Label
    Friend WithEvents PasswordLabel As System.Windows.Forms.Label
    Friend WithEvents txtUserName As System.Windows.Forms.TextBox
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents OK As System.Windows.Forms.Button
    Friend WithEvents Cancel As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLogin))
        Me.UsernameLabel = New System.Windows.Forms.Label
        Me.PasswordLabel = New System.Windows.Forms.Label
        Me.txtUserName = New System.Windows.Forms.TextBox
        Me.txtPassword = New System.Windows.Forms.TextBox
        Me.OK = New System.Windows.Forms.Button
        Me.Cancel = New System.Windows.Forms.Button
        Me.chkRememberBoth = New System.Windows.Forms.CheckBox
        Me.chkRememberUserNameOnly = New System.Windows.Forms.CheckBox
        Me.VersionInfoLabel = New System.Windows.Forms.LinkLabel
        Me.HowToUseLabel = New System.Windows.Forms.LinkLabel
        Me.SuspendLayout()
        '
        'UsernameLabel
        '
        Me.UsernameLabel.BackColor = System.Drawing.Color.Transparent
        Me.UsernameLabel.Location = New System.Drawing.Point(208, 16)
        Me.UsernameLabel.Name = "UsernameLabel"
        Me.UsernameLabel.Size = New System.Drawing.Size(197, 23)
        Me.UsernameLabel.TabIndex = 0
        Me.UsernameLabel.Text = "&Username"
        Me.UsernameLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PasswordLabel
        '
        Me.PasswordLabel.BackColor = System.Drawing.Color.Transparent
        Me.PasswordLabel.Location = New System.Drawing.Point(208, 67)
        Me.PasswordLabel.Name = "PasswordLabel"
        Me.PasswordLabel.Size = New System.Drawing.Size(197, 23)
        Me.PasswordLabel.TabIndex = 2
        Me.PasswordLabel.Text = "&Password"
        Me.PasswordLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtUserName
        '
        Me.txtUserName.Location = New System.Drawing.Point(208, 36)
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.Size = New System.Drawing.Size(198, 20)
        Me.txtUserName.TabIndex = 1
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(208, 87)
        Me.txtPassword.MaxLength = 15
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(197, 20)
        Me.txtPassword.TabIndex = 3
        '
        'OK
        '
        Me.OK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OK.Location = New System.Drawing.Point(208, 174)
        Me.OK.Name = "OK"
        Me.OK.Size = New System.Drawing.Size(94, 23)
        Me.OK.TabIndex = 4
        Me.OK.Text = "&Login"
        '
        'Cancel
        '
        Me.Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel.Location = New System.Drawing.Point(311, 174)
        Me.Cancel.Name = "Cancel"
        Me.Cancel.Size = New System.Drawing.Size(94, 23)
        Me.Cancel.TabIndex = 5
        Me.Cancel.Text = "&Cancel"
        '
        'chkRememberBoth
        '
        Me.chkRememberBoth.AutoSize = True
        Me.chkRememberBoth.BackColor = System.Drawing.Color.Transparent
        Me.chkRememberBoth.Location = New System.Drawing.Point(208, 121)
        Me.chkRememberBoth.Name = "chkRememberBoth"
        Me.chkRememberBoth.Size = New System.Drawing.Size(198, 17)
        Me.chkRememberBoth.TabIndex = 6
        Me.chkRememberBoth.Text = "&Remember Username and Password"
        Me.chkRememberBoth.UseVisualStyleBackColor = False
        '
        'chkRememberUserNameOnly
        '
        Me.chkRememberUserNameOnly.AutoSize = True
        Me.chkRememberUserNameOnly.BackColor = System.Drawing.Color.Transparent
        Me.chkRememberUserNameOnly.Location = New System.Drawing.Point(208, 146)
        Me.chkRememberUserNameOnly.Name = "chkRememberUserNameOnly"
        Me.chkRememberUserNameOnly.Size = New System.Drawing.Size(150, 17)
        Me.chkRememberUserNameOnly.TabIndex = 7
        Me.chkRememberUserNameOnly.Text = "R&emember Username only"
        Me.chkRememberUserNameOnly.UseVisualStyleBackColor = False
        '
        'VersionInfoLabel
        '
        Me.VersionInfoLabel.AutoSize = True
        Me.VersionInfoLabel.BackColor = System.Drawing.Color.Transparent
        Me.VersionInfoLabel.LinkColor = System.Drawing.Color.Black
        Me.VersionInfoLabel.Location = New System.Drawing.Point(364, 249)
        Me.VersionInfoLabel.Name = "VersionInfoLabel"
        Me.VersionInfoLabel.Size = New System.Drawing.Size(63, 13)
        Me.VersionInfoLabel.TabIndex = 20
        Me.VersionInfoLabel.TabStop = True
        Me.VersionInfoLabel.Text = "Version Info"
        '
        'HowToUseLabel
        '
        Me.HowToUseLabel.AutoSize = True
        Me.HowToUseLabel.BackColor = System.Drawing.Color.Transparent
        Me.HowToUseLabel.LinkColor = System.Drawing.Color.Black
        Me.HowToUseLabel.Location = New System.Drawing.Point(183, 249)
        Me.HowToUseLabel.Name = "HowToUseLabel"
        Me.HowToUseLabel.Size = New System.Drawing.Size(125, 13)
        Me.HowToUseLabel.TabIndex = 24
        Me.HowToUseLabel.TabStop = True
        Me.HowToUseLabel.Text = "How to Use This Feature"
        '
        'frmLogin
        '
        Me.AcceptButton = Me.OK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Global.BribeLio.My.Resources.Resources.OutlookAddinLarge
        Me.CancelButton = Me.Cancel
        Me.ClientSize = New System.Drawing.Size(432, 268)
        Me.Controls.Add(Me.HowToUseLabel)
        Me.Controls.Add(Me.VersionInfoLabel)
        Me.Controls.Add(Me.chkRememberUserNameOnly)
        Me.Controls.Add(Me.chkRememberBoth)
        Me.Controls.Add(Me.Cancel)
        Me.Controls.Add(Me.OK)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.txtUserName)
        Me.Controls.Add(Me.PasswordLabel)
        Me.Controls.Add(Me.UsernameLabel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLogin"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "RenvaTia Login"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chkRememberBoth As System.Windows.Forms.CheckBox
    Friend WithEvents chkRememberUserNameOnly As System.Windows.Forms.CheckBox
    Friend WithEvents VersionInfoLabel As System.Windows.Forms.LinkLabel
    Friend WithEvents HowToUseLabel As System.Windows.Forms.LinkLabel

End Class
