' The version check, the login form and the remembered login, and the rules of
' modReuse that they rest on.
<Collection("Service")>
Public Class LoginTests

    ''' <summary>
    ''' Every test begins from LoggedOut(), so a token or user name left by an earlier test cannot
    ''' make a login succeed.
    ''' </summary>
    Public Sub New()
        LoggedOut()
    End Sub

    <Fact>
    Public Sub VersionCheckGoesOnWhenTheVersionsMatch()
        ' This passes only while the service reports the same version as the add-in.
        Assert.True(CheckDLLVersion())
    End Sub

    <Fact>
    Public Sub LoginFormRemembersBothAndTheNextLoginNeedsNoForm()
        ' Asking for the login form twice must still leave only one form open.
        ShowLoginForm(True)
        ShowLoginForm(True)
        Dim frm As frmLogin = OpenForm(Of frmLogin)()
        Assert.Equal(1, Application.OpenForms.OfType(Of frmLogin).Count)
        Assert.Equal("RenvaTia Login", frm.Text)
        ' The org prefix and the surrounding spaces are typed on purpose: the spaces are trimmed,
        ' but the "12:" prefix is kept, as the registry check below shows.
        frm.txtUserName.Text = " 12:carol "
        frm.txtPassword.Text = "carolpw"
        ' The two remember boxes exclude each other; OnClick is protected, so it is called through
        ' CallPrivate. At the end, "remember both" is the box left checked.
        CallPrivate(frm.chkRememberUserNameOnly, "OnClick", EventArgs.Empty)
        Assert.False(frm.chkRememberBoth.Checked)
        CallPrivate(frm.chkRememberBoth, "OnClick", EventArgs.Empty)
        Assert.False(frm.chkRememberUserNameOnly.Checked)
        CallPrivate(frm, "OK_Click", frm.OK, EventArgs.Empty)

        Assert.NotEqual("", gsToken)
        Assert.NotNull(OpenForm(Of frmFileUpload)())
        Dim sRemember As String = "", sUserName As String = "", sPassword As String = ""
        GetRegistryInfo(sRemember, sUserName, sPassword)
        Assert.Equal("Y", sRemember)
        Assert.Equal("12:carol", sUserName)
        ' The stored password must be neither empty nor the text that was typed.
        Assert.NotEqual("", sPassword)
        Assert.NotEqual("carolpw", sPassword)

        ' A new session logs in with the remembered values, straight to the upload form.
        LoggedOut(False)
        DoLogin(True)
        Assert.NotEqual("", gsToken)
        Assert.Equal("12:carol", gsUserName)
        Assert.Null(OpenForm(Of frmLogin)())
        ' The title shows the name without its "12:" prefix, in upper case.
        Assert.Equal("Select Files to Share  (you are logged in as CAROL)", OpenForm(Of frmFileUpload)().Text)
    End Sub

    <Fact>
    Public Sub LoginFormLoadsTheRememberedChoice()
        gsUserName = "alice"
        ' With only the name remembered, the password argument is not kept, which is why its value
        ' does not matter here.
        SaveRegistryInfo(True, False, "ignored")
        Dim frm As New frmLogin
        frm.Show()
        Assert.Equal("alice", frm.txtUserName.Text)
        Assert.True(frm.chkRememberUserNameOnly.Checked)
        Assert.False(frm.chkRememberBoth.Checked)
        frm.Close()
    End Sub

    <Fact>
    Public Sub VersionInfoAndHowToUseOpenTheirWindows()
        Dim frm As New frmLogin
        frm.Show()
        ' The link handlers are called with Nothing for the sender and the arguments; the last
        ' visible splash is the one taken, since Connect already holds another instance.
        CallPrivate(frm, "VersionInfoLabel_LinkClicked", Nothing, Nothing)
        Dim frmVersion As frmSplash = Application.OpenForms.OfType(Of frmSplash).Last(Function(f) f.Visible)
        Assert.Equal("Version " & GetType(Connect).Assembly.GetName().Version.ToString, frmVersion.lblVersion.Text)
        CallPrivate(frm, "HowToUseLabel_LinkClicked", Nothing, Nothing)
        Assert.Contains("""Attach File Link""", OpenForm(Of frmOutlookAddinUsageNotes)().txtNotes.Text)
    End Sub

    <Fact>
    Public Sub RegistryKeepsWhatEachRememberChoiceAllows()
        Dim sRemember As String = "", sUserName As String = "", sPassword As String = ""
        gsUserName = "12:carol"
        ' Each pair of arguments is (name only, both): with (False, True) all three values are
        ' kept; with (True, False) the password is cleared; with (False, False) the flag becomes
        ' "N" and both the name and the password are cleared.
        SaveRegistryInfo(False, True, "secret")
        GetRegistryInfo(sRemember, sUserName, sPassword)
        Assert.Equal({"Y", "12:carol", "secret"}, {sRemember, sUserName, sPassword})

        SaveRegistryInfo(True, False, "secret")
        GetRegistryInfo(sRemember, sUserName, sPassword)
        Assert.Equal({"Y", "12:carol", ""}, {sRemember, sUserName, sPassword})

        SaveRegistryInfo(False, False, "secret")
        GetRegistryInfo(sRemember, sUserName, sPassword)
        Assert.Equal({"N", "", ""}, {sRemember, sUserName, sPassword})

        ' Remembering only the user name never logs in by itself.
        gsUserName = "alice"
        SaveRegistryInfo(True, False, "")
        gsUserName = ""
        DoLogin(False)
        Assert.Equal("", gsToken)
        Assert.NotNull(OpenForm(Of frmLogin)())
    End Sub

    <Fact>
    Public Sub LoginTriesOrgFiftyThenZeroAndKeepsThePrefix()
        ' A name without a prefix logs in and is kept exactly as typed.
        Assert.True(LoginToRenvaTia("alice", "alicepw", "ENCRYPTEDNO", "", False))
        Assert.Equal("alice", gsUserName)

        ' bobby is only at OrgID 0, reached after the 35085 of OrgID 50.
        Dim sEncrypted As String = ""
        ' The fourth argument gets back the encrypted password from this login; sending that value
        ' with ENCRYPTEDYES must then log in again.
        Assert.True(LoginToRenvaTia("bobby", "bobbypw", "ENCRYPTEDNO", sEncrypted, False))
        Assert.Equal("bobby", gsUserName)
        gsToken = ""
        Assert.True(LoginToRenvaTia("bobby", sEncrypted, "ENCRYPTEDYES", "", False))
        Assert.NotEqual("", gsToken)

        ' carol is only at private site 12.
        gsToken = ""
        ' A user who exists only at site 12 fails without the prefix and succeeds with "12:", and
        ' the prefix stays in gsUserName.
        Assert.False(LoginToRenvaTia("carol", "carolpw", "ENCRYPTEDNO", "", False))
        Assert.True(LoginToRenvaTia("12:carol", "carolpw", "ENCRYPTEDNO", "", False))
        Assert.Equal("12:carol", gsUserName)
    End Sub

    <Fact>
    Public Sub WrongPasswordLeavesNoToken()
        Dim sEncrypted As String = "unchanged"
        ' A wrong plain password fails, and so does the right plain password sent as ENCRYPTEDYES;
        ' neither sets a token or changes the ByRef encrypted value.
        Assert.False(LoginToRenvaTia("alice", "wrong", "ENCRYPTEDNO", sEncrypted, False))
        Assert.False(LoginToRenvaTia("alice", "alicepw", "ENCRYPTEDYES", sEncrypted, False))
        Assert.Equal("", gsToken)
        Assert.Equal("unchanged", sEncrypted)
    End Sub

    <Fact>
    Public Sub UserNameWithoutOrgIDNeedsANumericPrefixBeforeTheColon()
        Dim nOrgID As Integer = 5
        Dim bPrivate As Boolean = False
        ' " 12 : carol " becomes "carol" with OrgID 12 and the private flag set, so spaces around
        ' both the prefix and the name are trimmed.
        Assert.Equal("carol", UserNameWithoutOrgID(" 12 : carol ", nOrgID, bPrivate))
        Assert.Equal(12, nOrgID)
        Assert.True(bPrivate)

        ' An empty prefix, a non-numeric prefix and a name with no colon all come back unchanged,
        ' and the OrgID and private flag keep their earlier values.
        For Each sName As String In {":carol", "ab:carol", "carol"}
            nOrgID = 5
            bPrivate = False
            Assert.Equal(sName, UserNameWithoutOrgID(sName, nOrgID, bPrivate))
            Assert.Equal(5, nOrgID)
            Assert.False(bPrivate)
        Next
    End Sub

    <Fact>
    Public Sub OnlyCode960TimesOutTheToken()
        gsToken = "t"
        gsUserName = "alice"
        ' "35085" does not count as a timeout, and neither does "96012", which only starts with
        ' 960; "35960" does, and it clears both gsToken and gsUserName.
        Assert.False(TokenTimedOut("35085 Invalid user name or password."))
        Assert.False(TokenTimedOut("96012 other"))
        Assert.Equal("t", gsToken)
        Assert.True(TokenTimedOut("35960 Token has expired."))
        Assert.Equal("", gsToken)
        Assert.Equal("", gsUserName)
    End Sub

    <Fact>
    Public Sub APIErrorSansNumericCodeDropsOnlyAFiveDigitCode()
        ' A five-digit code and its space are removed only when text follows: "35085 Bad login"
        ' gives "Bad login", "35085 " comes back unchanged, and text with no code is left as it
        ' is.
        Assert.Equal("Bad login", APIErrorSansNumericCode("35085 Bad login"))
        Assert.Equal("35085 ", APIErrorSansNumericCode("35085 "))
        Assert.Equal("Token Bad login", APIErrorSansNumericCode("Token Bad login"))
    End Sub
End Class
