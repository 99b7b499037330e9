' Stand-in for the game's web site (the pages lorriren asks over HTTP: login, room and user lists,
' operators, update check, abuse report, pictures, profiles, mini-cards, ads, message of the day, the
' update package). Answers are always status 200, as flat <div>KEY:value</div> blocks where the client
' reads them with parseWebData.
Imports System.Collections.Specialized
Imports System.Drawing
Imports System.IO.Compression
Imports System.Net
Imports System.Threading
Imports System.Web

Public Module WebServer
    Public Port As Integer = 8088
    Public BaseUrl As String
    ' The version announced: the client's own by default (modConfig.vb Config_init_version), so no update is asked.
    Public SoftVersion As String = "1.1.10"
    Public SoftRevision As Integer = 4
    Public UpdateZip As Byte() = New Byte() {}
    Private Const UPDATE_PATH As String = "/jeu/update/lorriren.zip"
    Private ReadOnly ulBuckets As New HashSet(Of Integer)   ' buckets sent non-empty once: sent empty when they empty
    Private ReadOnly ualBuckets As New HashSet(Of Integer)

    Public Sub Start(ByVal webPort As Integer)
        Port = webPort
        BaseUrl = "http://127.0.0.1:" & webPort
        Dim listener As New HttpListener()
        listener.Prefixes.Add(BaseUrl & "/")
        listener.Start()
        Dim t As New Thread(Sub()
                                Do
                                    Dim ctx As HttpListenerContext = listener.GetContext()
                                    ThreadPool.QueueUserWorkItem(Sub(o) Serve(ctx))
                                Loop
                            End Sub)
        t.IsBackground = True
        t.Start()
    End Sub

    ''' <summary>Zips a folder (its files, with their relative paths) or one file, as the update package.</summary>
    Public Sub SetUpdateFiles(ByVal path As String)
        Using ms As New MemoryStream()
            Using zip As New ZipArchive(ms, ZipArchiveMode.Create, True)
                If Directory.Exists(path) Then
                    Dim root As String = IO.Path.GetFullPath(path).TrimEnd("/"c, "\"c)
                    For Each f As String In Directory.GetFiles(root, "*", SearchOption.AllDirectories)
                        AddZipEntry(zip, f, f.Substring(root.Length + 1).Replace("\", "/"))
                    Next
                Else
                    AddZipEntry(zip, path, IO.Path.GetFileName(path))
                End If
            End Using
            UpdateZip = ms.ToArray()
        End Using
    End Sub

    Private Sub AddZipEntry(ByVal zip As ZipArchive, ByVal file As String, ByVal name As String)
        Using s As Stream = zip.CreateEntry(name).Open()
            Dim data As Byte() = IO.File.ReadAllBytes(file)
            s.Write(data, 0, data.Length)
        End Using
    End Sub

    Private Sub Serve(ByVal ctx As HttpListenerContext)
        Try
            Dim req As HttpListenerRequest = ctx.Request
            Dim args As NameValueCollection = HttpUtility.ParseQueryString(req.Url.Query)
            If req.HasEntityBody Then
                Using r As New StreamReader(req.InputStream, Encoding.Default)
                    args.Add(HttpUtility.ParseQueryString(r.ReadToEnd()))
                End Using
            End If
            Dim path As String = req.Url.AbsolutePath.ToLowerInvariant()
            Console.WriteLine("WEB " & req.HttpMethod & " " & req.Url.PathAndQuery)

            Select Case path
                Case UPDATE_PATH
                    Reply(ctx, UpdateZip, "application/zip")
                    Return
                Case "/jeu/avatar.php"
                    Reply(ctx, Avatar(args("login")), "image/png")
                    Return
            End Select

            Dim answer As String
            Select Case path
                Case "/jeu/login5.php"
                    answer = Page_login(args)
                Case "/gamedata/gestlist.php"
                    answer = Page_gestlist(args)
                Case "/jeu/operlist.php"
                    answer = Div("OPLIST", "START") & String.Concat(AllAccounts.Where(Function(a) a.classLevel > 0).Select(Function(a) Div("OP", a.login & ":" & a.className))) & Div("OPLIST", "END")
                Case "/jeu/requete.php"
                    answer = Page_requete(args)
                Case "/jeu/picture.php"
                    answer = "<div>Image:" & If(Accounts.Find(args("login")) Is Nothing, "", BaseUrl & "/jeu/avatar.php?login=" & args("login")) & "</div>"
                Case "/profile.php"
                    answer = Page_profile(args("log"))
                Case "/jeu/mini_fiche.php"
                    answer = Page_miniFiche(args("log"))
                Case "/jeu/ads.php"
                    answer = Html("lorriren", "<h3>Bienvenue sur lorriren</h3><p>Le scrabble en ligne : parties classiques, blitz et duplicate.</p>")
                Case "/jeu/small_ads.php"
                    answer = Html("lorriren", "<p>Devenez contributeur et profitez de toutes les options de jeu.</p>")
                Case "/jeu/motd.php"
                    answer = Html("Message du jour", "<h3>Message du jour</h3><p>Bienvenue sur le serveur de remplacement de lorriren. Bonnes parties !</p>")
                Case Else
                    answer = Html("lorriren", "<p>Page non disponible sur le serveur de remplacement.</p>")
            End Select
            Reply(ctx, Encoding.Default.GetBytes(answer), "text/html; charset=" & Encoding.Default.WebName)
        Catch ex As Exception
            Console.WriteLine("WEB erreur: " & ex.ToString())
            Try
                ctx.Response.Close()
            Catch
            End Try
        End Try
    End Sub

    Private Sub Reply(ByVal ctx As HttpListenerContext, ByVal data As Byte(), ByVal contentType As String)
        ctx.Response.StatusCode = 200
        ctx.Response.ContentType = contentType
        ctx.Response.ContentLength64 = data.Length
        ctx.Response.OutputStream.Write(data, 0, data.Length)
        ctx.Response.OutputStream.Close()
    End Sub

    Public Function Div(ByVal key As String, ByVal value As String) As String
        Return "<div>" & key & ":" & value & "</div>"
    End Function

    Private Function Html(ByVal title As String, ByVal body As String) As String
        Return "<html><head><title>" & title & "</title></head><body style='font-family:Arial;font-size:12px;background-color:#FFFFE0'>" & body & "</body></html>"
    End Function

    ' A crypted request (Post_crypted_request): cmd = RC4 hex of "sid1=…&data&sid2=…", rc = hashB12(cmd).
    Private Function DecryptRequest(ByVal args As NameValueCollection, ByRef err As String) As NameValueCollection
        Dim cmd As String = args("cmd")
        If args("crm") IsNot Nothing AndAlso args("crm") <> "1" Then
            err = "Methode de cryptage non disponible"
            Return Nothing
        End If
        If cmd Is Nothing OrElse cmd = "" OrElse cmd.Length Mod 2 = 1 OrElse Not cmd.All(Function(ch) Uri.IsHexDigit(ch)) Then
            err = "Requête invalide"
            Return Nothing
        End If
        If CStr(hashB12(cmd.ToUpperInvariant(), 1000000)) <> args("rc") Then
            err = "Requête invalide (contrôle)"
            Return Nothing
        End If
        Dim q As NameValueCollection = HttpUtility.ParseQueryString(modRC4.RC4Decrypt(cmd, strkey()))
        If q("sid1") Is Nothing OrElse q("sid1") <> q("sid2") Then
            err = "Requête invalide (session)"
            Return Nothing
        End If
        Return q
    End Function

    Private Function Page_login(ByVal args As NameValueCollection) As String
        Dim err As String = ""
        Dim q As NameValueCollection = DecryptRequest(args, err)
        If q Is Nothing Then Return Div("ERROR_AUTH", err)
        Dim acc As Account = Accounts.Find(q("login"))
        If acc Is Nothing Then
            Console.WriteLine("WEB: login inconnu " & q("login"))
            Return Div("ERROR_AUTH", "Pseudo inconnu")
        End If
        If Not String.Equals(q("md5pass"), getMd5Hash(acc.password), StringComparison.OrdinalIgnoreCase) Then
            Console.WriteLine("WEB: mot de passe incorrect pour " & acc.login)
            Return Div("ERROR_AUTH", "Mot de passe incorrect")
        End If
        Console.WriteLine("WEB: login de " & acc.login & " (version " & q("versionLogiciel") & " rev " & q("numRevision") & ")")
        Dim sb As New StringBuilder()
        sb.Append(Div("SERVER_1", "127.0.0.1")).Append(Div("SERVER_PORT", CStr(IrcServer.Port)))
        sb.Append(Div("SERVER_2", "127.0.0.1")).Append(Div("SERVER2_PORT", CStr(IrcServer.Port)))
        sb.Append(Div("SERVER_TUNNEL", "127.0.0.1")).Append(Div("SERVER_TUNNEL_PORT", CStr(IrcServer.Port)))
        sb.Append(Div("SERVER_TUNNEL2", "127.0.0.1")).Append(Div("SERVER_TUNNEL2_PORT", CStr(IrcServer.Port)))
        ' the IRC part takes any PASS: the client's own default placeholder is announced as it stands
        sb.Append(Div("NETWORK_PASS", "<SERVER_PASSWORD>")).Append(Div("OFFICIAL_CHANNEL_PASS", IrcServer.OfficialChannelPass))
        sb.Append(Div("GAMESERV", IrcServer.GAMESERV_NICK)).Append(Div("BOTSERV", IrcServer.BOTSERV_NICK)).Append(Div("BOTSERVLIST", IrcServer.BOTSERV_NICK))
        sb.Append(Div("WEBSERV2", BaseUrl))
        sb.Append(SoftBlocks())
        sb.Append(Div("AUTH", "DONE"))
        sb.Append(Div("CONTRIBLEVEL", CStr(acc.contribLevel)))
        Return sb.ToString()
    End Function

    Private Function SoftBlocks() As String
        Return Div("SOFT_NAME", "lorriren") & Div("SOFT_MINALLOWED_VERSION", "1.0.0") & Div("SOFT_ALLOWUPDATE_FROM", "1.0.0") &
            Div("SOFT_CURRENT_VERSION", SoftVersion) & Div("SOFT_CURRENT_REVISION", CStr(SoftRevision)) &
            Div("SOFT_DOWNLOAD_LINK", BaseUrl & "/telechargement.php") & Div("SOFT_UPDATE_LINK", BaseUrl & UPDATE_PATH)
    End Function

    Private Function Page_requete(ByVal args As NameValueCollection) As String
        If args("cmd") IsNot Nothing Then
            Dim err As String = ""
            Dim q As NameValueCollection = DecryptRequest(args, err)
            If q Is Nothing Then Return Div("ERROR", err)
            args.Add(q)
        End If
        Select Case LCase(args("query"))
            Case "check_update"
                Return SoftBlocks() & Div("CHECK_UPDATE", "1")
            Case "chanlist_url"
                Return Div("CHANLIST_URL", BaseUrl & "/gamedata/gestlist.php?list=chanlist&zip=0")
            Case "abuse_report"
                Dim msg As String = If(args("message"), "")
                Console.WriteLine("WEB: signalement de " & args("login") & " contre " & args("against") & " (" & args("type") & "): " & msg &
                                  " [journal " & If(args("log_reported"), "").Length & " car.]")
                Return Div("MSG_INFO", "Merci, votre signalement contre " & args("against") & " a bien été transmis aux opérateurs.")
            Case Else
                Return Div("ERROR", "Requête inconnue")
        End Select
    End Function

    ' list=chanlist (default rooms), list=user (connected users), list=available (free players, UAL),
    ' list=search&pseudo=<text> (search, RS).
    Private Function Page_gestlist(ByVal args As NameValueCollection) As String
        Dim sb As New StringBuilder()
        SyncLock IrcServer.SyncRoot
            Select Case LCase(args("list"))
                Case "chanlist"
                    sb.Append(Div("CHLIST", "START"))
                    For Each ch As IrcChannel In IrcServer.Channels.Values.OrderByDescending(Function(x) x.Members.Count)
                        sb.Append(Div("CHL", ch.Name & ":" & ch.Members.Count & ":" & ch.ModeTopic))
                    Next
                    sb.Append(Div("CHLIMIT", "100")).Append(Div("NBUSERS", CStr(IrcServer.Users().Count)))
                    sb.Append(Div("CHLIST", "END"))
                Case "user"
                    sb.Append(Div("ULIST_TIME", CStr(unixTime())))
                    sb.Append(Buckets("UL", IrcServer.Users(), ulBuckets))
                    sb.Append(Div("ULIST", "END"))
                Case "available"
                    sb.Append(Div("UALIST_TIME", CStr(unixTime())))
                    sb.Append(Buckets("UAL", IrcServer.Users().Where(Function(c) c.PlayingStatus = 0).ToList(), ualBuckets))
                    sb.Append(Div("UALIST", "END"))
                Case "search"
                    Dim text As String = If(args("pseudo"), If(args("search"), "")).ToLower()
                    sb.Append(Div("RSLIST", "START"))
                    For Each a As Account In AllAccounts.Where(Function(x) x.login.ToLower().Contains(text)).OrderBy(Function(x) x.login)
                        Dim c As Client = IrcServer.Users().FirstOrDefault(Function(x) String.Equals(x.Login, a.login, StringComparison.OrdinalIgnoreCase))
                        sb.Append(Div("RS", UserToken(a.login, a, If(c Is Nothing, 0, c.PlayingStatus))))
                    Next
                    sb.Append(Div("RSLIST", "END"))
                Case Else
                    sb.Append(Div("ERROR", "Liste inconnue"))
            End Select
        End SyncLock
        Return sb.ToString()
    End Function

    ''' <summary>login:classLevel:className:contribLevel:PM:note:escape_mark:playing_status (parseToUser).</summary>
    Private Function UserToken(ByVal login As String, ByVal a As Account, ByVal status As Integer) As String
        If a Is Nothing Then Return login & ":0:user:0:0:0:0:" & status
        Return a.login & ":" & a.classLevel & ":" & a.className & ":" & a.contribLevel & ":" & a.PM & ":" & a.note & ":" & a.escape_mark & ":" & status
    End Function

    ' One "<KEY>:<bucket> <user> <user>…" block a bucket; bucket = (1st letter-'A')*26 + (2nd letter-'A').
    Private Function Buckets(ByVal key As String, ByVal users As List(Of Client), ByVal sent As HashSet(Of Integer)) As String
        Dim byBucket As New SortedDictionary(Of Integer, List(Of String))
        For Each c As Client In users.OrderBy(Function(x) x.Login.ToUpper())
            Dim u As String = c.Login.ToUpper()
            Dim b As Integer = (AscW(u(0)) - 65) * 26 + If(u.Length > 1, AscW(u(1)) - 65, 0)
            b = Math.Max(0, Math.Min(675, b))
            If Not byBucket.ContainsKey(b) Then byBucket(b) = New List(Of String)
            byBucket(b).Add(UserToken(c.Login, c.Account, c.PlayingStatus))
        Next
        For Each b As Integer In sent
            If Not byBucket.ContainsKey(b) Then byBucket(b) = New List(Of String)
        Next
        Dim sb As New StringBuilder()
        For Each kv In byBucket
            sb.Append(Div(key, kv.Key & " " & String.Join(" ", kv.Value)))
            If kv.Value.Count > 0 Then sent.Add(kv.Key)
        Next
        Return sb.ToString()
    End Function

    Private Function Page_profile(ByVal login As String) As String
        Dim a As Account = Accounts.Find(login)
        If a Is Nothing Then Return "<p>Le joueur " & HttpUtility.HtmlEncode(login) & " n'existe pas.</p>"
        Dim connected As Boolean
        SyncLock IrcServer.SyncRoot
            connected = IrcServer.Users().Any(Function(c) String.Equals(c.Login, a.login, StringComparison.OrdinalIgnoreCase))
        End SyncLock
        Return "<div style='font-family:Arial;font-size:12px'><h3>Fiche de " & a.login & "</h3><table>" &
            "<tr><td>Pseudo</td><td><b>" & a.login & "</b></td></tr>" &
            "<tr><td>Statut</td><td>" & Rank(a) & "</td></tr>" &
            "<tr><td>Points (PM)</td><td>" & a.PM & "</td></tr>" &
            "<tr><td>Points duplicate</td><td>" & a.PMD & "</td></tr>" &
            "<tr><td>Note</td><td>" & a.note & "</td></tr>" &
            "<tr><td>Fair-play</td><td>" & a.escape_mark & "</td></tr>" &
            "<tr><td>En ligne</td><td>" & If(connected, "oui", "non") & "</td></tr></table></div>"
    End Function

    Private Function Page_miniFiche(ByVal login As String) As String
        Dim a As Account = Accounts.Find(login)
        If a Is Nothing Then Return "<p>Joueur inconnu</p>"
        Return "<table style='font-family:Arial;font-size:11px'><tr><td><b>" & a.login & "</b> (" & Rank(a) & ")</td></tr>" &
            "<tr><td>PM : " & a.PM & " &nbsp; PMD : " & a.PMD & "</td></tr>" &
            "<tr><td>Note : " & a.note & " &nbsp; Fair-play : " & a.escape_mark & "</td></tr></table>"
    End Function

    Private Function Rank(ByVal a As Account) As String
        If a.classLevel > 0 Then Return a.className
        If a.contribLevel >= 3 Then Return "Contributeur"
        Return "Membre"
    End Function

    ' A small picture of a player (its initial on a colour of its own).
    Private Function Avatar(ByVal login As String) As Byte()
        If login Is Nothing OrElse login = "" Then login = "?"
        Using bmp As New Bitmap(48, 48), g As Graphics = Graphics.FromImage(bmp), ms As New MemoryStream()
            Dim h As Integer = login.ToLower().Aggregate(7, Function(acc, ch) (acc * 31 + AscW(ch)) And &HFFFFFF)
            g.Clear(Color.FromArgb(255, 80 + (h And 127), 80 + ((h >> 8) And 127), 80 + ((h >> 16) And 127)))
            Using f As New Font(FontFamily.GenericSansSerif, 22, FontStyle.Bold)
                g.DrawString(login.Substring(0, 1).ToUpper(), f, Brushes.White, 10, 8)
            End Using
            bmp.Save(ms, Imaging.ImageFormat.Png)
            Return ms.ToArray()
        End Using
    End Function

End Module
