' Stand-in for Outlook: the host program that loads the add-in as Outlook loads a COM add-in. It makes
' the class whose ProgId is "BribeLio.Connect", calls it through IDTExtensibility2, opens a compose window
' (frmCompose) for each new mail and builds the ribbon of that window from the add-in's customUI markup.
' Start: mono Outlook.exe [path/to/BribeLio.dll]   (default: BribeLio.dll beside Outlook.exe)
Imports System.Drawing
Imports System.IO
Imports System.Reflection
Imports System.Runtime.InteropServices
Imports System.Windows.Forms
Imports System.Xml
Imports Extensibility
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop

Namespace OutlookHost

    Public Class Host
        Public Shared App As New Outlook.Application
        Public Shared AddIn As Object
        Public Shared custom As System.Array = New Object() {}
        Public Shared frmMain As Form
        Private Shared sComposeUI As String
        Private Shared sAddInFolder As String

        Public Shared Sub Main(ByVal args() As String)
            Dim sPath As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "BribeLio.dll")
            If args.Length > 0 Then sPath = args(0)
            Application.EnableVisualStyles()
            Try
                LoadAddIn(sPath)
            Catch ex As Exception
                ReportError("loading of " & sPath, ex)
            End Try
            frmMain = MakeMainWindow()
            Application.Run(frmMain)
            UnloadAddIn()
            Environment.Exit(0)
        End Sub

        ' Loads the add-in, makes its Connect class and starts it as Outlook does at its own start.
        Public Shared Function LoadAddIn(ByVal sPath As String) As Object
            sAddInFolder = Path.GetDirectoryName(Path.GetFullPath(sPath))
            RemoveHandler AppDomain.CurrentDomain.AssemblyResolve, AddressOf AddInFolder_AssemblyResolve
            AddHandler AppDomain.CurrentDomain.AssemblyResolve, AddressOf AddInFolder_AssemblyResolve
            Dim oAssembly As [Assembly] = [Assembly].LoadFrom(Path.GetFullPath(sPath))
            AddIn = Nothing
            For Each oType As Type In oAssembly.GetExportedTypes()
                For Each oProgId As ProgIdAttribute In oType.GetCustomAttributes(GetType(ProgIdAttribute), False)
                    If oProgId.Value = "BribeLio.Connect" Then AddIn = Activator.CreateInstance(oType)
                Next
            Next
            If AddIn Is Nothing Then Throw New ApplicationException("No class with ProgId BribeLio.Connect in " & sPath)
            sComposeUI = Nothing
            Try
                CType(AddIn, IDTExtensibility2).OnConnection(App, ext_ConnectMode.ext_cm_Startup, New Object, custom)
                CType(AddIn, IDTExtensibility2).OnStartupComplete(custom)
            Catch ex As Exception
                ReportError("OnConnection/OnStartupComplete", ex)
            End Try
            Return AddIn
        End Function

        ' Finds what the add-in needs in its own folder, whatever the version asked, as a COM add-in's
        ' dependencies are found beside it (e.g. System.Resources.Extensions for its resources).
        Private Shared Function AddInFolder_AssemblyResolve(ByVal sender As Object, ByVal e As ResolveEventArgs) As [Assembly]
            Dim sFile As String = Path.Combine(sAddInFolder, New AssemblyName(e.Name).Name & ".dll")
            If File.Exists(sFile) Then Return [Assembly].LoadFrom(sFile)
            Return Nothing
        End Function

        ' What Outlook does when it closes: OnBeginShutdown, then OnDisconnection.
        Public Shared Sub UnloadAddIn()
            If AddIn Is Nothing Then Exit Sub
            Try
                CType(AddIn, IDTExtensibility2).OnBeginShutdown(custom)
                CType(AddIn, IDTExtensibility2).OnDisconnection(ext_DisconnectMode.ext_dm_HostShutdown, custom)
            Catch ex As Exception
                ReportError("OnBeginShutdown/OnDisconnection", ex)
            End Try
            AddIn = Nothing
        End Sub

        ' New Mail: a mail item and its inspector, NewInspector raised, and the compose window shown
        ' (its Shown raises the mail's Open before this returns).
        Public Shared Function NewMail() As frmCompose
            Dim oMail As New Outlook.MailItem
            Dim oInspector As New Outlook.Inspector(oMail)
            App.ActiveInspector = oInspector
            Try
                App.Inspectors.RaiseNewInspector(oInspector)
            Catch ex As Exception
                ReportError("NewInspector", ex)
            End Try
            Dim frm As New frmCompose(oInspector)
            frm.Show()
            Application.DoEvents()
            Return frm
        End Function

        ' The markup of the compose window's ribbon, asked of the add-in once, as Outlook does.
        Public Shared Function GetComposeUI() As String
            If sComposeUI Is Nothing Then
                sComposeUI = ""
                If TypeOf AddIn Is IRibbonExtensibility Then
                    Try
                        sComposeUI = CType(AddIn, IRibbonExtensibility).GetCustomUI("Microsoft.Outlook.Mail.Compose") & ""
                    Catch ex As Exception
                        ReportError("GetCustomUI", ex)
                    End Try
                End If
            End If
            Return sComposeUI
        End Function

        ' Calls the add-in's method of that name, as Outlook calls a callback through IDispatch (by name,
        ' case-insensitive). What it throws is written to the console, and Nothing is returned.
        Public Shared Function CallAddIn(ByVal sName As String, ByVal ParamArray args() As Object) As Object
            Try
                Return AddIn.GetType().InvokeMember(sName, BindingFlags.InvokeMethod Or BindingFlags.Public Or _
                    BindingFlags.Instance Or BindingFlags.IgnoreCase, Nothing, AddIn, args)
            Catch ex As TargetInvocationException
                ReportError(sName, ex.InnerException)
            Catch ex As Exception
                ReportError(sName, ex)
            End Try
            Return Nothing
        End Function

        Public Shared Sub ReportError(ByVal sWhere As String, ByVal ex As Exception)
            Console.WriteLine("Outlook: add-in error in " & sWhere & ": " & ex.GetType().Name & ": " & ex.Message)
        End Sub

        ' Builds a ribbon from customUI markup: a tab page for each tab, a group box for each group and a
        ' button for each button (named by their id), with the labels, tips and images that the markup
        ' gives or its callbacks return. Errors in the markup are written to the console.
        Public Shared Function BuildRibbon(ByVal sMarkup As String, ByVal oInspector As Object, ByVal ttTips As ToolTip) As TabControl
            Dim tabRibbon As New TabControl
            tabRibbon.Dock = DockStyle.Top
            tabRibbon.Height = 118
            Try
                If sMarkup <> "" Then
                    Dim xDoc As New XmlDocument
                    xDoc.LoadXml(sMarkup)
                    If xDoc.DocumentElement.LocalName <> "customUI" Then Throw New XmlException("The root is not customUI")
                    Dim sLoadImage As String = xDoc.DocumentElement.GetAttribute("loadImage")
                    For Each xTab As XmlElement In xDoc.DocumentElement.SelectNodes("*[local-name()='ribbon']/*[local-name()='tabs']/*[local-name()='tab']")
                        Dim pgTab As New TabPage(GetText(xTab, "label", "getLabel", oInspector))
                        pgTab.Name = xTab.GetAttribute("id") & xTab.GetAttribute("idMso")
                        If pgTab.Text = "" Then pgTab.Text = pgTab.Name
                        For Each xGroup As XmlElement In Kids(xTab, "group")
                            Dim grpGroup As New GroupBox
                            grpGroup.Name = xGroup.GetAttribute("id") & xGroup.GetAttribute("idMso")
                            grpGroup.Text = GetText(xGroup, "label", "getLabel", oInspector)
                            grpGroup.Dock = DockStyle.Left
                            Dim flpButtons As New FlowLayoutPanel
                            flpButtons.Dock = DockStyle.Fill
                            grpGroup.Controls.Add(flpButtons)
                            Dim nWidth As Integer = 16
                            For Each xButton As XmlElement In Kids(xGroup, "button")
                                Dim btnButton As New Button
                                btnButton.Name = xButton.GetAttribute("id")
                                btnButton.Tag = New RibbonControl(xButton, oInspector)
                                btnButton.Text = GetText(xButton, "label", "getLabel", oInspector)
                                ttTips.SetToolTip(btnButton, GetText(xButton, "screentip", "getScreentip", oInspector) & vbNewLine & _
                                                             GetText(xButton, "supertip", "getSupertip", oInspector))
                                If xButton.HasAttribute("image") AndAlso sLoadImage <> "" Then
                                    Dim oPicture As Object = CallAddIn(sLoadImage, xButton.GetAttribute("image"))
                                    If TypeOf oPicture Is Image Then
                                        btnButton.Image = CType(oPicture, Image)
                                        btnButton.TextImageRelation = TextImageRelation.ImageAboveText
                                    End If
                                End If
                                Dim szText As Size = TextRenderer.MeasureText(btnButton.Text, btnButton.Font)
                                If btnButton.Image Is Nothing Then
                                    btnButton.Size = New Size(szText.Width + 20, Math.Max(szText.Height + 14, 30))
                                Else
                                    btnButton.Size = New Size(Math.Max(szText.Width, btnButton.Image.Width) + 20, szText.Height + btnButton.Image.Height + 16)
                                End If
                                nWidth += btnButton.Width + 6
                                AddHandler btnButton.Click, AddressOf RibbonButton_Click
                                flpButtons.Controls.Add(btnButton)
                            Next
                            grpGroup.Width = Math.Max(nWidth, TextRenderer.MeasureText(grpGroup.Text, grpGroup.Font).Width + 20)
                            pgTab.Controls.Add(grpGroup)
                            grpGroup.BringToFront()     ' groups from left to right, in the markup's order
                        Next
                        tabRibbon.TabPages.Add(pgTab)
                    Next
                End If
            Catch ex As Exception
                ReportError("customUI markup", ex)
            End Try
            tabRibbon.Visible = tabRibbon.TabPages.Count > 0
            Return tabRibbon
        End Function

        ' A click on a ribbon button: its onAction callback.
        Public Shared Sub RibbonButton_Click(ByVal sender As Object, ByVal e As EventArgs)
            Dim oControl As RibbonControl = CType(CType(sender, Control).Tag, RibbonControl)
            If oControl.Element.HasAttribute("onAction") Then CallAddIn(oControl.Element.GetAttribute("onAction"), oControl)
        End Sub

        ' The attribute's text, or else what its get-callback returns for that control.
        Private Shared Function GetText(ByVal xElement As XmlElement, ByVal sAttribute As String, ByVal sGetAttribute As String, ByVal oInspector As Object) As String
            If xElement.HasAttribute(sAttribute) Then Return xElement.GetAttribute(sAttribute)
            If xElement.HasAttribute(sGetAttribute) Then
                Return CStr(CallAddIn(xElement.GetAttribute(sGetAttribute), New RibbonControl(xElement, oInspector)))
            End If
            Return ""
        End Function

        Private Shared Function Kids(ByVal xElement As XmlElement, ByVal sName As String) As XmlNodeList
            Return xElement.SelectNodes("*[local-name()='" & sName & "']")
        End Function

        Private Shared Function MakeMainWindow() As Form
            Dim frm As New Form
            frm.Text = "Outlook"
            frm.Size = New Size(420, 160)
            Dim mnuMain As New MenuStrip
            Dim mnuFile As New ToolStripMenuItem("&File")
            mnuFile.DropDownItems.Add("E&xit", Nothing, AddressOf mnuExit_Click)
            mnuMain.Items.Add(mnuFile)
            Dim btnNewMail As New Button
            btnNewMail.Name = "btnNewMail"
            btnNewMail.Text = "New Mail"
            btnNewMail.SetBounds(12, 40, 100, 30)
            AddHandler btnNewMail.Click, AddressOf btnNewMail_Click
            frm.Controls.Add(btnNewMail)
            frm.Controls.Add(mnuMain)
            frm.MainMenuStrip = mnuMain
            AddHandler frm.FormClosing, AddressOf frmMain_FormClosing
            Return frm
        End Function

        Private Shared Sub btnNewMail_Click(ByVal sender As Object, ByVal e As EventArgs)
            NewMail()
        End Sub

        Private Shared Sub mnuExit_Click(ByVal sender As Object, ByVal e As EventArgs)
            frmMain.Close()
        End Sub

        ' Outlook closes its compose windows before it goes.
        Private Shared Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs)
            For Each frm As Form In New ArrayList(Application.OpenForms)
                If TypeOf frm Is frmCompose Then frm.Close()
            Next
        End Sub
    End Class

    ' The control that the ribbon callbacks receive: its id and tag from the markup, the inspector as Context.
    Public Class RibbonControl
        Implements IRibbonControl
        Public ReadOnly Element As XmlElement
        Private oContext As Object

        Public Sub New(ByVal xElement As XmlElement, ByVal oInspector As Object)
            Element = xElement
            oContext = oInspector
        End Sub

        Public ReadOnly Property Id() As String Implements IRibbonControl.Id
            Get
                Return Element.GetAttribute("id")
            End Get
        End Property

        Public ReadOnly Property Context() As Object Implements IRibbonControl.Context
            Get
                Return oContext
            End Get
        End Property

        Public ReadOnly Property Tag() As String Implements IRibbonControl.Tag
            Get
                Return Element.GetAttribute("tag")
            End Get
        End Property
    End Class
End Namespace
