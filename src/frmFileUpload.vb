' Lets the user pick files, uploads them to a web service and puts share links for them at the top
' of the mail item being written. Choosing files fills lstFiles and adds their sizes to TotalSize.
' Upload first gets a server folder from GetUploadPath. UploadFiles then sends each file in
' gzip-compressed chunks, updating the progress labels and pumping messages so that a Cancel click
' can set UploadCancelled. After every file is sent it requests the links. Every web call that
' fails with a timed-out token logs in again and repeats with the new gsToken.
Imports BribeLio.modReuse

Public Class frmFileUpload

    ''' <summary>
    ''' Set only by btnCancel_Click and reset before each upload; UploadFiles sees it only after
    ''' Application.DoEvents in the chunk loop, so a cancel takes effect between chunks.
    ''' </summary>
    Private UploadCancelled As Boolean = False
    ''' <summary>
    ''' Sum of file lengths taken when each file was chosen, reset only by btnClear_Click; it is the
    ''' base for the percentage and the time left.
    ''' </summary>
    Private TotalSize As Long = 0
    ''' <summary>
    ''' Title built on Load, kept so BackToFileList can restore it after the progress title.
    ''' </summary>
    Private sListTitle As String = ""

#Region "File Menu Options"
    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        OpenFileDialog1.Title = "Open File"
        OpenFileDialog1.ShowDialog()
    End Sub

    Private Sub btnUpload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpload.Click
        Dim sUploadPath As String
        If lstFiles.Items.Count > 0 Then
            sUploadPath = ""
            ' GetUploadPath shows its own message on failure and leaves the path empty, so an
            ' empty result just stops here.
            Call GetUploadPath(sUploadPath)
            If sUploadPath = "" Then
                Exit Sub
            End If
            panelSelectFile.Visible = False
            PanelPassword.Visible = False
            Call InitializePanelProgress()
            Me.Text = "Please Wait: File Upload In Progress..."
            panelProgress.Visible = True
            UploadCancelled = False
            ' Lets the panel changes paint before UploadFiles keeps the UI thread busy.
            Application.DoEvents()
            UploadFiles(sUploadPath)
        Else
            MessageBox.Show("You must select a file first.", "Message from " & gsOrganizationName)
        End If

    End Sub

    Private Sub InitializePanelProgress()
        lblUploading.Text = ""
        lblProgress.Text = ""
        lblElapsed.Text = ""
        lblTimeLeft.Text = ""
        lblPercentage.Text = ""
        lblUploaded.Text = ""
        lblUploadSpeed.Text = ""
    End Sub

    ''' <summary>
    ''' Sends each file in chunks through CompressByte and AppendChunkGZip, showing the progress after
    ''' each chunk, then asks for the links and puts them into the mail being written.
    ''' </summary>
    Private Sub UploadFiles(ByVal UploadPath As String)
        ' Raw bytes read per chunk before compression; a 600000-byte file goes as 262144, 262144
        ' and 75712 bytes.
        Const ciChunkSize As Integer = 262144
        Dim proxy As New WebReference.FAWAPI
        Dim wsCall As String = "UploadFiles"
        Dim oItems As New List(Of WebReference.ItemDetails)
        Dim lUploaded As Long = 0
        Dim lSent As Long = 0
        Dim dtStart As DateTime = Now
        Dim dElapsed As Double
        Dim sError As String = ""
        Try
            For i As Integer = 0 To lstFiles.Items.Count - 1
                Dim sFileName As String = System.IO.Path.GetFileName(lstFiles.Items(i))
                lblUploading.Text = sFileName
                lblProgress.Text = "File " & (i + 1) & " of " & lstFiles.Items.Count
                Using fs As New System.IO.FileStream(lstFiles.Items(i), System.IO.FileMode.Open, System.IO.FileAccess.Read)
                    ' One chunk at least, so that an empty file is made too.
                    Do
                        ' The size is the smaller of the chunk size and the bytes left; with
                        ' nothing left the upper bound is -1, giving a zero-length array.
                        Dim byteChunk(CInt(Math.Min(ciChunkSize, fs.Length - fs.Position)) - 1) As Byte
                        fs.Read(byteChunk, 0, byteChunk.Length)
                        Dim byteCompressed() As Byte = CompressByte(byteChunk, sError)
                        If byteCompressed Is Nothing Then
                            BackToFileList(sError)
                            Exit Sub
                        End If

                        Dim oChunk As WebReference.AppendChunkResult
                        ' Repeats only when the error is a timed-out token and logging in again
                        ' gave a token; the same compressed chunk is resent with the new gsToken.
                        Do
                            oChunk = proxy.AppendChunkGZip(gsToken, UploadPath & sFileName, byteCompressed)
                        Loop While oChunk.ErrorMessage <> "" AndAlso LoggedInAgain(oChunk.ErrorMessage)
                        If oChunk.ErrorMessage <> "" Then
                            BackToFileList(APIErrorSansNumericCode(oChunk.ErrorMessage))
                            Exit Sub
                        End If

                        ' lUploaded counts bytes read from disk, lSent counts compressed bytes
                        ' sent; progress and speed use lUploaded.
                        lUploaded += byteChunk.Length
                        lSent += byteCompressed.Length
                        dElapsed = Now.Subtract(dtStart).TotalMilliseconds
                        lblElapsed.Text = FormatTime(dElapsed)
                        If TotalSize > 0 Then
                            ' Integer division gives a whole percent, e.g. 300000 of 1000000 gives
                            ' 30; the Min keeps it at 100 if a file grew after TotalSize was
                            ' summed.
                            ProgressBar1.Value = CInt(Math.Min(100, lUploaded * 100 \ TotalSize))
                            lblPercentage.Text = ProgressBar1.Value & "%"
                            ' Time per byte so far times bytes left, e.g. 10000 ms for 262144
                            ' bytes with 786432 left gives 30000 ms, shown as 0h 00m 30s.
                            If lUploaded > 0 Then lblTimeLeft.Text = FormatTime(dElapsed / lUploaded * Math.Max(0, TotalSize - lUploaded))
                        End If
                        lblUploaded.Text = SizeString(lUploaded) & " of " & SizeString(TotalSize)
                        ' Bytes per second from the uncompressed count, e.g. 524288 bytes in 2000
                        ' ms gives 262144, shown as 256 KB/sec.
                        If dElapsed > 0 Then lblUploadSpeed.Text = SizeString(CLng(lUploaded * 1000 / dElapsed)) & "/sec"
                        ' gzip made the chunks smaller than the files, so more is uploaded than is sent.
                        speedBurst.Visible = (lSent < lUploaded)

                        ' Runs the Cancel click handler, if clicked, before the flag is checked.
                        Application.DoEvents()
                        If UploadCancelled Then
                            BackToFileList("")
                            Exit Sub
                        End If
                    Loop While fs.Position < fs.Length
                End Using

                ' Added only after all of a file's chunks succeed, so oItems keeps the order of
                ' lstFiles.
                Dim oItem As New WebReference.ItemDetails
                oItem.Type = "File"
                oItem.Path = UploadPath & sFileName
                oItems.Add(oItem)
            Next

            Dim oLinks As WebReference.SendElinkResult
            Do
                ' The password box text is passed as it stands, empty or not.
                oLinks = proxy.SendItemsELink(gsToken, oItems.ToArray, txtPassword.Text)
            Loop While oLinks.ErrorMessage <> "" AndAlso LoggedInAgain(oLinks.ErrorMessage)
            If oLinks.ErrorMessage <> "" Then
                BackToFileList(APIErrorSansNumericCode(oLinks.ErrorMessage))
                Exit Sub
            End If

            Dim sLinks As String = ""
            ' Pairs the i-th URL with the i-th item by position.
            For i As Integer = 0 To oLinks.ELinkURLs.Length - 1
                sLinks &= System.IO.Path.GetFileName(oItems(i).Path) & ": " & oLinks.ELinkURLs(i).URL & vbCrLf
            Next
            ' Late-bound access to the item in the active inspector of the host application; the
            ' links go above the existing body.
            Dim oMail As Object = Connect.applicationObject.ActiveInspector.CurrentItem
            oMail.Body = sLinks & oMail.Body

            ' Reached only on full success; every failure goes through BackToFileList and keeps
            ' the form open to try again.
            Me.Close()
        Catch ex As Exception
            ' Catches any failure, such as opening a file or the late-bound mail access, and shows
            ' it with the call name in front.
            BackToFileList(wsCall & ":" & ControlChars.CrLf & ex.Message)
        Finally
            proxy = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' After a timed-out token, logs in again as GetUploadPath does; True when there is a new token.
    ''' </summary>
    Private Function LoggedInAgain(ByVal ErrorMessage As String) As Boolean
        ' Other errors give False at once, ending the caller's retry loop; True only if gsToken is
        ' non-empty after DoLogin.
        If TokenTimedOut(ErrorMessage) Then
            DoLogin(False)
            Return gsToken <> ""
        End If
        Return False
    End Function

    ''' <summary>
    ''' Shows the error, if any, and goes back from the progress view to the file list.
    ''' </summary>
    Private Sub BackToFileList(ByVal sError As String)
        ' Cancel passes an empty string, so it goes back without a message box.
        If sError <> "" Then
            MessageBox.Show(sError, "Message from " & gsOrganizationName)
        End If
        panelProgress.Visible = False
        ' Hides the label that btnCancel_Click shows.
        lblCancelling.Visible = False
        panelSelectFile.Visible = True
        PanelPassword.Visible = True
        Me.Text = sListTitle
    End Sub

    ''' <summary>
    ''' Writes the result through the ByRef parameter, which stays empty on every error path.
    ''' </summary>
    Private Sub GetUploadPath(ByRef UploadPath As String)
        UploadPath = ""

        Dim proxy As New WebReference.FAWAPI
        Dim wsCall As String = "GetUploadPath"
        Dim oReply As WebReference.ClientGetUploadPathResult
        Try
            ' Leaves the loop only on success or through Exit Sub; it runs again only after a
            ' timed-out token is replaced by a non-empty one.
            While True
                oReply = proxy.ClientGetUploadPath(gsToken)

                If oReply.ErrorMessage <> "" Then
                    If TokenTimedOut(oReply.ErrorMessage) Then
                        DoLogin(False)
                        If gsToken = "" Then
                            MessageBox.Show(oReply.ErrorMessage, "Message from " & gsOrganizationName)
                            Exit Sub
                        End If
                    Else
                        MessageBox.Show(oReply.ErrorMessage, "Message from " & gsOrganizationName)
                        Exit Sub
                    End If
                Else
                    Exit While
                End If
            End While

            ' Reached only when the last reply had no error.
            UploadPath = oReply.UploadPath
            oReply = Nothing
        Catch ex As Exception
            MessageBox.Show(wsCall & ":" & ControlChars.CrLf & ex.Message, "Message from " & gsOrganizationName)
        Finally
            oReply = Nothing
            proxy = Nothing
        End Try

    End Sub

    Private Sub frmFileUpload_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Also saved in sListTitle, because the upload and cancel titles replace it.
        Me.Text = "Select Files to Share  (you are logged in as " & UCase(UserNameWithoutOrgID(gsUserName)) & ")"
        sListTitle = Me.Text

        ProgressBar1.Minimum = 0
        ProgressBar1.Maximum = 100
        ProgressBar1.Value = 0

        ' Both panels are placed at run time, whatever the designer set.
        panelSelectFile.Location = New System.Drawing.Point(119, 12)
        panelProgress.Location = New System.Drawing.Point(119, 26)
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Only sets the flag and switches panels; the running upload stops at its next check, and
        ' BackToFileList then shows the file list again.
        UploadCancelled = True
        panelProgress.Visible = False
        Me.Text = "Please Wait: Cancelling..."
        lblCancelling.Visible = True
        PanelPassword.Visible = True
    End Sub

    ''' <summary>
    ''' Thresholds are 1024, 1048576 and 1073741824 bytes, rounded to one decimal; 1536 gives 1.5
    ''' KB, while 1048575 rounds to 1024 KB.
    ''' </summary>
    Private Function SizeString(ByVal Size As Long) As String
        Dim FileSizeStr As String

        If Size < 1024 Then
            FileSizeStr = Size.ToString & " bytes"
        Else
            If Size < 1048576 Then
                FileSizeStr = Math.Round(Size / 1024, 1).ToString & " KB"
            Else
                If Size < 1073741824 Then
                    FileSizeStr = Math.Round(Size / 1048576, 1).ToString & " MB"
                Else
                    FileSizeStr = Math.Round(Size / 1073741824, 1).ToString & " GB"
                End If
            End If
        End If
        Return FileSizeStr
    End Function

    ''' <summary>
    ''' Hours unpadded, minutes and seconds padded to two digits; 3725000 ms gives 1h, then 125000
    ''' ms left gives 02m, then 5000 ms left gives 05s.
    ''' </summary>
    Function FormatTime(ByVal MilliSeconds As Double) As String
        Dim Hours, Minutes, Seconds As Integer
        Dim Result As String = ""
        Dim Item As String = ""


        ' Hours
        Hours = CInt(Math.Floor(MilliSeconds / 3600000))
        Result = Hours.ToString & "h"
        MilliSeconds -= Hours * 3600000


        ' Minutes
        Minutes = CInt(Math.Floor(MilliSeconds / 60000))
        Item = Minutes.ToString
        If Item.Length = 1 Then Item = "0" & Item
        Result &= " " & Item & "m"

        MilliSeconds -= Minutes * 60000


        ' Seconds
        Seconds = CInt(Math.Floor(MilliSeconds / 1000))
        Item = Seconds.ToString
        If Item.Length = 1 Then Item = "0" & Item
        Result &= " " & Item & "s"

        Return Result
    End Function

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Appends to the current list without checking duplicates, so a path chosen twice is listed
    ''' and counted twice in TotalSize.
    ''' </summary>
    Private Sub OpenFileDialog1_FileOk(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk
        If OpenFileDialog1.FileNames.Length > 0 Then
            Dim i As Integer
            Dim info As System.IO.FileInfo
            For i = 0 To OpenFileDialog1.FileNames.Length - 1
                lstFiles.Items.Add(OpenFileDialog1.FileNames(i))
                info = New System.IO.FileInfo(OpenFileDialog1.FileNames(i))
                TotalSize += info.Length
            Next
        End If
        ' Upload stays hidden until at least one file is listed.
        If lstFiles.Items.Count > 0 Then
            btnUpload.Visible = True

            lblFiles.Text = "Selected Files: " & lstFiles.Items.Count
            lblTotalSize.Text = "Total Size to Upload: " & SizeString(TotalSize)
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Clears the list and TotalSize together, so the sums match the list again.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        lstFiles.Items.Clear()
        TotalSize = 0
        lblFiles.Text = "Selected Files: 0"
        lblTotalSize.Text = "Total Size to Upload: 0 bytes"
        btnUpload.Visible = False
    End Sub

    ''' <summary>
    ''' Same help as PictureBox1_Click.
    ''' </summary>
    Private Sub HowToUseLabel_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles HowToUseLabel.LinkClicked
        ShowHowToUse()
    End Sub

    Private Sub LoginAgainLabel_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LoginAgainLabel.LinkClicked
        ShowLoginForm(False)
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        ShowHowToUse()
    End Sub

    Private Sub PasswordLabel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasswordLabel.Click

    End Sub

    Private Sub Label8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label8.Click

    End Sub
End Class
