Imports System.Reflection
Imports Extensibility
Imports System.Runtime.InteropServices
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop.Outlook
#Region " Read me for Add-in installation and setup information. "
' When run, the Add-in wizard prepared the registry for the Add-in.
' At a later time, if the Add-in becomes unavailable for reasons such as:
'   1) You moved this project to a computer other than which is was originally created on.
'   2) You chose 'Yes' when presented with a message asking if you wish to remove the Add-in.
'   3) Registry corruption.
' you will need to re-register the Add-in by building the BribeLioSetup project 
' by right clicking the project in the Solution Explorer, then choosing install.
#End Region

<GuidAttribute("51F9B119-EEC6-4662-997F-280BBEC39772"), ProgId("BribeLio.Connect")> _
Partial Public Class Connect
    Implements Extensibility.IDTExtensibility2
    Implements Microsoft.Office.Core.IRibbonExtensibility

    Public Shared applicationObject As Object
    Dim addInInstance As Object
    Private TrapInspector As cInspector
    Public Shared frmSplash As New frmSplash

    Private WithEvents MyButton As Microsoft.Office.Core.CommandBarButton
    Private WithEvents MenuButton As Microsoft.Office.Core.CommandBarButton
    Private WithEvents FileShareButton As Microsoft.Office.Core.CommandBarButton
    ''Called by Outlook when the Add-in is loaded.
    ''@param application: The Outlook Application object
    ''@param addInInst: This Add-in's instance in Outlook
    ''@see IDTExtensibility2.OnConnection
    Public Sub OnConnection(ByVal application As Object, ByVal connectMode As Extensibility.ext_ConnectMode, ByVal addInInst As Object, ByRef custom As System.Array) Implements Extensibility.IDTExtensibility2.OnConnection
        Connect.applicationObject = application
        Me.addInInstance = addInInst
        TrapInspector = New cInspector
    End Sub

    ''Called by Outlook when it has finished starting.
    ''@param custom: Not used
    ''@see IDTExtensibility2.OnStartupComplete
    Public Sub OnStartupComplete(ByRef custom As System.Array) Implements Extensibility.IDTExtensibility2.OnStartupComplete

        ''Nothing more to do: TrapInspector, made in OnConnection, already adds the buttons to each new mail.

    End Sub

    ''Called by Outlook when this DLL is being shut down.
    ''@param custom: Not used
    ''@see IDTExtensibility2.OnBeginShutdown
    Public Sub OnBeginShutdown(ByRef custom As System.Array) Implements Extensibility.IDTExtensibility2.OnBeginShutdown
        On Error Resume Next
        MyButton = Nothing
        MenuButton = Nothing
        FileShareButton = Nothing
    End Sub

    ''Called by Outlook when a COM Add-in is installed or reinstalled.
    ''@param custom: Not used
    ''@see IDTExtensibility2.OnAddInsUpdate
    Public Sub OnAddInsUpdate(ByRef custom As System.Array) Implements Extensibility.IDTExtensibility2.OnAddInsUpdate

        ''This method gets called whenever the COM Add-in is changed.
        ''For example when it is enabled or disabled or the global Cmd bar button is added

    End Sub


    ''Called by Outlook when this DLL is being unloaded from memory
    ''@param RemoveMode: How the Add-in is being unloaded.
    ''@param custom: Not used
    ''@see IDTExtensibility2.OnDisconnection
    Public Sub OnDisconnection(ByVal RemoveMode As Extensibility.ext_DisconnectMode, ByRef custom As System.Array) Implements Extensibility.IDTExtensibility2.OnDisconnection
        On Error Resume Next 'ignore errors while attempting to unload.
        If RemoveMode Then OnBeginShutdown(custom)
        frmSplash = Nothing
        TrapInspector = Nothing
        Me.addInInstance = Nothing
        Connect.applicationObject = Nothing
    End Sub

    ''Handler for button click event
    Private Sub MyButton_Click(ByVal Ctrl As Microsoft.Office.Core.CommandBarButton, ByRef CancelDefault As Boolean) Handles MyButton.Click
        ButtonClicked()
    End Sub

    Public Shared Sub ButtonClicked()
        On Error Resume Next  'just in case
        If gsToken = "" Then
            frmSplash.Show()
            System.Windows.Forms.Application.DoEvents()
            If gbDLLVersionChecked = False Then
                If CheckDLLVersion() = False Then
                    frmSplash.Close()
                    Exit Sub
                Else
                    gbDLLVersionChecked = True
                End If
            End If
            DoLogin(True)
            frmSplash.Close()

        Else
            ShowUploadForm()
        End If
    End Sub

    Public Function GetCustomUI(ByVal RibbonID As String) As String Implements Microsoft.Office.Core.IRibbonExtensibility.GetCustomUI
        Select Case RibbonID
            Case "Microsoft.Outlook.Mail.Compose"
                Return My.Resources.CustomUI
        End Select
        Return String.Empty
    End Function

#Region "Ribbon Callbacks"
    Public Function RenvaTiaTab_GetLabel(ByVal control As IRibbonControl) As String
        Return gsOrganizationName
    End Function

    Public Function RenvaTiaGroup_Getlabel(ByVal control As IRibbonControl) As String
        Return gsOrganizationName
    End Function

    Public Function SendFilesButton_GetLabel(ByVal control As IRibbonControl) As String
        Return "Attach File Link"
    End Function

    Public Sub SendFilesButton_Action(ByVal control As IRibbonControl)
        ButtonClicked()
    End Sub
    Public Function SendFilesButton_GetScreentip(ByVal control As IRibbonControl) As String
        Return "Send Files via RenvaTia Link"
    End Function

    Public Function SendFilesButton_GetSupertip(ByVal control As IRibbonControl) As String
        Return "Send files of any size, by inserting a web link that is automatically generated for you.  This wizard prompts you to upload files to your RenvaTia account, then automatically inserts a web link to those files.  Recipients simply click the link to download a copy of the files directly from RenvaTia.  Secure Transfers: all uploaded files are safely stored on your account and transfers are fully encrypted using 128-bit SSL for your protection."
    End Function

    Public Function GetImage(ByVal imageName As String) As stdole.IPictureDisp
        Dim resManager As System.Resources.ResourceManager = New System.Resources.ResourceManager("BribeLio.Resources", Me.GetType().Assembly)
        Dim buttonImage As Bitmap = resManager.GetObject(imageName)
        Return PictureConverter.ImageToPictureDisp(buttonImage)
    End Function


#End Region
End Class
