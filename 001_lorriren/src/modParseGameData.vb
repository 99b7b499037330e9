Option Compare Text
Option Explicit On

''' <summary>
''' Parses every answer of the game service, which arrives as a NOTICE from gameserv: the
''' identification, the friends and ignore lists, the status, the proposed games and duplicates,
''' the invitations and the course of a game. One message is "VERB field field ...[ :free text]".
''' </summary>
Module modParseGameData

    ''' <summary>
    ''' Handles one gameserv message: it trims it, cuts off the free text, splits the rest into
    ''' fields and dispatches on the verb in args(0). A missing field or an unconvertible number
    ''' throws inside the Try, and the Catch logs the verb with the error. Whatever the case had
    ''' already changed before the throw stays changed; later messages are parsed normally.
    ''' </summary>
    Public Sub parseGameData(ByVal data As String)
        Dim args() As String
        Dim text As String = ""
        Dim j As Integer
        Dim i As Integer
        Dim gs As TGameSearch
        Dim p As Player
        Dim m As Tmove
        Dim fields() As String

        data = data.Trim
        ' Blank messages are dropped before they are counted.
        If data = "" Then Exit Sub

        ' Each non-empty message is counted here, before parsing, so malformed ones are counted
        ' too.
        msgReceivedCount = msgReceivedCount + 1

        ' The free text starts at the first " :" and may hold spaces and colons.
        j = data.IndexOf(" :")
        ' Only the first " :" splits: "G_AUTH FAIL :Bad: try again" gives data "G_AUTH FAIL" and
        ' text "Bad: try again".
        If j <> -1 Then
            text = data.Substring(j + 2).Trim
            data = data.Substring(0, j).Trim
        End If
        ' Empty entries are removed, so double spaces do not shift the field positions; args(0) is
        ' always the verb, because the trimmed data starts with a non-space character.
        args = data.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)

        Try
            ' The verb is matched without regard to case, both through ToUpper and through Option
            ' Compare Text.
            Select Case args(0).ToUpper

                '***** IDENTIFICATION *****'
                Case "G_IDENTIFY"
                    send_identify()

                Case "G_AUTH"
                    ' auth_accepted reads args(2) to args(8), so an OK with fewer than 9 fields is
                    ' handled as a refusal, with the free text as its message.
                    If args.Length >= 9 AndAlso args(1).ToUpper = "OK" Then
                        auth_accepted(args)
                    Else
                        auth_refused(text)
                    End If

                Case "G_PROTOCL"
                    ' Each field after the verb goes to protocl_load_value separately, so
                    ' G_PROTOCL may carry any number of them.
                    For i = 1 To args.Length - 1
                        protocl_load_value(args(i))
                    Next
                    ' current_user.infos is read only once the state is AUTHENTIFIED;
                    ' auth_accepted fills infos before it sets that state.
                    If current_user.state = UserStatusEnum.AUTHENTIFIED Then
                        frmMain1.opersCommand_show(current_user.infos.classLevel <> 0)
                    End If

                '***** FRIENDS, IGNORE LIST, STATUS *****'
                Case "G_FRIENDS"
                    ' The friend list is rebuilt from the names in the message. Each friend starts
                    ' as NOT_CONNECTED and takes the status of a previous entry whose name matches
                    ' without regard to case, so a refresh keeps the known presence. For example,
                    ' an old friend "Bob" who was connected stays connected after "G_FRIENDS bob
                    ' ann", and "ann" starts as not connected.
                    Dim newFriends As New List(Of User)
                    Dim f As User
                    For i = 1 To args.Length - 1
                        f = New User
                        f.name = realNick(args(i))
                        f.status = UserStatusEnum.NOT_CONNECTED
                        ' If several old entries match, the status of the last one wins.
                        For Each old As User In friends
                            If old.name.ToLower = f.name.ToLower Then f.status = old.status
                        Next
                        newFriends.Add(f)
                    Next
                    ' The contents are replaced in place, so every holder of the friends reference
                    ' sees the new list; a bare G_FRIENDS empties it.
                    friends.Clear()
                    friends.AddRange(newFriends)
                    frmFriendList.gridfriendList_update()
                    frmMain1.update_lblShowFriends()

                Case "G_IGNORE"
                    ' Full replacement; a G_IGNORE with no names clears the ignore list.
                    ignoreList.Clear()
                    For i = 1 To args.Length - 1
                        ignoreList.Add(realNick(args(i)))
                    Next
                    frmIgnoreList.gridignoreList_update()

                Case "G_STATUS"
                    current_user.playing_status = CInt(args(1))
                    ' The status is copied into infos when infos exists, so both places show the
                    ' same value.
                    If current_user.infos IsNot Nothing Then current_user.infos.playing_status = current_user.playing_status
                    MDIParent1.update_pstatus()
                    MDIParent1.update_windowCaption()
                    ' Only the busy and free statuses produce a history line; any other status
                    ' only updates the status display and caption.
                    If current_user.playing_status = UserPlayingstatusEnum.U_BUSY Then
                        GameHistory_addMessage("Votre statut: occupé" & vbNewLine, Color.Blue)
                    ElseIf current_user.playing_status = UserPlayingstatusEnum.U_FREE Then
                        GameHistory_addMessage("Votre statut: disponible" & vbNewLine, Color.Blue)
                    End If

                Case "G_ERR"
                    GameHistory_addMessage(text & vbNewLine, Color.Red)
                    ' A refused join or create leaves the player outside any game.
                    If Not is_playing() AndAlso frmMain1.btnNewGame.Tag IsNot Nothing AndAlso frmMain1.btnNewGame.Tag.ToString = "REJOIN_GAME" Then
                        frmMain1.Game_finish()
                    End If

                ' Acknowledgement with nothing to do.
                Case "G_OK"

                '***** PROPOSED GAMES AND DUPLICATES *****'
                Case "G_GSLIST"
                    ' The list is rebuilt between START and the next G_GSLIST. For example, START,
                    ' two G_GS lines, then END leave two entries, and the grid is filled once, at
                    ' the end.
                    If args(1).ToUpper = "START" Then
                        GSList.Clear()
                    Else
                        frmGSList.gridGSList_update()
                        GSList_received = True
                        frmMain1.lblGSCount_update()
                    End If

                Case "G_GS"
                    ' Only stored; the grid is filled when the closing G_GSLIST arrives.
                    GSList.Add(toGameSearch(args, 1))

                Case "G_GSADD"
                    gs = toGameSearch(args, 1)
                    GSList.Add(gs)
                    ' A type other than "C" goes to the competition grid.
                    If gs.gameType = "C" Then
                        frmGSList.gridGSList_addRows(frmGSList.ListClassic, gs)
                    Else
                        frmGSList.gridGSList_addRows(frmGSList.ListCompetition, gs)
                    End If
                    GSCount = GSList.Count
                    frmMain1.lblGSCount_update()
                    ' The count label blinks only for games created by another user.
                    If gs.creator.ToLower <> current_user.name.ToLower Then frmMain1.lblGScount_start_blink()

                Case "G_GSDEL"
                    ' The loop runs backwards so that RemoveAt does not skip the element after a
                    ' removed one. Every entry with that ID is removed, and both grids are cleaned
                    ' because the message does not carry the type.
                    For i = GSList.Count - 1 To 0 Step -1
                        If GSList(i).gameID = args(1) Then GSList.RemoveAt(i)
                    Next
                    frmGSList.gridGSList_removeRows(frmGSList.ListClassic, args(1))
                    frmGSList.gridGSList_removeRows(frmGSList.ListCompetition, args(1))
                    GSCount = GSList.Count
                    frmMain1.lblGSCount_update()

                ' G_GSUPD <id> <nbUser> <minUser>: every entry with that ID gets the new counts,
                ' and its row in the matching grid is updated.
                Case "G_GSUPD"
                    For Each gs In GSList
                        If gs.gameID = args(1) Then
                            gs.nbUser = CInt(args(2))
                            gs.minUser = CInt(args(3))
                            frmGSList.gridGSList_updateNbUsers(If(gs.gameType = "C", frmGSList.ListClassic, frmGSList.ListCompetition), gs)
                        End If
                    Next

                Case "D_DLIST"
                    ' Same START/END framing as G_GSLIST, for the duplicate list filled by D_GD.
                    If args(1).ToUpper = "START" Then
                        GDList.Clear()
                    Else
                        frmGSList.gridGDList_update()
                    End If

                Case "D_GD"
                    ' D_GD <id> <room> <nbUser> <minPM> <maxPM> <turnSec> <turnNo> <sack> <last_turn> <opts> :<subject>
                    gs = New TGameSearch
                    gs.gameID = args(1)
                    gs.gameRoom = args(2)
                    gs.nbUser = CInt(args(3))
                    gs.minPM = CInt(args(4))
                    gs.maxPM = CInt(args(5))
                    gs.turnTimeLimit = CLng(args(6))
                    gs.turnNumber = CInt(args(7))
                    gs.sack_count = CInt(args(8))
                    gs.last_turn = args(9)
                    gs.Goptions = args(10)
                    gs.sujet = text
                    ' D_GD carries no type field, so the type is set to duplicate here. The entry
                    ' is added last, so a message with fewer than 11 fields throws before anything
                    ' is added.
                    gs.gameType = "D"c
                    GDList.Add(gs)

                '***** INVITATIONS *****'
                Case "G_INVITE"
                    ' G_INVITE <inviter> <fields of a proposed game>
                    gs = toGameSearch(args, 2)
                    ' The invitation is parsed before this check, so a short G_INVITE fails into
                    ' the Catch whoever sent it. A dialog opens only if the inviter is not in the
                    ' ignore list and fewer than MAX_WINDOWS_NOTIFY_INVITE (3) invitation windows
                    ' have been counted; otherwise the invitation is dropped without a history
                    ' line.
                    If arrayList_icase_indexOf(ignoreList, realNick(args(1))) = -1 And nb_windows_notify_invite < MAX_WINDOWS_NOTIFY_INVITE Then
                        nb_windows_notify_invite = nb_windows_notify_invite + 1
                        Dim frm As New frmJoinConfirm
                        frm.gameID = gs.gameID
                        frm.goptions = gs.Goptions
                        If gs.gameType = "D" Then
                            frm.lblInviteDesc.Text = realNick(args(1)) & " vous invite à rejoindre sa partie duplicate"
                        Else
                            frm.lblInviteDesc.Text = realNick(args(1)) & " vous invite à rejoindre sa partie"
                        End If
                        frm.lblCreator.Text = "Créateur: " & realNick(gs.creator) & " (PM: " & gs.creatorPM & ")"
                        frm.lblNbUsers.Text = "Joueurs: " & gs.nbUser & "/" & gs.minUser
                        ' A per-player limit is shown in preference to a per-move limit. CInt
                        ' rounds half to even, so 90 s shows as 2 min and 150 s also shows as 2
                        ' min.
                        If gs.playerTimeLimit <> 0 Then
                            frm.lblTimeLimit.Text = "Temps par joueur: " & CInt(gs.playerTimeLimit / 60) & " min"
                        Else
                            frm.lblTimeLimit.Text = "Temps par coup: " & gs.turnTimeLimit & " s"
                        End If
                        ' Any contest mode other than 'A' is shown as simple.
                        frm.lblContestMode.Text = "Mode de contestation: " & If(gs.contestMode = "A"c, "Automatique", "Simple")
                        ' The option letters are matched with case: "wv" shows both texts, and a
                        ' string with neither leaves "Options: " alone.
                        frm.lblOptions.Text = "Options: " & If(gs.Goptions.IndexOf("w") <> -1, "partie non cotée ", "") & If(gs.Goptions.IndexOf("v") <> -1, "contrôle de fenêtres", "")
                        GameHistory_addMessage(frm.lblInviteDesc.Text & vbNewLine, Color.Blue)
                        ' Shown without blocking, owned by frmMain1, so parsing continues while
                        ' the invitation is open.
                        frm.Show(frmMain1)
                        If MDIParent1.is_minimized() Then MDIParent1.flashWindow_start()
                    End If

                '***** THE GAME *****'
                Case "G_GINFO", "D_GINFO"
                    ' The game is created from all the fields before the counters below are reset.
                    frmMain1.Game_new(args)
                    ' currentGame_addPlayer counts the players as they arrive.
                    currentGame.nbUser = 0
                    currentGame.gameStatus = GameStatusEnum.G_INITIALIZE
                    ' The turn clock starts full, but the turn timer stays off until a G_TURN or
                    ' D_TIRAGE turns it on.
                    currentGame.turnTimeLeft = currentGame.turnTimeLimit
                    currentGame.currentPlayerNum = 0
                    current_user.playing_status = UserPlayingstatusEnum.U_PLAYING
                    print_ginfo()
                    frmMain1.LblPlayerTurnInfo.Text = "En attente de joueurs"
                    frmMain1.TimerGameTurn.Enabled = False

                Case "G_PLAYER"
                    ' G_PLAYER <num> <nick> <PM> <score>
                    p = New Player
                    p.playerNum = CInt(args(1))
                    p.name = args(2)
                    p.PM = CInt(args(3))
                    p.score = CInt(args(4))
                    p.playerStatus = PlayerStatusEnum.P_WAIT
                    ' A name already in the player list is ignored, so a repeated G_PLAYER changes
                    ' nothing, not even the PM or the score.
                    If PlayerList_indexOf(p.name) = -1 Then
                        frmMain1.currentGame_addPlayer(p)
                        async_loadUser_Image(p.name)
                        ' The user's own arrival is not announced.
                        If p.name.ToLower <> current_user.name.ToLower Then
                            GameHistory_addMessage(realNick(p.name) & " a rejoint la partie" & vbNewLine, Color.Green)
                        End If
                        ' In duplicate, the score grid is sorted again on each arrival.
                        If currentGame.gameType = GameTypeEnum.G_DUPLIC Then
                            playerList_sortByScore()
                            frmScoreduplic.gridUserList_update()
                        End If
                    End If

                Case "G_PART"
                    ' The user's own departure stops the game locally and sets the user free
                    ' again.
                    If args(1).ToLower = current_user.name.ToLower Then
                        frmMain1.Game_interrupt()
                        GameContestCommand_hide()
                        frmMain1.GameCommand_show(False)
                        currentGame.gameStatus = GameStatusEnum.G_INACTIVE
                        frmMain1.LblPlayerTurnInfo.Text = "Partie quittée"
                        current_user.playing_status = UserPlayingstatusEnum.U_FREE
                    Else
                        i = PlayerList_indexOf(args(1))
                        ' nbUser is decremented only when the player was found, so it drops
                        ' together with the list.
                        If i <> -1 Then
                            currentGame.playerList.RemoveAt(i)
                            currentGame.nbUser -= 1
                            If currentGame.gameType <> GameTypeEnum.G_DUPLIC Then
                                ' The classic score panel is sized by minUser, not by the players
                                ' who remain, and is then redrawn.
                                frmMain1.ScorePanel1.setNbPlayers(currentGame.minUser)
                                ScorePanel_redraw()
                            Else
                                frmScoreduplic.gridUserList_update()
                            End If
                        End If
                        ' The departure is logged even when the nick was not in the list.
                        GameHistory_addMessage(realNick(args(1)) & " a quitté la partie" & vbNewLine, Color.Coral)
                    End If

                Case "G_START"
                    currentGame.gameStatus = GameStatusEnum.G_ACTIVE
                    current_user.playing_status = UserPlayingstatusEnum.U_PLAYING
                    GameHistory_addMessage("La partie commence" & vbNewLine, Color.Green, "b")
                    If MDIParent1.is_minimized() Then MDIParent1.flashWindow_start()

                Case "G_RACK"
                    ' A bare G_RACK passes an empty string, so it does not fail on args(1).
                    frmMain1.board_addLettersToRack(If(args.Length > 1, args(1).ToUpper, ""))

                Case "G_TURN"
                    ' G_TURN <playerNum> <turnLeft> <sack> <gameLeft> <playerLeft>
                    i = playerIndex_byNum(CInt(args(1)))
                    If i = -1 Then Exit Select
                    ' The "game resumes" line is written only when the game comes out of G_AWAY.
                    If currentGame.gameStatus = GameStatusEnum.G_AWAY Then
                        GameHistory_addMessage("La partie reprend" & vbNewLine, Color.Green)
                    End If
                    With currentGame
                        .gameStatus = GameStatusEnum.G_ACTIVE
                        .currentPlayerNum = i
                        .turnTimeLeft = CInt(args(2))
                        .sack_count = CInt(args(3))
                        .gameTimeLeft = CInt(args(4))
                        .playerList(i).timeLimitLeft = CInt(args(5))
                        ' The turn number is counted locally, one per G_TURN; in duplicate,
                        ' D_TIRAGE takes it from the server instead.
                        .turnNumber = .turnNumber + 1
                        frmMain1.setlblNbLettres(.sack_count)
                        ' Only the first four slots of the score panel are set, and Min covers
                        ' games with fewer players: with 2 players only slots 0 and 1 are set, and
                        ' slot i is made bold.
                        For j = 0 To Math.Min(.playerList.Count, 4) - 1
                            frmMain1.ScorePanel1.setPlayerInfoBold(j, j = i)
                        Next
                        ' A per-move limit takes priority over a per-player limit; when both are
                        ' zero, no time is shown.
                        If .turnTimeLimit <> 0 Then
                            frmMain1.ScorePanel1.setPlayerTime(i, .turnTimeLeft)
                        ElseIf .playerTimeLimit <> 0 Then
                            frmMain1.ScorePanel1.setPlayerTime(i, .playerList(i).timeLimitLeft)
                        End If
                        If .gameTimeLimit <> 0 Then
                            ' The seconds are split into hours, minutes and seconds: 3725 gives 1
                            ' h 2 min 5 s.
                            frmMain1.setlblGlobalTime(.gameTimeLeft \ 3600, (.gameTimeLeft \ 60) Mod 60, .gameTimeLeft Mod 60)
                        End If
                        GameContestCommand_hide()
                        ' The move commands are enabled only on the user's own turn.
                        If .playerList(i).name.ToLower = current_user.name.ToLower Then
                            frmMain1.GameCommand_enable(True)
                            frmMain1.LblPlayerTurnInfo.Text = "A vous de jouer"
                            If MDIParent1.is_minimized() Then MDIParent1.flashWindow_start()
                        Else
                            frmMain1.GameCommand_enable(False)
                            frmMain1.LblPlayerTurnInfo.Text = "Au tour de " & realNick(.playerList(i).name)
                        End If
                    End With
                    frmMain1.TimerGameTurn.Enabled = True

                Case "G_MOVE"
                    ' G_MOVE <nick> <RowCol> <WORD> <H|V> <points> <newScore>
                    m = toMove(args(2), args(3), args(4))
                    ' For the user's own move, Tiles_backInRack runs before the word from the
                    ' message is drawn. A move by another player is logged with points, word and
                    ' square: "G_MOVE bob h8 CHAT H 24 130" shows "bob: 24 (CHAT en H8)".
                    If args(1).ToLower = current_user.name.ToLower Then
                        frmMain1.board.Tiles_backInRack(False)
                    Else
                        GameHistory_addMessage(realNick(args(1)) & ": " & args(5) & " (" & args(3) & " en " & args(2).ToUpper & ")" & vbNewLine, Color.Black, "b")
                    End If
                    ' Continuing that example, toMove gives x=7, y=7, and H draws CHAT from (7,7)
                    ' to (7,10).
                    frmMain1.board.grid_addMove(m)
                    frmMain1.board.GridFixed = False
                    GameContestCommand_hide()
                    ' The score is looked up by name; for an unknown name the move is still drawn
                    ' but no score changes.
                    i = PlayerList_indexOf(args(1))
                    If i <> -1 Then
                        currentGame.playerList(i).score = CInt(args(6))
                        frmMain1.ScorePanel1.setPlayerScore(i, currentGame.playerList(i).score)
                        frmMain1.updatelblEcart()
                    End If

                Case "G_MOVEERR"
                    ' An empty free text falls back to a generic refusal message.
                    GameHistory_addMessage(If(text = "", "Coup refusé", text) & vbNewLine, Color.Red)
                    frmMain1.board.Tiles_backInRack(False)
                    ' Outside duplicate, the turn goes back to the user and the timer restarts; in
                    ' duplicate, the commands are left as they are.
                    If currentGame.gameType <> GameTypeEnum.G_DUPLIC Then
                        frmMain1.GameCommand_enable(True)
                        frmMain1.LblPlayerTurnInfo.Text = "A vous de jouer"
                        frmMain1.TimerGameTurn.Enabled = True
                    End If

                Case "G_CONTEST"
                    ' G_CONTEST <nick> <seconds> <RowCol> <WORD> <H|V> <points>
                    GameHistory_addMessage(realNick(args(1)) & " propose: " & args(6) & " (" & args(4) & " en " & args(3).ToUpper & ")" & vbNewLine, Color.Black, "b")
                    ' The number of seconds is kept in the game and is also shown on the
                    ' do-not-contest button.
                    currentGame.remaining_contestation_time = CInt(args(2))
                    frmMain1.btnNotContest.Text = "Ne pas contester (" & args(2) & ")"
                    frmMain1.GameContestCommand_show(True)

                Case "G_PASS"
                    ' The user's own pass and exchange are not logged; these messages are only for
                    ' the other players' moves.
                    If args(1).ToLower <> current_user.name.ToLower Then
                        GameHistory_addMessage(realNick(args(1)) & ": passe" & vbNewLine, Color.Black, "b")
                    End If

                Case "G_EXCHANGE"
                    If args(1).ToLower <> current_user.name.ToLower Then
                        GameHistory_addMessage(realNick(args(1)) & ": Changement de " & args(2) & " lettres" & vbNewLine, Color.Black, "b")
                    End If

                Case "G_EDETECT"
                    GameHistory_addMessage(realNick(args(1)) & " a quitté la fenêtre de jeu" & vbNewLine, Color.Red)

                Case "G_AWAY"
                    ' G_AWAY <seconds> <nick>
                    currentGame.gameStatus = GameStatusEnum.G_AWAY
                    ' The G_AWAY status makes the next G_TURN log that the game resumes. The nick
                    ' is optional, and "Un joueur" is used when it is missing.
                    currentGame.waiting_time = CInt(args(1))
                    frmMain1.GameCommand_enable(False)
                    GameContestCommand_hide()
                    frmMain1.LblPlayerTurnInfo.Text = "Partie en attente"
                    GameHistory_addMessage(If(args.Length > 2, realNick(args(2)), "Un joueur") & " a quitté la partie. Temps d'attente restant: " & args(1) & " secondes" & vbNewLine, Color.Red)
                    ' The timer stays on during the wait, while the move commands are disabled.
                    frmMain1.TimerGameTurn.Enabled = True

                Case "G_END"
                    ' G_END <nick:score> ...
                    For i = 1 To args.Length - 1
                        fields = args(i).Split(":"c)
                        j = PlayerList_indexOf(fields(0))
                        If j <> -1 And fields.Length > 1 Then
                            currentGame.playerList(j).score = CInt(fields(1))
                            ' The score panel is updated only outside duplicate.
                            If currentGame.gameType <> GameTypeEnum.G_DUPLIC Then frmMain1.ScorePanel1.setPlayerScore(j, currentGame.playerList(j).score)
                        End If
                    Next
                    GameContestCommand_hide()
                    ' The game is interrupted, then finished, and only then is the user set free
                    ' and the status display refreshed.
                    frmMain1.Game_interrupt()
                    frmMain1.Game_finish()
                    current_user.playing_status = UserPlayingstatusEnum.U_FREE
                    MDIParent1.update_pstatus()
                    GameHistory_addMessage("Partie terminée" & vbNewLine, Color.Green, "b")
                    For i = 1 To args.Length - 1
                        fields = args(i).Split(":"c)
                        If fields.Length > 1 Then GameHistory_addMessage(realNick(fields(0)) & ": " & fields(1) & " points" & vbNewLine, Color.Blue)
                    Next
                    If currentGame.playerList.Count > 0 Then
                        If currentGame.gameType = GameTypeEnum.G_DUPLIC Then
                            playerList_sortByScore()
                            frmScoreduplic.gridUserList_update()
                        End If
                        Dim first As List(Of String) = frmMain1.updatelblEcart()
                        ' updatelblEcart returns the leading names; the winner is announced only
                        ' when there is exactly one, so a tie gets no winner line.
                        If first.Count = 1 Then GameHistory_addMessage("Vainqueur: " & realNick(first(0)) & vbNewLine, Color.Green, "b")
                    End If

                '***** DUPLICATE ROUNDS *****'
                Case "D_TIRAGE"
                    ' D_TIRAGE <turnNo> <letters> <turnLeft> <sack>
                    frmMain1.board.Tiles_backInRack(False)
                    ' Tiles left on the board from the previous draw go back first, then the new
                    ' letters are added upper-cased.
                    frmMain1.board_addLettersToRack(args(2).ToUpper)
                    With currentGame
                        .gameStatus = GameStatusEnum.G_ACTIVE
                        .currentPlayerNum = 0
                        ' Unlike G_TURN, the turn number comes from the server.
                        .turnNumber = CInt(args(1))
                        .turnTimeLeft = CInt(args(3))
                        .sack_count = CInt(args(4))
                        frmMain1.setlblNbLettres(.sack_count)
                    End With
                    ' Reset on each draw; D_VALID sets it again once the server keeps a word.
                    current_user.duplic_turn_validated = False
                    GameHistory_addMessage("Tirage n°" & args(1) & ": " & args(2).ToUpper & vbNewLine, Color.Blue, "b")
                    frmMain1.GameCommand_enable(True)
                    frmMain1.LblPlayerTurnInfo.Text = "Placer votre mot"
                    frmMain1.TimerGameTurn.Enabled = True

                Case "D_VALID"
                    ' D_VALID <points> <WORD>
                    current_user.duplic_turn_validated = True
                    GameHistory_addMessage("Mot retenu: " & args(2) & " (" & args(1) & ")" & vbNewLine, Color.Green)
                    frmMain1.LblPlayerTurnInfo.Text = "Mot retenu"

                Case "D_TOP"
                    ' D_TOP <RowCol> <WORD> <H|V> <points>, or D_TOP - when nobody played
                    frmMain1.board.Tiles_backInRack(False)
                    frmMain1.GameCommand_enable(False)
                    ' A top needs the square, word, direction and points: "D_TOP H8 CHAT H 24" is
                    ' drawn, while "D_TOP -" has only 2 fields and logs that no word was played.
                    If args.Length >= 5 Then
                        frmMain1.board.grid_addMove(toMove(args(1), args(2), args(3)))
                        frmMain1.board.GridFixed = False
                        GameHistory_addMessage("Top: " & args(2) & " en " & args(1).ToUpper & " (" & args(4) & ")" & vbNewLine, Color.Blue, "b")
                    Else
                        GameHistory_addMessage("Aucun mot joué à ce tour" & vbNewLine, Color.Red)
                    End If

                Case "D_SCORES"
                    ' D_SCORES <nick:PM:score:nbTop> ...
                    For i = 1 To args.Length - 1
                        fields = args(i).Split(":"c)
                        ' Entries with fewer than four fields are skipped.
                        If fields.Length >= 4 Then
                            j = PlayerList_indexOf(fields(0))
                            ' A name that is not yet in the game is added as a player, with its
                            ' image loaded, so scores can arrive for players no G_PLAYER
                            ' announced. The index is then looked up again.
                            If j = -1 Then
                                p = New Player
                                p.name = fields(0)
                                frmMain1.currentGame_addPlayer(p)
                                async_loadUser_Image(p.name)
                                j = PlayerList_indexOf(fields(0))
                            End If
                            currentGame.playerList(j).PM = CInt(fields(1))
                            currentGame.playerList(j).score = CInt(fields(2))
                            currentGame.playerList(j).nbTop = CInt(fields(3))
                            ' The user's own score always goes to slot 1 of the score panel.
                            If fields(0).ToLower = current_user.name.ToLower Then frmMain1.ScorePanel1.setPlayerScore(1, CInt(fields(2)))
                        End If
                    Next
                    ' Sorted once, after all the entries are read.
                    playerList_sortByScore()
                    frmScoreduplic.gridUserList_update()
                    frmMain1.updatelblEcart()

            End Select
        Catch ex As Exception
            ' Only the verb and the exception text are logged; the rest of that message is
            ' dropped.
            GameHistory_addMessage("ERROR (code:GDP): " & args(0) & " " & ex.Message & vbNewLine, Color.Red)
        End Try
    End Sub 'parseGameData

    ''' <summary>
    ''' G_AUTH OK &lt;classLevel&gt; &lt;className&gt; &lt;contribLevel&gt; &lt;PM&gt; &lt;note&gt; &lt;escape_mark&gt; &lt;PMD&gt;: the
    ''' user is identified, the login dialog gives way to the main windows.
    ''' </summary>
    Private Sub auth_accepted(ByVal args() As String)
        ' infos is created only if it is missing, so a later authentication reuses the same
        ' object.
        If current_user.infos Is Nothing Then current_user.infos = New User
        With current_user.infos
            .name = realNick(current_user.name)
            .status = UserStatusEnum.AUTHENTIFIED
            .classLevel = CInt(args(2))
            ' A class name of "user", in any case, is stored as empty.
            .className = If(args(3).ToLower = "user", "", args(3))
            .contribLevel = CInt(args(4))
            .PM = CInt(args(5))
            .note = CInt(args(6))
            .escape_mark = CInt(args(7))
            .PMD = CInt(args(8))
            .playing_status = UserPlayingstatusEnum.U_FREE
        End With
        ' The state is set after infos is filled, which the G_PROTOCL handling relies on.
        current_user.state = UserStatusEnum.AUTHENTIFIED
        current_user.playing_status = UserPlayingstatusEnum.U_FREE

        frmLogin1.setlblConnexionStatut("Identification réussie")
        frmLogin1.controlsLock(False)
        frmLogin1.Hide()

        ' The main window is open since the start, transparent under the login dialog; under Mono
        ' the windows stay disabled when that dialog is hidden instead of closed.
        MDIParent1.Opacity = 1
        MDIParent1.Enabled = True
        frmMain1.Enabled = True
        frmChat1.Enabled = True
        frmMain1.Show()
        frmChat1.Show()

        MDIParent1.TSMConnexion.Text = "Fermer la session"
        MDIParent1.TSMConnexion.Tag = "CLOSE_SESSION"
        MDIParent1.update_windowCaption()
        MDIParent1.update_pstatus()
        ' The settings are loaded after the main windows are shown and the caption is set.
        config_load_settings()
        frmMain1.opersCommand_show(current_user.infos.classLevel <> 0)

        GameHistory_addMessage("Bienvenue " & realNick(current_user.name) & vbNewLine, Color.Green, "b")

        OperList_get()
        frmMotd1.loadUrl(webConf.serv_url & webConf.motdPage)
        ' Joining the default room comes last, after the oper list and the MOTD page have been
        ' requested.
        defaultChan_join()
    End Sub

    ''' <summary>
    ''' G_AUTH FAIL :&lt;message&gt;: the connection is closed and the login dialog unlocked.
    ''' </summary>
    Private Sub auth_refused(ByVal msg As String)
        ' An empty reason gets a default message.
        If msg = "" Then msg = "Identification refusée"
        ' Turned off before the connection ends, because connection_lost in TorvenexSocket
        ' reconnects only when this is allowed.
        current_user.allow_auto_reconnect = False
        EndConnexion("Auth failed")
        frmLogin1.controlsLock(False)
        frmLogin1.setlblConnexionStatut(msg)
        GameHistory_addMessage(msg & vbNewLine, Color.Red, "b")
    End Sub

    ''' <summary>
    ''' Joins the room chosen in the default channel list, the way frmChannelList does.
    ''' </summary>
    Private Sub defaultChan_join()
        Dim chan As String = current_user.default_chan
        ' With no default room, nothing is joined.
        If chan = "" Then Exit Sub
        If chan.ToLower = protoclConf.opersChannel.ToLower Then
            ' The opers' room is joined through GSAJOIN, and only by opers; a non-oper with that
            ' default joins nothing.
            If current_user.infos.classLevel <> 0 Then Gsend("GSAJOIN " & chan & vbCrLf)
        ElseIf chan.ToLower.IndexOf(protoclConf.official_chan_pref.Replace("#", "").ToLower) = 1 Then
            Msend("JOIN " & chan & " " & scrabConf.official_channel_pass & vbCrLf)
        Else
            Msend("JOIN " & chan & vbCrLf)
        End If
    End Sub

    ''' <summary>
    ''' Reads the fields of a proposed game from args(start): gameID type creator creatorPM nbUser
    ''' minUser turnSec playerSec gameSec contest minPM maxPM options (the G_GINFO order).
    ''' </summary>
    Private Function toGameSearch(ByVal args() As String, ByVal start As Integer) As TGameSearch
        Dim gs As New TGameSearch
        ' Reads 13 fields from start to start+12, so G_GS (start 1) needs at least 14 fields and
        ' G_INVITE (start 2) at least 15. Extra fields are ignored, and CChar keeps the first
        ' character.
        gs.gameID = args(start)
        gs.gameType = CChar(args(start + 1))
        gs.creator = args(start + 2)
        gs.creatorPM = CInt(args(start + 3))
        gs.nbUser = CInt(args(start + 4))
        gs.minUser = CInt(args(start + 5))
        gs.turnTimeLimit = CLng(args(start + 6))
        gs.playerTimeLimit = CLng(args(start + 7))
        gs.GameTimeLimit = CLng(args(start + 8))
        gs.contestMode = CChar(args(start + 9))
        gs.minPM = CInt(args(start + 10))
        gs.maxPM = CInt(args(start + 11))
        gs.Goptions = args(start + 12)
        Return gs
    End Function

    ''' <summary>
    ''' A move written as in GMOVE: row letter A-O then column 1-15, the word, H or V.
    ''' </summary>
    Private Function toMove(ByVal rowCol As String, ByVal word As String, ByVal orientation As String) As Tmove
        Dim m As New Tmove
        ' The row letter counts from A = 0 and the column from 1: "h8" gives x=7, y=7, and "O15"
        ' gives 14, 14. No range is checked here; grid_addMove stops at the edge.
        m.x = Asc(Char.ToUpper(rowCol(0))) - 65
        m.y = CInt(rowCol.Substring(1)) - 1
        m.word = word
        m.orientation = CChar(orientation.ToUpper)
        Return m
    End Function

    Private Function playerIndex_byNum(ByVal num As Integer) As Integer
        For i As Integer = 0 To currentGame.playerList.Count - 1
            ' The first player with that number wins; -1 means no player has it.
            If currentGame.playerList(i).playerNum = num Then Return i
        Next
        Return -1
    End Function

    Private Sub GameContestCommand_hide()
        ' The contest commands are hidden only while TimerContest runs; otherwise the call does
        ' nothing.
        If frmMain1.TimerContest.Enabled Then frmMain1.GameContestCommand_show(False)
    End Sub

End Module
