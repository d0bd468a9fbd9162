' The add-in loaded by the Outlook stand-in, its ribbon and its Outlook 2003
' compose buttons, and the rules of cInspector.
Imports System.Xml
Imports Microsoft.Office.Interop.Outlook
Imports OutlookHost

''' <summary>
''' Sharing the "Service" collection with LoginTests makes xUnit run these classes one after the
''' other, which the tests rely on because both read and reset the same global login state, such as
''' gsToken.
''' </summary>
<Collection("Service")>
Public Class ConnectTests

    ''' <summary>
    ''' The add-in is looked up in the test run's base directory, so the DLL has to be present in
    ''' the test output folder.
    ''' </summary>
    Private Shared sAddIn As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "BribeLio.dll")

    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test starts logged out with the add-in
    ''' freshly loaded.
    ''' </summary>
    Public Sub New()
        LoggedOut()
        Host.LoadAddIn(sAddIn)
    End Sub

    <Fact>
    Public Sub LoadAddsTheButtonsToANewMailAndUnloadLetsGo()
        ' A new compose window must get exactly one toolbar button and one Insert menu item; the
        ' ampersand in the menu text marks L as its access key.
        Dim frm As frmCompose = Host.NewMail()
        Assert.Same(Host.App, Connect.applicationObject)
        Assert.Equal({"Attach File Link"}, frm.tsStandard.Items.Cast(Of ToolStripItem).Select(Function(o) o.Text))
        Assert.Equal({"Attach File &Link"}, frm.mnuInsert.DropDownItems.Cast(Of ToolStripItem).Select(Function(o) o.Text))

        ' Closing the window must take both buttons back off the inspector's command bars, leaving
        ' zero controls in each.
        frm.Close()
        Assert.Equal(0, frm.Inspector.CommandBars("Standard").Controls.Count)
        Assert.Equal(0, frm.Inspector.CommandBars("Insert").Controls.Count)

        ' The splash is shown before unloading so the test can check that unloading both closes it
        ' and sets it to Nothing; a new one is assigned afterwards because other tests read
        ' Connect.frmSplash.Visible.
        Connect.frmSplash.Show()
        Host.UnloadAddIn()
        Assert.Null(Connect.applicationObject)
        Assert.Null(Connect.frmSplash)
        Connect.frmSplash = New frmSplash
    End Sub

    <Fact>
    Public Sub RibbonShowsTheOrganizationAndItsButtonStartsTheFlow()
        Dim frm As frmCompose = Host.NewMail()
        Dim oTab As TabPage = frm.tabRibbon.TabPages(0)
        Assert.Equal("RenvaTia", oTab.Text)
        Assert.Equal("RenvaTia", oTab.Controls(0).Text)
        Dim btn As Control = frm.Controls.Find("SendFilesButton", True)(0)
        Assert.Equal("Attach File Link", btn.Text)
        ' The tooltip is normalised to CRLF before comparing: "a\r\nb" first becomes "a\r\r\nb"
        ' and then "a\r\nb" again, while "a\nb" becomes "a\r\nb", so either line ending passes.
        Assert.StartsWith("Send Files via RenvaTia Link" & vbCrLf & "Send files of any size", frm.ttRibbon.GetToolTip(btn).Replace(vbLf, vbCrLf).Replace(vbCr & vbCrLf, vbCrLf))

        ' With no login yet, the click has to run the version check, open the login form and hide
        ' the splash.
        Host.RibbonButton_Click(btn, EventArgs.Empty)
        Assert.True(gbDLLVersionChecked)
        Assert.NotNull(OpenForm(Of frmLogin)())
        Assert.False(Connect.frmSplash.Visible)
        frm.Close()
    End Sub

    <Fact>
    Public Sub RibbonMarkupIsOnlyForTheComposeWindowAndNamesConnectsCallbacks()
        ' GetCustomUI gives an empty string for a read window, so the ribbon only appears when
        ' composing.
        Dim oConnect As New Connect
        Assert.Equal("", oConnect.GetCustomUI("Microsoft.Outlook.Mail.Read"))
        Dim xDoc As New XmlDocument
        xDoc.LoadXml(oConnect.GetCustomUI("Microsoft.Outlook.Mail.Compose"))
        ' Callback attributes are picked by name (starting with "get" or "on", or exactly
        ' loadImage); there must be seven, and GetMethod without binding flags only finds public
        ' methods, so each one must be public on Connect.
        Dim sCallbacks = xDoc.SelectNodes("//@*").Cast(Of XmlAttribute).Where(Function(a) a.Name.StartsWith("get") Or a.Name.StartsWith("on") Or a.Name = "loadImage")
        Assert.Equal(7, sCallbacks.Count)
        For Each oAttribute As XmlAttribute In sCallbacks
            Assert.NotNull(GetType(Connect).GetMethod(oAttribute.Value))
        Next
        ' The image attribute must name a bitmap in the add-in's resources.
        Dim sImage As String = xDoc.SelectSingleNode("//@image").Value
        Assert.IsType(Of Drawing.Bitmap)(BribeLio.My.Resources.ResourceManager.GetObject(sImage))
    End Sub

    <Fact>
    Public Sub ToolbarClickOpensTheUploadFormWhenLoggedIn()
        Dim frm As frmCompose = Host.NewMail()
        ' Logging in first, without remembering anything, means the toolbar click goes straight to
        ' the upload form rather than to the login form.
        Assert.True(LoginToRenvaTia("alice", "alicepw", "ENCRYPTEDNO", "", False))
        frm.tsStandard.Items(0).PerformClick()
        Assert.NotNull(OpenForm(Of frmFileUpload)())
        Assert.Null(OpenForm(Of frmLogin)())
        frm.Close()
    End Sub

    <Fact>
    Public Sub InspectorAddsTheButtonsOnceAndLeavesOtherItemsAlone()
        Dim frm As frmCompose = Host.NewMail()
        ' Raising Open again for the same mail must not add a second set of buttons.
        frm.Mail.RaiseOpen()
        Assert.Equal(1, frm.Inspector.CommandBars("Standard").Controls.Count)
        Assert.Equal(1, frm.Inspector.CommandBars("Insert").Controls.Count)

        ' A window of something that is not a mail is not taken over: closing the mail still removes its buttons.
        Host.App.Inspectors.RaiseNewInspector(New Inspector(New NotAMail))
        frm.Close()
        Assert.Equal(0, frm.Inspector.CommandBars("Standard").Controls.Count)
    End Sub

    ''' <summary>
    ''' A minimal item exposing only a Class property, whose value is one the add-in does not treat
    ''' as a mail.
    ''' </summary>
    Public Class NotAMail
        Public ReadOnly Property [Class]() As Integer
            Get
                Return 26
            End Get
        End Property
    End Class
End Class
