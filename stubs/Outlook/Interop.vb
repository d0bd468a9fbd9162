' Stand-in for the Outlook object model (Microsoft.Office.Interop.Outlook) as the add-in calls it:
' the application, its compose windows (inspectors) and the mail items in them. Only the members
' that BribeLio uses are here; the host program (Host.vb) raises their events as Outlook would.
Imports Microsoft.Office.Core

Namespace Microsoft.Office.Interop.Outlook

    Public Enum OlObjectClass
        olMail = 43
    End Enum

    Public Class Application
        Public ReadOnly Inspectors As New Inspectors
        Public ActiveInspector As Inspector
    End Class

    Public Delegate Sub InspectorsEvents_NewInspectorEventHandler(ByVal Inspector As Inspector)

    Public Class Inspectors
        Public Event NewInspector As InspectorsEvents_NewInspectorEventHandler

        Public Sub RaiseNewInspector(ByVal oInspector As Inspector)
            RaiseEvent NewInspector(oInspector)
        End Sub
    End Class

    Public Class Inspector
        Public ReadOnly CurrentItem As Object
        Public ReadOnly CommandBars As New CommandBars
        Private bWordMail As Boolean

        Public Sub New(ByVal oItem As Object, Optional ByVal bIsWordMail As Boolean = False)
            CurrentItem = oItem
            bWordMail = bIsWordMail
        End Sub

        Public Function IsWordMail() As Boolean
            Return bWordMail
        End Function
    End Class

    Public Delegate Sub ItemEvents_10_OpenEventHandler(ByRef Cancel As Boolean)
    Public Delegate Sub ItemEvents_10_CloseEventHandler(ByRef Cancel As Boolean)

    Public Class MailItem
        Private sBody As String = ""

        Public Event Open As ItemEvents_10_OpenEventHandler
        Public Event Close As ItemEvents_10_CloseEventHandler
        ' Raised when Body is set, so the compose window can show the new text.
        Public Event BodyChanged()

        Public ReadOnly Property [Class]() As OlObjectClass
            Get
                Return OlObjectClass.olMail
            End Get
        End Property

        Public Property Body() As String
            Get
                Return sBody
            End Get
            Set(ByVal value As String)
                sBody = value
                RaiseEvent BodyChanged()
            End Set
        End Property

        Public Sub RaiseOpen()
            Dim bCancel As Boolean = False
            RaiseEvent Open(bCancel)
        End Sub

        Public Sub RaiseClose()
            Dim bCancel As Boolean = False
            RaiseEvent Close(bCancel)
        End Sub
    End Class
End Namespace
