Imports System.Reflection

Public Class frmSplash

    Private Sub frmSplash_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblTitle.Text = gsOrganizationName & " " & gsAddinTypeDescription
        lblVersion.Text = "Version " & Assembly.GetExecutingAssembly().GetName().Version.ToString
    End Sub

    Private Sub frmSplash_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picSplash.Click, lblTitle.Click, lblVersion.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Connect keeps one splash for every click, so closing it only hides it; it is disposed when
    ''' the application itself closes it.
    ''' </summary>
    Private Sub frmSplash_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Me.Hide()
        End If
    End Sub

End Class
