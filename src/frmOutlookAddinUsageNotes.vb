''' <summary>
''' A help dialog that, on load, titles itself and fills its notes box with an intro line, four
''' numbered steps for sending files as a web link, and a closing line for recipients. The text is
''' built from the shared organization name, add-in description and button caption, and its Close
''' button only closes the dialog.
''' </summary>
Public Class frmOutlookAddinUsageNotes

    Private Sub frmOutlookAddinUsageNotes_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "How to Use " & gsOrganizationName & " " & gsAddinTypeDescription
        ' The vbCrLf pairs put blank lines around the numbered steps, and the doubled quotes put
        ' quotation marks around the button names.
        txtNotes.Text = "Send files of any size, by inserting a web link that is automatically generated for you." & vbCrLf & vbCrLf & _
            "1. In a new mail, click """ & gsButtonCaption & """ on the ribbon, on the Standard toolbar or in the Insert menu." & vbCrLf & _
            "2. Log in to your " & gsOrganizationName & " account." & vbCrLf & _
            "3. Click ""Add Files..."" to choose the files, enter a password for guests if you like, and click ""UPLOAD NOW""." & vbCrLf & _
            "4. A web link to those files is inserted into your mail automatically." & vbCrLf & vbCrLf & _
            "Recipients simply click the link to download a copy of the files directly from " & gsOrganizationName & "."
        ' Setting the selection length to zero leaves none of the filled-in notes selected when
        ' the box shows them.
        txtNotes.SelectionLength = 0
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

End Class
