''' <summary>
''' A login dialog that checks the entered credentials, authenticates them through LoginToRenvaTia,
''' saves the remember choices with SaveRegistryInfo and, if asked, opens the upload form before
''' closing. On load it reads the stored registry values to prefill the user name and to tick at
''' most one of the two remember checkboxes. gbLoginFormLoaded is set true at the end of a
''' successful load and cleared whenever the form closes. Callers set showUploadAfterLogin before
''' showing the form.
''' </summary>
Public Class frmLogin

    ''' <summary>
    ''' When True, a successful login opens the upload form before this dialog closes; it is never
    ''' reset here.
    ''' </summary>
    Public showUploadAfterLogin As Boolean

    Private Sub OK_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles OK.Click

        Dim sProcName As String = "OK_Click"

        Try

            Dim sGUIDResult As String
            Dim sUserName As String
            Dim sPassword As String

            ' Trimming happens before validation, so "  abc " becomes "abc" and is rejected by the
            ' four-character minimum.
            sUserName = txtUserName.Text.Trim
            sPassword = txtPassword.Text.Trim

            ' make sure the user enters a valid account name and password information
            If sUserName = "" Then
                MessageBox.Show("Please enter a valid User Name.", "Message from " & gsOrganizationName)
                Exit Sub
            End If

            If sUserName.Length < 4 Then
                MessageBox.Show("User Name must at least 4 characters long.", "Message from " & gsOrganizationName)
                Exit Sub
            End If

            If sPassword = "" Then
                MessageBox.Show("Please enter a valid password.", "Message from " & gsOrganizationName)
                Exit Sub
            End If

            sGUIDResult = ""
            ' A False result exits without closing, leaving the typed values in place so the user
            ' can retry.
            If LoginToRenvaTia(sUserName, sPassword, "ENCRYPTEDNO", sGUIDResult, True) = False Then
                ' authentication failed so return
                Exit Sub
            End If

            ' authentication is successful so set registry settings that are going to be used to login
            SaveRegistryInfo(Me.chkRememberUserNameOnly.Checked, Me.chkRememberBoth.Checked, sGUIDResult)
            ' The upload form is opened while this dialog still exists, and only after the
            ' registry settings have been saved.
            If (showUploadAfterLogin) Then
                ShowUploadForm()
            End If

            ' Now close the form and return
            Me.Close()

        Catch exc As Exception
            ' Any exception leaves the form open, so the user can correct the input and press OK
            ' again.
            MessageBox.Show(sProcName & ":" & ControlChars.CrLf & exc.Message, "Login Error")
        End Try
    End Sub

    Private Sub Cancel_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles Cancel.Click
        Me.Close()
    End Sub

    Private Sub frmLogin_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Runs however the form closes, whether through OK, Cancel or the window frame.
        gbLoginFormLoaded = False
    End Sub

    Private Sub frmLogin_Load(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles MyBase.Load

        ' set the form caption to reflect the organization
        Me.Text = gsOrganizationName & " Login"

        Try

            Dim sRememberBoth As String
            Dim sRememberBothUsername As String = ""
            Dim sRememberBothGUID As String = ""

            sRememberBoth = ""
            GetRegistryInfo(sRememberBoth, sRememberBothUsername, sRememberBothGUID)

            ' see if the both loginName and password are remembered
            If sRememberBoth = "Y" Then
                ' With the "Y" flag the user name is always restored, and remember-both is ticked
                ' only if a GUID was stored too.
                Me.txtUserName.Text = sRememberBothUsername
                ' if both the username and password are remembered, check both
                ' if only the username is remembered, check only that
                If sRememberBothUsername <> "" And sRememberBothGUID <> "" Then
                    Me.chkRememberBoth.Checked = True
                Else
                    Me.chkRememberUserNameOnly.Checked = True
                End If
            ElseIf sRememberBoth = "" Then
                'first time user
                Me.chkRememberBoth.Checked = True
            End If

            ' If the registry read throws, the empty Catch skips this line, so the flag stays
            ' False while the form is still shown.
            gbLoginFormLoaded = True

        Catch exc As Exception
        End Try

    End Sub
    Private Sub chkRememberBoth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRememberBoth.Click
        ' Together with the handler below, this keeps at most one box checked, though both can be
        ' left unchecked.
        If Me.chkRememberBoth.Checked = True Then
            Me.chkRememberUserNameOnly.Checked = False
        End If
    End Sub

    Private Sub chkRememberUserNameOnly_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRememberUserNameOnly.Click
        If Me.chkRememberUserNameOnly.Checked = True Then
            Me.chkRememberBoth.Checked = False
        End If
    End Sub

    Private Sub HowToUseLabel_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles HowToUseLabel.LinkClicked
        ShowHowToUse()
    End Sub

    Private Sub VersionInfoLabel_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles VersionInfoLabel.LinkClicked
        ' Each click creates and shows a new modeless splash window.
        Dim objSplashForm As New frmSplash
        objSplashForm.Show()
    End Sub

    Private Sub Panel1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ShowHowToUse()
    End Sub

End Class
