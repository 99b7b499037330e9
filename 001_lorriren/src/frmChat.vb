' Runs the chat window. Typed text goes from the Enter key to BtnSend_Click and then to
' MessageSend, which throttles it through the shared msgToSendList queue and the
' message_sent_inDelay counter, sends it with Msend and echoes it into a channel tab. The
' recipient combo, the tab pages and the shared myChannels array are kept in step. Channel names
' are stored with "*" in place of "#", and the last private recipient is remembered in
' last_selected_user for tab 0. The context-menu handlers pass TSMSelectedUser.Text to other
' dialogs. An embedded browser has its context menu and pop-up windows intercepted.
Option Compare Text

Imports System.ComponentModel

Public Class frmChat

    Sub New()
        ' Cet appel est requis par le concepteur.
        InitializeComponent()
        SetStyle(ControlStyles.AllPaintingInWmPaint Or
                 ControlStyles.UserPaint Or
                 ControlStyles.DoubleBuffer, True)
    End Sub

    ''' <summary>
    ''' The text actually sent is the oldest queued entry, not necessarily the argument. Returns
    ''' False when not connected (state below CONNECTED) or when the recipient box is empty, and True once a
    ''' line has gone to Msend.
    ''' </summary>
    Public Function MessageSend(text As String) As Boolean
        Dim destName As String = ""
        Dim msgSent As Boolean = False
        Dim cleanedDestName As String = ""

        ' The not-connected check comes before the enqueue, so a refused message never enters
        ' msgToSendList.
        If current_user.state < UserStatusEnum.CONNECTED Then
            MsgBox("Vous n'êtes pas connecté au serveur.", MsgBoxStyle.Information)
            Return False
        End If
        msgToSendList.Enqueue(text)
        ' Waits here, pumping UI events, until message_sent_inDelay falls below
        ' MAX_MSG_SENT_COUNT. Because DoEvents lets further Send clicks run MessageSend again,
        ' several calls can be waiting at once. This is why BtnSend_Click caps the queue.
        While message_sent_inDelay >= MAX_MSG_SENT_COUNT
            Application.DoEvents()
        End While

        text = msgToSendList.Dequeue
        message_sent_inDelay += 1

        If text.Length > 0 Then
            If (text(0) = "/" And Not protoclConf.can_admin) Then
                ' commande
            End If
            ' For admins, a leading "/" is stripped and the rest goes out as a raw server line,
            ' e.g. "/WHO x" sends "WHO x".
            If (text(0) = "/" And protoclConf.can_admin) Then
                text = text.Substring(1)
                Msend(text & vbNewLine)
                msgSent = True
            Else
                destName = Me.cmbDestinataire.Text
                If destName = "" Then
                    GameHistory_addMessage("Aucun destinataire pour ce message" & vbNewLine, Color.Red, "")
                    ' The throttle slot taken above is given back. The text is put back in front
                    ' of whatever is in the box, because BtnSend_Click had already cleared it.
                    If message_sent_inDelay > 0 Then message_sent_inDelay -= 1
                    TxtMessage.Text = text & TxtMessage.Text
                    Return False
                End If
                destName = destName.Trim
                ' Sending to a blacklisted user only asks whether to unblock them. The message is
                ' sent whatever the answer.
                If arrayList_icase_indexOf(ignoreList, destName) <> -1 Then
                    Dim choice = MessageBox.Show("Vous essayez d'envoyer un message à un utilisateur se trouvant dans votre liste noire." _
                                                 & vbNewLine & vbNewLine _
                                                 & "Voulez vous retirer cet utilisateur maintenant et lui autoriser à vous envoyer des messages?", "Confirmation", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    If choice = DialogResult.Yes Then ignoreList_remove_user(destName)

                End If
                cleanedDestName = destName
                ' Combo items hold channels as "*name", so they are turned back into "#name".
                ' Spaces become "_", e.g. "*le salon" is sent to "#le_salon".
                cleanedDestName = cleanedDestName.Replace("*", "#") ' pour les messages privé le caractere # est remplacee par *
                cleanedDestName = cleanedDestName.Replace(" ", "_")
                ' Private recipients (no "#") and the #lorriren2_fr room get a "msg:" prefix.
                ' Other rooms receive the bare text.
                If cleanedDestName = "#lorriren2_fr" Or cleanedDestName.IndexOf("#") = -1 Then
                    Msend("PRIVMSG " & Nick_V1(cleanedDestName) & " msg:" & text & vbNewLine)
                Else
                    Msend("PRIVMSG " & Nick_V1(cleanedDestName) & " " & text & vbNewLine)
                End If
                msgSent = True
                cmbDestinataire_add(destName)
                ' Only names starting with "#" are echoed into their channel tab. Every other name
                ' is echoed into myChannels(0), the first tab, which is then brought to the front.
                If cleanedDestName.IndexOf("#") = 0 Then
                    Dim chan = getChannelByName(cleanedDestName)
                    If chan IsNot Nothing Then
                        chan.addMessage(MessageType.MSG_ME_TO_ROOM, realNick(modMain.current_user.name), text & vbNewLine)
                    End If
                Else
                    Dim chan = myChannels(0)
                    If chan IsNot Nothing Then
                        last_selected_user = destName
                        chan.addMessage(MessageType.MSG_ME_TO_USER, realNick(destName), text & vbNewLine)
                        TabChat.SelectedIndex = 0
                    End If

                End If
            End If
        End If

        Return msgSent
    End Function

    Private Sub frmChat_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Closing by the user only minimizes the window. Closes for any other reason go through.
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Me.WindowState = FormWindowState.Minimized
        End If
    End Sub

    Private Sub frmChat_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TabChat.Alignment = TabAlignment.Top
    End Sub
    Public Sub position()
        Me.Top = 0
        ' Docks the window to the right of the main form. With a parent width of 1280 and
        ' frmMainWidth of 300, Width is 949 and Left is 301.
        Me.Width = modMain.MDIParent1.Width - frmMainWidth - 30 - 1
        Me.Left = frmMainWidth + 1
        Me.Height = modMain.frmMain1.Height
    End Sub

    Private Sub TxtMessage_Click(sender As Object, e As EventArgs) Handles TxtMessage.Click
        Activate()
        TxtMessage.Focus()
    End Sub

    Private Sub TxtMessage_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtMessage.KeyPress
        ' KeyChar 13 (carriage return) triggers the Send button. Handled stops the character from
        ' being inserted into the box.
        If Asc(e.KeyChar) = Keys.Enter Then
            BtnSend.PerformClick()
            e.Handled = True
        End If

    End Sub

    Private Sub BtnSend_Click(sender As Object, e As EventArgs) Handles BtnSend.Click
        Dim text As String
        ' Refuses when five or more messages are already waiting in MessageSend's throttle loop.
        If msgToSendList.Count >= 5 Then
            MessageBox.Show("Pas si vite !", "lorriren")
            Return
        End If
        text = TxtMessage.Text
        TxtMessage.Text = ""
        MessageSend(text)
    End Sub

    Private Sub TxtMessage_TextChanged(sender As Object, e As EventArgs) Handles TxtMessage.TextChanged
        ' Keeps Send disabled while the box is empty, so Enter on an empty box does nothing.
        If TxtMessage.TextLength > 0 Then
            BtnSend.Enabled = True
        Else
            BtnSend.Enabled = False
        End If
    End Sub
    Public Function getFreeTabPage() As ChannelTabPage

        Dim tp As ChannelTabPage = Nothing
        Dim ity As Integer
        ' A page is reused if a channel in myChannels(0..5) owns it but is inactive, or if no
        ' channel owns it. Pages owned by active channels are skipped.
        For ity = 0 To TabChat.Controls.Count - 1
            Dim busy As Boolean = False
            For itz = 0 To 5

                If modMain.myChannels(itz) IsNot Nothing AndAlso modMain.myChannels(itz).getTabPage Is TabChat.Controls.Item(ity) Then
                    If modMain.myChannels(itz).active = False Then
                        ' return the tab page
                        Return TabChat.Controls.Item(ity)
                    Else
                        busy = True
                        Exit For
                    End If
                End If
            Next
            If busy = False Then Return TabChat.Controls.Item(ity)
        Next


        ' When every page is busy, a new "CTP_n" page is added, up to six. With three busy pages,
        ' CTP_3 is created and returned. With six pages already, the last existing page is
        ' returned.
        If TabChat.Controls.Count < 6 Then
            tp = New ChannelTabPage
            tp.Name = "CTP_" & TabChat.Controls.Count
            TabChat.Controls.Add(tp)
        End If
        Return TabChat.Controls(TabChat.Controls.Count - 1)

    End Function
    ''' <summary>
    ''' Adds a page only while there are fewer than six. It always returns the last page, whether
    ''' new or not.
    ''' </summary>
    Public Function createTabPage() As ChannelTabPage
        Dim tp As ChannelTabPage = Nothing
        If TabChat.Controls.Count < 6 Then
            tp = New ChannelTabPage
            tp.Name = "CTP_" & TabChat.Controls.Count
            TabChat.TabPages.Add(tp)
        End If

        Return TabChat.TabPages(TabChat.TabPages.Count - 1)
    End Function

    Private Sub frmChat_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' When minimized, only the Z-order is updated. Otherwise channels 1 to 5 are resized to
        ' the form width less 50, and channel 0 is left as it is.
        If WindowState = FormWindowState.Minimized Then
            firstZOrder()
            Return
        End If
        For ity = 1 To 5

            If myChannels(ity) IsNot Nothing Then
                myChannels(ity).autoResize_chanControl(Me.Width - 50)
            End If
        Next
    End Sub


    Private Sub TabChat_Deselected(sender As Object, e As TabControlEventArgs) Handles TabChat.Deselected
        Dim chan As Channel = Nothing
        Dim chanName As String

        ' Tab 0 maps directly to myChannels(0). Other tabs are looked up by the name of
        ' TabChat.SelectedTab, because page names double as channel names.
        If e.TabPageIndex = 0 Then
            chan = myChannels(0)
        ElseIf e.TabPageIndex <> -1 Then
            chanName = TabChat.SelectedTab.Name
            chan = getChannelByName(chanName)
        End If
        If chan IsNot Nothing Then

            chan.is_tabPage_selected = False
            ' Floating messages are cleared for every tab except tab 0, which keeps them.
            If e.TabPageIndex <> 0 Then
                chan.ClearAllFloatingMsg()
            End If
        End If
    End Sub

    Private Sub TabChat_SelectedIndexChanged(sender As Object, e As EventArgs) Handles TabChat.SelectedIndexChanged
        Dim newChanName As String
        Dim chan As Channel


        If TabChat.SelectedIndex <> -1 Then
            newChanName = TabChat.SelectedTab.Name
            chan = getChannelByName(newChanName)
            If chan IsNot Nothing Then
                ' The newly shown channel is marked selected and its modified flag is reset.
                chan.is_tabPage_selected = True
                chan.setModified(False)
            End If
            ' Tab 0 restores the last private recipient. Any other tab selects its own channel in
            ' the combo.
            If TabChat.SelectedIndex = 0 Then
                If last_selected_user <> "" Then

                End If
                cmbDestinataire_select(last_selected_user)
            Else
                cmbDestinataire_select(newChanName)
            End If
        End If
    End Sub

    Public Sub cmbDestinataire_add(destName As String)
        Dim ity As Integer
        If destName = "" Then Return
        For ity = 0 To cmbDestinataire.Items.Count - 1
            ' The comparison ignores case, with "#" stored as "*". For example "#Salon" matches an
            ' existing "*salon" and is not added again.
            If cmbDestinataire.Items.Item(ity).ToString.ToLower = destName.Replace("#", "*").ToLower Then
                Exit Sub ' already exist
            End If
        Next
        ' n'ajouter que si elle est en ligne..
        If destName.IndexOf("#") = -1 OrElse (getChannelByName(destName) IsNot Nothing) Then
            cmbDestinataire.Items.Add(destName.Replace("#", "*"))
        End If
    End Sub
    Public Sub cmbDestinataire_select(destName As String)
        Dim ity As Integer

        For ity = 0 To cmbDestinataire.Items.Count - 1
            If cmbDestinataire.Items.Item(ity).ToString.ToLower = destName.Replace("#", "*").ToLower Then
                cmbDestinataire.SelectedIndex = ity
                Exit Sub
            End If
        Next
        ' When the name is not found, it is added and the last item is selected. If the add was
        ' refused, that last item is whatever entry was already at the end.
        cmbDestinataire_add(destName)
        cmbDestinataire.SelectedIndex = cmbDestinataire.Items.Count - 1
    End Sub

    Private Sub btnSmileys_Click(sender As Object, e As EventArgs) Handles btnSmileys.Click
        ' Hides and then shows the smileys window again, owned by frmMain1 and kept on top.
        frmSmileys.TopMost = True
        frmSmileys.Hide()
        frmSmileys.Show(frmMain1)
    End Sub

    Private Sub TSMPopInvite_Click(sender As Object, e As EventArgs) Handles TSMPopInvite.Click
        Dim s As String
        s = Me.TSMSelectedUser.Text
        If is_playing() Then
            ' In a G_DUPLIC game, players can always be invited. Other game types accept invites
            ' only while gameStatus is G_INITIALIZE.
            If currentGame.gameType = GameTypeEnum.G_DUPLIC Then
                frmCurrentGameInvite.txtPseudo.Text = s
                frmCurrentGameInvite.ShowDialog(frmMain1)
            Else
                If currentGame.gameStatus <> GameStatusEnum.G_INITIALIZE Then
                    MessageBox.Show("La partie en cours n'accepte plus de joueurs", "lorriren", MessageBoxButtons.OK, MessageBoxIcon.Warning)

                Else
                    ' inviter dans la partie en cours    
                    frmCurrentGameInvite.txtPseudo.Text = s
                    frmCurrentGameInvite.ShowDialog(frmMain1)
                End If
            End If
        Else
            ' Outside a game, the general invite dialog opens with an editable nickname box filled
            ' with the selected user.
            frmGameInvite.lblSelectedPseudo.Visible = False
            frmGameInvite.txtPseudo.Visible = True
            frmGameInvite.txtPseudo.Text = s
            frmGameInvite.ShowDialog()
        End If

    End Sub

    Private Sub TSMPopMessagePrive_Click(sender As Object, e As EventArgs) Handles TSMPopMessagePrive.Click
        Dim s As String
        s = Me.TSMSelectedUser.Text

        ' Adding and then selecting makes the chosen user the current recipient.
        frmChat1.cmbDestinataire_add(s)
        frmChat1.cmbDestinataire_select(s)
    End Sub

    Private Sub TSMPopFriendAdd_Click(sender As Object, e As EventArgs) Handles TSMPopFriendAdd.Click
        frmFriendAdd.txtPseudo.Text = Me.TSMSelectedUser.Text
        frmFriendAdd.ShowDialog()
    End Sub

    Private Sub TSMPopIgnoreAdd_Click(sender As Object, e As EventArgs) Handles TSMPopIgnoreAdd.Click
        frmIgnoreAdd.txtPseudo.Text = Me.TSMSelectedUser.Text
        frmIgnoreAdd.ShowDialog()
    End Sub

    Private Sub TSMPOPBan_Click(sender As Object, e As EventArgs) Handles TSMPOPBan.Click
        frmkban.txtPseudo.Text = Me.TSMSelectedUser.Text
        frmkban.ShowDialog()
    End Sub

    Private Sub cmbDestinataire_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbDestinataire.SelectedIndexChanged
        Dim s As String
        If cmbDestinataire.SelectedIndex <> -1 Then
            s = Me.cmbDestinataire.SelectedItem.ToString
            ' Items without "*" are private users. Only these update last_selected_user, which tab
            ' 0 later restores.
            If s.IndexOf("*") = -1 Then ' en mode message privé
                last_selected_user = s
            End If
        End If
    End Sub

    Private Sub TSMPopViewProfile_Click(sender As Object, e As EventArgs) Handles TSMPopViewProfile.Click
        wrap_profileView(Me.TSMSelectedUser.Text)
    End Sub

    Private Sub TSMCopyName_Click(sender As Object, e As EventArgs) Handles TSMCopyName.Click
        Dim s As String
        s = Me.TSMSelectedUser.Text
        ' The name is appended to the text already in the message box. It does not replace it.
        Me.TxtMessage.Text &= s
    End Sub

    Private Sub TSMNoter_Click(sender As Object, e As EventArgs) Handles TSMNoter.Click
        frmConstruction.ShowDialog()
    End Sub

    Private Sub TSMAbuseReport_Click(sender As Object, e As EventArgs) Handles TSMAbuseReport.Click
        Dim s As String
        s = Me.TSMSelectedUser.Text
        frmAbuseReport1.init(s)
        frmAbuseReport1.ShowDialog(frmMain1)
    End Sub

    Private Sub TSMPOPChanInvite_Click(sender As Object, e As EventArgs) Handles TSMPOPChanInvite.Click
        Dim s As String
        s = Me.TSMSelectedUser.Text
        ' The incoming channel is cleared and the channel list is reloaded before the invite
        ' dialog opens.
        frmChannelInvite.coming_channel = ""
        frmChannelInvite.txtPseudo.Text = s
        frmChannelInvite.load_channels()
        frmChannelInvite.ShowDialog()
    End Sub

    Private Sub frmChat_ResizeEnd(sender As Object, e As EventArgs) Handles Me.ResizeEnd
    End Sub

    Public Sub firstZOrder()
        Me.UpdateZOrder()
    End Sub

    Private Sub TSMPopMiniFiche_Click(sender As Object, e As EventArgs) Handles TSMPopMiniFiche.Click
        Dim s = Me.TSMSelectedUser.Text
        ' The mini-profile window is made visible before its data is requested.
        frmMiniFiche1.Visible = True
        frmMiniFiche1.request_miniFiche(s)
    End Sub

    Private Sub ExWbAds_DocumentCompleted(sender As Object, e As WebBrowserDocumentCompletedEventArgs) Handles ExWbAds.DocumentCompleted
        ' Hooks the document's context-menu event so the browser's own menu is suppressed. The
        ' page body is also restyled with a border and a light background.
        AddHandler ExWbAds.Document.ContextMenuShowing, AddressOf ExWbAds_contextMenuShowing

        Me.ExWbAds.Document.Body.Style &= ";border:'#aebfe2 1 solid';padding:0px;margin:3px;"
        Me.ExWbAds.Document.BackColor = System.Drawing.ColorTranslator.FromHtml("#F9F9F9")
    End Sub

    Public Sub ExWbAds_contextMenuShowing(sender As Object, e As HtmlElementEventArgs)
        ' Setting ReturnValue to False cancels the default browser context menu.
        e.ReturnValue = False
    End Sub
    Private Sub ExwbAds_NewWindowExtended(sender As Object, e As WebBrowserNewWindowExtendedEventArgs) Handles ExWbAds.NewWindowExtended
        Dim Url1 As String

        Url1 = e.Url.ToString
        ' The browser's own pop-up is cancelled. The target URL is passed to open_New_Window
        ' together with the configured page address.
        e.Cancel = True
        open_New_Window(webConf.serv_url & webConf.small_adsPage, Url1)
    End Sub

    Private Sub ExWbAds_NewWindow(sender As Object, e As CancelEventArgs) Handles ExWbAds.NewWindow
        ' Cancels any new window that reaches this plain NewWindow event.
        e.Cancel = True
    End Sub

End Class
