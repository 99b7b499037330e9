' Stand-in for the game's service gameserv (the IRC service that identifies the players, keeps their
' friends and ignore lists and runs the games: classic, blitz, against the computer and duplicate).
' It keeps real state (bag, racks, board, turns, scores, duplicate rounds) and answers with NOTICEs
' in the formats that the client's parseGameData reads. No dictionary: every
' word is accepted if its placement is right; the computer player simply passes.
'
' Hooks of the IRC part it uses (all are called under IrcServer.SyncRoot; the timer takes it too):
'   GameServ.Notice(client, text), IrcServer.FindClient/Users/JoinChannel/Kill/WatchAdd/SilenceAdd...
Imports System.Threading

''' <summary>One player of a game (the computer has no Client).</summary>
Public Class GPlayer
    Public Nick As String
    Public Client As Client
    Public Num As Integer
    Public PM As Integer
    Public Score As Integer
    Public Rack As String = ""
    Public NbTop As Integer
    Public TimeLeft As Integer          'blitz: seconds left for the player
    Public Left As Boolean              'abandoned (GPART or gone), may come back with GJOIN
    Public BestMove As GMove            'duplicate: best move of the round
End Class

''' <summary>A move as GMOVE gives it; Tiles are the rack letters it uses ("?" for a blank).</summary>
Public Class GMove
    Public Nick As String
    Public X As Integer
    Public Y As Integer
    Public Orientation As Char
    Public Word As String
    Public Points As Integer
    Public Tiles As String = ""

    Public ReadOnly Property RowCol As String
        Get
            Return Chr(65 + X) & (Y + 1)
        End Get
    End Property
End Class

''' <summary>A game: GType C classic, T blitz, B against the computer, D duplicate.</summary>
Public Class Game
    Public ID As Integer
    Public GType As String
    Public Creator As String
    Public CreatorPM As Integer
    Public MinUser As Integer
    Public TurnSec As Integer
    Public PlayerSec As Integer
    Public GameSec As Integer
    Public Contest As String = "A"
    Public MinPM As Integer = 0
    Public MaxPM As Integer = 9999
    Public Options As String = "+"
    Public Subject As String = ""
    Public Room As String = ""
    Public Players As New List(Of GPlayer)
    Public Invited As New List(Of String)
    Public Status As Integer                'WAITING, ACTIVE, AWAY, FINISHED
    Public Bag As New List(Of Char)
    Public Board(14, 14) As Char
    Public Current As Integer
    Public Passes As Integer
    Public TurnNo As Integer
    Public TurnStart As DateTime
    Public Deadline As DateTime = DateTime.MaxValue      'end of the turn, of the contest, of the wait or of the round
    Public GameDeadline As DateTime = DateTime.MaxValue
    Public Moves As New List(Of String)                  'G_MOVE / D_TOP lines, replayed to a player who comes back
    Public Pending As GMove                              'move waiting for the opponents (contest mode S)
    Public PendingAnswers As New List(Of String)
    Public DuplicRack As String = ""
    Public EmptyRounds As Integer
    Public LastTurn As String = "0"
End Class

Public Module GameServ

    Public Const WAITING As Integer = 0
    Public Const ACTIVE As Integer = 1
    Public Const AWAY As Integer = 2
    Public Const FINISHED As Integer = 3
    Public Const CONTEST_SECONDS As Integer = 20
    Public Const AWAY_SECONDS As Integer = 120
    Public Const MAX_PASSES As Integer = 6
    Public Const FRIENDS_LIMIT As Integer = 5
    Public Const IGNORE_LIMIT As Integer = 5

    Public Games As New List(Of Game)
    Public Friends As New Dictionary(Of String, List(Of String))(StringComparer.OrdinalIgnoreCase)
    Public Ignored As New Dictionary(Of String, List(Of String))(StringComparer.OrdinalIgnoreCase)
    Public Banned As New List(Of String)
    Private nextGameID As Integer = 100
    Private ReadOnly rnd As New Random()
    Private ticker As Timer

    ' French tiles from A to Z (values and counts), plus 2 blanks: 102 tiles.
    Private ReadOnly LetterValue() As Integer = {1, 3, 3, 2, 1, 4, 2, 4, 1, 8, 10, 1, 2, 1, 1, 3, 8, 1, 1, 1, 1, 4, 10, 10, 10, 10}
    Private ReadOnly LetterCount() As Integer = {9, 2, 2, 3, 15, 2, 2, 2, 8, 1, 1, 5, 3, 6, 6, 2, 1, 6, 6, 6, 6, 2, 1, 1, 1, 1}
    Private LetterMult(14, 14) As Integer
    Private WordMult(14, 14) As Integer

    ''' <summary>Every PRIVMSG or NOTICE addressed to gameserv; text is the raw rest of the line, e.g. "CLIENT Later 1.1.10 4 WIN_10".</summary>
    Public Sub Handle(ByVal client As Client, ByVal text As String)
        If ticker Is Nothing Then
            InitPremiums()
            ticker = New Timer(AddressOf Tick, Nothing, 500, 500)
        End If

        Dim args() As String = text.Trim.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
        If args.Length = 0 Then Return
        Dim cmd As String = args(0).ToUpperInvariant()
        If cmd.StartsWith("GRPING") Then cmd = "GRPING"

        Select Case cmd
            Case "CLIENT"
                Notice(client, "G_IDENTIFY")
                Return
            Case "IDENTIFY2"
                Identify(client, args)
                Return
        End Select

        If Not client.Identified Then
            Notice(client, "G_ERR :Vous n'êtes pas identifié")
            Return
        End If

        Select Case cmd
            Case "GRPING"
                Notice(client, "G_OK")
            Case "GFRIEND", "GFRIENDRM"
                EditList(client, Friends, args, cmd = "GFRIEND", FRIENDS_LIMIT, "G_FRIENDS")
            Case "GIGNORE", "GIGNORERM"
                EditList(client, Ignored, args, cmd = "GIGNORE", IGNORE_LIMIT, "G_IGNORE")
            Case "GBUSY"
                If GameOf(client) IsNot Nothing Then
                    Notice(client, "G_ERR :Impossible pendant une partie")
                Else
                    client.PlayingStatus = If(client.PlayingStatus = 3, 0, 3)
                    Notice(client, "G_STATUS " & client.PlayingStatus)
                End If
            Case "GSLIST"
                Notice(client, "G_GSLIST START")
                For Each g As Game In Games.Where(Function(x) x.Status = WAITING AndAlso Listed(x))
                    Notice(client, "G_GS " & GsFields(g))
                Next
                Notice(client, "G_GSLIST END")
            Case "DLIST"
                Notice(client, "D_DLIST START")
                For Each g As Game In Games.Where(Function(x) x.Status <> FINISHED AndAlso x.GType = "D")
                    Notice(client, "D_GD " & g.ID & " " & g.Room & " " & g.Players.Count & " " & g.MinPM & " " & g.MaxPM & " " & g.TurnSec & " " & g.TurnNo & " " & g.Bag.Count & " " & g.LastTurn & " " & g.Options & " :" & g.Subject)
                Next
                Notice(client, "D_DLIST END")
            Case "GCREATE"
                ' GCREATE <C|T> <nbPlayers> <turnSec> <playerSec> <gameSec> <A|S> <minPM> <maxPM> <options>
                If args.Length < 10 Then
                    Notice(client, "G_ERR :Paramètres de la partie incorrects")
                ElseIf CanStartGame(client) Then
                    Dim g As Game = NewGame(client, args(1).ToUpperInvariant(), Math.Max(1, Math.Min(4, CInt(args(2)))))
                    g.TurnSec = CInt(args(3))
                    g.PlayerSec = CInt(args(4))
                    g.GameSec = CInt(args(5))
                    g.Contest = args(6).ToUpperInvariant()
                    g.MinPM = CInt(args(7))
                    g.MaxPM = CInt(args(8))
                    g.Options = args(9)
                    Created(g, client)
                End If
            Case "GBCREATE"
                ' GBCREATE 2 +L<level>: the computer joins at once
                If CanStartGame(client) Then
                    Dim g As Game = NewGame(client, "B", 2)
                    g.Options = If(args.Length > 2, args(2), "+L0")
                    Created(g, client)
                    Dim level As String = "1"
                    Dim l As Integer = g.Options.IndexOf("L"c)
                    If l >= 0 AndAlso l + 1 < g.Options.Length Then level = CStr(Val(g.Options(l + 1)) + 1)
                    AddPlayer(g, New GPlayer With {.Nick = "ORDI" & level, .PM = 1500})
                End If
            Case "GINVITE", "DINVITE"
                Invite(client, args, cmd = "DINVITE")
            Case "GJOIN", "DJOIN"
                If args.Length < 2 Then Return
                Join(client, args(1))
            Case "GPART", "DPART"
                Dim g As Game = GameOf(client)
                If g IsNot Nothing Then Leave(g, PlayerOf(g, client), True)
            Case "GMOVE"
                DoMove(client, args)
            Case "GPASS"
                Dim g As Game = GameOf(client)
                If IsTurnOf(g, client) AndAlso g.GType <> "D" Then
                    DoPass(g, "")
                Else
                    Notice(client, "G_ERR :Ce n'est pas votre tour")
                End If
            Case "GEXCHANGE"
                DoExchange(client, args)
            Case "GCONTEST", "GNOTCONTEST"
                Dim g As Game = GameOf(client)
                If g IsNot Nothing AndAlso g.Pending IsNot Nothing AndAlso Not String.Equals(g.Pending.Nick, client.Nick, StringComparison.OrdinalIgnoreCase) Then
                    If cmd = "GCONTEST" Then
                        Contested(g, client.Nick)
                    Else
                        If Not g.PendingAnswers.Contains(client.Nick) Then g.PendingAnswers.Add(client.Nick)
                        If Opponents(g, g.Pending.Nick).All(Function(p) g.PendingAnswers.Contains(p.Nick)) Then ApplyMove(g, g.Pending)
                    End If
                End If
            Case "GEDETECT"
                Dim g As Game = GameOf(client)
                If g IsNot Nothing Then
                    For Each p As GPlayer In Opponents(g, client.Nick)
                        Notice(p.Client, "G_EDETECT " & client.Nick)
                    Next
                End If
            Case "GKBAN"
                Kban(client, text.Trim.Substring(args(0).Length).Trim)
            Case "GSAJOIN"
                If Not IrcServer.IsOperator(client) Then
                    Notice(client, "G_ERR :Ce salon est reservé aux opérateurs du site")
                ElseIf args.Length > 1 Then
                    IrcServer.JoinChannel(client, args(1))
                End If
            Case "DCREATE"
                DCreate(client, text)
            Case Else
                Notice(client, "G_ERR :Commande inconnue: " & args(0))
        End Select
    End Sub

    ''' <summary>Called once a user has left the network (QUIT, KILL, lost connection), after it left its rooms.</summary>
    Public Sub ClientGone(ByVal client As Client)
        Dim g As Game = GameOf(client)
        If g IsNot Nothing Then Leave(g, PlayerOf(g, client), False)
    End Sub

    ''' <summary>Sends a NOTICE from gameserv to a user.</summary>
    Public Sub Notice(ByVal client As Client, ByVal text As String)
        IrcServer.ServiceNotice(IrcServer.GAMESERV_NICK, client, text)
    End Sub

    '***** IDENTIFICATION AND LISTS *****'

    ' IDENTIFY2 <md5pass> <HSN> <MAC> <VSN> <hc>: the hardware fields are accepted as they come.
    Private Sub Identify(ByVal c As Client, ByVal args() As String)
        Dim acc As Account = Accounts.Find(c.Login)
        If acc Is Nothing OrElse args.Length < 2 OrElse Not String.Equals(args(1), getMd5Hash(acc.password), StringComparison.OrdinalIgnoreCase) Then
            Notice(c, "G_AUTH FAIL :Identification refusée: pseudo ou mot de passe incorrect")
            Return
        End If
        If Banned.Contains(acc.login, StringComparer.OrdinalIgnoreCase) Then
            Notice(c, "G_AUTH FAIL :Vous avez été banni du club")
            Return
        End If
        c.Account = acc
        c.Identified = True
        c.PlayingStatus = 0
        Console.WriteLine("GameServ: " & c.Nick & " identifié")
        Notice(c, "G_AUTH OK " & acc.classLevel & " " & acc.className & " " & acc.contribLevel & " " & acc.PM & " " & acc.note & " " & acc.escape_mark & " " & acc.PMD)
        Notice(c, "G_PROTOCL friends_limit=" & FRIENDS_LIMIT & " ignore_limit=" & IGNORE_LIMIT & " can_kban=" & If(acc.classLevel > 0, 1, 0) & " can_admin=" & If(acc.classLevel >= 2, 1, 0))
        Notice(c, "G_FRIENDS " & String.Join(" ", ListOf(Friends, acc.login)))
        For Each f As String In ListOf(Friends, acc.login)
            IrcServer.WatchAdd(c, f & "|")
        Next
        Notice(c, "G_IGNORE " & String.Join(" ", ListOf(Ignored, acc.login)))
        For Each f As String In ListOf(Ignored, acc.login)
            IrcServer.SilenceAdd(c, f & "|")
        Next
    End Sub

    Private Function ListOf(ByVal lists As Dictionary(Of String, List(Of String)), ByVal login As String) As List(Of String)
        If Not lists.ContainsKey(login) Then lists(login) = New List(Of String)
        Return lists(login)
    End Function

    ' GFriend/GFriendRM/GIgnore/GIgnoreRM <login>: the list of the account, then the whole list again.
    Private Sub EditList(ByVal c As Client, ByVal lists As Dictionary(Of String, List(Of String)), ByVal args() As String, ByVal add As Boolean, ByVal limit As Integer, ByVal reply As String)
        If args.Length < 2 Then Return
        Dim login As String = args(1).Split("|"c)(0)
        Dim l As List(Of String) = ListOf(lists, c.Account.login)
        Dim i As Integer = l.FindIndex(Function(x) String.Equals(x, login, StringComparison.OrdinalIgnoreCase))
        If add Then
            If String.Equals(login, c.Account.login, StringComparison.OrdinalIgnoreCase) Then
                Notice(c, "G_ERR :Vous ne pouvez pas vous ajouter vous-même")
                Return
            ElseIf i >= 0 Then
                Notice(c, "G_ERR :" & login & " est déjà dans la liste")
                Return
            ElseIf l.Count >= limit Then
                Notice(c, "G_ERR :Liste pleine (" & limit & " maximum)")
                Return
            End If
            l.Add(login)
            Notice(c, reply & " " & String.Join(" ", l))
            If lists Is Friends Then IrcServer.WatchAdd(c, login & "|") Else IrcServer.SilenceAdd(c, login & "|")
            Return
        ElseIf i >= 0 Then
            l.RemoveAt(i)
        End If
        Notice(c, reply & " " & String.Join(" ", l))
    End Sub

    ' GKBAN <nick> <password>:<reason> (operators): the victim is killed and banned.
    Private Sub Kban(ByVal c As Client, ByVal rest As String)
        Dim sp As Integer = rest.IndexOf(" "c)
        Dim colon As Integer = rest.IndexOf(":"c)
        If sp < 0 OrElse colon < sp Then
            Notice(c, "G_ERR :Paramètres incorrects")
            Return
        End If
        Dim victim As Client = IrcServer.FindClient(rest.Substring(0, sp))
        Dim pass As String = rest.Substring(sp + 1, colon - sp - 1)
        Dim reason As String = rest.Substring(colon + 1).Trim
        If Not IrcServer.IsOperator(c) Then
            Notice(c, "G_ERR :Commande réservée aux opérateurs")
        ElseIf pass <> c.Account.password Then
            Notice(c, "G_ERR :Mot de passe incorrect")
        ElseIf victim Is Nothing Then
            Notice(c, "G_ERR :" & rest.Substring(0, sp).Replace("|", "") & " n'est pas connecté")
        Else
            Banned.Add(victim.Login)
            IrcServer.Kill(victim, IrcServer.GAMESERV_NICK & "!" & IrcServer.GAMESERV_NICK & "@" & IrcServer.SERVICES_HOST, "services", "Killed (KBAN:" & reason & ")")
        End If
    End Sub

    '***** GAMES: CREATION, INVITATION, JOIN, LEAVE *****'

    Private Function CanStartGame(ByVal c As Client) As Boolean
        If GameOf(c) IsNot Nothing Then
            Notice(c, "G_ERR :Vous êtes déjà dans une partie")
            Return False
        End If
        Return True
    End Function

    Private Function NewGame(ByVal c As Client, ByVal gtype As String, ByVal minUser As Integer) As Game
        nextGameID += 1
        Dim g As New Game With {.ID = nextGameID, .GType = gtype, .Creator = c.Nick, .MinUser = minUser}
        g.CreatorPM = If(gtype = "D", c.Account.PMD, c.Account.PM)
        For i As Integer = 0 To 25
            For k As Integer = 1 To LetterCount(i)
                g.Bag.Add(Chr(65 + i))
            Next
        Next
        g.Bag.Add("?"c)
        g.Bag.Add("?"c)
        For x As Integer = 0 To 14
            For y As Integer = 0 To 14
                g.Board(x, y) = " "c
            Next
        Next
        Games.Add(g)
        Return g
    End Function

    ' The creator gets the game and itself as first player; the others see it in the list.
    Private Sub Created(ByVal g As Game, ByVal c As Client)
        Console.WriteLine("GameServ: partie " & g.ID & " (" & g.GType & ") créée par " & c.Nick)
        AddPlayer(g, New GPlayer With {.Nick = c.Nick, .Client = c, .PM = g.CreatorPM})
        If g.Status = WAITING AndAlso Listed(g) Then
            For Each u As Client In IrcServer.Users().Where(Function(x) x.Identified AndAlso x IsNot c)
                Notice(u, "G_GSADD " & GsFields(g))
            Next
        End If
    End Sub

    ' Fields of a proposed game, in the G_GINFO order (1 to 13).
    Private Function GsFields(ByVal g As Game) As String
        Return g.ID & " " & g.GType & " " & g.Creator & " " & g.CreatorPM & " " & g.Players.Count & " " & g.MinUser & " " & g.TurnSec & " " & g.PlayerSec & " " & g.GameSec & " " & g.Contest & " " & g.MinPM & " " & g.MaxPM & " " & g.Options
    End Function

    ' Classic and blitz games open to all are in the list of proposed games.
    Private Function Listed(ByVal g As Game) As Boolean
        Return (g.GType = "C" OrElse g.GType = "T") AndAlso g.Options.IndexOf("i"c) < 0
    End Function

    Private Function InfoLine(ByVal g As Game) As String
        If g.GType = "D" Then
            Return "D_GINFO " & g.ID & " " & g.Room & " " & g.Creator & " " & g.Players.Count & " " & g.MinUser & " " & g.TurnSec & " A " & g.MinPM & " " & g.MaxPM & " " & g.Options & " " & g.TurnNo & " " & g.Bag.Count
        End If
        Return "G_GINFO " & GsFields(g)
    End Function

    Private Function PlayerLine(ByVal p As GPlayer) As String
        Return "G_PLAYER " & p.Num & " " & p.Nick & " " & p.PM & " " & p.Score
    End Function

    ' A new player: the game and every player to it, the player to the others; the game starts when full.
    Private Sub AddPlayer(ByVal g As Game, ByVal np As GPlayer)
        np.Num = If(g.Players.Count = 0, 0, g.Players.Max(Function(x) x.Num) + 1)
        np.TimeLeft = g.PlayerSec
        g.Players.Add(np)
        If np.Client IsNot Nothing Then
            np.Client.PlayingStatus = 1
            Notice(np.Client, InfoLine(g))
            For Each p As GPlayer In g.Players
                Notice(np.Client, PlayerLine(p))
            Next
        End If
        For Each p As GPlayer In Opponents(g, np.Nick)
            Notice(p.Client, PlayerLine(np))
        Next
        If g.Status = WAITING AndAlso g.Players.Count >= g.MinUser Then
            StartGame(g)
        ElseIf g.Status = WAITING AndAlso Listed(g) AndAlso g.Players.Count > 1 Then
            For Each u As Client In IrcServer.Users().Where(Function(x) x.Identified)
                Notice(u, "G_GSUPD " & g.ID & " " & g.Players.Count & " " & g.MinUser)
            Next
        ElseIf g.GType = "D" AndAlso g.Status = ACTIVE AndAlso np.Client IsNot Nothing Then
            Notice(np.Client, "G_START")
            For Each line As String In g.Moves
                Notice(np.Client, line)
            Next
            Notice(np.Client, "D_TIRAGE " & g.TurnNo & " " & g.DuplicRack & " " & SecondsTo(g.Deadline) & " " & g.Bag.Count)
            Notice(np.Client, ScoresLine(g))
        End If
    End Sub

    ' GINVITE <nick> <gameID> / DINVITE <nick> <gameID>, or GINVITE <nick> <C|T> <turnSec> <playerSec> <gameSec> <A|S> <options>
    Private Sub Invite(ByVal c As Client, ByVal args() As String, ByVal duplic As Boolean)
        If args.Length < 3 Then Return
        Dim target As Client = IrcServer.FindClient(args(1))
        If target Is Nothing Then
            c.Send(IrcServer.Num(c, "401") & " " & args(1) & " :Pseudo inexistant")
            Return
        End If
        Dim g As Game
        If args.Length >= 8 Then
            If Not CanStartGame(c) Then Return
            g = NewGame(c, args(2).ToUpperInvariant(), 2)
            g.TurnSec = CInt(args(3))
            g.PlayerSec = CInt(args(4))
            g.GameSec = CInt(args(5))
            g.Contest = args(6).ToUpperInvariant()
            g.Options = args(7) & If(args(7).IndexOf("i"c) < 0, "i", "")
            Created(g, c)
        Else
            g = Games.FirstOrDefault(Function(x) CStr(x.ID) = args(2) AndAlso x.Status <> FINISHED)
            If g Is Nothing OrElse PlayerOf(g, c) Is Nothing Then
                Notice(c, "G_ERR :Cette partie n'existe plus")
                Return
            End If
        End If
        If Not g.Invited.Contains(target.Login, StringComparer.OrdinalIgnoreCase) Then g.Invited.Add(target.Login)
        If IrcServer.IsSilenced(target, c) Then Return
        If g.GType = "D" Then
            Notice(target, "G_INVITE " & c.Nick & " " & g.ID & " D " & g.Creator & " " & g.CreatorPM & " " & g.Players.Count & " " & g.MinUser & " " & g.TurnSec & " 0 0 A " & g.MinPM & " " & g.MaxPM & " " & g.Options)
        Else
            Notice(target, "G_INVITE " & c.Nick & " " & GsFields(g))
        End If
    End Sub

    ' GJOIN/DJOIN <id>: join a game or a duplicate, or come back into a game left.
    Private Sub Join(ByVal c As Client, ByVal id As String)
        Dim g As Game = Games.FirstOrDefault(Function(x) CStr(x.ID) = id AndAlso x.Status <> FINISHED)
        If g Is Nothing Then
            Notice(c, "G_ERR :Cette partie n'existe plus")
            Return
        End If
        Dim back As GPlayer = g.Players.FirstOrDefault(Function(p) p.Left AndAlso String.Equals(p.Nick, c.Nick, StringComparison.OrdinalIgnoreCase))
        If back IsNot Nothing Then
            Rejoin(g, back, c)
            Return
        End If
        If Not CanStartGame(c) Then Return
        Dim pm As Integer = If(g.GType = "D", c.Account.PMD, c.Account.PM)
        If g.GType = "B" OrElse (g.Status <> WAITING AndAlso g.GType <> "D") Then
            Notice(c, "G_ERR :Cette partie n'accepte plus de joueurs")
        ElseIf g.Options.IndexOf("i"c) >= 0 AndAlso Not g.Invited.Contains(c.Login, StringComparer.OrdinalIgnoreCase) Then
            Notice(c, "G_ERR :Cette partie est privée")
        ElseIf pm < g.MinPM OrElse pm > g.MaxPM Then
            Notice(c, "G_ERR :Votre PM ne correspond pas à celui demandé (" & g.MinPM & "-" & g.MaxPM & ")")
        Else
            AddPlayer(g, New GPlayer With {.Nick = c.Nick, .Client = c, .PM = pm})
        End If
    End Sub

    ' The player who left comes back: the whole game again, then the game goes on.
    Private Sub Rejoin(ByVal g As Game, ByVal p As GPlayer, ByVal c As Client)
        p.Left = False
        p.Client = c
        c.PlayingStatus = 1
        Notice(c, InfoLine(g))
        For Each o As GPlayer In g.Players
            Notice(c, PlayerLine(o))
        Next
        If g.Status = WAITING Then Return
        Notice(c, "G_START")
        For Each line As String In g.Moves
            Notice(c, line)
        Next
        If g.GType = "D" Then
            Notice(c, "D_TIRAGE " & g.TurnNo & " " & g.DuplicRack & " " & SecondsTo(g.Deadline) & " " & g.Bag.Count)
            Notice(c, ScoresLine(g))
        Else
            Notice(c, "G_RACK " & p.Rack)
            If g.Status = AWAY AndAlso Not g.Players.Any(Function(x) x.Left) Then
                g.Status = ACTIVE
                StartTurn(g)
            End If
        End If
    End Sub

    ' GPART/DPART, or the player left the network: out of a waiting game or a duplicate, awaited in a game.
    Private Sub Leave(ByVal g As Game, ByVal p As GPlayer, ByVal tellIt As Boolean)
        If p Is Nothing Then Return
        If p.Client IsNot Nothing Then p.Client.PlayingStatus = 0
        If tellIt Then Notice(p.Client, "G_PART " & p.Nick)
        If g.Status = WAITING OrElse g.GType = "D" Then
            g.Players.Remove(p)
            For Each o As GPlayer In Opponents(g, p.Nick)
                Notice(o.Client, "G_PART " & p.Nick)
            Next
            If Not g.Players.Any(Function(x) x.Client IsNot Nothing) Then
                EndGame(g)
            ElseIf g.Status = WAITING AndAlso Listed(g) Then
                For Each u As Client In IrcServer.Users().Where(Function(x) x.Identified)
                    Notice(u, "G_GSUPD " & g.ID & " " & g.Players.Count & " " & g.MinUser)
                Next
            End If
            Return
        End If
        p.Left = True
        If g.Pending IsNot Nothing Then ApplyMove(g, g.Pending)
        If g.Status = FINISHED Then Return
        g.Status = AWAY
        g.Deadline = DateTime.Now.AddSeconds(AWAY_SECONDS)
        For Each o As GPlayer In Opponents(g, p.Nick)
            Notice(o.Client, "G_AWAY " & AWAY_SECONDS & " " & p.Nick)
        Next
    End Sub

    Private Sub StartGame(ByVal g As Game)
        g.Status = ACTIVE
        Console.WriteLine("GameServ: début de la partie " & g.ID)
        If Listed(g) Then
            For Each u As Client In IrcServer.Users().Where(Function(x) x.Identified)
                Notice(u, "G_GSDEL " & g.ID)
            Next
        End If
        If g.GameSec > 0 Then g.GameDeadline = DateTime.Now.AddSeconds(g.GameSec)
        SendAll(g, "G_START")
        If g.GType = "D" Then
            StartRound(g)
            Return
        End If
        For Each p As GPlayer In g.Players
            p.Rack = Draw(g, 7)
            If p.Client IsNot Nothing Then Notice(p.Client, "G_RACK " & p.Rack)
        Next
        g.Current = 0
        StartTurn(g)
    End Sub

    '***** TURNS, MOVES, PASS, EXCHANGE, CONTEST *****'

    Private Sub StartTurn(ByVal g As Game)
        Dim p As GPlayer = g.Players(g.Current)
        g.TurnStart = DateTime.Now
        If p.Client Is Nothing Then
            g.Deadline = DateTime.Now.AddSeconds(1)
        ElseIf g.TurnSec > 0 Then
            g.Deadline = DateTime.Now.AddSeconds(g.TurnSec)
        ElseIf g.PlayerSec > 0 Then
            g.Deadline = DateTime.Now.AddSeconds(Math.Max(0, p.TimeLeft))
        Else
            g.Deadline = DateTime.MaxValue
        End If
        SendAll(g, "G_TURN " & p.Num & " " & g.TurnSec & " " & g.Bag.Count & " " & SecondsTo(g.GameDeadline) & " " & p.TimeLeft)
    End Sub

    Private Sub NextTurn(ByVal g As Game)
        Dim p As GPlayer = g.Players(g.Current)
        If g.PlayerSec > 0 Then p.TimeLeft -= CInt((DateTime.Now - g.TurnStart).TotalSeconds)
        g.Current = (g.Current + 1) Mod g.Players.Count
        StartTurn(g)
    End Sub

    ' GMOVE <RowCol> <WORD> <H|V>
    Private Sub DoMove(ByVal c As Client, ByVal args() As String)
        Dim g As Game = GameOf(c)
        If g Is Nothing OrElse g.Status <> ACTIVE Then
            Notice(c, "G_MOVEERR :Aucune partie en cours")
            Return
        End If
        If g.GType <> "D" AndAlso (Not IsTurnOf(g, c) OrElse g.Pending IsNot Nothing) Then
            Notice(c, "G_MOVEERR :Ce n'est pas votre tour")
            Return
        End If
        Dim m As GMove = ParseMove(args)
        Dim p As GPlayer = PlayerOf(g, c)
        Dim err As String = If(m Is Nothing, "Coup incorrect", CheckMove(g, m, If(g.GType = "D", g.DuplicRack, p.Rack)))
        If err <> "" Then
            Notice(c, "G_MOVEERR :" & err)
            Return
        End If
        m.Nick = p.Nick
        If g.GType = "D" Then
            If p.BestMove Is Nothing OrElse m.Points > p.BestMove.Points Then p.BestMove = m
            Notice(c, "D_VALID " & p.BestMove.Points & " " & p.BestMove.Word)
        ElseIf g.Contest = "S" AndAlso Opponents(g, p.Nick).Count > 0 Then
            g.Pending = m
            g.PendingAnswers.Clear()
            g.Deadline = DateTime.Now.AddSeconds(CONTEST_SECONDS)
            For Each o As GPlayer In Opponents(g, p.Nick)
                Notice(o.Client, "G_CONTEST " & p.Nick & " " & CONTEST_SECONDS & " " & m.RowCol & " " & m.Word & " " & m.Orientation & " " & m.Points)
            Next
        Else
            ApplyMove(g, m)
        End If
    End Sub

    ' The move goes on the board: scores, new rack, then the next turn or the end.
    Private Sub ApplyMove(ByVal g As Game, ByVal m As GMove)
        g.Pending = Nothing
        Dim p As GPlayer = g.Players.First(Function(x) x.Nick = m.Nick)
        PutOnBoard(g, m)
        p.Rack = RemoveTiles(p.Rack, m.Tiles)
        p.Rack &= Draw(g, 7 - p.Rack.Length)
        p.Score += m.Points
        g.Passes = 0
        Dim line As String = "G_MOVE " & p.Nick & " " & m.RowCol & " " & m.Word & " " & m.Orientation & " " & m.Points & " " & p.Score
        g.Moves.Add(line)
        SendAll(g, line)
        If p.Client IsNot Nothing Then Notice(p.Client, "G_RACK " & p.Rack)
        If p.Rack = "" AndAlso g.Bag.Count = 0 Then
            EndGame(g)
        ElseIf g.Status = ACTIVE Then
            NextTurn(g)
        End If
    End Sub

    ' In contest mode S an opponent contests: the move is taken back and the turn is lost.
    Private Sub Contested(ByVal g As Game, ByVal byNick As String)
        Dim mover As GPlayer = g.Players.First(Function(x) x.Nick = g.Pending.Nick)
        g.Pending = Nothing
        If mover.Client IsNot Nothing Then Notice(mover.Client, "G_MOVEERR :Votre coup a été contesté par " & byNick.Replace("|", ""))
        DoPass(g, mover.Nick)
    End Sub

    ' A pass (GPASS, the time of the turn is over, the computer, a contested move).
    Private Sub DoPass(ByVal g As Game, ByVal silentFor As String)
        Dim p As GPlayer = g.Players(g.Current)
        g.Passes += 1
        For Each o As GPlayer In g.Players.Where(Function(x) x.Client IsNot Nothing AndAlso Not x.Left AndAlso x.Nick <> silentFor)
            Notice(o.Client, "G_PASS " & p.Nick)
        Next
        If g.Passes >= MAX_PASSES Then
            EndGame(g)
        Else
            NextTurn(g)
        End If
    End Sub

    ' GEXCHANGE <letters>
    Private Sub DoExchange(ByVal c As Client, ByVal args() As String)
        Dim g As Game = GameOf(c)
        If Not IsTurnOf(g, c) OrElse g.GType = "D" OrElse g.Pending IsNot Nothing Then
            Notice(c, "G_ERR :Ce n'est pas votre tour")
            Return
        End If
        Dim p As GPlayer = PlayerOf(g, c)
        Dim letters As String = If(args.Length > 1, args(1).ToUpperInvariant(), "")
        Dim rest As String = RemoveTiles(p.Rack, letters)
        If letters = "" OrElse rest Is Nothing Then
            Notice(c, "G_ERR :Vous n'avez pas ces lettres")
        ElseIf g.Bag.Count < 7 Then
            Notice(c, "G_ERR :Il reste moins de 7 lettres dans le sac")
        Else
            p.Rack = rest & Draw(g, letters.Length)
            g.Bag.AddRange(letters.ToCharArray())
            g.Passes = 0
            Notice(c, "G_RACK " & p.Rack)
            SendAll(g, "G_EXCHANGE " & p.Nick & " " & letters.Length)
            NextTurn(g)
        End If
    End Sub

    Private Sub EndGame(ByVal g As Game)
        If g.Status = FINISHED Then Return
        If g.Status = WAITING AndAlso Listed(g) Then
            For Each u As Client In IrcServer.Users().Where(Function(x) x.Identified)
                Notice(u, "G_GSDEL " & g.ID)
            Next
        End If
        g.Status = FINISHED
        g.Deadline = DateTime.MaxValue
        Console.WriteLine("GameServ: fin de la partie " & g.ID)
        Dim line As String = "G_END " & String.Join(" ", g.Players.Select(Function(p) p.Nick & ":" & p.Score))
        ' a player who left hears of it unless he already plays elsewhere
        For Each p As GPlayer In g.Players.Where(Function(x) x.Client IsNot Nothing AndAlso (Not x.Left OrElse GameOf(x.Client) Is Nothing))
            Notice(p.Client, line)
            p.Client.PlayingStatus = 0
        Next
        Games.Remove(g)
    End Sub

    '***** DUPLICATE *****'

    ' DCREATE <minUsers> <turnSec> <minPM> <maxPM> <options>[ :subject]
    Private Sub DCreate(ByVal c As Client, ByVal text As String)
        Dim subject As String = ""
        Dim j As Integer = text.IndexOf(" :")
        If j >= 0 Then
            subject = text.Substring(j + 2).Trim
            text = text.Substring(0, j)
        End If
        Dim args() As String = text.Trim.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
        If args.Length < 6 Then
            Notice(c, "G_ERR :Paramètres de la partie incorrects")
            Return
        End If
        If Not CanStartGame(c) Then Return
        Dim g As Game = NewGame(c, "D", Math.Max(1, CInt(args(1))))
        g.TurnSec = CInt(args(2))
        g.MinPM = CInt(args(3))
        g.MaxPM = CInt(args(4))
        g.Options = args(5)
        g.Subject = If(subject = "", "Duplicate", subject)
        g.Room = "#Duplic" & g.ID
        Created(g, c)
    End Sub

    Private Function RoundSeconds(ByVal g As Game) As Integer
        Dim s As String = Environment.GetEnvironmentVariable("LORRIREN_DUPLIC_SECONDS")
        If s <> "" AndAlso Val(s) > 0 Then Return CInt(Val(s))
        Return g.TurnSec
    End Function

    ' A new draw: the letters left by the last top, completed from the bag.
    Private Sub StartRound(ByVal g As Game)
        g.DuplicRack &= Draw(g, 7 - g.DuplicRack.Length)
        If g.DuplicRack = "" Then
            EndGame(g)
            Return
        End If
        g.TurnNo += 1
        g.LastTurn = DateTime.Now.ToString("yyyy-MM-dd_HH-mm-ss")
        For Each p As GPlayer In g.Players
            p.BestMove = Nothing
        Next
        g.Deadline = DateTime.Now.AddSeconds(RoundSeconds(g))
        SendAll(g, "D_TIRAGE " & g.TurnNo & " " & g.DuplicRack & " " & RoundSeconds(g) & " " & g.Bag.Count)
    End Sub

    ' End of a round: each player scores its best move; the top goes on the board.
    Private Sub EndRound(ByVal g As Game)
        Dim top As GMove = Nothing
        For Each p As GPlayer In g.Players
            If p.BestMove IsNot Nothing AndAlso (top Is Nothing OrElse p.BestMove.Points > top.Points) Then top = p.BestMove
        Next
        Dim line As String
        If top Is Nothing Then
            line = "D_TOP -"
            g.Bag.AddRange(g.DuplicRack.ToCharArray())
            g.DuplicRack = ""
            g.EmptyRounds += 1
        Else
            For Each p As GPlayer In g.Players.Where(Function(x) x.BestMove IsNot Nothing)
                p.Score += p.BestMove.Points
                If p.BestMove.Points = top.Points Then p.NbTop += 1
            Next
            PutOnBoard(g, top)
            g.DuplicRack = RemoveTiles(g.DuplicRack, top.Tiles)
            g.EmptyRounds = 0
            line = "D_TOP " & top.RowCol & " " & top.Word & " " & top.Orientation & " " & top.Points
            g.Moves.Add(line)
        End If
        SendAll(g, line)
        SendAll(g, ScoresLine(g))
        If g.EmptyRounds >= 3 OrElse (g.Bag.Count = 0 AndAlso g.DuplicRack = "") Then
            EndGame(g)
        Else
            StartRound(g)
        End If
    End Sub

    Private Function ScoresLine(ByVal g As Game) As String
        Return "D_SCORES " & String.Join(" ", g.Players.Select(Function(p) p.Nick & ":" & p.PM & ":" & p.Score & ":" & p.NbTop))
    End Function

    '***** TIMER *****'

    ' Ends turns, contests, waits, rounds and games whose time is over; the computer passes.
    Private Sub Tick(ByVal state As Object)
        SyncLock IrcServer.SyncRoot
            Try
                For Each g As Game In Games.ToList()
                    If DateTime.Now >= g.GameDeadline AndAlso g.Status = ACTIVE Then
                        EndGame(g)
                    ElseIf DateTime.Now >= g.Deadline Then
                        If g.Status = AWAY Then
                            EndGame(g)
                        ElseIf g.Status = ACTIVE AndAlso g.GType = "D" Then
                            EndRound(g)
                        ElseIf g.Status = ACTIVE AndAlso g.Pending IsNot Nothing Then
                            ApplyMove(g, g.Pending)
                        ElseIf g.Status = ACTIVE Then
                            DoPass(g, "")
                        End If
                    End If
                Next
            Catch ex As Exception
                Console.WriteLine("GameServ erreur: " & ex.ToString())
            End Try
        End SyncLock
    End Sub

    '***** BOARD *****'

    ' Premium squares of one eighth of the board, mirrored (the client's board_init_values).
    Private Sub InitPremiums()
        For x As Integer = 0 To 14
            For y As Integer = 0 To 14
                LetterMult(x, y) = 1
                WordMult(x, y) = 1
            Next
        Next
        SetPremium(WordMult, 3, {0, 0, 0, 7})
        SetPremium(WordMult, 2, {1, 1, 2, 2, 3, 3, 4, 4, 7, 7})
        SetPremium(LetterMult, 3, {1, 5, 5, 5})
        SetPremium(LetterMult, 2, {0, 3, 2, 6, 3, 7, 6, 6})
    End Sub

    Private Sub SetPremium(ByVal table(,) As Integer, ByVal value As Integer, ByVal squares() As Integer)
        For i As Integer = 0 To squares.Length - 1 Step 2
            Dim a As Integer = squares(i), b As Integer = squares(i + 1)
            For Each pt As Integer() In {New Integer() {a, b}, New Integer() {b, a}}
                table(pt(0), pt(1)) = value
                table(14 - pt(0), pt(1)) = value
                table(pt(0), 14 - pt(1)) = value
                table(14 - pt(0), 14 - pt(1)) = value
            Next
        Next
    End Sub

    Private Function ValueOf(ByVal c As Char) As Integer
        If c < "A"c OrElse c > "Z"c Then Return 0 'blank (lower case or ?)
        Return LetterValue(Asc(c) - 65)
    End Function

    Private Function ParseMove(ByVal args() As String) As GMove
        If args.Length < 4 OrElse args(1).Length < 2 Then Return Nothing
        Dim m As New GMove
        m.X = Asc(Char.ToUpperInvariant(args(1)(0))) - 65
        If Not Integer.TryParse(args(1).Substring(1), m.Y) Then Return Nothing
        m.Y -= 1
        m.Word = args(2)
        m.Orientation = Char.ToUpperInvariant(args(3)(0))
        If m.Orientation <> "H"c AndAlso m.Orientation <> "V"c Then Return Nothing
        Return m
    End Function

    Private Function Used(ByVal g As Game, ByVal x As Integer, ByVal y As Integer) As Boolean
        Return x >= 0 AndAlso x <= 14 AndAlso y >= 0 AndAlso y <= 14 AndAlso g.Board(x, y) <> " "c
    End Function

    ''' <summary>
    ''' Checks the placement of m (x = row A-O, y = column; H along the row, V down the column) with
    ''' the letters of rack and scores it; returns "" or the reason of the refusal.
    ''' </summary>
    Private Function CheckMove(ByVal g As Game, ByVal m As GMove, ByVal rack As String) As String
        Dim dx As Integer = If(m.Orientation = "V"c, 1, 0)
        Dim dy As Integer = 1 - dx
        Dim n As Integer = m.Word.Length
        If n < 2 Then Return "Le mot doit avoir au moins deux lettres"
        If m.X < 0 OrElse m.Y < 0 OrElse m.X + dx * (n - 1) > 14 OrElse m.Y + dy * (n - 1) > 14 Then Return "Le mot sort du tableau"
        If Used(g, m.X - dx, m.Y - dy) OrElse Used(g, m.X + dx * n, m.Y + dy * n) Then Return "Le mot doit comprendre toutes les lettres attenantes"
        Dim first As Boolean = True
        For x As Integer = 0 To 14
            For y As Integer = 0 To 14
                If g.Board(x, y) <> " "c Then first = False
            Next
        Next
        Dim left As New List(Of Char)(rack.ToCharArray())
        Dim tiles As String = ""
        Dim linked As Boolean = False, center As Boolean = False
        Dim wordSum As Integer = 0, wordMul As Integer = 1, crossTotal As Integer = 0
        For i As Integer = 0 To n - 1
            Dim x As Integer = m.X + dx * i, y As Integer = m.Y + dy * i
            Dim c As Char = m.Word(i)
            If Not Char.IsLetter(c) OrElse Char.ToUpperInvariant(c) < "A"c OrElse Char.ToUpperInvariant(c) > "Z"c Then Return "Lettre incorrecte dans le mot"
            If x = 7 AndAlso y = 7 Then center = True
            If g.Board(x, y) <> " "c Then
                If Char.ToUpperInvariant(g.Board(x, y)) <> Char.ToUpperInvariant(c) Then Return "Le mot ne correspond pas aux lettres du tableau"
                linked = True
                wordSum += ValueOf(g.Board(x, y))
            Else
                Dim t As Char = If(Char.IsLower(c), "?"c, c)
                If Not left.Remove(t) Then Return "Vous n'avez pas toutes les lettres de ce mot"
                tiles &= t
                Dim lv As Integer = ValueOf(c) * LetterMult(x, y)
                wordSum += lv
                wordMul *= WordMult(x, y)
                ' the cross word of the new tile
                Dim crossSum As Integer = 0, crossLen As Integer = 0
                Dim k As Integer = 1
                While Used(g, x - dy * k, y - dx * k)
                    crossSum += ValueOf(g.Board(x - dy * k, y - dx * k))
                    crossLen += 1
                    k += 1
                End While
                k = 1
                While Used(g, x + dy * k, y + dx * k)
                    crossSum += ValueOf(g.Board(x + dy * k, y + dx * k))
                    crossLen += 1
                    k += 1
                End While
                If crossLen > 0 Then
                    linked = True
                    crossTotal += (crossSum + lv) * WordMult(x, y)
                End If
            End If
        Next
        If tiles = "" Then Return "Aucune lettre posée"
        If first AndAlso Not center Then Return "Le premier mot doit passer par la case centrale (H8)"
        If Not first AndAlso Not linked Then Return "Le mot doit être attaché aux lettres du tableau"
        m.Tiles = tiles
        m.Points = wordSum * wordMul + crossTotal + If(tiles.Length = 7, 50, 0)
        Return ""
    End Function

    Private Sub PutOnBoard(ByVal g As Game, ByVal m As GMove)
        Dim dx As Integer = If(m.Orientation = "V"c, 1, 0)
        For i As Integer = 0 To m.Word.Length - 1
            Dim x As Integer = m.X + dx * i, y As Integer = m.Y + (1 - dx) * i
            If g.Board(x, y) = " "c Then g.Board(x, y) = m.Word(i)
        Next
    End Sub

    ' The rack without the given tiles, or Nothing when one is missing.
    Private Function RemoveTiles(ByVal rack As String, ByVal tiles As String) As String
        Dim l As New List(Of Char)(rack.ToCharArray())
        For Each t As Char In tiles
            If Not l.Remove(t) Then Return Nothing
        Next
        Return New String(l.ToArray())
    End Function

    Private Function Draw(ByVal g As Game, ByVal n As Integer) As String
        Dim s As String = ""
        For i As Integer = 1 To n
            If g.Bag.Count = 0 Then Exit For
            Dim k As Integer = rnd.Next(g.Bag.Count)
            s &= g.Bag(k)
            g.Bag.RemoveAt(k)
        Next
        Return s
    End Function

    '***** HELPERS *****'

    ''' <summary>The game that a user plays (not left, not finished), or Nothing.</summary>
    Public Function GameOf(ByVal c As Client) As Game
        Return Games.FirstOrDefault(Function(g) g.Status <> FINISHED AndAlso g.Players.Any(Function(p) p.Client Is c AndAlso Not p.Left))
    End Function

    Private Function PlayerOf(ByVal g As Game, ByVal c As Client) As GPlayer
        Return g.Players.FirstOrDefault(Function(p) p.Client Is c)
    End Function

    Private Function IsTurnOf(ByVal g As Game, ByVal c As Client) As Boolean
        Return g IsNot Nothing AndAlso g.Status = ACTIVE AndAlso g.Players(g.Current).Client Is c
    End Function

    ''' <summary>The other players who are there (with a connection, not left).</summary>
    Private Function Opponents(ByVal g As Game, ByVal nick As String) As List(Of GPlayer)
        Return g.Players.Where(Function(p) p.Client IsNot Nothing AndAlso Not p.Left AndAlso Not String.Equals(p.Nick, nick, StringComparison.OrdinalIgnoreCase)).ToList()
    End Function

    Private Sub SendAll(ByVal g As Game, ByVal text As String)
        For Each p As GPlayer In g.Players.Where(Function(x) x.Client IsNot Nothing AndAlso Not x.Left)
            Notice(p.Client, text)
        Next
    End Sub

    Private Function SecondsTo(ByVal d As DateTime) As Integer
        If d = DateTime.MaxValue Then Return 0
        Return Math.Max(0, CInt((d - DateTime.Now).TotalSeconds))
    End Function

End Module
