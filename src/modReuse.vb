' Handles signing in to a remote web service, remembering credentials in the registry, checking
' for add-in updates, logging and a few string and byte helpers. DoLogin first tries a silent
' login with credentials saved by SaveRegistryInfo and read back by GetRegistryInfo, and opens the
' login form only if that fails. The globals gsToken and gsUserName are the shared session state:
' LoginToRenvaTia sets them on success, TokenTimedOut clears them, and CheckDLLVersion sends
' gsToken to the server. Most errors from the service are shown to the user, while registry and
' log-file failures are ignored.
Imports System.Web.Services.Protocols
Imports System.IO
Imports System.Reflection

Module modReuse

    Public Function ValidateCertificate(ByVal sender As Object, _
                    ByVal certificate As System.Security.Cryptography.X509Certificates.X509Certificate, _
                    ByVal chain As System.Security.Cryptography.X509Certificates.X509Chain, _
                    ByVal sslPolicyErrors As System.Net.Security.SslPolicyErrors) _
                    As Boolean
        ' Accepts the server certificate only when the platform found no policy errors.
        ' LoginToRenvaTia and CheckDLLVersion install this as the process-wide callback before
        ' calling the service.
        ValidateCertificate = (sslPolicyErrors = System.Net.Security.SslPolicyErrors.None)
    End Function

    Public Sub ShowUploadForm()
        Dim frmUpload As New frmFileUpload
        frmUpload.Show()
        frmUpload = Nothing
    End Sub

    Public Sub ShowLoginForm(ByVal showUploadAfterLogin As Boolean)

        ' Returns early so that a second login form is not opened while the flag says one is
        ' already loaded.
        If gbLoginFormLoaded = True Then
            Exit Sub
        End If

        Dim frmLogin As New frmLogin
        frmLogin.showUploadAfterLogin = showUploadAfterLogin
        frmLogin.Show()

        frmLogin = Nothing
    End Sub

    Public Function TokenTimedOut(ByVal ErrorMessage As String) As Boolean
        ' Mid is 1-based, so this tests characters 3 to 5 of the message. On a match, the session
        ' globals are cleared so the next check of gsToken sees no login.
        If Mid(ErrorMessage, 3, 3) = "960" Then
            gsToken = ""
            gsUserName = ""
            TokenTimedOut = True
            Exit Function
        End If
        TokenTimedOut = False
    End Function

    Public Sub DoLogin(ByVal showUploadAfterLogin As Boolean)
        Dim sRemember As String = ""
        Dim sUsername As String = ""
        Dim sPassword As String = ""
        ' The saved password is the client-encrypted value that SaveRegistryInfo stored, so it is
        ' passed with the "ENCRYPTEDYES" flag. DisplayError is False, so a failed silent login
        ' shows no message.
        GetRegistryInfo(sRemember, sUsername, sPassword)
        If sRemember = "Y" And sUsername <> "" And sPassword <> "" Then
            LoginToRenvaTia(sUsername, sPassword, "ENCRYPTEDYES", "", False)
        End If

        Connect.frmSplash.Close()

        ' gsToken is still empty if nothing was remembered or the silent login failed, and then
        ' the user is asked to sign in.
        If gsToken = "" Then
            ShowLoginForm(showUploadAfterLogin)
        Else
            If showUploadAfterLogin = True Then
                ShowUploadForm()
            End If
        End If

    End Sub

    Public Function LoginToRenvaTia(ByVal UserName As String, _
                                         ByVal Password As String, _
                                         ByVal ClientEncryptParam As String, _
                                         Optional ByRef EncryptedPassword As String = "", _
                                         Optional ByVal DisplayError As Boolean = True) As Boolean
        Dim WDSKey As String = "YOUR-API-KEY"

        Dim FAW As New WebReference.FAWAPI
        Dim oLogin As WebReference.LoginResult
        Dim OrgID As Int32
        Dim VError As String
        Dim PrivateSiteLogin As Boolean
        Dim StrippedUserName As String

        System.Net.ServicePointManager.ServerCertificateValidationCallback = AddressOf ValidateCertificate

        VError = ""

        ' For example, "999:jsmith" yields OrgID 999 and "jsmith". A name with no numeric prefix
        ' leaves OrgID at 0 and PrivateSiteLogin False, which leads to the else branch.
        StrippedUserName = UserNameWithoutOrgID(UserName, OrgID, PrivateSiteLogin)

        If PrivateSiteLogin = True Then
            oLogin = FAW.AccountLogin(WDSKey, OrgID, StrippedUserName, Password, VError, ClientEncryptParam)
        Else
            OrgID = 50

            ' The unprefixed name is tried with OrgID 50 first. Only the "35085" error in the
            ' first five characters triggers a second attempt with OrgID 0, and the result of that
            ' attempt is what gets reported.
            oLogin = FAW.AccountLogin(WDSKey, OrgID, UserName, Password, VError, ClientEncryptParam)

            ' If login error is invalid username/password and OrgID was not passed, try logging in to orgid=0 (public site)
            If oLogin.ErrorMessage <> "" AndAlso Left(oLogin.ErrorMessage, 5) = "35085" Then
                OrgID = 0
                oLogin = FAW.AccountLogin(WDSKey, OrgID, UserName, Password, VError, ClientEncryptParam)
            End If
        End If

        ' On any error the function keeps its default return value of False, and the session
        ' globals are left unchanged.
        If oLogin.ErrorMessage <> "" Then
            If DisplayError Then
                Dim sError As String
                sError = oLogin.ErrorMessage
                If Left(sError, 5) = "35085" Then
                    sError = sError & vbCrLf & vbCrLf
                    sError = sError & "If you are a Private site user, please prefix your username with your numeric private site ID followed by a colon."
                    sError = sError & vbCrLf & "The username should be in the format (999:USERNAME)."
                End If
                Connect.frmSplash.Close()
                MessageBox.Show(sError, "Message from " & gsOrganizationName)
            End If

            oLogin = Nothing
            FAW = Nothing
        Else
            ' The encrypted password is returned ByRef so that callers can store it with
            ' SaveRegistryInfo.
            EncryptedPassword = oLogin.ClientEncryptedPassword

            gsToken = oLogin.Token
            ' The name is stored with any "999:" prefix still on it, so a remembered name keeps
            ' its site ID when DoLogin logs in with it again.
            gsUserName = UserName
            oLogin = Nothing
            FAW = Nothing

            LoginToRenvaTia = True
        End If

    End Function

    Public Sub GetRegistryInfo(ByRef Remember As String, ByRef Username As String, ByRef Password As String)
        Dim sRegistryKey As String
        sRegistryKey = "HKEY_CURRENT_USER\Software\RenvaTia\" & gsAddinType

        ' Registry.GetValue gives Nothing when the key or value is missing, and each Nothing is
        ' turned into "" so that DoLogin's checks work.
        Remember = My.Computer.Registry.GetValue( _
            sRegistryKey, "Remember", Nothing)
        If Remember Is Nothing Then Remember = ""

        Username = My.Computer.Registry.GetValue( _
            sRegistryKey, "Username", Nothing)
        If Username Is Nothing Then Username = ""

        Password = My.Computer.Registry.GetValue( _
            sRegistryKey, "Password", Nothing)
        If Password Is Nothing Then Password = ""
    End Sub

    Public Sub SaveRegistryInfo(ByVal RememberUsernameOnly As Boolean, _
                                ByVal RememberBoth As Boolean, _
                                ByVal EncryptedPassword As String)
        Dim regKey As Microsoft.Win32.RegistryKey = Nothing
        Try
            regKey = My.Computer.Registry.CurrentUser. _
                CreateSubKey("Software\RenvaTia\" & gsAddinType)

            ' With neither option set, all three values are blanked. The username written is the
            ' global gsUserName, so this only makes sense after a successful login. Any registry
            ' exception is swallowed, and the key is still closed in Finally.
            If RememberUsernameOnly = False And RememberBoth = False Then
                regKey.SetValue("Remember", "N")
                regKey.SetValue("Username", "")
                regKey.SetValue("Password", "")
            Else
                regKey.SetValue("Remember", "Y")
                regKey.SetValue("Username", gsUserName)
                If RememberBoth = True Then
                    regKey.SetValue("Password", EncryptedPassword)
                Else
                    regKey.SetValue("Password", "")
                End If
            End If

        Catch ex As Exception
        Finally
            If Not regKey Is Nothing Then regKey.Close()
            regKey = Nothing
        End Try

    End Sub

    Public Function CheckDLLVersion() As Boolean
        Try
            Dim FAW As New WebReference.FAWAPI
            Dim oResult As WebReference.ClientGetAddInVersionResult

            System.Net.ServicePointManager.ServerCertificateValidationCallback = AddressOf ValidateCertificate

            ' An error reply shows a message and returns False. A reply without an error leads to
            ' the version comparison.
            oResult = FAW.ClientGetAddInVersion(gsToken, gsAddinType)

            If oResult.ErrorMessage <> "" Then
                MessageBox.Show(oResult.ErrorMessage, "Message from " & gsOrganizationName)

                oResult = Nothing
                FAW = Nothing
                Exit Function
            Else
                Dim sVersionAvailable As String = oResult.Version
                Dim sDownloadURL As String = oResult.URL

                FAW = Nothing

                ' The comparison is on the full version strings. Clicking OK opens the download
                ' form and returns False, and gsDownloadURL, when set, replaces the server URL
                ' plus setup name.
                If sVersionAvailable <> Assembly.GetExecutingAssembly().GetName().Version.ToString Then
                    If MessageBox.Show("There is a newer version of " & gsOrganizationName & " " & gsAddinTypeDescription & " available. Click on OK to install this new version.", "New Version Available", MessageBoxButtons.OKCancel) = Windows.Forms.DialogResult.OK Then
                        Dim frmDL As New frmDownload
                        If gsDownloadURL = "" Then
                            frmDL.URL = sDownloadURL & gsAddinSetupName
                        Else
                            frmDL.URL = gsDownloadURL
                        End If

                        frmDL.Show()
                        frmDL = Nothing
                        Exit Function
                    Else
                        ' it will be possible for the plugged-in version to be formatted 1.2.3 only, 
                        ' and for the installed, to be 1.2.3.8. however, when it is, there is a match
                        ' between 1.2.3 and 1.2.3, so we consider this a admissible solution.
                        Dim sVersionInstalledBit As String = Split(Assembly.GetExecutingAssembly().GetName().Version.ToString, ".")(2)
                        Dim sVersionAvailableBit As String = Split(sVersionAvailable, ".")(2)
                        If sVersionInstalledBit <> sVersionAvailableBit Then
                            Exit Function
                        End If
                    End If
                End If

                CheckDLLVersion = True
            End If
        Catch ex As Exception
            ' Any exception, including a network failure, is logged and reported, and the function
            ' returns False.
            LogMsg(System.Reflection.MethodBase.GetCurrentMethod.Name & " caused an unexpected error.", ex.ToString)
            MessageBox.Show("Unable to communicate with server. Please make sure you can browse to https://api.renvatia.com/fawapi.asmx using your web browser.", "Message from " & gsOrganizationName)
        End Try
    End Function

    Public Function UserNameWithoutOrgID(ByVal UserName As String, Optional ByRef OrgID As Integer = 0, Optional ByRef PrivateSiteLogin As Boolean = False) As String
        Dim nPrefixEnd As Integer
        Dim sOrgID As String

        Dim StrippedUserName As String = UserName

        nPrefixEnd = InStr(UserName, ":")

        ' A colon at position 1, or a non-numeric prefix such as "abc:x", leaves the name
        ' unchanged and the ByRef outputs untouched.
        If nPrefixEnd > 1 Then
            sOrgID = Trim(Left(UserName, nPrefixEnd - 1))
            If IsNumeric(sOrgID) Then
                OrgID = CInt(sOrgID)
                PrivateSiteLogin = True

                StrippedUserName = Trim(Mid(UserName, nPrefixEnd + 1))
            End If
        End If

        Return StrippedUserName

    End Function

    Public Sub ShowHowToUse()
        Try
            Dim frmHowTo As New frmOutlookAddinUsageNotes
            frmHowTo.Show()
        Catch ex As Exception
            MessageBox.Show("Unable to open link that was clicked.")
        End Try
    End Sub

    Public Function APIErrorSansNumericCode(ByVal verror As String) As String
        ' The first five characters must be numeric. Mid(..., 7) also drops the sixth character,
        ' the separator, so "12345 Bad input" becomes "Bad input". Strings of six characters or
        ' fewer are returned as they are.
        If verror.Length > 6 Then
            If IsNumeric(Left(verror, 5)) Then
                verror = Mid(verror, 7)
            End If
        End If

        Return verror

    End Function

    Public Sub LogMsg(ByVal sOriginatedFrom As String, ByVal sMsg As String)

        Try
            ' Appends to a file next to the executing assembly, named from the organization, the
            ' add-in type and today's date, so a new file starts each day. Each line is a
            ' timestamp, a colon, the origin and then the message, separated by tabs. Write
            ' failures are ignored.
            Using sw As New StreamWriter(System.Reflection.Assembly.GetExecutingAssembly.Location.Substring(0, System.Reflection.Assembly.GetExecutingAssembly.Location.LastIndexOf("\") + 1) & gsOrganizationName & gsAddinType & Format(Now, "MM-dd-yyyy") & ".LOG", True)
                sw.Write(Format(Now, "dd-MMM-yyyy HH:mm:ss") & vbTab & " : " & vbTab & sOriginatedFrom & vbTab)
                sw.WriteLine(sMsg)
                sw.Flush()
                sw.Close()
            End Using
        Catch ex As Exception
        End Try
    End Sub

    Public Sub DebugLogMsg(ByVal sOriginatedFrom As String, ByVal sMsg As String)

        ' Writes only when gbDebugMode is on. Otherwise the call does nothing.
        If gbDebugMode = True Then
            LogMsg(sOriginatedFrom, sMsg)
        End If

    End Sub

    Public Function CompressByte(ByVal byteSource() As Byte, ByRef verror As String) As Byte()

        Try
            Dim ms As New System.IO.MemoryStream()
            ' leaveOpen is True so that the MemoryStream stays usable after the GZipStream is
            ' disposed. Disposing is what writes the final compressed block and trailer, so the
            ' buffer is read only after that. Even empty input produces a gzip header.
            Dim zip As New System.IO.Compression.GZipStream(ms, System.IO.Compression.CompressionMode.Compress, True)
            zip.Write(byteSource, 0, byteSource.Length)
            zip.Dispose()
            ms.Position = 0
            Dim CompressedData(CInt(ms.Length) - 1) As Byte
            ms.Read(CompressedData, 0, CompressedData.Length)

            ms.Dispose()
            CompressByte = CompressedData
        Catch ex As Exception
            ' On failure the exception text goes into verror and Nothing is returned. On success
            ' verror is not touched.
            verror = ex.ToString
            Return Nothing
        End Try
    End Function
End Module
