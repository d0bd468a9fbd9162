Module modGlobal

    ' Set by LoginToRenvaTia on success; cleared by TokenTimedOut.
    Public gsToken As String = ""
    Public gsUserName As String = ""

    Public gsOrganizationName As String = "RenvaTia"
    ' Names the add-in to the service and keys its registry values and log file.
    Public gsAddinType As String = "OutlookAddin"
    Public gsAddinTypeDescription As String = "Outlook Add-in"
    Public gsAddinSetupName As String = "AttachFileLinkSetup.msi"
    ' Empty, so CheckDLLVersion downloads from the URL the service gives.
    Public gsDownloadURL As String = ""

    Public gbDLLVersionChecked As Boolean = False
    Public gbLoginFormLoaded As Boolean = False
    Public gbDebugMode As Boolean = False

    ' The Outlook 2003 toolbar and menu buttons are found again by these captions, kept in their Tag.
    Public gsButtonCaption As String = "Attach File Link"
    Public gsMenuButtonCaption As String = "Attach File Link"
    Public gsMenuButtonCaptionWithShortCut As String = "Attach File &Link"

End Module
