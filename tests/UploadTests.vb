' The upload form, from the chosen files to the links in the mail, and the error log;
' with the rules that they rest on.
Imports System.IO
Imports System.Net
Imports Microsoft.Office.Interop.Outlook

<Collection("Service")>
Public Class UploadTests

    Private oMail As New MailItem
    Private frm As New frmFileUpload

    ''' <summary>
    ''' Each test begins logged out, with any remembered login forgotten and open forms closed, and
    ''' then makes a mail with the body "Hello" the item of the active inspector, which the add-in
    ''' reaches through Connect.applicationObject.
    ''' </summary>
    Public Sub New()
        LoggedOut()
        oMail.Body = "Hello"
        Dim oApp As New Microsoft.Office.Interop.Outlook.Application
        oApp.ActiveInspector = New Inspector(oMail)
        Connect.applicationObject = oApp
    End Sub

    Private Function AddFiles(ParamArray nSizes() As Integer) As List(Of String)
        Dim sFiles As New List(Of String)
        ' Seeding with the count of sizes gives the same bytes on every run of the same call.
        Dim oRandom As New Random(nSizes.Length)
        Dim oTotalSize As Reflection.FieldInfo = frm.GetType().GetField("TotalSize", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        For Each nSize As Integer In nSizes
            Dim sFile As String = Path.Combine(Path.GetTempPath(), "upload" & nSize & ".bin")
            Dim byteData(nSize - 1) As Byte
            oRandom.NextBytes(byteData)
            ' The first half of each file is zeros and the rest is random, so 1000 bytes gives 500
            ' zeros and then 500 random bytes.
            Array.Clear(byteData, 0, nSize \ 2)
            File.WriteAllBytes(sFile, byteData)
            sFiles.Add(sFile)
            frm.lstFiles.Items.Add(sFile)
            ' The files go straight into lstFiles, so the private TotalSize field is raised by
            ' reflection as well; for 700000 and 1000 it grows by 701000.
            oTotalSize.SetValue(frm, CLng(oTotalSize.GetValue(frm)) + nSize)
        Next
        Return sFiles
    End Function

    <Fact>
    Public Sub UploadPutsALinkToEachFileIntoTheMail()
        ' The token has timed out: the remembered login gets a new one and the upload goes on.
        Dim sEncrypted As String = ""
        ' Logging in with the encrypted password stored lets a remembered login be replayed later.
        Assert.True(LoginToRenvaTia("alice", "alicepw", "ENCRYPTEDNO", sEncrypted, False))
        SaveRegistryInfo(False, True, sEncrypted)
        ' The service rejects this token, so the upload can only go on if the form gets a fresh
        ' token through the remembered login.
        gsToken = "expired"

        frm.Show()
        Dim sFiles As List(Of String) = AddFiles(700000, 1000)
        frm.txtPassword.Text = "guest"
        CallPrivate(frm, "btnUpload_Click", Nothing, EventArgs.Empty)

        Assert.True(frm.IsDisposed)
        ' The mail gets one line per file, in the order the files were added, ahead of the old
        ' text, so with two files "Hello" is the third line.
        Dim sLines() As String = oMail.Body.Split({vbCrLf}, StringSplitOptions.None)
        Assert.Equal("Hello", sLines(2))
        Dim oClient As New WebClient
        For i As Integer = 0 To 1
            Dim sName As String = Path.GetFileName(sFiles(i))
            Assert.StartsWith(sName & ": http://127.0.0.1:8732/elink/", sLines(i))
            Dim sURL As String = sLines(i).Substring(sName.Length + 2)
            Dim byteExpected() As Byte = File.ReadAllBytes(sFiles(i))
            ' The stored copy is found by file name anywhere under the data folder and must match
            ' byte for byte.
            Assert.Equal(byteExpected, File.ReadAllBytes(Directory.GetFiles(ServiceFixture.DataDir, sName, SearchOption.AllDirectories).Single()))
            Assert.Equal(byteExpected, oClient.DownloadData(sURL & "?password=guest"))
            ' Without the password, the link answers 403 Forbidden.
            Dim ex As WebException = Assert.Throws(Of WebException)(Function() oClient.DownloadData(sURL))
            Assert.Equal(HttpStatusCode.Forbidden, CType(ex.Response, HttpWebResponse).StatusCode)
        Next
    End Sub

    <Fact>
    Public Sub CancelUploadGoesBackToTheListAndClearListEmptiesIt()
        Assert.True(LoginToRenvaTia("alice", "alicepw", "ENCRYPTEDNO", "", False))
        frm.Show()
        Dim sTitle As String = frm.Text
        AddFiles(600000)
        ' Cancel is pressed as soon as the progress label first changes, which is during the
        ' upload.
        AddHandler frm.lblProgress.TextChanged, Sub() CallPrivate(frm, "btnCancel_Click", Nothing, EventArgs.Empty)
        CallPrivate(frm, "btnUpload_Click", Nothing, EventArgs.Empty)

        Assert.False(frm.IsDisposed)
        Assert.True(frm.panelSelectFile.Visible)
        Assert.False(frm.panelProgress.Visible)
        Assert.False(frm.lblCancelling.Visible)
        Assert.Equal(sTitle, frm.Text)
        ' Only 262144 of the 600000 bytes reach the service before the cancel takes hold.
        Assert.Equal("262144 bytes", New FileInfo(Directory.GetFiles(ServiceFixture.DataDir, "upload600000.bin", SearchOption.AllDirectories).Single()).Length & " bytes")
        Assert.Equal("Hello", oMail.Body)

        CallPrivate(frm, "btnClear_Click", Nothing, EventArgs.Empty)
        Assert.Equal(0, frm.lstFiles.Items.Count)
        Assert.Equal("Total Size to Upload: 0 bytes", frm.lblTotalSize.Text)
        frm.Close()
    End Sub

    <Fact>
    Public Sub CompressByteGivesGzipOfTheWholeInput()
        ' An empty array and 100000 bytes cycling from 0 to 6 must each come back unchanged.
        For Each byteSource() As Byte In {New Byte() {}, Enumerable.Range(0, 100000).Select(Function(i) CByte(i Mod 7)).ToArray()}
            Dim sError As String = ""
            Dim oOut As New MemoryStream
            Using oZip As New Compression.GZipStream(New MemoryStream(CompressByte(byteSource, sError)), Compression.CompressionMode.Decompress)
                oZip.CopyTo(oOut)
            End Using
            Assert.Equal(byteSource, oOut.ToArray())
            Assert.Equal("", sError)
        Next
    End Sub

    <Fact>
    Public Sub FormatTimeAndSizeStringAtTheirUnitEdges()
        ' 59999 ms drops the part second to give 59 s, 3723000 ms is 1 h 2 min 3 s, and 12 hours
        ' stay hours.
        Assert.Equal("0h 00m 59s", frm.FormatTime(59999))
        Assert.Equal("1h 02m 03s", frm.FormatTime(3723000))
        Assert.Equal("12h 00m 00s", frm.FormatTime(43200000))
        ' 1048575 bytes, one short of 1 MB, shows as "1024 KB", and 1536 bytes shows as "1.5 KB".
        Dim oSizes As New Dictionary(Of Long, String) From {{1023, "1023 bytes"}, {1024, "1 KB"}, {1536, "1.5 KB"}, {1048575, "1024 KB"}, {1048576, "1 MB"}, {1073741824, "1 GB"}}
        For Each oSize In oSizes
            Assert.Equal(oSize.Value, CallPrivate(frm, "SizeString", oSize.Key))
        Next
    End Sub

    <Fact>
    Public Sub LogMsgAppendsToTheDailyFile()
        Dim sLocation As String = GetType(Connect).Assembly.Location
        ' The log sits beside the add-in's assembly and is named by today's date as MM-dd-yyyy.
        Dim sFile As String = sLocation.Substring(0, sLocation.LastIndexOf("\") + 1) & "RenvaTiaOutlookAddin" & Format(Now, "MM-dd-yyyy") & ".LOG"
        LogMsg("UploadTests", "first line")
        LogMsg("UploadTests", "second line")
        Dim sLines() As String = File.ReadAllLines(sFile)
        ' Earlier lines of the day remain, so only the last two lines are checked; each ends with
        ' a tab, " : ", a tab, the source, a tab and the message.
        Assert.EndsWith(vbTab & " : " & vbTab & "UploadTests" & vbTab & "first line", sLines(sLines.Length - 2))
        Assert.EndsWith("second line", sLines(sLines.Length - 1))
    End Sub
End Class
