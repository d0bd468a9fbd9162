Imports System.Net
Imports System.ComponentModel

Public Class frmDownload
    Public URL As String = ""
    Private FilePath As String = ""
    Private isDownloading As Boolean
    Private DownloadCancelled As Boolean = False
    Private Sub webClient_DownloadFileCompleted _
        (ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs) _
        Handles webClient.DownloadFileCompleted
        Const cCaption As String = "DownloadFileCompleted"

        isDownloading = False
        ' Detect if an error occurred during download, and if so warn the user.
        If DownloadCancelled = False Then
            If (e.Error Is Nothing) Then
                MessageBox.Show("Download Complete", "Download Complete")
                Process.Start(FilePath)

            Else
                MessageBox.Show(cCaption & ":" & ControlChars.CrLf _
                    & "An error occurred while downloading the file. Please download and run the file from (" & URL & ") using your web browser.", _
                      "Message from" & gsOrganizationName)
            End If
        End If
        Me.Close()
    End Sub

    Private Sub webClient_DownloadProgressChanged _
        (ByVal sender As Object, ByVal e As System.Net.DownloadProgressChangedEventArgs) _
        Handles webClient.DownloadProgressChanged

        Me.downloadProgressBar.Value = e.ProgressPercentage
    End Sub
    Private Sub frmDownload_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sFileName As String
        Const cCaption As String = "Download_Load"
        Dim OurURI As New Uri(URL)
        sFileName = gsAddinSetupName
        Try
            ' Grab the user's temp directory path by accessing the environment variable
            ' "temp"
            Dim TempDirectoryPath As String = Environment.GetEnvironmentVariable("temp")
            If TempDirectoryPath = "" Then
                TempDirectoryPath = InputBox("Please enter the full path of the folder where the file is to be saved:", "Save Location", "c:\").Trim
                If TempDirectoryPath = "" Then
                    Me.Close()
                    Exit Sub
                End If
            End If
            ' Append a "\" if it doesn't already exist so that we will be able to access the
            ' temp directory once we sepcify the filename.
            If TempDirectoryPath.Substring(TempDirectoryPath.Length - 1) <> "\" Then
                TempDirectoryPath = TempDirectoryPath + "\"
            End If
            ' Specify the filename to where the resource will be saved/downloaded to
            FilePath = TempDirectoryPath + sFileName
            ' Register the progress bar.
            Me.downloadProgressBar.Value = 0
            ' Download the resource.
            Me.webClient.DownloadFileAsync(OurURI, FilePath)
            ' Set the flag that we are downloading
            isDownloading = True
        Catch exc As Exception
            MessageBox.Show(cCaption & ":" & ControlChars.CrLf _
                      & "An error occurred while downloading the file. Please download and run the file from (" & URL & ") using your web browser.", _
                        "Message from" & gsOrganizationName)
            Me.Close()
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        If isDownloading = True Then
            DownloadCancelled = True
            webClient.CancelAsync()
        End If
        Me.Close()
    End Sub
End Class
