Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Outlook

Public Class cInspector
    ''' <summary>
    ''' Holds Outlook's inspector collection so that each newly opened window raises NewInspector
    ''' here.
    ''' </summary>
    WithEvents oInspectors As Outlook.Inspectors
    ''' <summary>
    ''' Set together with oInspector in NewInspector, and overwritten each time a mail window opens,
    ''' so only the latest mail window's Open and Close events reach this class.
    ''' </summary>
    WithEvents oMailItem As Outlook.MailItem
    WithEvents oInspector As Outlook.Inspector
    WithEvents MyButton As Microsoft.Office.Core.CommandBarButton
    WithEvents MenuButton As Microsoft.Office.Core.CommandBarButton

    Public Sub New()
        oInspectors = Connect.applicationObject.Inspectors
    End Sub

    ''' <summary>
    ''' Both the toolbar button and the Insert menu button run the same action.
    ''' </summary>
    Private Sub MyButton_Click(ByVal Ctrl As Microsoft.Office.Core.CommandBarButton, ByRef CancelDefault As Boolean) Handles MyButton.Click, MenuButton.Click
        Connect.ButtonClicked()
    End Sub

    Private Sub oInspectors_NewInspector(ByVal Inspector As Microsoft.Office.Interop.Outlook.Inspector) Handles oInspectors.NewInspector
        ' Errors are suppressed so a failing item lookup does not stop Outlook's event.
        On Error Resume Next
        ' Windows for non-mail items leave the tracked mail item and inspector unchanged.
        If Inspector.CurrentItem.Class <> OlObjectClass.olMail Then Exit Sub
        oMailItem = Inspector.CurrentItem
        oInspector = Inspector

    End Sub

    Private Sub oMailItem_Close(ByRef Cancel As Boolean) Handles oMailItem.Close
        ' Buttons are deleted only for the plain editor; in the Word editor, Open only finds and
        ' shows existing controls and never adds them.
        If Not oInspector.IsWordMail Then
            If Not Me.MyButton Is Nothing Then Me.MyButton.Delete()
            If Not Me.MenuButton Is Nothing Then Me.MenuButton.Delete()
        End If
    End Sub

    Private Sub oMailItem_Open(ByRef Cancel As Boolean) Handles oMailItem.Open
        On Error Resume Next
        ' With errors ignored, a missing "Standard" or "Insert" bar leaves its variable Nothing
        ' and the later calls fail silently.
        Dim SBar As Microsoft.Office.Core.CommandBar = oInspector.CommandBars.Item("Standard")
        SBar.Visible = True     ' for Word mail
        Dim MnuBar As Microsoft.Office.Core.CommandBar = oInspector.CommandBars.Item("Insert")
        If oInspector.IsWordMail() = True Then
            Me.MyButton = SBar.FindControl(Microsoft.Office.Core.MsoControlType.msoControlButton, , gsButtonCaption)
            If Not Me.MyButton Is Nothing Then Me.MyButton.Visible = True
            Me.MenuButton = MnuBar.FindControl(Microsoft.Office.Core.MsoControlType.msoControlButton, , gsMenuButtonCaption)
            If Not Me.MenuButton Is Nothing Then Me.MenuButton.Visible = True
        Else
            ' FindControl searches by Tag, so setting Tag to the caption lets a later Open reuse
            ' the button instead of adding a duplicate.
            MyButton = SBar.FindControl(Microsoft.Office.Core.MsoControlType.msoControlButton, , gsButtonCaption)
            If MyButton Is Nothing Then
                MyButton = SBar.Controls.Add(Microsoft.Office.Core.MsoControlType.msoControlButton, , , , True)
                With MyButton
                    .Caption = gsButtonCaption
                    .Style = Microsoft.Office.Core.MsoButtonStyle.msoButtonIconAndCaption
                    .Picture = PictureConverter.ImageToPictureDisp(My.Resources.ImgForSmallButton)
                    .Tag = gsButtonCaption
                    .Visible = True
                End With
            End If
            MenuButton = MnuBar.FindControl(Microsoft.Office.Core.MsoControlType.msoControlButton, , gsMenuButtonCaption)
            If MenuButton Is Nothing Then
                ' The final True makes the control temporary, so the bar does not keep it after
                ' the application closes.
                MenuButton = MnuBar.Controls.Add(Microsoft.Office.Core.MsoControlType.msoControlButton, , , , True)
                With MenuButton
                    ' The visible caption adds a shortcut, but Tag keeps the plain caption that
                    ' FindControl looks for.
                    .Caption = gsMenuButtonCaptionWithShortCut
                    .Style = Microsoft.Office.Core.MsoButtonStyle.msoButtonIconAndCaption
                    .Picture = PictureConverter.ImageToPictureDisp(My.Resources.ImgForSmallButton)
                    .Tag = gsMenuButtonCaption
                    .Visible = True
                End With
            End If
        End If
        MnuBar = Nothing
        SBar = Nothing
    End Sub
End Class
