' Stand-in for the game's IRC network (the chat server lorriren connects to after its web login) and
' for its bot service botChat (the HPING/HPONG check). The game service gameserv is in GameServ.vb.
' Lines are sent in the shapes that the client's parseIRCData reads.
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

''' <summary>One connection of the IRC part.</summary>
Public Class Client
    Public Nick As String = "*"
    Public UserName As String = "user"
    Public Host As String = "127.0.0.1"
    Public Registered As Boolean
    Public Account As Account                 'account of the nick's login (set at registration and on NICK), or Nothing
    Public Identified As Boolean              'for gameserv: IDENTIFY2 accepted
    Public PlayingStatus As Integer           'for gameserv and the user lists: 0 free, 1 playing, 3 busy
    Public HpingToken As String = ""
    Public BotChecked As Boolean              'HPONG answer found right
    Public Channels As New List(Of IrcChannel)
    Public WatchList As New List(Of String)
    Public SilenceList As New List(Of String)
    Public Closed As Boolean
    Friend Sock As Socket
    Friend GotNick As Boolean
    Friend GotUser As Boolean
    Private ReadOnly writeLock As New Object

    ''' <summary>The login of the nick: "alice|" and "alice|_" give "alice".</summary>
    Public ReadOnly Property Login As String
        Get
            Return Nick.Split("|"c)(0)
        End Get
    End Property

    Public ReadOnly Property Prefix As String
        Get
            Return Nick & "!" & UserName & "@" & Host
        End Get
    End Property

    ''' <summary>Sends one line (CRLF added).</summary>
    Public Sub Send(ByVal line As String)
        If Closed Then Return
        If IrcServer.Verbose Then Console.WriteLine("IRC > " & Nick & ": " & line)
        Dim data As Byte() = Encoding.Default.GetBytes(line & vbCrLf)
        Try
            SyncLock writeLock
                Sock.Send(data)
            End SyncLock
        Catch ex As Exception
            Close()
        End Try
    End Sub

    Public Sub Close()
        Closed = True
        Try
            Sock.Shutdown(SocketShutdown.Both)
        Catch
        End Try
        Try
            Sock.Close()
        Catch
        End Try
    End Sub
End Class

''' <summary>One room.</summary>
Public Class IrcChannel
    Public Name As String
    Public Topic As String = ""
    Public Modes As String = "+nt"
    Public Key As String = ""                  'official rooms: OFFICIAL_CHANNEL_PASS
    Public Permanent As Boolean                'kept when empty
    Public OpersOnly As Boolean                '#Operateur
    Public Members As New List(Of Client)
    Public Opers As New List(Of Client)
    Public Bans As New List(Of String)

    Public Sub New(ByVal name As String)
        Me.Name = name
    End Sub

    ''' <summary>"[+nt] topic", as LIST, 332 and the web chanlist give it.</summary>
    Public ReadOnly Property ModeTopic As String
        Get
            Return "[" & Modes & "] " & Topic
        End Get
    End Property

    Public Sub SendAll(ByVal line As String, Optional ByVal except As Client = Nothing)
        For Each m As Client In Members.ToList()
            If m IsNot except Then m.Send(line)
        Next
    End Sub

    Public Function IsBanned(ByVal c As Client) As Boolean
        Return Bans.Any(Function(b) IrcServer.MaskMatches(b, c))
    End Function
End Class

Public Module IrcServer
    ''' <summary>Every command is handled under this lock; a timer of gameserv must take it too.</summary>
    Public ReadOnly SyncRoot As New Object
    Public Const ServerName As String = "irc.lorriren.local"
    Public Const GAMESERV_NICK As String = "gameserv"
    Public Const BOTSERV_NICK As String = "botChat"
    Public Const SERVICES_HOST As String = "services"
    Public OfficialChannelPass As String = "officiel"
    Public Verbose As Boolean
    Public Port As Integer = 6667

    ''' <summary>Every connection (registered or not); see Users for the connected users.</summary>
    Public Clients As New List(Of Client)
    Public Channels As New Dictionary(Of String, IrcChannel)(StringComparer.OrdinalIgnoreCase)
    Private maxUsers As Integer
    Private ReadOnly startDate As String = DateTime.Now.ToString("dd/MM/yyyy HH:mm")
    Private ReadOnly rnd As New Random()
    ' A line left without LF is taken whole after this idle time (GINVITE/DINVITE/DCREATE/PONG are sent without CRLF).
    Private Const FLUSH_DELAY_US As Integer = 300000

    Public Sub Start(ByVal ircPort As Integer)
        Port = ircPort
        AddOfficialChannel("#lorriren_fr", "Salon officiel de lorriren", True, False)
        AddOfficialChannel("#lorriren2_fr", "Second salon officiel", True, False)
        AddOfficialChannel("#Aide", "Salon d'aide : posez vos questions", False, False)
        AddOfficialChannel("#Operateur", "Salon des opérateurs", False, True)

        Dim listener As New TcpListener(IPAddress.Loopback, ircPort)
        listener.Start()
        Dim t As New Thread(Sub()
                                Do
                                    Dim sock As Socket = listener.AcceptSocket()
                                    Dim c As New Client With {.Sock = sock}
                                    SyncLock SyncRoot
                                        Clients.Add(c)
                                    End SyncLock
                                    Dim rt As New Thread(Sub() ClientLoop(c))
                                    rt.IsBackground = True
                                    rt.Start()
                                Loop
                            End Sub)
        t.IsBackground = True
        t.Start()
    End Sub

    Private Sub AddOfficialChannel(ByVal name As String, ByVal topic As String, ByVal withKey As Boolean, ByVal opersOnly As Boolean)
        Dim ch As New IrcChannel(name) With {.Topic = topic, .Permanent = True, .OpersOnly = opersOnly}
        If withKey Then ch.Key = OfficialChannelPass
        Channels.Add(name, ch)
    End Sub

    ' Reads the bytes of one connection: a line ends at LF (CR dropped), or after FLUSH_DELAY_US of silence.
    Private Sub ClientLoop(ByVal c As Client)
        Dim buf As New List(Of Byte)
        Dim tmp(4095) As Byte
        Try
            Do While Not c.Closed
                If c.Sock.Poll(FLUSH_DELAY_US, SelectMode.SelectRead) Then
                    Dim n As Integer = c.Sock.Receive(tmp)
                    If n <= 0 Then Exit Do
                    For k As Integer = 0 To n - 1
                        If tmp(k) = 10 Then
                            HandleLine(c, Encoding.Default.GetString(buf.ToArray()))
                            buf.Clear()
                        Else
                            buf.Add(tmp(k))
                        End If
                    Next
                ElseIf buf.Count > 0 Then
                    HandleLine(c, Encoding.Default.GetString(buf.ToArray()))
                    buf.Clear()
                End If
            Loop
        Catch ex As Exception
        End Try
        SyncLock SyncRoot
            RemoveClient(c, "Connexion perdue")
        End SyncLock
        c.Close()
    End Sub

    Private Sub HandleLine(ByVal c As Client, ByVal line As String)
        line = line.Trim(ControlChars.Cr, ControlChars.Lf, " "c, ControlChars.NullChar)
        If line = "" Then Return
        If Verbose Then Console.WriteLine("IRC < " & c.Nick & ": " & line)
        SyncLock SyncRoot
            Try
                Dispatch(c, line)
            Catch ex As Exception
                Console.WriteLine("IRC erreur (" & line & "): " & ex.ToString())
            End Try
        End SyncLock
    End Sub

    ''' <summary>Middle parameters, then the text after " :" as the last one.</summary>
    Public Function ParseParams(ByVal rest As String) As List(Of String)
        Dim p As New List(Of String)
        Do While rest <> ""
            If rest.StartsWith(":") Then
                p.Add(rest.Substring(1))
                Exit Do
            End If
            Dim sp As Integer = rest.IndexOf(" "c)
            If sp < 0 Then
                p.Add(rest)
                Exit Do
            End If
            If sp > 0 Then p.Add(rest.Substring(0, sp))
            rest = rest.Substring(sp + 1)
        Loop
        Return p
    End Function

    Private Sub Dispatch(ByVal c As Client, ByVal line As String)
        If line.StartsWith(":") Then
            Dim s As Integer = line.IndexOf(" "c)
            If s < 0 Then Return
            line = line.Substring(s + 1).TrimStart()
        End If
        Dim sp As Integer = line.IndexOf(" "c)
        Dim cmd As String = If(sp < 0, line, line.Substring(0, sp)).ToUpperInvariant()
        Dim rest As String = If(sp < 0, "", line.Substring(sp + 1))
        Dim p As List(Of String) = ParseParams(rest)

        Select Case cmd
            ' PONG is ignored, and this stub never sends PING to its clients, so a silent
            ' connection is never dropped; standard IRC servers send PING to idle clients and
            ' close those that do not answer in time.
            Case "PASS", "CAP", "PONG"
                Return
            Case "NICK"
                DoNick(c, p)
                Return
            Case "USER"
                If c.Registered Then Return
                If p.Count > 0 Then c.UserName = p(0).Replace(":", "")
                c.GotUser = True
                TryRegister(c)
                Return
            Case "PING"
                c.Send(":" & ServerName & " PONG " & ServerName & " :" & If(p.Count > 0, p(0), ""))
                Return
            Case "QUIT"
                c.Send("ERROR :Closing Link: " & c.Nick & " (Quit: " & If(p.Count > 0, p(0), "") & ")")
                RemoveClient(c, "Quit: " & If(p.Count > 0, p(0), ""))
                c.Close()
                Return
        End Select

        If Not c.Registered Then
            c.Send(Num(c, "451") & " :Vous n'êtes pas enregistré")
            Return
        End If

        Select Case cmd
            Case "PRIVMSG", "NOTICE"
                DoMessage(c, cmd, rest)
            Case "JOIN"
                DoJoin(c, p)
            Case "PART"
                DoPart(c, p)
            Case "NAMES"
                If p.Count > 0 Then
                    Dim ch As IrcChannel = FindChannel(p(0))
                    If ch IsNot Nothing Then
                        SendNames(c, ch)
                    Else
                        c.Send(Num(c, "366") & " " & p(0) & " :Fin de la liste /NAMES")
                    End If
                End If
            Case "LIST"
                c.Send(Num(c, "321") & " Salon :Utilisateurs  Nom")
                For Each ch As IrcChannel In Channels.Values.ToList()
                    c.Send(Num(c, "322") & " " & ch.Name & " " & ch.Members.Count & " :" & ch.ModeTopic)
                Next
                c.Send(Num(c, "323") & " :Fin de /LIST")
            Case "TOPIC"
                DoTopic(c, p)
            Case "INVITE"
                DoInvite(c, p)
            Case "KICK"
                DoKick(c, p)
            Case "MODE"
                DoMode(c, p)
            Case "LUSERS"
                SendLusers(c)
            Case "KILL"
                If p.Count < 1 Then
                    c.Send(Num(c, "461") & " KILL :Paramètres manquants")
                ElseIf c.Account Is Nothing OrElse c.Account.classLevel = 0 Then
                    c.Send(Num(c, "481") & " :Permission refusée, vous n'êtes pas opérateur")
                Else
                    Dim t As Client = FindClient(p(0))
                    If t Is Nothing Then
                        c.Send(Num(c, "401") & " " & p(0) & " :Pseudo ou salon inexistant")
                    Else
                        Kill(t, c.Prefix, ServerName, "Killed (" & c.Nick & " (" & If(p.Count > 1, p(1), "") & "))")
                    End If
                End If
            Case "WATCH"
                For Each tok As String In String.Join(" ", p).Split(New Char() {" "c, ","c}, StringSplitOptions.RemoveEmptyEntries)
                    If tok.StartsWith("+") AndAlso tok.Length > 1 Then
                        WatchAdd(c, tok.Substring(1))
                    ElseIf tok.StartsWith("-") AndAlso tok.Length > 1 Then
                        WatchRemove(c, tok.Substring(1))
                    End If
                Next
            Case "SILENCE"
                For Each tok As String In String.Join(" ", p).Split(New Char() {" "c, ","c}, StringSplitOptions.RemoveEmptyEntries)
                    If tok.StartsWith("+") AndAlso tok.Length > 1 Then
                        SilenceAdd(c, tok.Substring(1))
                    ElseIf tok.StartsWith("-") AndAlso tok.Length > 1 Then
                        SilenceRemove(c, tok.Substring(1))
                    End If
                Next
            Case Else
                c.Send(Num(c, "421") & " " & cmd & " :Commande inconnue")
        End Select
    End Sub

    ''' <summary>":irc.lorriren.local 123 nick" — the start of a numeric reply.</summary>
    Public Function Num(ByVal c As Client, ByVal code As String) As String
        Return ":" & ServerName & " " & code & " " & c.Nick
    End Function

    ''' <summary>The registered user of a nick (case-insensitive), or Nothing.</summary>
    Public Function FindClient(ByVal nick As String) As Client
        Return Clients.FirstOrDefault(Function(x) x.Registered AndAlso String.Equals(x.Nick, nick, StringComparison.OrdinalIgnoreCase))
    End Function

    ''' <summary>The connected (registered) users.</summary>
    Public Function Users() As List(Of Client)
        Return Clients.Where(Function(x) x.Registered).ToList()
    End Function

    Public Function FindChannel(ByVal name As String) As IrcChannel
        Dim ch As IrcChannel = Nothing
        Channels.TryGetValue(name, ch)
        Return ch
    End Function

    Public Function IsService(ByVal nick As String) As Boolean
        Return String.Equals(nick, GAMESERV_NICK, StringComparison.OrdinalIgnoreCase) OrElse String.Equals(nick, BOTSERV_NICK, StringComparison.OrdinalIgnoreCase)
    End Function

    Public Function IsOperator(ByVal c As Client) As Boolean
        Return c.Account IsNot Nothing AndAlso c.Account.classLevel > 0
    End Function

    ''' <summary>A ban or silence mask ("bob|", "bob|!*@*" or a login "bob") against a user.</summary>
    Public Function MaskMatches(ByVal mask As String, ByVal c As Client) As Boolean
        ' Only the part before "!" is compared, as a whole nick or as a login, with no wildcards
        ' and no user or host part. Standard IRC servers match bans and silence masks against the
        ' full nick!user@host with "*" and "?" wildcards.
        mask = mask.Split("!"c)(0)
        Return String.Equals(mask, c.Nick, StringComparison.OrdinalIgnoreCase) OrElse String.Equals(mask.Split("|"c)(0), c.Login, StringComparison.OrdinalIgnoreCase)
    End Function

    ''' <summary>Sends a NOTICE from a service (gameserv, botChat) to a user.</summary>
    Public Sub ServiceNotice(ByVal service As String, ByVal target As Client, ByVal text As String)
        target.Send(":" & service & "!" & service & "@" & SERVICES_HOST & " NOTICE " & target.Nick & " :" & text)
    End Sub

    Private Sub DoNick(ByVal c As Client, ByVal p As List(Of String))
        If p.Count = 0 OrElse p(0).Trim = "" Then
            c.Send(Num(c, "431") & " :Pseudo manquant")
            Return
        End If
        Dim newNick As String = p(0).Trim
        Dim other As Client = Clients.FirstOrDefault(Function(x) x IsNot c AndAlso x.GotNick AndAlso String.Equals(x.Nick, newNick, StringComparison.OrdinalIgnoreCase))
        If other IsNot Nothing OrElse IsService(newNick) OrElse newNick.IndexOfAny(New Char() {":"c, ","c, "#"c, "!"c, "@"c}) >= 0 Then
            c.Send(":" & ServerName & " 433 " & If(c.Registered, c.Nick, "*") & " " & newNick & " :Pseudo déjà utilisé")
            Return
        End If
        If Not c.Registered Then
            c.Nick = newNick
            c.GotNick = True
            TryRegister(c)
            Return
        End If
        If newNick = c.Nick Then Return
        Dim line As String = ":" & c.Prefix & " NICK :" & newNick
        For Each peer As Client In Peers(c)
            peer.Send(line)
        Next
        c.Send(line)
        NotifyWatchers(c, "601")
        c.Nick = newNick
        c.Account = Accounts.Find(c.Login)
        NotifyWatchers(c, "600")
    End Sub

    Private Sub TryRegister(ByVal c As Client)
        If c.Registered OrElse Not (c.GotNick And c.GotUser) Then Return
        c.Registered = True
        c.Account = Accounts.Find(c.Login)
        Console.WriteLine("IRC: connexion de " & c.Nick)
        c.Send(Num(c, "001") & " :Bienvenue sur le réseau lorriren " & c.Prefix)
        c.Send(Num(c, "002") & " :Votre serveur est " & ServerName & ", version lorriren-stub-1.0")
        c.Send(Num(c, "003") & " :Ce serveur a été créé le " & startDate)
        c.Send(Num(c, "004") & " " & ServerName & " lorriren-stub-1.0 i bkmnot")
        c.Send(Num(c, "005") & " WATCH=128 SILENCE=15 MODES=1 CHANTYPES=# PREFIX=(o)@ NETWORK=lorriren :sont disponibles sur ce serveur")
        SendLusers(c)
        c.Send(Num(c, "422") & " :Pas de message du jour")
        NotifyWatchers(c, "600")
        ' botChat checks the client: HPING:<token>, answered by HPONG:<4 digits><hashB12(token)><4 digits>
        Dim token As String = ""
        For i As Integer = 1 To 10
            token &= CStr(rnd.Next(If(i = 1, 1, 0), 10))
        Next
        c.HpingToken = token
        ServiceNotice(BOTSERV_NICK, c, "HPING:" & token)
    End Sub

    Public Sub SendLusers(ByVal c As Client)
        Dim n As Integer = Users().Count
        If n > maxUsers Then maxUsers = n
        c.Send(Num(c, "251") & " :Il y a " & n & " utilisateurs et 0 invisibles sur 1 serveur")
        c.Send(Num(c, "252") & " " & Users().Where(Function(x) IsOperator(x)).Count() & " :opérateur(s) en ligne")
        c.Send(Num(c, "253") & " 0 :connexion(s) inconnue(s)")
        c.Send(Num(c, "254") & " " & Channels.Count & " :salons formés")
        c.Send(Num(c, "255") & " :J'ai " & n & " clients et 0 serveurs")
        c.Send(Num(c, "265") & " " & n & " " & maxUsers & " :Utilisateurs locaux actuels: " & n & " Max: " & maxUsers)
        ' the client reads the 4th word of the text as the count
        c.Send(Num(c, "266") & " " & n & " " & maxUsers & " :Utilisateurs globaux actuels: " & n & " Max: " & maxUsers)
    End Sub

    ' PRIVMSG/NOTICE: the text is everything after the target, raw, as the client sends it (with no ":" marker).
    Private Sub DoMessage(ByVal c As Client, ByVal cmd As String, ByVal rest As String)
        rest = rest.TrimStart()
        Dim sp As Integer = rest.IndexOf(" "c)
        Dim target As String = If(sp < 0, rest, rest.Substring(0, sp))
        Dim text As String = If(sp < 0, "", rest.Substring(sp + 1))
        If target = "" Then
            c.Send(Num(c, "411") & " :Pas de destinataire (" & cmd & ")")
            Return
        End If

        If String.Equals(target, GAMESERV_NICK, StringComparison.OrdinalIgnoreCase) Then
            GameServ.Handle(c, text)
        ElseIf String.Equals(target, BOTSERV_NICK, StringComparison.OrdinalIgnoreCase) Then
            BotHandle(c, text)
        ElseIf target.StartsWith("#") Then
            Dim ch As IrcChannel = FindChannel(target)
            If ch Is Nothing Then
                If cmd = "PRIVMSG" Then c.Send(Num(c, "401") & " " & target & " :Pseudo ou salon inexistant")
            ElseIf Not ch.Members.Contains(c) Then
                If cmd = "PRIVMSG" Then c.Send(Num(c, "404") & " " & ch.Name & " :Vous ne pouvez pas poster dans ce salon")
            Else
                ch.SendAll(":" & c.Prefix & " " & cmd & " " & ch.Name & " :" & text, c)
            End If
        Else
            Dim t As Client = FindClient(target)
            If t Is Nothing Then
                If cmd = "PRIVMSG" Then c.Send(Num(c, "401") & " " & target & " :Pseudo ou salon inexistant")
            ElseIf Not IsSilenced(t, c) Then
                t.Send(":" & c.Prefix & " " & cmd & " " & t.Nick & " :" & text)
            End If
        End If
    End Sub

    ' botChat: checks the HPONG answer to its HPING.
    Private Sub BotHandle(ByVal c As Client, ByVal text As String)
        text = text.Trim
        If Not text.StartsWith("HPONG:", StringComparison.OrdinalIgnoreCase) Then Return
        Dim s As String = text.Substring(6).Trim
        Dim expected As String = If(c.HpingToken = "", "", CStr(hashB12(c.HpingToken, 1000000)))
        If expected <> "" AndAlso s.Length > 8 AndAlso s.Substring(4, s.Length - 8) = expected Then
            c.BotChecked = True
            Console.WriteLine("IRC: " & c.Nick & " vérifié par " & BOTSERV_NICK)
        Else
            Console.WriteLine("IRC: HPONG incorrect de " & c.Nick & " (" & s & ", attendu ****" & expected & "****)")
            c.Send("ERROR :Closing Link: " & c.Nick & " (Vérification du client échouée)")
            RemoveClient(c, "Vérification du client échouée")
            c.Close()
        End If
    End Sub

    Private Sub DoJoin(ByVal c As Client, ByVal p As List(Of String))
        If p.Count = 0 Then
            c.Send(Num(c, "461") & " JOIN :Paramètres manquants")
            Return
        End If
        Dim names As String() = p(0).Split(","c)
        Dim keys As String() = If(p.Count > 1, p(1).Split(","c), New String() {})
        For i As Integer = 0 To names.Length - 1
            Dim name As String = names(i)
            Dim key As String = If(i < keys.Length, keys(i), "")
            If Not name.StartsWith("#") OrElse name.Length < 2 Then
                c.Send(Num(c, "403") & " " & name & " :Salon inexistant")
                Continue For
            End If
            Dim ch As IrcChannel = FindChannel(name)
            If ch IsNot Nothing Then
                If ch.Members.Contains(c) Then Continue For
                If ch.Key <> "" AndAlso key <> ch.Key Then
                    c.Send(Num(c, "475") & " " & ch.Name & " :Mot de passe du salon incorrect (+k)")
                    Continue For
                End If
                If ch.IsBanned(c) OrElse (ch.OpersOnly AndAlso Not IsOperator(c)) Then
                    c.Send(Num(c, "474") & " " & ch.Name & " :Vous ne pouvez pas rejoindre ce salon (+b)")
                    Continue For
                End If
            End If
            JoinChannel(c, name)
            ' A key given when joining a room that does not exist yet becomes that room's key in
            ' this stub. On standard IRC servers a key on such a JOIN is ignored, and a room only
            ' gets a key through MODE +k.
            If ch Is Nothing AndAlso key <> "" Then FindChannel(name).Key = key
        Next
    End Sub

    ''' <summary>Joins without key or ban check (also for gameserv's GSAJOIN): JOIN to all, 332, 353, 366.</summary>
    Public Sub JoinChannel(ByVal c As Client, ByVal name As String)
        Dim ch As IrcChannel = FindChannel(name)
        If ch Is Nothing Then
            ch = New IrcChannel(name)
            Channels.Add(name, ch)
        End If
        If ch.Members.Contains(c) Then Return
        If ch.Members.Count = 0 Then ch.Opers.Add(c) ' the first user of a room is its operator
        ch.Members.Add(c)
        c.Channels.Add(ch)
        ch.SendAll(":" & c.Prefix & " JOIN :" & ch.Name)
        c.Send(Num(c, "332") & " " & ch.Name & " :" & ch.ModeTopic)
        SendNames(c, ch)
    End Sub

    Public Sub SendNames(ByVal c As Client, ByVal ch As IrcChannel)
        Dim names As List(Of String) = ch.Members.Select(Function(m) If(ch.Opers.Contains(m), "@", "") & m.Nick).ToList()
        For i As Integer = 0 To names.Count - 1 Step 30
            c.Send(Num(c, "353") & " = " & ch.Name & " :" & String.Join(" ", names.Skip(i).Take(30)))
        Next
        c.Send(Num(c, "366") & " " & ch.Name & " :Fin de la liste /NAMES")
    End Sub

    Private Sub DoPart(ByVal c As Client, ByVal p As List(Of String))
        If p.Count = 0 Then
            c.Send(Num(c, "461") & " PART :Paramètres manquants")
            Return
        End If
        For Each name As String In p(0).Split(","c)
            Dim ch As IrcChannel = FindChannel(name)
            If ch Is Nothing Then
                c.Send(Num(c, "403") & " " & name & " :Salon inexistant")
            ElseIf Not ch.Members.Contains(c) Then
                c.Send(Num(c, "442") & " " & ch.Name & " :Vous n'êtes pas dans ce salon")
            Else
                ch.SendAll(":" & c.Prefix & " PART " & ch.Name & If(p.Count > 1, " :" & p(1), ""))
                LeaveChannel(c, ch)
            End If
        Next
    End Sub

    ''' <summary>Takes a user out of a room (no message); an empty room that is not official goes.</summary>
    Public Sub LeaveChannel(ByVal c As Client, ByVal ch As IrcChannel)
        ch.Members.Remove(c)
        ch.Opers.Remove(c)
        c.Channels.Remove(ch)
        If ch.Members.Count = 0 AndAlso Not ch.Permanent Then Channels.Remove(ch.Name)
    End Sub

    Private Sub DoTopic(ByVal c As Client, ByVal p As List(Of String))
        ' TOPIC with no parameter gets no reply in this stub; standard IRC servers answer 461
        ' (missing parameters).
        If p.Count = 0 Then Return
        Dim ch As IrcChannel = FindChannel(p(0))
        If ch Is Nothing Then
            c.Send(Num(c, "403") & " " & p(0) & " :Salon inexistant")
        ElseIf p.Count = 1 Then
            c.Send(Num(c, "332") & " " & ch.Name & " :" & ch.ModeTopic)
        ElseIf Not ch.Members.Contains(c) Then
            c.Send(Num(c, "442") & " " & ch.Name & " :Vous n'êtes pas dans ce salon")
        ElseIf Not ch.Opers.Contains(c) Then
            c.Send(Num(c, "482") & " " & ch.Name & " :Vous n'êtes pas opérateur du salon")
        Else
            ch.Topic = p(1)
            ch.SendAll(":" & c.Prefix & " TOPIC " & ch.Name & " :" & ch.Topic)
        End If
    End Sub

    Private Sub DoInvite(ByVal c As Client, ByVal p As List(Of String))
        If p.Count < 2 Then
            c.Send(Num(c, "461") & " INVITE :Paramètres manquants")
            Return
        End If
        Dim t As Client = FindClient(p(0))
        Dim ch As IrcChannel = FindChannel(p(1))
        If t Is Nothing Then
            c.Send(Num(c, "401") & " " & p(0) & " :Pseudo ou salon inexistant")
        ElseIf ch IsNot Nothing AndAlso Not ch.Members.Contains(c) Then
            c.Send(Num(c, "442") & " " & ch.Name & " :Vous n'êtes pas dans ce salon")
        ElseIf ch IsNot Nothing AndAlso ch.Members.Contains(t) Then
            c.Send(Num(c, "443") & " " & t.Nick & " " & ch.Name & " :est déjà dans le salon")
        Else
            Dim chanName As String = If(ch Is Nothing, p(1), ch.Name)
            c.Send(Num(c, "341") & " " & t.Nick & " " & chanName)
            If Not IsSilenced(t, c) Then t.Send(":" & c.Prefix & " INVITE " & t.Nick & " :" & chanName)
        End If
    End Sub

    Private Sub DoKick(ByVal c As Client, ByVal p As List(Of String))
        If p.Count < 2 Then
            c.Send(Num(c, "461") & " KICK :Paramètres manquants")
            Return
        End If
        Dim ch As IrcChannel = FindChannel(p(0))
        If ch Is Nothing Then
            c.Send(Num(c, "403") & " " & p(0) & " :Salon inexistant")
            Return
        End If
        Dim victim As Client = ch.Members.FirstOrDefault(Function(m) String.Equals(m.Nick, p(1), StringComparison.OrdinalIgnoreCase))
        If Not ch.Members.Contains(c) Then
            c.Send(Num(c, "442") & " " & ch.Name & " :Vous n'êtes pas dans ce salon")
        ElseIf Not ch.Opers.Contains(c) Then
            c.Send(Num(c, "482") & " " & ch.Name & " :Vous n'êtes pas opérateur du salon")
        ElseIf victim Is Nothing Then
            c.Send(Num(c, "441") & " " & p(1) & " " & ch.Name & " :n'est pas dans ce salon")
        Else
            ch.SendAll(":" & c.Prefix & " KICK " & ch.Name & " " & victim.Nick & " :" & If(p.Count > 2, p(2), c.Nick))
            LeaveChannel(victim, ch)
        End If
    End Sub

    ' MODE #c (324), MODE #c +o/-o nick, MODE #c +b/-b nick; user modes are ignored.
    Private Sub DoMode(ByVal c As Client, ByVal p As List(Of String))
        ' User modes and MODE on a nick get no reply here; standard IRC servers answer user MODE
        ' with 221 or an error numeric.
        If p.Count = 0 OrElse Not p(0).StartsWith("#") Then Return
        Dim ch As IrcChannel = FindChannel(p(0))
        If ch Is Nothing Then
            c.Send(Num(c, "403") & " " & p(0) & " :Salon inexistant")
            Return
        End If
        If p.Count = 1 Then
            c.Send(Num(c, "324") & " " & ch.Name & " " & ch.Modes)
            Return
        End If
        Dim change As String = p(1)
        ' Only one +o, -o, +b or -b change, with exactly one argument, is applied per command.
        ' Anything else, such as several letters, +k, +l or +i, is dropped without a reply.
        ' Standard IRC servers accept several mode changes in one MODE command and support those
        ' modes.
        If p.Count < 3 OrElse change.Length <> 2 OrElse "ob".IndexOf(change(1)) < 0 Then Return
        If Not ch.Opers.Contains(c) Then
            c.Send(Num(c, "482") & " " & ch.Name & " :Vous n'êtes pas opérateur du salon")
            Return
        End If
        If change(1) = "o"c Then
            Dim t As Client = ch.Members.FirstOrDefault(Function(m) String.Equals(m.Nick, p(2), StringComparison.OrdinalIgnoreCase))
            If t Is Nothing Then
                c.Send(Num(c, "441") & " " & p(2) & " " & ch.Name & " :n'est pas dans ce salon")
                Return
            End If
            If change(0) = "+"c AndAlso Not ch.Opers.Contains(t) Then ch.Opers.Add(t)
            If change(0) = "-"c Then ch.Opers.Remove(t)
            ch.SendAll(":" & c.Prefix & " MODE " & ch.Name & " " & change & " " & t.Nick)
        Else
            If change(0) = "+"c AndAlso Not ch.Bans.Contains(p(2)) Then ch.Bans.Add(p(2))
            If change(0) = "-"c Then ch.Bans.RemoveAll(Function(b) String.Equals(b, p(2), StringComparison.OrdinalIgnoreCase))
            ch.SendAll(":" & c.Prefix & " MODE " & ch.Name & " " & change & " " & p(2))
        End If
    End Sub

    ''' <summary>The users who share a room with c (without c).</summary>
    Public Function Peers(ByVal c As Client) As List(Of Client)
        Return c.Channels.SelectMany(Function(ch) ch.Members).Where(Function(m) m IsNot c).Distinct().ToList()
    End Function

    ''' <summary>Takes a user off the network: QUIT to the users of its rooms, 601 to its watchers, then GameServ.ClientGone.</summary>
    Public Sub RemoveClient(ByVal c As Client, ByVal reason As String)
        If Not Clients.Contains(c) Then Return
        Clients.Remove(c)
        If Not c.Registered Then Return
        Console.WriteLine("IRC: départ de " & c.Nick & " (" & reason & ")")
        For Each peer As Client In Peers(c)
            peer.Send(":" & c.Prefix & " QUIT :" & reason)
        Next
        For Each ch As IrcChannel In c.Channels.ToList()
            LeaveChannel(c, ch)
        Next
        NotifyWatchers(c, "601")
        GameServ.ClientGone(c)
    End Sub

    ''' <summary>
    ''' Kills a user: to it "KILL nick :path!reason" and ERROR, to the others "QUIT :reason".
    ''' For gameserv's GKBAN: Kill(v, "gameserv!gameserv@services", "services", "Killed (KBAN:raison)").
    ''' </summary>
    Public Sub Kill(ByVal victim As Client, ByVal killerPrefix As String, ByVal path As String, ByVal reason As String)
        victim.Send(":" & killerPrefix & " KILL " & victim.Nick & " :" & path & "!" & reason)
        victim.Send("ERROR :Closing Link: " & victim.Nick & " (" & reason & ")")
        RemoveClient(victim, reason)
        victim.Close()
    End Sub

    ''' <summary>Adds a nick to c's watch list and answers 604 (online) or 605 (offline).</summary>
    Public Sub WatchAdd(ByVal c As Client, ByVal nick As String)
        If Not c.WatchList.Contains(nick, StringComparer.OrdinalIgnoreCase) Then c.WatchList.Add(nick)
        Dim t As Client = FindClient(nick)
        If t IsNot Nothing Then
            c.Send(Num(c, "604") & " " & t.Nick & " " & t.UserName & " " & t.Host & " " & unixTime() & " :est en ligne")
        Else
            c.Send(Num(c, "605") & " " & nick & " * * 0 :est hors ligne")
        End If
    End Sub

    Public Sub WatchRemove(ByVal c As Client, ByVal nick As String)
        c.WatchList.RemoveAll(Function(w) String.Equals(w, nick, StringComparison.OrdinalIgnoreCase))
        c.Send(Num(c, "602") & " " & nick & " * * 0 :ne fait plus partie de la liste")
    End Sub

    ' 600 (logon) or 601 (logoff) of c to the users watching its nick.
    Private Sub NotifyWatchers(ByVal c As Client, ByVal code As String)
        For Each w As Client In Users()
            If w IsNot c AndAlso w.WatchList.Contains(c.Nick, StringComparer.OrdinalIgnoreCase) Then
                w.Send(Num(w, code) & " " & c.Nick & " " & c.UserName & " " & c.Host & " " & unixTime() & " :" & If(code = "600", "s'est connecté", "s'est déconnecté"))
            End If
        Next
    End Sub

    ''' <summary>c no longer receives PRIVMSG/NOTICE/INVITE from mask.</summary>
    Public Sub SilenceAdd(ByVal c As Client, ByVal mask As String)
        If Not c.SilenceList.Contains(mask, StringComparer.OrdinalIgnoreCase) Then c.SilenceList.Add(mask)
        c.Send(":" & c.Prefix & " SILENCE +" & mask)
    End Sub

    Public Sub SilenceRemove(ByVal c As Client, ByVal mask As String)
        c.SilenceList.RemoveAll(Function(s) String.Equals(s, mask, StringComparison.OrdinalIgnoreCase))
        c.Send(":" & c.Prefix & " SILENCE -" & mask)
    End Sub

    Public Function IsSilenced(ByVal receiver As Client, ByVal sender As Client) As Boolean
        Return receiver.SilenceList.Any(Function(m) MaskMatches(m, sender))
    End Function

End Module
