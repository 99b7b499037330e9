Imports System.Collections.Concurrent
Imports System.Diagnostics
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection

''' <summary>
''' The game service through the client's own code (connect_to_serv, parseIRCData, parseBotData,
''' parseGameData, the forms) against the server stand-in; a second player talks to it on a plain
''' connection.
''' </summary>
Public Class GameTests
    Implements IClassFixture(Of ChatServer)

    ''' <summary>
    ''' Shared so the Shared helpers can reach it; every test instance stores the same class fixture
    ''' here.
    ''' </summary>
    Private Shared server As ChatServer

    Public Sub New(ByVal fixture As ChatServer)
        server = fixture
        ' answers of background requests (players' pictures) come back on the windows' thread, as
        ' under the program's message loop
        Threading.SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
    End Sub

    ''' <summary>
    ''' Shortcut to the program's default form instances, so tests reach the same windows the
    ''' program uses.
    ''' </summary>
    Private Shared ReadOnly Property Forms As lorriren.My.MyProject.MyForms
        Get
            Return Global.lorriren.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>Waits for the condition; on failure the game history tells what the client saw.</summary>
    Private Shared Sub check(ByVal cond As Func(Of Boolean), Optional ByVal seconds As Integer = 10)
        ' WaitFor gives up after the given seconds; the failure message then lists game status,
        ' which controls are enabled, whose turn it is and the game history.
        If Not WaitFor(cond, seconds) Then
            Assert.True(False, "statut " & currentGame.gameStatus.ToString & ", valider " & frmMain1.btnValider.Enabled & ", mdi " & MDIParent1.Enabled & " main " & frmMain1.Enabled & " cmd " & frmMain1.TLPanelGameCMD.Enabled & ", tour " & currentGame.currentPlayerNum & " " & frmMain1.LblPlayerTurnInfo.Text & ", historique: " & History)
        End If
    End Sub

    Private Shared Sub click(ByVal c As Object)
        ' Invoking the non-public OnClick runs the click handlers directly; unlike
        ' Button.PerformClick it does not first check that the control can be selected, and it
        ' serves menu items as well as buttons.
        c.GetType().GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, New Object() {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Logs in as the program does once the web login and the room choice are done (parseWebData
    ''' CHLIST:END): the first time the main window is shown first and the user connects from the
    ''' login dialog over it.
    ''' </summary>
    Private Shared Sub login(ByVal pseudo As String, ByVal pass As String)
        Program.Start()
        webConf.serv_url = server.Url
        scrabConf.server1 = "127.0.0.1"
        scrabConf.serv_port = server.IrcPort
        Threading.SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
        ' An open session is ended and given up to five seconds to drop, so the new login starts
        ' from a closed connection.
        If mainCnx.Connected Then
            ' the last session ends first (a Quit, as "Fermer la session" sends)
            EndConnexion("Session closed")
            WaitFor(Function() Not mainCnx.Connected, 5)
        End If
        current_user.name = Nick_V1(pseudo)
        current_user.pass = pass
        current_user.default_chan = ""
        frmLogin1.setlblConnexionStatut("Connexion au serveur de chat ... ")
        frmMain1.Workspace_reset()
        nb_connexion_tries = max_connexion_tries
        connect_to_serv(False)
        ' Waits up to 20 seconds for either outcome and asserts nothing; callers check the state
        ' themselves, which lets a refusal test go on.
        WaitFor(Function() current_user.state = UserStatusEnum.AUTHENTIFIED OrElse frmLogin1.LblConnexionState.Text.Contains("refusée"), 20)
    End Sub

    Private Shared Sub asAlice()
        ' An earlier test's session is reused when it is already alice's on this server's port;
        ' anything else means a fresh login.
        If current_user.state <> UserStatusEnum.AUTHENTIFIED OrElse realNick(current_user.name) <> "alice" OrElse mainCnx.remotePort <> server.IrcPort Then login("alice", "alice")
        Assert.Equal(UserStatusEnum.AUTHENTIFIED, current_user.state)
        ' A game left over from an earlier test is quit first, so each test starts free.
        If is_playing() Then
            Gsend("GPART")
            WaitFor(Function() Not is_playing())
        End If
    End Sub

    ''' <summary>alice creates a classic game, bob joins it: the game starts, alice plays first.</summary>
    Private Shared Function startGame(ByVal contest As String) As RawIrc
        asAlice()
        Gsend("GCREATE C 2 60 0 0 " & contest & " 0 9999 +")
        ' Bob can only join once the game exists locally and its gameID is known.
        check(Function() currentGame.gameStatus = GameStatusEnum.G_INITIALIZE)
        Dim bob As New RawIrc(server, "bob", True)
        ' If bob cannot join or the game does not start, his connection is disposed before the
        ' failure goes on; otherwise the caller owns it through Using.
        Try
            bob.Gs("GJOIN " & currentGame.gameID)
            check(Function() currentGame.gameStatus = GameStatusEnum.G_ACTIVE AndAlso frmMain1.btnValider.Enabled)
        Catch
            bob.Dispose()
            Throw
        End Try
        Return bob
    End Function

    Private Shared Function rack() As String
        ' The first seven tiles are the rack; empty places and asterisks are left out, so the
        ' length counts the tiles held, seven for a full rack.
        Return New String(frmMain1.board.tiles.Take(7).Select(Function(t) t.letter).Where(Function(c) c <> " "c AndAlso c <> "*"c).ToArray())
    End Function

    ''' <summary>Drops two rack tiles (no joker) on H8 and H9, as the mouse does.</summary>
    Private Shared Sub placeTwoTiles()
        ' Char.IsLetter leaves out jokers shown as "?", so both tiles dropped are real letters.
        Dim tiles = frmMain1.board.tiles.Take(7).Where(Function(t) Char.IsLetter(t.letter)).Take(2).ToList()
        ' grid(7, 7) and grid(7, 8) are H8 and H9, so the word starts on the centre square.
        frmMain1.board.gridCell_TileDragDrop(frmMain1.board.grid(7, 7), tiles(0))
        frmMain1.board.gridCell_TileDragDrop(frmMain1.board.grid(7, 8), tiles(1))
    End Sub

    <Fact>
    Public Sub Identification_accepted_shows_the_main_windows()
        asAlice()
        Assert.Equal(UserStatusEnum.AUTHENTIFIED, current_user.state)
        Assert.Equal(1520, current_user.infos.PM)
        Assert.True(MDIParent1.Visible AndAlso frmMain1.Visible AndAlso frmChat1.Visible)
        Assert.Equal("CLOSE_SESSION", MDIParent1.TSMConnexion.Tag.ToString)
        Assert.Equal("Lorriren - alice", MDIParent1.Text)
        Assert.Equal(5, protoclConf.friends_limit)
    End Sub

    <Fact>
    Public Sub Identification_refused_keeps_the_login()
        asAlice()
        ' The wrong password is refused; login returns once the refusal shows in the status label.
        login("bob", "mauvais")
        Assert.NotEqual(UserStatusEnum.AUTHENTIFIED, current_user.state)
        Assert.Contains("refusée", frmLogin1.LblConnexionState.Text)
    End Sub

    <Fact>
    Public Sub Friend_is_added_then_removed()
        asAlice()
        ' Bob must be online for the friend entry to reach the CONNECTED status checked below.
        Using bob As New RawIrc(server, "bob", True)
            Dim f As New frmFriendAdd
            f.txtPseudo.Text = "bob"
            ' The dialog is never shown; click runs its OK handler all the same.
            click(f.btnOK)
            check(Function() friends.Count = 1 AndAlso friends(0).status = UserStatusEnum.CONNECTED)
            Assert.Equal("bob", Forms.frmFriendList.gridFriendList(0, 0).Value)
            Assert.Equal("1 ami connecté", frmMain1.lblShowFriends.Text)
            Gsend("GFriendRM bob")
            check(Function() friends.Count = 0)
            Assert.Equal(0, Forms.frmFriendList.gridFriendList.RowCount)
        End Using
    End Sub

    <Fact>
    Public Sub Ignored_user_is_added_then_removed()
        asAlice()
        ' Bob is removed before carol is added, so a single entry reading carol afterwards proves
        ' the removal worked.
        Gsend("GIgnore bob")
        check(Function() ignoreList.Count = 1)
        Assert.Equal("bob", Forms.frmIgnoreList.gridIgnoreList(0, 0).Value)
        ignoreList_remove_user("bob")
        Gsend("GIgnore carol")
        check(Function() ignoreList.Count = 1 AndAlso ignoreList(0).ToString = "carol")
        ignoreList_remove_user("carol")
        Assert.Equal(0, Forms.frmIgnoreList.gridIgnoreList.RowCount)
    End Sub

    <Fact>
    Public Sub Status_goes_busy_then_free()
        asAlice()
        ' Menu items are clicked the same way as buttons, through their OnClick.
        click(MDIParent1.TSMStatusBusy)
        check(Function() current_user.playing_status = UserPlayingstatusEnum.U_BUSY)
        Assert.True(MDIParent1.TSMStatusBusy.Checked)
        Assert.Equal("Lorriren - alice (occupé)", MDIParent1.Text)
        click(MDIParent1.TSMStatusAvailable)
        check(Function() current_user.playing_status = UserPlayingstatusEnum.U_FREE)
        Assert.True(MDIParent1.TSMStatusAvailable.Checked)
    End Sub

    <Fact>
    Public Sub Proposed_games_are_listed()
        asAlice()
        Using bob As New RawIrc(server, "bob", True)
            ' Bob proposes a game for three players with one seat taken, which the list shows as
            ' 1/3.
            bob.Gs("GCREATE T 3 0 600 0 A 0 9999 +")
            check(Function() GSList.Any(Function(g) g.creator = "bob|"))
            ' Clearing the delay and the received flag forces a fresh request and lets the wait
            ' see its answer.
            gsList_askDelay = 0
            GSList_received = False
            Forms.frmGSList.GSList_get()
            check(Function() GSList_received)
            Assert.Equal(1, Forms.frmGSList.ListCompetition.RowCount)
            ' The list holds the creator as bob| while the grid shows bob.
            Assert.Equal("bob", Forms.frmGSList.ListCompetition(1, 0).Value)
            Assert.Equal("1/3", Forms.frmGSList.ListCompetition(3, 0).Value)
            Assert.Equal(1, GSCount)
            bob.Gs("GPART")
            ' Bob leaving withdraws his only proposal, emptying both the list and the grid.
            check(Function() GSList.Count = 0)
            Assert.Equal(0, Forms.frmGSList.ListCompetition.RowCount)
        End Using
    End Sub

    <Fact>
    Public Sub Classic_game_starts_when_the_second_player_joins()
        Using bob = startGame("A")
            Assert.Equal(GameTypeEnum.G_CLASSIC, currentGame.gameType)
            Assert.Equal(2, currentGame.playerList.Count)
            Assert.Equal("bob|", currentGame.playerList(1).name)
            Assert.Equal(7, rack().Length)
            Assert.Equal("A vous de jouer", frmMain1.LblPlayerTurnInfo.Text)
            Assert.Equal("Quitter la partie", frmMain1.btnNewGame.Text)
            ' Bob's rack is the last space-separated field of the G_RACK line he receives.
            Assert.Equal(7, bob.WaitLine(":G_RACK ").Split(" "c).Last().Length)
        End Using
    End Sub

    <Fact>
    Public Sub Move_is_refused_then_placed_and_scored_on_both_boards()
        Using bob = startGame("A")
            Dim r As String = rack()
            ' A first move at A1 misses the centre and is refused, with a joker sent as "e";
            ' Valider stays enabled for another try.
            Gsend("GMOVE A1 " & r.Substring(0, 2).Replace("?", "e") & " H")
            check(Function() History.Contains("case centrale"))
            Assert.True(frmMain1.btnValider.Enabled)

            placeTwoTiles()
            ' The expected word and points are read from the board before validation changes it.
            Dim expected = frmMain1.board.grid_getUserMove()
            click(frmMain1.btnValider)
            Dim moved As String = bob.WaitLine(":G_MOVE alice|")
            ' On this first move of the game both trailing numbers equal the move's points.
            Assert.EndsWith(" " & expected.point & " " & expected.point, moved)
            Assert.Contains(" H8 " & expected.word & " H ", moved)
            check(Function() currentGame.playerList(0).score = expected.point)
            Assert.Equal(expected.word(0), frmMain1.board.grid(7, 7).letter)
            Assert.Equal(expected.word(1), frmMain1.board.grid(7, 8).letter)
            check(Function() frmMain1.LblPlayerTurnInfo.Text = "Au tour de bob")
            ' The rack is refilled to seven after the move.
            Assert.Equal(7, rack().Length)
        End Using
    End Sub

    <Fact>
    Public Sub Pass_gives_the_turn_to_the_opponent()
        Using bob = startGame("A")
            click(frmMain1.btnPasser)
            bob.WaitLine(":G_PASS alice|")
            check(Function() currentGame.currentPlayerNum = 1)
            Assert.Equal("Au tour de bob", frmMain1.LblPlayerTurnInfo.Text)
            ' Valider stays disabled while it is bob's turn.
            Assert.False(frmMain1.btnValider.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub Exchange_gives_new_letters()
        Using bob = startGame("A")
            ' in the exchange window, three tiles of the rack go to the row of the tiles to change
            Dim ex As frmExchange = frmExchange1
            WhenDialog(ex, Sub()
                               For i As Integer = 0 To 2
                                   ' Three tiles move to the exchange row, which is why bob's line
                                   ' reports 3.
                                   ex.board.rackCell_TileDragDrop(ex.board.rack(i), ex.board.tiles(i))
                               Next
                               click(ex.btnChange)
                           End Sub)
            ' the program's message loop, idle before the user's click
            Application.RaiseIdle(EventArgs.Empty)
            click(frmMain1.BtnEchanger)
            ' the program's message loop, once it has nothing to do
            Application.RaiseIdle(EventArgs.Empty)
            bob.WaitLine(":G_EXCHANGE alice| 3")
            check(Function() currentGame.currentPlayerNum = 1)
            Assert.Equal(7, rack().Length)
        End Using
    End Sub

    <Fact>
    Public Sub Tile_size_is_saved_and_applied_at_the_next_login()
        asAlice()
        Dim f = Forms.frmParamTiles
        WhenDialog(f, Sub()
                          f.cmbTextFontSize.SelectedItem = 22
                          click(f.btnApply)
                      End Sub)
        click(MDIParent1.TSMParamTiles)
        Assert.Equal("22", GetSetting("Lorriren", "frmParamTiles", "textSizealice"))
        ' the boards as a new start makes them, then the next login
        frmMain1.board.Tiles_setTextFontSize(10)
        frmExchange1.board.Tiles_setTextFontSize(10)
        login("alice", "alice")
        Assert.Equal(22, frmMain1.board.Tiles_getFontFontSize())
        Assert.Equal(22, frmExchange1.board.tiles(0).tileStyle.fontsize)
    End Sub

    <Fact>
    Public Sub Refused_options_are_not_sent()
        ' Bob's account may not use the rated and invited-only options; the form warns and the
        ' game is created with "+" only.
        login("bob", "bob")
        Using boxes As New Boxes
            Dim options = Forms.frmGameOptions
            WhenDialog(options, Sub()
                                    options.chkGameRated.Checked = True
                                    options.chkInvitedOnly.Checked = True
                                    click(options.btnOK)
                                    click(options.btnCancel)
                                End Sub)
            Forms.frmGameCreate.Show()
            click(Forms.frmGameCreate.btnOptions)
            Assert.Contains("Options réservées aux membres contributeurs.", boxes.All)
            click(Forms.frmGameCreate.btnOK)
            check(Function() currentGame.gameStatus = GameStatusEnum.G_INITIALIZE)
            Assert.Equal("+", currentGame.Goptions)
        End Using
        ' Leaves the created game so later tests start free.
        Gsend("GPART")
    End Sub

    <Fact>
    Public Sub Fourth_invitation_shows_after_three_refusals()
        asAlice()
        Using bob As New RawIrc(server, "bob", True)
            ' id starts as Nothing, so the first invitation carries the full game description and
            ' the next three name the game id taken from the confirmation window.
            Dim id As String = Nothing
            For i As Integer = 1 To 4
                bob.Gs("GINVITE alice| " & If(id, "C 90 0 0 A +"))
                Dim f As frmJoinConfirm = Nothing
                ' The lambda both stores the window it finds in f and reports whether one exists.
                Assert.True(WaitFor(Function()
                                        f = Application.OpenForms.OfType(Of frmJoinConfirm).FirstOrDefault()
                                        Return f IsNot Nothing
                                    End Function), "invitation " & i)
                id = f.gameID
                ' Each invitation is refused, so by the fourth pass of the loop three refusals
                ' have gone before it.
                click(f.btnCancel)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub Contested_move_is_taken_back()
        ' "S" is passed as the contest setting, which makes the Contest button appear for bob's
        ' move.
        Using bob = startGame("S")
            ' Alice passes so that bob plays; his rack comes from the G_RACK line and G_TURN 1
            ' tells him it is his turn.
            click(frmMain1.btnPasser)
            Dim bobRack As String = bob.WaitLine(":G_RACK ").Split(" "c).Last()
            bob.WaitLine(":G_TURN 1")
            ' Bob lays his first two letters from H8 downward, a joker sent as "e".
            bob.Gs("GMOVE H8 " & bobRack.Substring(0, 2).Replace("?", "e") & " V")
            check(Function() frmMain1.btnContest.Visible)
            click(frmMain1.btnContest)
            Assert.Contains("contesté", bob.WaitLine(":G_MOVEERR"))
            check(Function() currentGame.currentPlayerNum = 0 AndAlso frmMain1.btnValider.Enabled)
            ' After the contest the turn is back with alice and H8 is empty again.
            Assert.Equal(" "c, frmMain1.board.grid(7, 7).letter)
        End Using
    End Sub

    <Fact>
    Public Sub Abandoned_game_is_joined_again()
        Using bob = startGame("A")
            Dim id As String = currentGame.gameID
            ' The Forms timer ticks on this thread while the confirmation box waits, so it can
            ' answer Yes by setting DialogResult, which closes the box and lets the click return.
            Dim t As New Timer With {.Interval = 200}
            AddHandler t.Tick, Sub()
                                   ' answers Yes in the confirmation box
                                   For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                       If f.Text = "Confirmation" Then
                                           t.Stop()
                                           f.DialogResult = DialogResult.Yes
                                       End If
                                   Next
                               End Sub
            t.Start()
            click(frmMain1.btnNewGame)
            ' Stopped here as well in case the box never appeared.
            t.Stop()
            bob.WaitLine(":G_AWAY")
            check(Function() currentGame.gameStatus = GameStatusEnum.G_INACTIVE)
            ' After leaving, the button's tag is REJOIN_GAME, so the same click now rejoins the
            ' game with the same id.
            Assert.Equal("REJOIN_GAME", frmMain1.btnNewGame.Tag.ToString)
            click(frmMain1.btnNewGame)
            check(Function() currentGame.gameStatus = GameStatusEnum.G_ACTIVE AndAlso rack().Length = 7)
            Assert.Equal(id, currentGame.gameID)
            Assert.Equal("ABANDON_GAME", frmMain1.btnNewGame.Tag.ToString)
            bob.WaitLine(":G_TURN 0")
        End Using
    End Sub

    <Fact>
    Public Sub Game_against_the_computer()
        asAlice()
        Dim f As New frmGameCreateBot
        f.Show()
        click(f.btnOK)
        check(Function() currentGame.gameStatus = GameStatusEnum.G_ACTIVE AndAlso frmMain1.btnValider.Enabled)
        Assert.Equal(GameTypeEnum.G_BOT, currentGame.gameType)
        Assert.Equal("ORDI10", currentGame.playerList(1).name)
        click(frmMain1.btnPasser)
        ' The bot answers the pass with its own, and the turn comes back to alice.
        check(Function() History.Contains("ORDI10: passe"))
        check(Function() currentGame.currentPlayerNum = 0 AndAlso frmMain1.btnValider.Enabled)
    End Sub

    <Fact>
    Public Sub Invitation_opens_the_join_confirmation()
        asAlice()
        Using bob As New RawIrc(server, "bob", True)
            bob.Gs("GINVITE alice| C 90 0 0 A +")
            Dim f As frmJoinConfirm = Nothing
            Assert.True(WaitFor(Function()
                                    f = Application.OpenForms.OfType(Of frmJoinConfirm).FirstOrDefault()
                                    Return f IsNot Nothing
                                End Function))
            Assert.Contains("bob vous invite", f.lblInviteDesc.Text)
            click(f.btnOK)
            check(Function() currentGame.gameStatus = GameStatusEnum.G_ACTIVE)
            Assert.Equal("bob|", currentGame.creatorName)
            bob.WaitLine(":G_START")
        End Using
    End Sub

    <Fact>
    Public Sub Duplicate_round_is_played_and_ranked()
        asAlice()
        ' Alice alone creates a duplicate game named Essai, which starts at once at round 1.
        Gsend("DCREATE 1 60 0 9999 + :Essai")
        check(Function() currentGame.gameType = GameTypeEnum.G_DUPLIC AndAlso currentGame.gameStatus = GameStatusEnum.G_ACTIVE AndAlso frmMain1.btnValider.Enabled)
        Assert.Equal(1, currentGame.turnNumber)
        placeTwoTiles()
        Dim expected = frmMain1.board.grid_getUserMove()
        click(frmMain1.btnValider)
        ' Her move is marked validated first; the round number moves to 2 once the round is
        ' closed.
        check(Function() current_user.duplic_turn_validated)
        check(Function() currentGame.turnNumber = 2)
        Assert.Equal(expected.word(0), frmMain1.board.grid(7, 7).letter)
        Assert.Equal(expected.point, currentGame.playerList(0).score)
        Assert.Equal(1, currentGame.playerList(0).nbTop)
        Assert.Equal("alice", Forms.frmScoreduplic.gridUserList(1, 0).Value)
        ' DPART leaves the duplicate game, as GPART does for the classic one.
        Gsend("DPART")
        check(Function() Not is_playing())
    End Sub

    <Fact>
    Public Sub Game_ends_after_six_passes_with_the_scores()
        Using bob = startGame("A")
            ' Three rounds of a pass by each player make six passes, which end the game with both
            ' scores at zero.
            For i As Integer = 1 To 3
                check(Function() currentGame.currentPlayerNum = 0 AndAlso frmMain1.btnPasser.Enabled)
                click(frmMain1.btnPasser)
                ' Bob passes only after G_TURN 1 tells him it is his turn.
                bob.WaitLine(":G_TURN 1")
                bob.Gs("GPASS")
            Next
            check(Function() currentGame.gameStatus = GameStatusEnum.G_FINISHED)
            Assert.Equal("Partie terminée", frmMain1.LblPlayerTurnInfo.Text)
            Assert.Equal("NEW_GAME", frmMain1.btnNewGame.Tag.ToString)
            ' G_END lists each player with their score.
            Assert.Contains("alice|:0 bob|:0", bob.WaitLine(":G_END"))
            Assert.Contains("bob: 0 points", History)
        End Using
    End Sub

End Class
