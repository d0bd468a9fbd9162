' Stand-in for Outlook's compose window (an Inspector showing a new MailItem): the "Standard" toolbar and
' the "Insert" menu of Outlook 2003 with the buttons the add-in put on them, the ribbon of Outlook 2007
' and later built from the add-in's markup, and the body of the mail.
Imports System.Drawing
Imports System.Windows.Forms
Imports Microsoft.Office.Core
Imports Microsoft.Office.Interop

Namespace OutlookHost

    Public Class frmCompose
        Inherits Form

        Public ReadOnly Inspector As Outlook.Inspector
        Public ReadOnly Mail As Outlook.MailItem
        Public ReadOnly mnuMain As New MenuStrip
        Public ReadOnly mnuInsert As New ToolStripMenuItem("&Insert")
        Public ReadOnly tsStandard As New ToolStrip
        Public ReadOnly tabRibbon As TabControl
        Public ReadOnly txtBody As New TextBox
        Public ReadOnly ttRibbon As New ToolTip
        Private bUpdating As Boolean

        Public Sub New(ByVal oInspector As Outlook.Inspector)
            Inspector = oInspector
            Mail = CType(oInspector.CurrentItem, Outlook.MailItem)
            Text = "Untitled - Message"
            Size = New Size(720, 480)
            ttRibbon.ShowAlways = True
            ttRibbon.OwnerDraw = True
            AddHandler ttRibbon.Popup, AddressOf ttRibbon_Popup
            AddHandler ttRibbon.Draw, AddressOf ttRibbon_Draw
            mnuMain.Items.Add(mnuInsert)
            tabRibbon = Host.BuildRibbon(Host.GetComposeUI(), Inspector, ttRibbon)
            txtBody.Multiline = True
            txtBody.ScrollBars = ScrollBars.Vertical
            txtBody.Dock = DockStyle.Fill
            txtBody.Text = Mail.Body
            AddHandler txtBody.TextChanged, AddressOf txtBody_TextChanged
            ' Docked from the last added: menu, ribbon, toolbar, then the body fills the rest.
            Controls.Add(txtBody)
            Controls.Add(tsStandard)
            Controls.Add(tabRibbon)
            Controls.Add(mnuMain)
            MainMenuStrip = mnuMain
            AddHandler Inspector.CommandBars("Standard").Controls.Changed, AddressOf DrawBars
            AddHandler Inspector.CommandBars("Insert").Controls.Changed, AddressOf DrawBars
            AddHandler Mail.BodyChanged, AddressOf Mail_BodyChanged
            DrawBars()
        End Sub

        ' Draws the Standard toolbar and the Insert menu again from the visible controls on them.
        Private Sub DrawBars()
            tsStandard.Items.Clear()
            For Each oControl As CommandBarControl In Inspector.CommandBars("Standard").Controls
                ' Only each control's Caption is shown, so Style and Picture have no effect here,
                ' unlike Outlook, which draws the icon the style asks for.
                If oControl.Visible Then tsStandard.Items.Add(MakeItem(New ToolStripButton, oControl))
            Next
            mnuInsert.DropDownItems.Clear()
            For Each oControl As CommandBarControl In Inspector.CommandBars("Insert").Controls
                If oControl.Visible Then mnuInsert.DropDownItems.Add(MakeItem(New ToolStripMenuItem, oControl))
            Next
        End Sub

        Private Function MakeItem(ByVal oItem As ToolStripItem, ByVal oControl As CommandBarControl) As ToolStripItem
            oItem.Text = oControl.Caption
            oItem.Tag = oControl
            AddHandler oItem.Click, AddressOf BarItem_Click
            Return oItem
        End Function

        ' A click on a toolbar button or menu item: the command bar button's Execute, which raises its Click.
        Public Sub BarItem_Click(ByVal sender As Object, ByVal e As EventArgs)
            Try
                Dim oButton As CommandBarButton = TryCast(CType(sender, ToolStripItem).Tag, CommandBarButton)
                If Not oButton Is Nothing Then oButton.Execute()
            Catch ex As Exception
                Host.ReportError("Click", ex)
            End Try
        End Sub

        ' Screentip and supertip wrapped to a width, as Office shows them.
        Private Sub ttRibbon_Popup(ByVal sender As Object, ByVal e As PopupEventArgs)
            e.ToolTipSize = TextRenderer.MeasureText(ttRibbon.GetToolTip(e.AssociatedControl), Font, New Size(320, 0), TextFormatFlags.WordBreak) + New Size(10, 8)
        End Sub

        Private Sub ttRibbon_Draw(ByVal sender As Object, ByVal e As DrawToolTipEventArgs)
            e.DrawBackground()
            e.DrawBorder()
            TextRenderer.DrawText(e.Graphics, e.ToolTipText, Font, Rectangle.Inflate(e.Bounds, -4, -3), SystemColors.InfoText, TextFormatFlags.WordBreak)
        End Sub

        Private Sub Mail_BodyChanged()
            If InvokeRequired Then
                BeginInvoke(New MethodInvoker(AddressOf Mail_BodyChanged))
                Exit Sub
            End If
            If bUpdating Then Exit Sub
            bUpdating = True
            txtBody.Text = Mail.Body
            bUpdating = False
        End Sub

        Private Sub txtBody_TextChanged(ByVal sender As Object, ByVal e As EventArgs)
            If bUpdating Then Exit Sub
            bUpdating = True
            Mail.Body = txtBody.Text
            bUpdating = False
        End Sub

        Protected Overrides Sub OnShown(ByVal e As EventArgs)
            MyBase.OnShown(e)
            Try
                ' The Cancel that an Open handler sets is discarded in this stub, so the mail
                ' opens anyway, whereas in Outlook setting it to True stops the item from opening.
                Mail.RaiseOpen()
            Catch ex As Exception
                Host.ReportError("Open", ex)
            End Try
        End Sub

        Protected Overrides Sub OnActivated(ByVal e As EventArgs)
            MyBase.OnActivated(e)
            Host.App.ActiveInspector = Inspector
        End Sub

        Protected Overrides Sub OnFormClosed(ByVal e As FormClosedEventArgs)
            Try
                ' Close is raised only after the window has closed, and its Cancel is discarded,
                ' whereas in Outlook a handler that sets Cancel to True keeps the inspector open.
                Mail.RaiseClose()
            Catch ex As Exception
                Host.ReportError("Close", ex)
            End Try
            RemoveHandler Inspector.CommandBars("Standard").Controls.Changed, AddressOf DrawBars
            RemoveHandler Inspector.CommandBars("Insert").Controls.Changed, AddressOf DrawBars
            RemoveHandler Mail.BodyChanged, AddressOf Mail_BodyChanged
            If Host.App.ActiveInspector Is Inspector Then Host.App.ActiveInspector = Nothing
            MyBase.OnFormClosed(e)
        End Sub
    End Class
End Namespace
