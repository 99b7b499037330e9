' Runs the main MDI window: its menus, tray icon, status bar and the timers that pace requests to
' the server. The one-second timerTask runs only while set_lstatus reports the user connected. It
' counts down the request delays, sends the periodic user-count request and, during a game, sends
' GRPING after silent intervals. Quitting and closing the session both end the connection. Closing
' the session then hides or clears the other forms and shows the login dialog again. Game state,
' user state and the other forms are shared module-level objects that these handlers read and
' change directly.
Option Compare Text

Public Class MDIParent
    ' Handles quitting connections and applications
    Public Function confirmQuit() As Boolean
        If MessageBox.Show("Etes vous sur de vouloir quitter ?", "Lorriren", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.No Then
            ' On No, the chat window is put back to its normal state so it is not left minimized.
            frmChat1.WindowState = FormWindowState.Normal
        Else
            ' The reconnect flag and m_synchr are cleared before EndConnexion runs, so both are
            ' already reset when the connection ends.
            current_user.allow_auto_reconnect = False
            mainCnx.m_synchr = Nothing
            EndConnexion("")
            applicationEnd("QUIT")
            Return True
        End If
        Return False
    End Function

    Private Sub TSMQuitter_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSMQuitter.Click, QuitterToolStripMenuItem.Click
        confirmQuit()
    End Sub

    Private Sub TSMConnexion_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSMConnexion.Click
        ' Confirmation is asked only when the menu item's Tag is CLOSE_SESSION. With any other Tag
        ' the session ends at once.
        If TSMConnexion.Tag.ToString = "CLOSE_SESSION" Then
            If MessageBox.Show("Etes vous sur de vouloir fermer la session ?", "Lorriren", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) = DialogResult.No Then
                Exit Sub
            End If
        End If

        current_user.allow_auto_reconnect = False
        EndConnexion("Session closed")

        Try
            ' Forms in the first exclusion list are left as they are. The second list is hidden
            ' without clearing. The list forms have their grid rows cleared and are then hidden at
            ' the line after the If. Any other form is hidden at once.
            For Each frm As Form In Application.OpenForms
                Dim isClosed As Boolean = False

                If Not frm Is frmLogin1 AndAlso Not frm Is frmMain1 AndAlso Not frm Is frmChat1 AndAlso Not frm Is MDIParent1 AndAlso Not frm Is My.Forms.m_frmSplash Then
                    If Not frm Is frmExchange1 AndAlso Not frm Is frmviewProfile1 AndAlso Not frm Is frmAbuseReport1 AndAlso Not frm Is frmJoker1 AndAlso Not frm Is My.Forms.m_frmParamListes AndAlso Not frm Is My.Forms.m_frmSmileys AndAlso Not frm Is frmMotd1 AndAlso Not frm Is My.Forms.m_frmReconnect Then

                        If frm Is frmChannelList1 Then
                            frmChannelList1.gridchannelList.Rows.Clear()
                        ElseIf frm Is My.Forms.m_frmFriendList Then
                            My.Forms.frmFriendList.gridFriendList.Rows.Clear()
                        ElseIf frm Is My.Forms.m_frmGSList Then
                            My.Forms.frmGSList.ListClassic.Rows.Clear()
                            My.Forms.frmGSList.ListCompetition.Rows.Clear()
                        ElseIf frm Is My.Forms.m_frmIgnoreList Then
                            My.Forms.frmIgnoreList.gridIgnoreList.Rows.Clear()
                        ElseIf frm Is My.Forms.m_frmUserInChannel Then
                            My.Forms.frmUserInChannel.gridUserList.Rows.Clear()
                        ElseIf frm Is My.Forms.m_frmUserList Then
                            My.Forms.frmUserList.gridUserList.Rows.Clear()
                        ElseIf frm Is My.Forms.m_frmScoreduplic Then
                            My.Forms.frmScoreduplic.gridUserList.Rows.Clear()
                        ElseIf frm Is My.Forms.m_frmSearchList Then
                            My.Forms.frmSearchList.gridSearchList.Rows.Clear()
                        Else
                            frm.Hide()
                            ' Marks the form as already hidden so the shared Hide after the inner
                            ' If does not run a second time.
                            isClosed = True
                        End If
                    End If

                    If Not isClosed Then frm.Hide()
                End If
            Next
        Catch ex As Exception
            ' An exception only shows a message. The workspace reset and the login dialog below
            ' still run.
            MessageBox.Show("Err: " & ex.Message, "Lorriren", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try

        frmMain1.Workspace_reset()
        frmMain1.WorkSpace_close()
        frmLogin1.loaded = False
        frmLogin1.ExWbAds.Navigate(webConf.serv_url & webConf.adsPage)
        frmLogin1.controlsLock(False)
        frmLogin1.txtUsername.Focus()

        ' Modal with this window as owner, so this handler does not return until the login dialog
        ' is closed.
        frmLogin1.ShowDialog(Me)
    End Sub

    Private Sub MDIParent_Deactivate(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Deactivate
        ' case of a detector of window
        If current_user.state >= UserStatusEnum.CONNECTED AndAlso application_desactivated() AndAlso currentGame.gameStatus = GameStatusEnum.G_ACTIVE AndAlso currentGame.Goptions.IndexOf("v") <> -1 Then
            ' The first deactivation only shows the reminder and sets event_detect_warn. Later
            ' ones send GEDETECT, and only once, because event_detect_sent guards it. This file
            ' only ever sets both flags to True.
            If current_user.event_detect_warn Then
                If Not current_user.event_detect_sent Then
                    Gsend("GEDETECT" & vbCrLf)
                    current_user.event_detect_sent = True
                End If
            Else
                MessageBox.Show("Unique RAPPEL: Cette partie a un detecteur de fenetres." & vbCrLf & "Vous ne devez pas quitter la fenetre de jeu", "Lorriren", MessageBoxButtons.OK, MessageBoxIcon.Information)
                current_user.event_detect_warn = True
            End If
        End If
    End Sub

    Private Sub MDIParent_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' Closing is always cancelled here. The window only goes away through confirmQuit, which
        ' calls applicationEnd when the user confirms.
        e.Cancel = True
        frmChat1.WindowState = FormWindowState.Normal
        confirmQuit()
    End Sub

    Private Sub MDIParent_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' Starts in the offline look, which also keeps timerTask disabled until a connection is
        ' reported.
        set_lstatus(False)
        NotifyIcon1.Text = "Lorriren"
    End Sub

    Private Sub ListesToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ListesToolStripMenuItem.Click
        frmParamListes.ShowDialog()
    End Sub

    Private Sub GrilleToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles GrilleToolStripMenuItem.Click
        frmParamGrid.ShowDialog()
    End Sub

    Private Sub TSMGGameInvite_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSMUserInvite.Click
        ' While a game is in progress, invitations go to the current game. A duplicate game always
        ' accepts them. Any other type accepts them only while it is still in its initialize
        ' status. This same logic appears in TSM2GameInvite_Click and TSMCurrentGameInvite_Click.
        If is_playing() Then
            If currentGame.gameType = GameTypeEnum.G_DUPLIC Then
                frmCurrentGameInvite.ShowDialog(frmMain1)
            Else
                If currentGame.gameStatus = GameStatusEnum.G_INITIALIZE Then
                    frmCurrentGameInvite.ShowDialog(frmMain1)
                Else
                    MessageBox.Show("La partie en cours n'accepte plus de joueurs", "lorriren", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            End If

            Exit Sub
        End If

        ' With no game, the invite dialog is switched to typed nickname entry instead of a
        ' preselected label.
        frmGameInvite.lblSelectedPseudo.Visible = False
        frmGameInvite.txtPseudo.Visible = True

        GameInvite_showDialog()
    End Sub

    Private Sub TSSlblNbusers_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSSlblNbusers.Click
        ' Clicking the status-bar counter opens the same connected-users view as the main window
        ' button.
        frmMain1.btnConnectes.PerformClick()
    End Sub

    Public Sub set_lusers(ByVal nbusers As Double)
        ' The singular text is used for any count below 2, so 0 and 1 both use it, as would a
        ' fractional 1.5. A count of 2 or more uses the plural.
        If nbusers < 2 Then
            TSSlblNbusers.Text = nbusers & " connecté sur lorriren..."
        Else
            TSSlblNbusers.Text = nbusers & " connectés sur lorriren..."
        End If
        TSSlblNbusers.Visible = True
    End Sub

    Public Sub set_lstatus(ByVal connected As Boolean)

        If connected = True Then
            TSSbtnStatus.Image = My.Resources.stat_online
            TSSlblStatus.Text = "Connecté"
        Else
            TSSbtnStatus.Image = My.Resources.stat_offline
            TSSlblStatus.Text = "Non connecté"
        End If

        ' Disconnecting stops every countdown, the lusers request and GRPING in timerTask_Tick.
        ' Reconnecting starts them again.
        timerTask.Enabled = connected

        If connected = False Then
            ' Only indexes 1 to 5 of myChannels are visited, and empty slots are skipped. Channels
            ' are only marked inactive here, never removed.
            For c = 1 To 5
                If Not myChannels(c) Is Nothing AndAlso myChannels(c).active = True Then
                    myChannels(c).active = False
                End If
            Next
        End If
    End Sub

    Public Sub update_pstatus()

        ' Any playing status other than free or busy leaves both menu checks as they were.
        If current_user.playing_status = UserPlayingstatusEnum.U_FREE Then
            MDIParent1.TSMStatusAvailable.Checked = True
            MDIParent1.TSMStatusBusy.Checked = False
        ElseIf current_user.playing_status = UserPlayingstatusEnum.U_BUSY Then
            MDIParent1.TSMStatusAvailable.Checked = False
            MDIParent1.TSMStatusBusy.Checked = True
        End If

    End Sub

    Public Sub update_windowCaption()
        Dim mycaption As String = "Pro"

        ' With no user name, the caption is just "Pro". Otherwise it is "Lorriren - " plus
        ' realNick of the name, followed by the busy suffix when the user's status is busy.
        If current_user.name = "" Then
            mycaption = "Pro"
        Else
            mycaption = "Lorriren - " & realNick(current_user.name)
            If current_user.playing_status = UserPlayingstatusEnum.U_BUSY Then
                mycaption = mycaption & " (occupé)"
            End If
        End If

        set_windowCaption(mycaption)
    End Sub

    Public Sub set_windowCaption(ByVal s As String)
        Text = s
    End Sub

    Public Sub timerTask_reset()
        ' At this 1000 ms interval, each tick of timerTask_Tick equals one second, so every
        ' countdown below is counted in seconds.
        timerTask.Interval = 1000
    End Sub

    Private Sub timerTask_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles timerTask.Tick
        Dim timePartGame As Long
        Dim timeSpan As Long = RPING_DELAY

        ' Each request delay drops by one per tick and stops at zero. Other code can treat zero as
        ' "request allowed again".
        If userList_askDelay > 0 Then
            userList_askDelay -= 1
        End If
        If userAvailableList_askDelay > 0 Then
            userAvailableList_askDelay -= 1
        End If
        If chanList_askDelay > 0 Then
            chanList_askDelay -= 1
        End If
        If gsList_askDelay > 0 Then
            gsList_askDelay -= 1
        End If
        If gdList_askDelay > 0 Then
            gdList_askDelay -= 1
        End If
        If searchList_askDelay > 0 Then
            searchList_askDelay -= 1
        End If
        If message_sent_inDelay > 0 Then
            message_sent_inDelay -= 1
        End If
        If resendCmd_askDelay > 0 Then
            resendCmd_askDelay -= 1
        End If


        ' While the user is logged in (state CONNECTED or more) and the window is neither minimized nor
        ' inactive, "lusers" is sent each time the counter reaches zero. While the window is
        ' minimized or inactive, the counter stays at zero and the request goes out on the first
        ' tick after the window is back.
        If next_lusers_timer > 0 Then
            next_lusers_timer -= 1
        ElseIf current_user.state >= UserStatusEnum.CONNECTED AndAlso Not is_minimized() Then
            Msend("lusers" & vbCrLf)
            ' Reloading the counter makes the period one tick longer than the setting. For
            ' example, with a frequency of 30, the next 30 ticks count down to 0, and the request
            ' goes out on the 31st.
            next_lusers_timer = clientConf.lusers_frequency
        End If

        If currentGame.gameStatus = GameStatusEnum.G_ACTIVE Or currentGame.gameStatus = GameStatusEnum.G_INITIALIZE Then
            ' When the turn timer is off, the longer or shorter RPING_DELAY_TIMER_DISABLED span
            ' replaces RPING_DELAY.
            If Not frmMain1.TimerGameTurn.Enabled Then
                timeSpan = RPING_DELAY_TIMER_DISABLED
            End If

            ' Whole seconds since the last game message was received.
            timePartGame = DateDiff(DateInterval.Second, current_user.last_Greceive, DateTime.Now)
            ' A ping is sent each time the silence reaches a multiple of the span. For example,
            ' with a span of 20 it fires at 20, 40 and 60 seconds. The non-zero test keeps a ping
            ' from firing in the same second a message arrives, since 0 Mod n is 0.
            If timePartGame <> 0 And timePartGame Mod timeSpan = 0 Then
                Gsend("GRPING:" & msgReceivedCount & vbCrLf)
            End If
        End If
    End Sub

    Private Sub TSM2GameInvite_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSM2GameInvite.Click
        If is_playing() Then
            If currentGame.gameType = GameTypeEnum.G_DUPLIC Then
                frmCurrentGameInvite.ShowDialog(frmMain1)
            Else
                If currentGame.gameStatus = GameStatusEnum.G_INITIALIZE Then
                    frmCurrentGameInvite.ShowDialog(frmMain1)
                Else
                    MessageBox.Show("La partie en cours n'accepte plus de joueurs", "lorriren", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            End If

            Exit Sub
        End If

        frmGameInvite.lblSelectedPseudo.Visible = False
        frmGameInvite.txtPseudo.Visible = True

        GameInvite_showDialog()
    End Sub

    Public Sub GameInvite_showDialog()
        frmGameInvite.ShowDialog()
    End Sub

    Private Sub TSMFriendList_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSMFriendList.Click
        frmFriendList.Show()
        frmFriendList.Activate()
    End Sub

    Private Sub TSMIgnoreList_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSMIgnoreList.Click
        frmIgnoreList.Show()
    End Sub

    Private Sub TSMBan_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSMBan.Click
        frmkban.Show()
    End Sub

    Private Sub TSMNotifyIcon_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSMNotifyIcon.Click

        ' The key combines a fixed prefix with the user name, so each user gets the tray balloon
        ' separately.
        Dim notifyTipShow As String = "NotifyIcon_TipShow"

        NotifyIcon1.Visible = True
        Me.Visible = False

        notifyTipShow = notifyTipShow & current_user.name

        Try
            ' The balloon shows only while the property is missing. Adding it right away keeps it
            ' from showing again for that user while the property stays in the settings
            ' collection.
            If My.Settings.Properties(notifyTipShow) Is Nothing Then
                Dim myTipProperty As New System.Configuration.SettingsProperty(notifyTipShow)
                myTipProperty.DefaultValue = "notified"

                My.Settings.Properties.Add(myTipProperty)

                NotifyIcon1.BalloonTipIcon = ToolTipIcon.Info
                NotifyIcon1.BalloonTipTitle = "Fenetre masquée"
                NotifyIcon1.BalloonTipText = "Lorriren continue de fonctionner." & vbCrLf & "Vous pourrez restaurer en double cliquant sur cette icone"
                ' The balloon is asked to stay for 4000 ms.
                NotifyIcon1.ShowBalloonTip(4000)
            End If
        Catch ex As Exception
            MessageBox.Show("Erreur: " & ex.Message & vbCrLf, "Lorriren", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    Private Sub TSMRestoreWindow_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSMRestoreWindow.Click
        Visible = True
        NotifyIcon1.Visible = False
        Activate()
    End Sub

    Private Sub NotifyIcon1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles NotifyIcon1.Click
    End Sub

    Private Sub NotifyIcon1_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles NotifyIcon1.MouseClick
        If e.Button = MouseButtons.Left Then
            ' Looks up the non-public ShowContextMenu through reflection, so a left click opens
            ' the same tray menu as a right click.
            Dim mi = GetType(NotifyIcon).GetMethod("ShowContextMenu", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            ' Mono's NotifyIcon has no such method; its menu opens at the pointer, as on a right click.
            If mi Is Nothing Then CTMNotifyIcon.Show(Cursor.Position) Else mi.Invoke(NotifyIcon1, Nothing)
        End If
    End Sub

    Private Sub NotifyIcon1_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles NotifyIcon1.MouseDown
        ' Mono's NotifyIcon keeps the flag of its last double click, and raises no MouseClick while it
        ' is set: a new press clears it, so a later left click opens the tray menu again.
        Dim fi = GetType(NotifyIcon).GetField("double_click", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        If fi IsNot Nothing Then fi.SetValue(NotifyIcon1, False)
    End Sub

    Private Sub NotifyIcon1_MouseDoubleClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles NotifyIcon1.MouseDoubleClick
        Visible = True
        ' The tray menu is hidden before the window is restored, in case the first click of the
        ' double click opened it.
        NotifyIcon1.ContextMenuStrip.Visible = False
        NotifyIcon1.Visible = False
        Activate()
    End Sub

    Private Sub NotifyIcon1_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles NotifyIcon1.MouseUp
    End Sub

    Private Sub TSMUsers_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSMUsers.Click

    End Sub

    Private Sub TSMPartieProp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSMPartieProp.Click
        frmMain1.btnGSList.PerformClick()

        ' The proposed-games entry moves the list off tab 2 to tab 0, while the duplicate-list
        ' entries below force tab 2.
        If frmGSList.tabGSList.SelectedIndex = 2 Then
            frmGSList.tabGSList.SelectedIndex = 0
        End If
    End Sub

    Private Sub TSMGameObserve_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSMGameObserve.Click

        frmConstruction.ShowDialog()
    End Sub

    Private Sub TSMUsersConnected_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSMUsersConnected.Click
        frmMain1.btnConnectes.PerformClick()
    End Sub

    Private Sub TSMChat_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSMChat.Click
        frmMain1.btnChat.PerformClick()
    End Sub

    Private Sub TSMenuApropos_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSMApropos.Click
        frmAbout.ShowDialog()
    End Sub

    Private Sub TSMGameCreate_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSMGameCreate.Click
        frmMain1.btnNewGame.PerformClick()
    End Sub

    Private Sub TSMGameRestart_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSMGameRestart.Click
        MessageBox.Show("Action non autorisée")
        Exit Sub
    End Sub

    Private Sub TSMGameAbandon_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSMGameAbandon.Click
        ' Acts only when the main button is in its ABANDON_GAME state, so this menu item never
        ' triggers the button's other actions.
        If frmMain1.btnNewGame.Tag.ToString = "ABANDON_GAME" Then
            frmMain1.btnNewGame.PerformClick()
        End If
    End Sub

    Private Sub ArrierePlanToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ArrierePlanToolStripMenuItem.Click
        frmParamBackground.ShowDialog()
    End Sub

    Private Sub TSMParamTiles_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSMParamTiles.Click
        frmParamTiles.ShowDialog()
    End Sub

    Private Sub TSMViewProfile_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSMViewProfile.Click
        wrap_profileView("")
    End Sub

    Private Sub TSMMonCompte_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSMMonCompte.Click
        open_New_Window("about:blank", webConf.serv_url & "/login.php")
    End Sub

    Private Sub TSMClassement_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSMClassement.Click
        open_New_Window("about:blank", webConf.serv_url & "/classement.php")
    End Sub

    Private Sub TSMGameRestore_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSMGameRestore.Click
        frmConstruction.ShowDialog()
    End Sub

    Private Sub TSMUserSearch_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSMUserSearch.Click
        frmUserSearch.ShowDialog()
    End Sub

    Private Sub TSMUsersfree_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSMUsersfree.Click
        ' The grid is cleared and the form shown before the list is requested, so old rows never
        ' mix with the new results.
        frmSearchList.pictDesc.Image = My.Resources.person116
        frmSearchList.gridSearchList.Rows.Clear()
        frmSearchList.Show()
        frmSearchList.Activate()
        frmSearchList.getList_searchAvailable()
    End Sub

    Private Sub TSMNoter_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSMNoter.Click
        frmConstruction.ShowDialog()
    End Sub

    Private Sub TSMSignalerAbus_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSMSignalerAbus.Click
        ' An empty argument starts the abuse report without a preselected subject.
        frmAbuseReport1.init("")

        frmAbuseReport1.ShowDialog(frmMain1)
    End Sub

    Private Sub TSMForum_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSMForum.Click
        open_New_Window("about:blank", webConf.serv_url & "/forum1")
    End Sub

    Private Sub TSMFAQ_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSMFAQ.Click
        open_New_Window("about:blank", "http://faq.wordgame.example")
    End Sub

    Private Sub TSMContact_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSMContact.Click
        open_New_Window("about:blank", webConf.serv_url & "/ticket")
    End Sub

    Private Sub TSMRecommandation_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSMRecommandation.Click
        open_New_Window("about:blank", webConf.serv_url & "/recommande.php")
    End Sub

    Private Sub TSMBugReport_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSMBugReport.Click
        open_New_Window("about:blank", webConf.serv_url & "/bugtracker")
    End Sub

    Private Sub TSMDonation_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSMDonation.Click
        open_New_Window("about:blank", webConf.serv_url & "/donation.htm")
    End Sub

    Private Sub TSMGameBot_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSMGameBot.Click
        frmMain1.GameCreateBot_showDialog("")
    End Sub

    ''' <summary>
    ''' A non-zero bInvert makes FlashWindow toggle the caption on each call.
    ''' </summary>
    Private Const Invert As Integer = 1
    ''' <summary>
    ''' Number of FlashWindow calls still to make. It is read when a new flash starts, so an odd
    ''' leftover count is balanced.
    ''' </summary>
    Public flashwindow_remaining As Integer

    Private Declare Function FlashWindow Lib "user32" (ByVal hwnd As Integer, ByVal bInvert As Integer) As Integer

    ''' <summary>
    ''' Does nothing while the window is hidden, for example when it has been sent to the tray.
    ''' </summary>
    Public Sub flashWindow_start()
        If Visible = False Then
            Exit Sub
        End If

        ' Six inverting calls at 600 ms give three on/off flashes in about 3.6 seconds. An odd
        ' count left from an earlier flash adds one call, so the total stays even and the
        ' caption ends in its starting state.
        flashwindow_remaining = 6 + (flashwindow_remaining Mod 2)
        TimerFlashWindow.Interval = 600
        TimerFlashWindow.Enabled = True
    End Sub

    Private Sub TimerFlashWindow_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles TimerFlashWindow.Tick
        ' This guard covers a tick that arrives after the count has already reached zero.
        If flashwindow_remaining <= 0 Then
            Exit Sub
        End If

        ' The count drops before the call, so the last call happens when the count reaches 0 and
        ' the timer stops on that same tick. Starting from 6, that means six calls and no extra
        ' tick.
        flashwindow_remaining -= 1

        FlashWindow(Me.Handle.ToInt32, Invert)

        If flashwindow_remaining = 0 Then
            TimerFlashWindow.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Returns True for an inactive application as well as a minimized window, so the periodic
    ''' lusers request pauses in both cases.
    ''' </summary>
    Public Function is_minimized() As Boolean
        If MDIParent1.WindowState = FormWindowState.Minimized Then
            Return True
        End If

        If application_desactivated() Then
            Return True
        End If

        Return False
    End Function
    ''' <summary>
    ''' Ticks of TimerWrapWindow left before profilView runs. Zero means no profile is waiting.
    ''' </summary>
    Public wrap_profileView_count As Integer

    Private Sub TimerWrapWindow_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles TimerWrapWindow.Tick
        Dim verify_count As Integer = 0

        ' profile windows
        If wrap_profileView_count > 0 Then
            ' For example, a count of 2 drops to 1 on the first tick and the timer keeps running.
            ' On the second tick it reaches 0, profilView runs and the timer stops. A timer
            ' enabled with a count of 0 stops on its first tick without calling profilView.
            wrap_profileView_count -= 1

            If wrap_profileView_count = 0 Then
                profilView()
            End If

            verify_count = wrap_profileView_count
        End If

        If verify_count <= 0 Then
            TimerWrapWindow.Enabled = False
        End If
    End Sub

    Private Sub TSMChanInvite_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSMChanInvite.Click
        ' The incoming channel is blanked before the channels are loaded, so the dialog opens with
        ' no channel preset.
        frmChannelInvite.coming_channel = ""
        frmChannelInvite.load_channels()

        frmChannelInvite.ShowDialog()
    End Sub

    Private Sub TSMStatusBusy_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSMStatusBusy.Click
        If current_user.playing_status = UserPlayingstatusEnum.U_FREE Then
            ' GBUSY is sent only when the current status is free. The available entry below sends
            ' the same command only when the status is busy, so neither entry sends anything when
            ' the status already matches its choice.
            Gsend("GBUSY" & vbCrLf)
        End If
    End Sub

    Private Sub TSMStatusAvailable_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSMStatusAvailable.Click
        If current_user.playing_status = UserPlayingstatusEnum.U_BUSY Then
            Gsend("GBUSY" & vbCrLf)
        End If
    End Sub

    Private Sub TSMGDList_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSMGDList.Click
        ' Both duplicate-list menu entries open the games list and make sure tab 2 is selected.
        frmMain1.btnGSList.PerformClick()

        If frmGSList.tabGSList.SelectedIndex <> 2 Then
            frmGSList.tabGSList.SelectedIndex = 2
        End If
    End Sub

    Private Sub TSMGDListSM_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSMGDListSM.Click
        frmMain1.btnGSList.PerformClick()

        If frmGSList.tabGSList.SelectedIndex <> 2 Then
            frmGSList.tabGSList.SelectedIndex = 2
        End If
    End Sub

    Private Sub TSMCurrentGameInvite_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSMCurrentGameInvite.Click
        If is_playing() Then
            If currentGame.gameType = GameTypeEnum.G_DUPLIC Then
                frmCurrentGameInvite.ShowDialog(frmMain1)
            Else
                If currentGame.gameStatus = GameStatusEnum.G_INITIALIZE Then
                    frmCurrentGameInvite.ShowDialog(frmMain1)
                Else
                    MessageBox.Show("La partie en cours n'accepte plus de joueurs", "lorriren", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            End If

            Exit Sub
        End If

        frmGameInvite.lblSelectedPseudo.Visible = False
        frmGameInvite.txtPseudo.Visible = True

        GameInvite_showDialog()
    End Sub

    Private Sub TSMViewMiniFiche_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSMViewMiniFiche.Click
        Dim frm7 As frmMiniFiche_confirm
        frm7 = frmMiniFiche_confirm
        frm7.ShowDialog()
    End Sub

    Private Sub TSMenuAide_Click(sender As Object, e As EventArgs) Handles TSMenuAide.Click
        frmHelp.loadHelp()
    End Sub
End Class
