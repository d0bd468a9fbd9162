' Stands in for the RenvaTia web service (FAWAPI): the five operations the add-in calls, with the
' accounts, tokens, upload folders, uploaded files and links behind them. Callers hold goLock.
Imports System.IO
Imports System.IO.Compression
Imports System.Text
Imports System.Xml
Imports System.Collections.Specialized

Module modService

    Const UPLOAD_ROOT As String = "/Attach File Link/"
    Const ERR_TOKEN As String = "35960 Token has expired. Please log in again."
    Const ERR_LOGIN As String = "35085 Invalid user name or password."

    Class clsSession
        Public sUserKey As String    ' "OrgID_username", also the user's folder name under DATA/files
        Public dLastUse As DateTime
    End Class

    Private goUsers As New Dictionary(Of String, String)        ' "OrgID_username" (lower case) -> password
    Private goEncrypted As New Dictionary(Of String, String)    ' user key -> ClientEncryptedPassword
    Private goTokens As New Dictionary(Of String, clsSession)
    Public goLinks As New Dictionary(Of String, String())       ' link ID -> {full file path, password}, kept in links.txt

    Public Sub LoadUsers(ByVal sFile As String)
        For Each sLine As String In File.ReadAllLines(sFile)
            Dim aParts() As String = sLine.Split(","c)
            If aParts.Length = 3 AndAlso IsNumeric(aParts(0)) Then
                goUsers(CInt(aParts(0)) & "_" & aParts(1).Trim().ToLower()) = aParts(2).Trim()
            End If
        Next
        Dim sEncFile As String = Path.Combine(gsDataDir, "encrypted.txt")
        If File.Exists(sEncFile) Then
            For Each sLine As String In File.ReadAllLines(sEncFile)
                Dim aParts() As String = sLine.Split(","c)
                If aParts.Length = 2 Then goEncrypted(aParts(0)) = aParts(1)
            Next
        End If
        ' links.txt: ID, password in base64, file path; tab-separated.
        Dim sLinkFile As String = Path.Combine(gsDataDir, "links.txt")
        If File.Exists(sLinkFile) Then
            For Each sLine As String In File.ReadAllLines(sLinkFile)
                Dim aParts() As String = sLine.Split(vbTab)
                If aParts.Length = 3 Then goLinks(aParts(0)) = New String() {aParts(2), Encoding.UTF8.GetString(Convert.FromBase64String(aParts(1)))}
            Next
        End If
    End Sub

    Public Function AccountLogin(ByVal oOp As XmlElement, ByVal oOut As OrderedDictionary) As OrderedDictionary
        Dim oResult As New OrderedDictionary
        oResult("ErrorMessage") = ""
        oResult("Token") = Nothing
        oResult("ClientEncryptedPassword") = Nothing
        Dim iOrgID As Integer
        Dim sUserKey As String = ""
        Dim sPassword As String = GetParam(oOp, "Password") & ""
        Dim sEncrypt As String = GetParam(oOp, "ClientEncryptParam") & ""

        If GetParam(oOp, "WDSKey") & "" = "" Then
            oResult("ErrorMessage") = "35001 WDSKey is required."
        ElseIf Not Integer.TryParse(GetParam(oOp, "OrgID"), iOrgID) Then
            oResult("ErrorMessage") = "35002 Invalid OrgID."
        ElseIf sEncrypt <> "ENCRYPTEDYES" And sEncrypt <> "ENCRYPTEDNO" Then
            oResult("ErrorMessage") = "35003 ClientEncryptParam must be ENCRYPTEDYES or ENCRYPTEDNO."
        Else
            sUserKey = iOrgID & "_" & (GetParam(oOp, "UserName") & "").Trim().ToLower()
            Dim sExpected As String = ""
            If sEncrypt = "ENCRYPTEDNO" Then
                goUsers.TryGetValue(sUserKey, sExpected)
            ElseIf goUsers.ContainsKey(sUserKey) Then
                goEncrypted.TryGetValue(sUserKey, sExpected)
            End If
            If sPassword = "" OrElse sPassword <> sExpected Then oResult("ErrorMessage") = ERR_LOGIN
        End If

        If oResult("ErrorMessage") = "" Then
            If Not goEncrypted.ContainsKey(sUserKey) Then
                goEncrypted(sUserKey) = Guid.NewGuid().ToString("N")
                File.AppendAllText(Path.Combine(gsDataDir, "encrypted.txt"), sUserKey & "," & goEncrypted(sUserKey) & vbLf)
            End If
            Dim oSession As New clsSession
            oSession.sUserKey = sUserKey
            oSession.dLastUse = DateTime.UtcNow
            Dim sToken As String = Guid.NewGuid().ToString()
            goTokens(sToken) = oSession
            oResult("Token") = sToken
            oResult("ClientEncryptedPassword") = goEncrypted(sUserKey)
        End If
        oOut("VError") = oResult("ErrorMessage")
        Return oResult
    End Function

    Public Function ClientGetAddInVersion(ByVal oOp As XmlElement) As OrderedDictionary
        Dim oResult As New OrderedDictionary
        oResult("ErrorMessage") = ""
        oResult("Version") = gsVersion
        oResult("URL") = gsBaseURL & "downloads/"
        Return oResult
    End Function

    Public Function ClientGetUploadPath(ByVal oOp As XmlElement) As OrderedDictionary
        Dim oResult As New OrderedDictionary
        Dim oSession As clsSession = Nothing
        oResult("ErrorMessage") = CheckToken(GetParam(oOp, "Token"), oSession)
        oResult("UploadPath") = Nothing
        If oResult("ErrorMessage") = "" Then
            ' A timestamp and a counter, so two calls in the same second get different folders.
            Dim sStamp As String = DateTime.Now.ToString("yyyyMMdd-HHmmss")
            Dim iCount As Integer = 1
            Do While Directory.Exists(UserFolder(oSession) & UPLOAD_ROOT & sStamp & "-" & iCount)
                iCount += 1
            Loop
            Directory.CreateDirectory(UserFolder(oSession) & UPLOAD_ROOT & sStamp & "-" & iCount)
            oResult("UploadPath") = UPLOAD_ROOT & sStamp & "-" & iCount & "/"
        End If
        Return oResult
    End Function

    Public Function AppendChunkGZip(ByVal oOp As XmlElement) As OrderedDictionary
        Dim oResult As New OrderedDictionary
        Dim oSession As clsSession = Nothing
        Dim sFile As String = ""
        oResult("ErrorMessage") = CheckToken(GetParam(oOp, "Token"), oSession)
        oResult("ChunkAppended") = False
        If oResult("ErrorMessage") = "" Then
            If Not ResolveFile(oSession, GetParam(oOp, "Path"), sFile) Then
                oResult("ErrorMessage") = "35004 Invalid upload path: " & GetParam(oOp, "Path")
            Else
                Try
                    Dim aBuffer() As Byte = Convert.FromBase64String(GetParam(oOp, "Buffer"))
                    Dim oChunk As New MemoryStream
                    Using oZip As New GZipStream(New MemoryStream(aBuffer), CompressionMode.Decompress)
                        oZip.CopyTo(oChunk)
                    End Using
                    Using oOutFile As New FileStream(sFile, FileMode.Append, FileAccess.Write)
                        oChunk.WriteTo(oOutFile)
                    End Using
                    oResult("ChunkAppended") = True
                Catch ex As Exception
                    oResult("ErrorMessage") = "35005 Invalid chunk: " & ex.Message
                End Try
            End If
        End If
        Return oResult
    End Function

    Public Function SendItemsELink(ByVal oOp As XmlElement) As OrderedDictionary
        Dim oResult As New OrderedDictionary
        Dim oSession As clsSession = Nothing
        Dim oURLs As New List(Of String)
        Dim oNew As New Dictionary(Of String, String())
        oResult("ErrorMessage") = CheckToken(GetParam(oOp, "Token"), oSession)
        oResult("ELinkSent") = False
        oResult("ELinkURLs") = Nothing
        If oResult("ErrorMessage") <> "" Then Return oResult

        Dim oItems As XmlElement = FirstChild(oOp, "Items")
        If oItems IsNot Nothing Then
            For Each oItem As XmlNode In oItems.ChildNodes
                If Not TypeOf oItem Is XmlElement Then Continue For
                Dim sPath As String = GetParam(oItem, "Path")
                Dim sFile As String = ""
                If (GetParam(oItem, "Type") & "").ToLower() <> "file" Then
                    oResult("ErrorMessage") = "35007 Only files can be linked: " & sPath
                ElseIf Not ResolveFile(oSession, sPath, sFile) OrElse Not File.Exists(sFile) Then
                    oResult("ErrorMessage") = "35006 Item not found: " & sPath
                End If
                If oResult("ErrorMessage") <> "" Then Return oResult
                Dim sID As String = Guid.NewGuid().ToString("N")
                oNew(sID) = New String() {sFile, GetParam(oOp, "Password") & ""}
                oURLs.Add(gsBaseURL & "elink/" & sID)
            Next
        End If
        If oURLs.Count = 0 Then
            oResult("ErrorMessage") = "35008 No items to send."
            Return oResult
        End If
        For Each sID As String In oNew.Keys
            goLinks(sID) = oNew(sID)
            File.AppendAllText(Path.Combine(gsDataDir, "links.txt"), sID & vbTab & _
                Convert.ToBase64String(Encoding.UTF8.GetBytes(oNew(sID)(1))) & vbTab & oNew(sID)(0) & vbLf)
        Next
        oResult("ELinkSent") = True
        oResult("ELinkURLs") = oURLs
        Return oResult
    End Function

    ' Empty when the token is known and used within --token-seconds (then its time is refreshed).
    Private Function CheckToken(ByVal sToken As String, ByRef oSession As clsSession) As String
        If sToken Is Nothing OrElse Not goTokens.TryGetValue(sToken, oSession) Then Return ERR_TOKEN
        If (DateTime.UtcNow - oSession.dLastUse).TotalSeconds > giTokenSeconds Then
            goTokens.Remove(sToken)
            Return ERR_TOKEN
        End If
        oSession.dLastUse = DateTime.UtcNow
        Return ""
    End Function

    Private Function UserFolder(ByVal oSession As clsSession) As String
        Return Path.Combine(Path.Combine(gsDataDir, "files"), oSession.sUserKey)
    End Function

    ' "/Attach File Link/<folder>/<name>": the folder must be one given to this user (it exists in the
    ' user's area, and only ClientGetUploadPath makes folders there), the name a plain file name.
    Private Function ResolveFile(ByVal oSession As clsSession, ByVal sPath As String, ByRef sFile As String) As Boolean
        If sPath Is Nothing OrElse Not sPath.StartsWith(UPLOAD_ROOT) Then Return False
        Dim aParts() As String = sPath.Substring(UPLOAD_ROOT.Length).Split("/"c)
        If aParts.Length <> 2 OrElse Not SafeName(aParts(0)) OrElse Not SafeName(aParts(1)) Then Return False
        If Not Directory.Exists(UserFolder(oSession) & UPLOAD_ROOT & aParts(0)) Then Return False
        sFile = UserFolder(oSession) & UPLOAD_ROOT & aParts(0) & "/" & aParts(1)
        Return True
    End Function

    Public Function SafeName(ByVal sName As String) As Boolean
        If sName Is Nothing OrElse sName.Trim() = "" OrElse sName = "." OrElse sName = ".." Then Return False
        If sName.Contains("/") Or sName.Contains("\") Then Return False
        Return sName.IndexOfAny(Path.GetInvalidFileNameChars()) < 0
    End Function

End Module
