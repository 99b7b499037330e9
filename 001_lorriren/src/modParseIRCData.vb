' Splits incoming IRC server text into lines, breaks each line into a prefix, a command,
' space-separated parameters and trailing text, and acts on the command or numeric reply to update
' client state and forms. A line left unfinished at the end of one chunk is kept in
' last_incomplete_line and put in front of the next chunk, so data can be passed in whatever
' pieces it arrives. Replies drive the login status label, the channel list window, the
' joined-channel slots in myChannels, the friends list and the game history pane. NOTICE and some
' PRIVMSG lines are handed on to parseGameData or parseBotData. Option Compare Text makes every
' string = comparison and every Select Case match ignore letter case, while the IndexOf calls stay
' case-sensitive.
Option Compare Text
Option Explicit On

Module modParseIRCData

    ''' <summary>
    ''' inData may hold several LF-terminated lines and may end partway through a line. Each
    ''' complete line is handled in order, and the unfinished tail is cached for the next call.
    ''' </summary>
    Public Sub parseIRCData(inData As String)
        Dim nb_lines As Integer
        Dim i As Integer
        Dim ircLine As String
        Dim irc_params As String()

        Dim irc_command As String
        Dim irc_data As String
        Dim j As Integer

        Dim u_name As String

        Dim chan As Channel

        Dim irc_response As Integer
        Dim irc_nb_param As Integer
        Dim tmp_data As String
        Dim curr_p As Integer
        Dim chan_info As TChannelInfo

        Dim params As String()
        Dim paramValue As Double
        Dim target_chan As ChannelTabPage

        Dim target_chan_name As String

        Dim modestr As String

        Dim data_lines As String()
        Dim is_complete_data As Boolean

        u_name = ""

        ' NUL padding at either end of the received buffer is removed before anything else, so a
        ' zero-filled tail does not count as a partial line.
        inData = inData.Trim(vbNullChar)

        ' The fragment cached by the previous call is the start of this chunk's first line, so it
        ' must be joined before splitting. Otherwise that line would be parsed as two broken
        ' lines.
        If (last_incomplete_line <> "") Then
            'some previoulsy  cached data
            inData = last_incomplete_line & inData
            last_incomplete_line = ""
        End If

        ' An empty chunk with nothing cached ends here and leaves the cache empty.
        If (inData.Length() = 0) Then
            Exit Sub
        End If

        ' An HTTP error page sent instead of IRC text is dropped as a whole. Because the jump
        ' skips the loop, none of this chunk is cached, including any fragment joined in above.
        If inData.IndexOf("<HTML><HEAD>") > 0 And inData.IndexOf("<TITLE>400 Bad Request</TITLE>") > 0 Then
            GoTo Exit_parseIRCData
        End If

        ' Split leaves an extra element after the last LF. If the chunk ends with LF, that element
        ' is empty and is skipped by the blank-line test below. Otherwise it is a partial line.
        ' Example: "PING :a\r\nPRIV" gives {"PING :a\r", "PRIV"}, so "PRIV" is cached.
        If inData(inData.Length() - 1) <> ControlChars.Lf Then
            is_complete_data = False
        Else
            is_complete_data = True
        End If

        data_lines = Split(inData, vbLf)

        ' nb_lines is the index of the last element, not a count, so the loop condition uses <=.
        nb_lines = UBound(data_lines)
        i = 0
        Do While i <= nb_lines
            If (i = nb_lines) And (Not is_complete_data) Then
                'always cache the last incomplete line
                last_incomplete_line = data_lines(i)
            Else
                ' Trim also removes the CR left by CRLF line endings, since the split was on LF
                ' only.
                ircLine = data_lines(i).Trim()
                'REM: remove un eventuel caractere de controle situ au debut de la data (ex: petit carre noir en debut de data)
                ircLine = ircLine.Trim(Chr(8)).Trim(vbNullChar)

                If ircLine <> "" Then
                    ' The leading colon of the prefix must be removed first, so that the prefix is
                    ' kept without it in the parameters.
                    If ircLine(0) = ":" Then
                        ' With the colon gone, irc_params(0) is either the sender prefix or, for
                        ' prefix-less lines such as PING or ERROR, the command itself.
                        ircLine = ircLine.Substring(1)
                    End If

                    irc_data = ""
                    ' Everything after the first " :" is the free text (irc_data), and the part
                    ' before it holds the space-separated parameters. Example: "nick!u@h PRIVMSG
                    ' #c :hi: there" gives ircLine "nick!u@h PRIVMSG #c" and irc_data "hi: there".
                    j = ircLine.IndexOf(" :")

                    ' A line with no " :" has no trailing text, and irc_data stays empty.
                    If j <> -1 Then
                        irc_data = ircLine.Substring(j + 2)
                        ircLine = ircLine.Substring(0, j)
                    End If

                    ircLine = ircLine.Trim()
                    irc_data = irc_data.Trim()

                    ' Positions are fixed: (0) prefix, (1) command or numeric, (2) usually the
                    ' target. Example: "srv 353 me = #c" gives #c at index 4. Double spaces would
                    ' produce empty entries and shift these indexes.
                    irc_params = ircLine.Split(" ")

                    ' The server's token is echoed back in the PONG so the server keeps the
                    ' connection open.
                    If irc_params(0) = "PING" Then
                        mainCnx.send("PONG :" & irc_data)

                    ElseIf irc_params(0) = "ERROR" Then
                        ' A kill or throttle turns off automatic reconnection. Any ERROR still
                        ' adds the disconnection message below.
                        If irc_data.IndexOf("Killed") <> -1 Then
                            current_user.allow_auto_reconnect = False
                        ElseIf irc_data.IndexOf("Throttled") <> -1 Then
                            current_user.allow_auto_reconnect = False
                            MessageBox.Show("Erreur: reconnexion trop rapide ...", "Lorriren", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        End If
                        GameHistory_addMessage("Vous avez été deconnecté" & vbNewLine, Color.Red, "b")
                    Else
                        ' The nick is the part before "!" in "nick!user@host". Server prefixes,
                        ' which have no "!", and a "!" in first position leave u_name empty.
                        j = irc_params(0).IndexOf("!")

                        If j > 0 Then
                            u_name = irc_params(0).Substring(0, j)
                        Else
                            u_name = ""
                        End If

                        ' Lines with fewer than two tokens carry no command and are ignored.
                        If irc_params.Length >= 2 Then
                            ' Uppercasing only normalises the stored token. Select Case already
                            ' ignores case under Option Compare Text.
                            irc_params(1) = irc_params(1).ToUpper()
                            Select Case irc_params(1)
                                Case "001"
                                    ' The welcome reply marks the user connected and turns
                                    ' auto-reconnect back on, undoing any earlier Killed or
                                    ' Throttled refusal.
                                    current_user.state = UserStatusEnum.CONNECTED
                                    current_user.allow_auto_reconnect = True
                                    frmLogin1.setlblConnexionStatut("Connexion acceptée. Veuillez patienter.")
                                    frmReconnect.Visible = False
                                    MDIParent1.set_lstatus(True)
                                Case "002"
                                    ' Each later welcome reply adds one more dot to the status
                                    ' text, which serves as a rough progress indicator.
                                    frmLogin1.setlblConnexionStatut("Connexion acceptée. Veuillez patienter..")

                                Case "003", "004", "005"
                                    frmLogin1.setlblConnexionStatut("Connexion acceptée. Veuillez patienter...")

                                Case "251", "253"
                                    frmLogin1.setlblConnexionStatut("Connexion acceptée. Veuillez patienter....")

                                ' These numerics, and the other empty cases below, are recognised
                                ' but do nothing.
                                Case "252", "254", "255", "265"

                                Case "266"
                                    ' The user count is taken as the fourth word of the text.
                                    ' Example: "Current global users: 42 Max: 100" gives params(3)
                                    ' "42" and a count of 42. Val yields 0 for a non-numeric word.
                                    params = irc_data.Split(" ")
                                    If params.Length >= 4 Then
                                        paramValue = Val(params(3))
                                        MDIParent1.set_lusers(paramValue)
                                    End If
                                    ' Receiving the count restarts the countdown to the next
                                    ' user-count request from the configured frequency.
                                    next_lusers_timer = clientConf.lusers_frequency

                                    MDIParent1.timerTask_reset()

                                Case "321"
                                    ' A list start clears the previous results, so each LIST reply
                                    ' builds allChannels from scratch.
                                    allChannels.Clear()
                                    frmChannelList1.Show()

                                Case "322"
                                    Dim nb_user As Integer
                                    ' Entries whose name is "*" or whose user count is not an
                                    ' integer are skipped, and a skipped entry is never added.
                                    If (irc_params.Length >= 5) AndAlso (irc_params(3) <> "*") AndAlso Integer.TryParse(irc_params(4), nb_user) Then
                                        chan_info = New TChannelInfo
                                        With chan_info
                                            .name = irc_params(3)
                                            .nbUser = nb_user
                                            .mode = ""

                                            Dim ind_deb_mode As Integer
                                            Dim ind_fin_mode As Integer

                                            ind_deb_mode = irc_data.IndexOf("[+")
                                            ind_fin_mode = irc_data.IndexOf("]")

                                            ' Modes are read only when "[+" opens the text and "]"
                                            ' follows. Example: "[+nt] Welcome" has "]" at 4, so
                                            ' Substring(1, 3) gives "+nt" and the topic becomes
                                            ' "Welcome". Any other text keeps the mode empty.
                                            If (ind_deb_mode = 0) And (0 < ind_fin_mode) Then
                                                modestr = irc_data.Substring(ind_deb_mode + 1, ind_fin_mode - 1)
                                                irc_data = irc_data.Substring(ind_fin_mode + 1)
                                                .mode = modestr
                                            End If
                                            .topic = irc_data.Trim()
                                        End With
                                        allChannels.Add(chan_info)
                                    End If

                                Case "323"
                                    ' The list is sorted with channelCompareByNbUsers and the grid
                                    ' is redrawn only at the end-of-list reply, so the 322 entries
                                    ' collected so far do not appear until then.
                                    allChannels.Sort(AddressOf channelCompareByNbUsers)
                                    frmChannelList1.gridChannelList_update()

                                    frmChannelList1.lblStatus.Text = "Veuillez selectionner un salon de discussion..."

                                Case "332"
                                    ' getChannelByName returns Nothing for channels this client
                                    ' has not joined, so topics of other channels are ignored.
                                    chan = If(irc_params.Length >= 4, getChannelByName(irc_params(3)), Nothing)
                                    If chan IsNot Nothing Then
                                        Dim ind_deb_mode As Integer
                                        Dim ind_fin_mode As Integer

                                        ind_deb_mode = irc_data.IndexOf("[+")
                                        ind_fin_mode = irc_data.IndexOf("]")

                                        ' This is the same "[+modes]" prefix rule as in the 322
                                        ' entry parsing, applied to a joined channel.
                                        If (ind_deb_mode = 0) And (0 < ind_fin_mode) Then
                                            modestr = irc_data.Substring(ind_deb_mode + 1, ind_fin_mode - 1)
                                            irc_data = irc_data.Substring(ind_fin_mode + 1)
                                            chan.mode = modestr
                                        End If

                                        chan.topic = irc_data.Trim()
                                    End If
                                Case "333"
                                    chan = If(irc_params.Length >= 4, getChannelByName(irc_params(3)), Nothing)

                                    If chan IsNot Nothing Then
                                        ' Tokens from index 4 up to the second-to-last are added
                                        ' to opers. Example: 7 tokens add indexes 4 and 5.
                                        irc_nb_param = irc_params.Length()
                                        j = 4

                                        Do While (j <= irc_nb_param - 2)
                                            chan.opers.Add(irc_params(j))
                                            j = j + 1
                                        Loop
                                    End If

                                Case "341"
                                    If irc_params.Length >= 5 Then
                                        ' Channel names are displayed with "#" replaced by "*",
                                        ' here and in the other user-facing messages.
                                        GameHistory_addMessage("Invitation pour rejoindre " & irc_params(4).Replace("#", "*") & " envoyée à " & realNick(irc_params(3)) & vbNewLine, Color.Red)
                                    End If

                                Case "353"
                                    ' In the names reply the channel is at index 4, after the
                                    ' channel-type token at index 3.
                                    chan = If(irc_params.Length >= 5, getChannelByName(irc_params(4)), Nothing)

                                    If chan IsNot Nothing Then
                                        params = irc_data.Split(" ")
                                        irc_nb_param = params.Length()
                                        j = 0
                                        Do While (j <= irc_nb_param - 1)
                                            chan.Users_add(params(j))
                                            ' A name starting with "@" is also recorded in opers
                                            ' without the "@", and only if it is not already
                                            ' there. Example: "@bob alice" adds "bob" to opers.
                                            If (params(j).IndexOf("@") = 0) AndAlso chan.opers.IndexOf(params(j).Replace("@", "")) = -1 Then
                                                chan.opers.Add(params(j).Replace("@", ""))
                                            End If
                                            j = j + 1
                                        Loop
                                        If frmUserInChannel.Visible Then
                                            frmUserInChannel.title_setNbUsers(chan.users.Count)
                                        End If
                                    End If

                                Case "366"
                                    chan = If(irc_params.Length >= 4, getChannelByName(irc_params(3)), Nothing)
                                    If chan IsNot Nothing Then
                                        ' The end-of-names reply marks the user list complete and
                                        ' takes nbUsers from the collected list.
                                        chan.userList_received = True
                                        chan.nbUsers = chan.users.Count

                                        frmUserInChannel.lblDesc.Text = ""
                                        If frmUserInChannel.Visible Then
                                            frmUserInChannel.gridUserList_update(chan.users, chan.opers)
                                            frmUserInChannel.title_setNbUsers(chan.users.Count)
                                        End If
                                    End If

                                Case "375", "372", "376"

                                Case "401"
                                    If irc_params.Length >= 4 Then
                                        ' A target without "#" is a nick. A target with "#" is a
                                        ' channel.
                                        If irc_params(3).IndexOf("#") = -1 Then
                                            ' An unreachable game service gets a
                                            ' service-unavailable message. A game that is active,
                                            ' initialising or away is then interrupted and
                                            ' finished, in that order.
                                            If irc_params(3).ToLower() = scrabConf.gameservName.ToLower() Then
                                                GameHistory_addMessage("Le service est momentanement indisponible, merci de réessayer dans un instant" & vbNewLine, Color.Red)
                                                If (currentGame.gameStatus = GameStatusEnum.G_ACTIVE) Or (currentGame.gameStatus = GameStatusEnum.G_INITIALIZE) Or (currentGame.gameStatus = GameStatusEnum.G_AWAY) Then
                                                    GameHistory_addMessage("Partie interrompue" & vbNewLine, Color.Red)
                                                    frmMain1.Game_interrupt()
                                                    frmMain1.Game_finish()
                                                End If
                                            ElseIf arrayList_icase_indexOf(ignoreList, realNick(irc_params(3))) = -1 Then
                                                GameHistory_addMessage(realNick(irc_params(3)) & " n'est pas connecté sur lorriren" & vbNewLine, Color.Red)
                                            End If
                                        Else
                                            GameHistory_addMessage(irc_params(3).Replace("#", "*") & " n'existe pas sur lorriren" & vbNewLine, Color.Red)
                                        End If
                                    End If

                                Case "403"
                                    GameHistory_addMessage("Vous n'etes pas dans ce salon" & vbNewLine, Color.Red)

                                Case "404"
                                    GameHistory_addMessage("Vous ne pouvez pas poster dans ce salon" & vbNewLine, Color.Red)

                                Case "421", "422"

                                Case "433"
                                    GameHistory_addMessage("Résolution du pseudo ..." & vbNewLine, Color.Red)
                                    frmLogin1.setlblConnexionStatut("Résolution du pseudo en cours...")
                                    ' When the nick is taken, tempNick derives a replacement,
                                    ' which is stored as the current name before being sent. Any
                                    ' reply to the new NICK is handled on a later line.
                                    current_user.name = tempNick(current_user.name)
                                    Msend("NICK " & current_user.name & ControlChars.CrLf)

                                Case "442"
                                    GameHistory_addMessage("Vous n'etes pas dans ce salon" & vbNewLine, Color.Red)

                                Case "443"
                                    If irc_params.Length >= 5 Then
                                        GameHistory_addMessage(realNick(irc_params(3)) & " est deja dans le salon " & irc_params(4).Replace("#", "*") & vbNewLine, Color.Red)
                                    End If

                                Case "474"
                                    GameHistory_addMessage("Vous ne pouvez pas rejoindre ce salon, car recement banni" & vbNewLine, Color.Red)

                                Case "475"
                                    If irc_params.Length >= 4 Then
                                        GameHistory_addMessage("Le salon " & irc_params(3).Replace("#", "*") & " requiert un mot de passe" & vbNewLine, Color.Red)
                                    End If

                                Case "600", "604"
                                    Dim f As User

                                    If irc_params.Length >= 4 Then
                                        ' The friend is matched case-insensitively on the nick
                                        ' returned by realNick. Only the first match is updated,
                                        ' because of Exit For.
                                        For j = 0 To friends.Count - 1
                                            f = friends.Item(j)
                                            If f.name.ToLower() = realNick(irc_params(3)).ToLower() Then
                                                f.status = UserStatusEnum.CONNECTED
                                                frmFriendList.gridfriendList_updateFriendStatut(f.name, f.status)

                                                ' 600 announces a friend who has just logged on and
                                                ' may flash a minimised window. 604 reports a friend
                                                ' already online.
                                                If irc_params(1) = "600" Then
                                                    GameHistory_addMessage("Connexion de " & realNick(irc_params(3)) & vbNewLine, Color.Blue)
                                                    If MDIParent1.is_minimized() Then
                                                        MDIParent1.flashWindow_start()
                                                    End If
                                                Else
                                                    GameHistory_addMessage(realNick(irc_params(3)) & " est actuellement en ligne" & vbNewLine, Color.Blue)
                                                End If
                                                Exit For
                                            End If
                                        Next
                                    End If
                                    ' The friends label is refreshed even when the reply had too
                                    ' few parameters.
                                    frmMain1.update_lblShowFriends()

                                Case "601", "605"
                                    Dim f As User

                                    If irc_params.Length >= 4 Then
                                        For j = 0 To friends.Count - 1

                                            f = friends.Item(j)

                                            If f.name.ToLower() = realNick(irc_params(3).ToLower) Then
                                                f.status = UserStatusEnum.NOT_CONNECTED
                                                frmFriendList.gridfriendList_updateFriendStatut(f.name, f.status)

                                                ' Only 601 announces the disconnection. 605 just
                                                ' updates the status.
                                                If irc_params(1) = "601" Then
                                                    GameHistory_addMessage("Deconnexion de " & realNick(irc_params(3)) & vbNewLine, Color.Coral)
                                                End If
                                                Exit For
                                            End If
                                        Next
                                    End If
                                    frmMain1.update_lblShowFriends()

                                Case "602"

                                    '***** IRC COMMAND *****'
                                Case "INVITE"

                                    If (arrayList_icase_indexOf(ignoreList, realNick(u_name)) = -1) Then
                                        ' The number of open invitation windows is capped at
                                        ' MAX_WINDOWS_NOTIFY_INVITE, and further invitations are
                                        ' dropped silently.
                                        If (nb_windows_notify_invite < MAX_WINDOWS_NOTIFY_INVITE) Then
                                            nb_windows_notify_invite = nb_windows_notify_invite + 1
                                            Dim frm_invite_info = New frmChannelNotifyInvite
                                            Dim msg As String

                                            msg = realNick(u_name) & " vous invite à rejoindre le salon " & irc_data.Replace("#", "*")

                                            If MDIParent1.is_minimized() Then
                                                MDIParent1.flashWindow_start()
                                            End If

                                            frm_invite_info.lblInviteDesc.Text = msg
                                            ' The invited channel is taken from the trailing text,
                                            ' that is, what follows " :".
                                            frm_invite_info.target_channel = irc_data.ToString()
                                            ' The window gets the configured timeout and a running
                                            ' timer, so the invitation can expire without an
                                            ' answer.
                                            frm_invite_info.remaining_time_to_refuse = INVITATION_TIMEOUT
                                            frm_invite_info.Timer1.Enabled = True
                                            frm_invite_info.Show(frmMain1)
                                        End If
                                    End If

                                Case "JOIN"
                                    ' The channel name is read from the trailing text, so a JOIN
                                    ' without ":" before the channel leaves it empty.
                                    target_chan_name = irc_data
                                    ' Only the client's own join creates or reuses a channel slot.
                                    ' Other users' joins just update the member list below.
                                    If (u_name = current_user.name) Then
                                        Dim chan_id As Integer

                                        chan_id = -1

                                        ' The help channel and the opers channel have reserved
                                        ' slots 2 and 3. Each is used only when the slot is empty
                                        ' or inactive, and other channels fall through to
                                        ' get_free_channelIndex.
                                        If (target_chan_name.ToLower() = protoclConf.helpChannel.ToLower()) Then
                                            If (myChannels(2) Is Nothing) OrElse (myChannels(2).active = False) Then
                                                chan_id = 2
                                            End If
                                        ElseIf (target_chan_name.ToLower() = protoclConf.opersChannel.ToLower()) Then
                                            If (myChannels(3) Is Nothing) OrElse (myChannels(3).active = False) Then
                                                chan_id = 3
                                            End If
                                        End If

                                        If chan_id = -1 Then
                                            chan_id = get_free_channelIndex()
                                        End If

                                        ' When no slot is free, the join is undone at once and
                                        ' parsing goes on with the next line of this chunk.
                                        If chan_id = -1 Then
                                            Msend("PART " & irc_data & ControlChars.CrLf)
                                            GameHistory_addMessage("ERR: Limite de salons atteinte" & vbNewLine, Color.Red, "b")
                                            Exit Select
                                        End If

                                        ' An empty slot gets a new tab page and Channel. An
                                        ' occupied slot is reused with its existing tab and
                                        ' renamed.
                                        If myChannels(chan_id) Is Nothing Then
                                            target_chan = frmChat1.createTabPage()
                                            chan = New Channel(target_chan_name, target_chan)
                                        Else
                                            chan = myChannels(chan_id)
                                            chan.name = target_chan_name
                                        End If
                                        ' The state of the previous channel in this slot is
                                        ' cleared, so no topic, count, user list or messages carry
                                        ' over.
                                        chan.reset()
                                        target_chan = chan.getTabPage
                                        target_chan.wbMessageClear()
                                        chan.topic = ""
                                        chan.nbUsers = 0
                                        chan.userList_received = False
                                        chan.active = True

                                        chan.chanImageIndex = predefiniteChanImageIndex(target_chan_name)

                                        ' Storing the channel in myChannels is what lets
                                        ' getChannelByName find it for the user add below and for
                                        ' later lines.
                                        myChannels(chan_id) = chan
                                        frmChat1.cmbDestinataire_add(target_chan_name)

                                        frmChat1.cmbDestinataire_select(target_chan_name)
                                        frmChat1.TabChat.SelectTab(target_chan)
                                        chan.is_tabPage_selected = True
                                    End If

                                    ' The channel is looked up again for every joiner, so joins to
                                    ' channels not held in a slot are ignored.
                                    chan = getChannelByName(target_chan_name)
                                    If chan IsNot Nothing Then
                                        chan.Users_add(u_name)
                                        ' Join notices are shown for the client's own join, or for
                                        ' others only when the channel has show_InOut set.
                                        If (u_name = current_user.name) Or chan.show_InOut Then
                                            chan.addMessage(MessageType.MSG_JOIN, realNick(u_name))
                                        End If
                                    End If

                                Case "KICK"
                                    If irc_params.Length >= 4 Then
                                        ' In KICK, index 2 is the channel and index 3 the kicked
                                        ' nick. The trailing text is the reason.
                                        chan = getChannelByName(irc_params(2))
                                        If chan IsNot Nothing Then
                                            chan.Users_remove(irc_params(3))
                                            chan.addMessage(MessageType.MSG_KICK, realNick(irc_params(3)), realNick(u_name) & " raison: " & irc_data)
                                        End If

                                        ' Being kicked oneself marks the channel inactive, which
                                        ' lets JOIN reuse its slot.
                                        If (chan IsNot Nothing) AndAlso (irc_params(3).ToLower() = current_user.name.ToLower()) Then
                                            chan.active = False
                                        End If
                                    End If

                                Case "KILL"
                                    ' Text up to the first "!" is dropped, and what follows is
                                    ' shown as the kill reason.
                                    j = irc_data.IndexOf("!"c)
                                    If j > 0 Then
                                        irc_data = irc_data.Substring(j + 1)
                                    End If
                                    If irc_data.ToUpper().IndexOf("GHOST KILL") <> -1 Then
                                        irc_data = "Clones détectés"
                                    End If

                                    If irc_params.Length >= 3 Then
                                        ' Killing the client itself turns off auto-reconnect and
                                        ' stops the game turn timer.
                                        If irc_params(2).ToLower() = current_user.name.ToLower() Then
                                            current_user.allow_auto_reconnect = False

                                            frmMain1.TimerGameTurn.Enabled = False

                                            GameHistory_addMessage("vous avez été deconnecté du serveur" & " (" & irc_data & ")" & vbNewLine, Color.Red)
                                        Else
                                            GameHistory_addMessage(realNick(irc_params(2)) & " a été deconnecté" & " (" & irc_data & ")" & vbNewLine, Color.Red)
                                        End If
                                    End If

                                Case "MODE"
                                    ' Only a single "+o" or "-o" with one nick at index 4 is
                                    ' handled. Combined mode strings are ignored.
                                    If irc_params.Length >= 5 Then
                                        target_chan_name = irc_params(2)
                                        chan = getChannelByName(target_chan_name)
                                        If irc_params(3) = "+o" Then
                                            If (chan IsNot Nothing) Then
                                                ' Opers are stored without "@", and duplicates are
                                                ' not added.
                                                If (chan.opers.IndexOf(irc_params(4).Replace("@", "")) = -1) Then
                                                    chan.opers.Add(irc_params(4).Replace("@", ""))
                                                End If

                                                If frmUserInChannel.Visible Then
                                                    frmUserInChannel.gridUserList_update(chan.users, chan.opers)
                                                End If
                                            End If
                                        End If

                                        If irc_params(3) = "-o" Then
                                            If (chan IsNot Nothing) Then
                                                If chan.opers.IndexOf(irc_params(4).Replace("@", "")) <> -1 Then
                                                    chan.opers.Remove(irc_params(4).Replace("@", ""))
                                                End If

                                                If frmUserInChannel.Visible Then
                                                    frmUserInChannel.gridUserList_update(chan.users, chan.opers)
                                                End If
                                            End If
                                        End If
                                    End If
                                Case "NOTICE"
                                    ' Notices from the game service mark the time of the last
                                    ' reception and are passed to parseGameData. Notices from
                                    ' listed bots go to parseBotData, and all others are ignored.
                                    If u_name.ToLower = scrabConf.gameservName.ToLower Then
                                        current_user.last_Greceive = DateTime.Now
                                        parseGameData(irc_data)
                                    ElseIf scrabConf.botservList.IndexOf(u_name) <> -1 Then
                                        parseBotData(u_name, irc_data)
                                    End If

                                Case "NICK"
                                    'NICK|newname
                                    If irc_data = current_user.name Then
                                        current_user.name = irc_data

                                        ' The rename triggers identification unless the user is
                                        ' already authenticated.
                                        If current_user.state <> UserStatusEnum.AUTHENTIFIED Then
                                            send_identify()
                                        End If
                                    End If
                                Case "PART"
                                    If irc_params.Length >= 3 Then
                                        ' The PART target is at index 2. A member who leaves is
                                        ' removed even when show_InOut hides the notice.
                                        target_chan_name = irc_params(2)
                                        chan = getChannelByName(target_chan_name)
                                        If chan IsNot Nothing Then
                                            chan.Users_remove(u_name)
                                            If (u_name = current_user.name) Or chan.show_InOut Then
                                                chan.addMessage(MessageType.MSG_PART, realNick(u_name))
                                            End If
                                        End If

                                        ' Leaving a channel oneself marks it inactive so its slot
                                        ' can be reused.
                                        If u_name.ToLower() = current_user.name.ToLower() Then
                                            If chan IsNot Nothing Then
                                                chan.active = False
                                            End If
                                            For j = 0 To 6
                                                If myChannels(j) Is chan Then
                                                    Exit For
                                                End If
                                            Next
                                        End If
                                    End If

                                Case "PRIVMSG"
                                    If irc_params.Length >= 3 Then
                                        target_chan_name = irc_params(2)
                                        ' A leading "msg:" marker is removed from the message text
                                        ' before display.
                                        If irc_data.IndexOf("msg:") = 0 Then
                                            irc_data = irc_data.Substring(4)
                                        End If

                                        ' A target containing "#" is a channel. Anything else is a
                                        ' private message to this client.
                                        If target_chan_name.IndexOf("#") >= 0 Then
                                            chan = getChannelByName(target_chan_name)
                                            If chan IsNot Nothing Then
                                                chan.addMessage(MessageType.MSG_USER, realNick(u_name), irc_data & vbNewLine)
                                            End If
                                        Else
                                            ' Private messages from listed bots go to
                                            ' parseBotData, and messages from ignored nicks are
                                            ' dropped.
                                            If scrabConf.botservList.IndexOf(u_name) <> -1 Then
                                                parseBotData(u_name, irc_data)
                                            ElseIf (arrayList_icase_indexOf(ignoreList, realNick(u_name)) <> -1) Then
                                                chan = Nothing
                                            Else
                                                ' Slot 0 holds the private-message channel. When it
                                                ' is empty, the message is not shown.
                                                chan = myChannels(0)
                                                If chan IsNot Nothing Then
                                                    chan.addMessage(MessageType.MSG_PRIVATE, realNick(u_name), irc_data & vbNewLine)
                                                    If chan.is_tabPage_selected = False Then
                                                        ' If the private tab is not in view, a short notice
                                                        ' is also written to the tab currently shown. That
                                                        ' tab is found through its Name, which must match a
                                                        ' channel name.
                                                        If Not frmChat1.TabChat.SelectedIndex = 0 Then
                                                            target_chan_name = frmChat1.TabChat.SelectedTab.Name

                                                            chan = getChannelByName(target_chan_name)
                                                            If chan IsNot Nothing Then
                                                                chan.addMessage(MessageType.MSG_PRIVATE_INFO, realNick(u_name), irc_data & vbNewLine)
                                                            End If
                                                        End If
                                                    End If
                                                    ' The sender is added to the recipient list so a
                                                    ' reply can be chosen directly.
                                                    frmChat1.cmbDestinataire_add(realNick(u_name))
                                                    If (MDIParent1.is_minimized()) Then
                                                        MDIParent1.flashWindow_start()
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                Case "QUIT"

                                    If (irc_data.IndexOf("Killed") <> -1) And (u_name.ToLower = current_user.name.ToLower) Then
                                        current_user.allow_auto_reconnect = False
                                    End If

                                    Dim kban_msg As String

                                    kban_msg = ""

                                    ' A quit reason starting with "Killed (KBAN:" yields the text
                                    ' between the first ":" and the last character. Example:
                                    ' "Killed (KBAN:spam)" has ":" at 12 and length 18, so
                                    ' Substring(13, 4) is "spam".
                                    j = irc_data.IndexOf("Killed (KBAN:")
                                    If j = 0 Then
                                        'only msg without parameters
                                        j = irc_data.IndexOf(":")
                                        If irc_data.Length - j - 2 >= 0 Then
                                            kban_msg = irc_data.Substring(j + 1, irc_data.Length - j - 2)
                                        End If

                                        If u_name.ToLower = current_user.name.ToLower Then
                                            current_user.allow_auto_reconnect = False
                                        End If
                                    End If

                                    ' A plain QUIT carries no channel, so the user is removed from
                                    ' every slot from 0 to 6. Messages appear only where
                                    ' Users_remove reports that the user was a member.
                                    If irc_params.Length <= 3 Then
                                        For j = 0 To 6
                                            If (myChannels(j) IsNot Nothing) Then
                                                If myChannels(j).Users_remove(u_name) Then
                                                    If (kban_msg <> "") Then
                                                        myChannels(j).addMessage(MessageType.MSG_KBAN, realNick(u_name), kban_msg)
                                                    End If
                                                    If (u_name.ToLower = current_user.name.ToLower) Or (myChannels(j).show_InOut) Then
                                                        myChannels(j).addMessage(MessageType.MSG_QUIT, realNick(u_name))
                                                    End If
                                                End If
                                            End If
                                        Next
                                    Else
                                        ' With more tokens, index 3 is read as a comma-separated
                                        ' list of channels, and only those channels are updated.
                                        params = irc_params(3).Split(",")
                                        irc_nb_param = params.Length()

                                        For j = 0 To irc_nb_param - 1
                                            chan = getChannelByName(params(j))
                                            If (chan IsNot Nothing) Then
                                                chan.Users_remove(u_name)
                                                If (kban_msg <> "") Then
                                                    chan.addMessage(MessageType.MSG_KBAN, realNick(u_name), kban_msg)
                                                End If
                                                If (u_name = current_user.name) Or chan.show_InOut Then
                                                    chan.addMessage(MessageType.MSG_QUIT, realNick(u_name))
                                                End If
                                            End If
                                        Next
                                    End If

                                Case "TOPIC"
                                    ' TOPIC replaces the stored topic with the trailing text as
                                    ' is, without the "[+modes]" parsing used for 332.
                                    If irc_params.Length >= 3 Then
                                        target_chan_name = irc_params(2)
                                        chan = getChannelByName(target_chan_name)
                                        If chan IsNot Nothing Then
                                            chan.topic = irc_data
                                        End If
                                    End If
                                Case "USERS"
                                    If irc_params.Length >= 4 Then
                                        target_chan_name = irc_params(3)

                                        chan = getChannelByName(target_chan_name)
                                        If chan IsNot Nothing Then
                                            ' The trailing text gives the user count. Val yields 0
                                            ' when it is not numeric.
                                            chan.nbUsers = Val(irc_data)
                                        End If
                                    End If
                            End Select
                        End If
                    End If
                End If
            End If
            ' The index advances after every element, including the cached fragment and blank
            ' lines.
            i = i + 1
        Loop

' The HTML error check jumps here to skip the whole chunk.
exit_parseIRCData:
    End Sub

End Module
