<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDownload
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDownload))
        Me.progressBarPanel = New System.Windows.Forms.Panel
        Me.downloadProgressBar = New System.Windows.Forms.ProgressBar
        Me.downloadUrlLabel = New System.Windows.Forms.Label
        Me.webClient = New System.Net.WebClient
        Me.btnCancel = New System.Windows.Forms.Button
        Me.progressBarPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'progressBarPanel
        '
        Me.progressBarPanel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.progressBarPanel.Controls.Add(Me.downloadProgressBar)
        Me.progressBarPanel.Location = New System.Drawing.Point(12, 59)
        Me.progressBarPanel.Name = "progressBarPanel"
        Me.progressBarPanel.Size = New System.Drawing.Size(456, 58)
        Me.progressBarPanel.TabIndex = 4
        '
        'downloadProgressBar
        '
        Me.downloadProgressBar.Location = New System.Drawing.Point(13, 21)
        Me.downloadProgressBar.Name = "downloadProgressBar"
        Me.downloadProgressBar.Size = New System.Drawing.Size(432, 18)
        Me.downloadProgressBar.TabIndex = 0
        '
        'downloadUrlLabel
        '
        Me.downloadUrlLabel.Location = New System.Drawing.Point(9, 38)
        Me.downloadUrlLabel.Name = "downloadUrlLabel"
        Me.downloadUrlLabel.Size = New System.Drawing.Size(119, 18)
        Me.downloadUrlLabel.TabIndex = 5
        Me.downloadUrlLabel.Text = "Download Progress:"
        '
        'webClient
        '
        Me.webClient.BaseAddress = ""
        Me.webClient.CachePolicy = Nothing
        Me.webClient.Credentials = Nothing
        Me.webClient.Encoding = CType(resources.GetObject("webClient.Encoding"), System.Text.Encoding)
        Me.webClient.Headers = CType(resources.GetObject("webClient.Headers"), System.Net.WebHeaderCollection)
        Me.webClient.QueryString = CType(resources.GetObject("webClient.QueryString"), System.Collections.Specialized.NameValueCollection)
        Me.webClient.UseDefaultCredentials = False
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(363, 28)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(105, 25)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "Cancel"
        '
        'frmDownload
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(486, 142)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.downloadUrlLabel)
        Me.Controls.Add(Me.progressBarPanel)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmDownload"
        Me.Text = "Downloading the new Outlook Add-in.  Please wait…"
        Me.progressBarPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents progressBarPanel As System.Windows.Forms.Panel
    Friend WithEvents downloadProgressBar As System.Windows.Forms.ProgressBar
    Friend WithEvents downloadUrlLabel As System.Windows.Forms.Label
    Friend WithEvents webClient As System.Net.WebClient
    Friend WithEvents btnCancel As System.Windows.Forms.Button

End Class
