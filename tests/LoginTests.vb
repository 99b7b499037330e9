Imports System.Collections.Concurrent
Imports System.Diagnostics
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection

''' <summary>
''' The server stand-in (stubs/LorrirenServer) on free ports for the login and chat tests; stopped
''' after them, once the client has closed its session.
''' </summary>
Public Class ChatServer
    Implements IDisposable

    Public ReadOnly Url As String
    Public ReadOnly IrcPort As Integer
    Private ReadOnly server As Process

    Public Sub New()
        Me.New("")
    End Sub

    Friend Sub New(ByVal options As String)
        IrcPort = freePort()
        Dim webPort As Integer = freePort()
        Url = "http://127.0.0.1:" & webPort
        Dim exe As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "stubs", "LorrirenServer", "bin", "Release", "net48", "LorrirenServer.exe"))
        ' its output goes to a file (LORRIREN_SERVER_LOG, else nowhere): a pipe read by this process
        ' breaks when another server started here is stopped
        Dim log As String = If(Environment.GetEnvironmentVariable("LORRIREN_SERVER_LOG"), "/dev/null")
        Dim psi As New ProcessStartInfo("/bin/sh", "-c 'exec mono """ & exe & """ --web-port " & webPort & " --irc-port " & IrcPort & " " & options & " --verbose >>" & log & " 2>&1'")
        psi.UseShellExecute = False
        psi.EnvironmentVariables("LORRIREN_DUPLIC_SECONDS") = "4"   ' short duplicate rounds
        server = Process.Start(psi)
        Dim limit As Date = Date.Now.AddSeconds(15)
        For Each p As Integer In {IrcPort, webPort}
            Do
                Try
                    Using t As New TcpClient("127.0.0.1", p)
                    End Using
                    Exit Do
                Catch ex As SocketException
                    If Date.Now > limit Then Throw
                    Threading.Thread.Sleep(100)
                End Try
            Loop
        Next
    End Sub

    Friend Shared Function freePort() As Integer
        Dim l As New TcpListener(IPAddress.Loopback, 0)
        l.Start()
        Dim p As Integer = CType(l.LocalEndpoint, IPEndPoint).Port
        l.Stop()
        Return p
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' as the user closing the session: no reconnection to a server that is gone
        If mainCnx IsNot Nothing AndAlso mainCnx.remotePort = IrcPort Then
            current_user.allow_auto_reconnect = False
            EndConnexion("Session closed")
        End If
        If Not server.HasExited Then server.Kill()
    End Sub
End Class

''' <summary>
''' Message boxes opened meanwhile are closed and kept as "caption: text"; a Yes/No box gets Answer.
''' </summary>
Friend Class Boxes
    Implements IDisposable
    Public ReadOnly Seen As New List(Of String)
    Public Answer As DialogResult = DialogResult.No
    Private ReadOnly t As New Timer With {.Interval = 100}

    Sub New()
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                   If f.GetType().Name = "MessageBoxForm" AndAlso f.Visible Then
                                       Seen.Add(f.Text & ": " & CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                                       f.DialogResult = Answer
                                   End If
                               Next
                           End Sub
        t.Start()
    End Sub

    Public ReadOnly Property All As String
        Get
            Return String.Join(" | ", Seen)
        End Get
    End Property

    Public Sub Dispose() Implements IDisposable.Dispose
        t.Stop()
    End Sub
End Class

''' <summary>
''' A second user on a plain IRC connection (only one lorriren runs in the test process); as a player
''' it also answers botChat and identifies to gameserv.
''' </summary>
Friend Class RawIrc
    Implements IDisposable
    Public ReadOnly Nick As String
    Private ReadOnly tcp As TcpClient
    Private ReadOnly received As New ConcurrentQueue(Of String)

    Sub New(ByVal server As ChatServer, ByVal login As String, Optional ByVal player As Boolean = False)
        Nick = login & "|"
        tcp = New TcpClient("127.0.0.1", server.IrcPort)
        Dim reader As New StreamReader(tcp.GetStream())
        Dim t As New Threading.Thread(Sub()
                                          Try
                                              Do
                                                  Dim l As String = reader.ReadLine()
                                                  If l Is Nothing Then Exit Do
                                                  If player AndAlso l.Contains("HPING:") Then
                                                      Send("PRIVMSG botChat HPONG:1111" & hashB12(l.Substring(l.IndexOf("HPING:") + 6).Trim, 1000000) & "1111")
                                                      Gs("CLIENT Later 1.1.10 4 LINUX")
                                                  ElseIf player AndAlso l.Contains(":G_IDENTIFY") Then
                                                      Gs("IDENTIFY2 " & getMd5Hash(login) & " 1-2-3 4-5-6 7-8-9 123")
                                                  End If
                                                  received.Enqueue(l)
                                              Loop
                                          Catch ex As Exception
                                          End Try
                                      End Sub)
        t.IsBackground = True
        t.Start()
        Send("NICK " & Nick)
        Send("USER " & login & " 0 * :" & login)
        WaitLine(" 001 ")
        If player Then WaitLine(":G_AUTH OK")
    End Sub

    Sub Send(ByVal line As String)
        Dim b = Text.Encoding.UTF8.GetBytes(line & vbCrLf)
        tcp.GetStream().Write(b, 0, b.Length)
    End Sub

    Sub Gs(ByVal cmd As String)
        Send("PRIVMSG gameserv " & cmd)
    End Sub

    ''' <summary>The next received line that holds text; the client under test keeps working meanwhile.</summary>
    Function WaitLine(ByVal text As String) As String
        Dim found As String = Nothing
        Assert.True(WaitFor(Function()
                                Dim l As String = Nothing
                                While found Is Nothing AndAlso received.TryDequeue(l)
                                    If l.Contains(text) Then found = l
                                End While
                                Return found IsNot Nothing
                            End Function, 15), Nick & " n'a pas reçu " & text)
        Return found
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Send("QUIT :fin")
        WaitLine("ERROR :Closing Link")
        tcp.Close()
    End Sub
End Class

''' <summary>
''' The steps of a user at the login window, shared by the login and chat tests.
''' </summary>
Friend Module Session
    ''' <summary>Room names (the second column) shown by the room chooser at the last login.</summary>
    Public ChooserRows As New List(Of String)
    Public Const NO_ROOM As String = "[Aucun salon]"
    Private ReadOnly pending As New List(Of Timer)

    ''' <summary>Runs action once, when form is shown as a dialog and takes input.</summary>
    Public Sub WhenDialog(ByVal form As Form, ByVal action As Action)
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               If form.Visible AndAlso form.Modal AndAlso form.Enabled Then
                                   t.Stop()
                                   Try
                                       action()
                                   Catch ex As Exception
                                       Console.WriteLine("WhenDialog " & form.Name & ": " & ex.ToString())
                                   End Try
                               End If
                           End Sub
        pending.Add(t)
        t.Start()
    End Sub

    ''' <summary>
    ''' The program started, its main window up, pointed at server. The start opens the login window
    ''' as a dialog over the main window; here it is shown again as a plain window (TypeLogin) so
    ''' that the test goes on while it is open.
    ''' </summary>
    Public Sub Prepare(ByVal server As ChatServer)
        For Each t As Timer In pending
            t.Stop()
        Next
        pending.Clear()
        Program.Start()
        ' the web answers come back through the message loop, as on the program's UI thread
        Threading.SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
        ' the program's message loop, once it has nothing to do
        Application.RaiseIdle(EventArgs.Empty)
        webConf.serv_url = server.Url
        webConf.serv_auth = server.Url
        webConf.serv_selfcert = server.Url
    End Sub

    ''' <summary>
    ''' Types the nickname and password and presses OK; in the room chooser, when it opens, room is
    ''' chosen («Continuer»).
    ''' </summary>
    Public Sub TypeLogin(ByVal pseudo As String, ByVal pass As String, Optional ByVal room As String = NO_ROOM)
        ChooserRows.Clear()
        WhenDialog(frmDefaultChannelList1, Sub()
                                               Dim grid = frmDefaultChannelList1.gridchannelList
                                               For i As Integer = 0 To grid.RowCount - 1
                                                   ChooserRows.Add(CStr(grid(1, i).Value))
                                                   grid.Rows(i).Selected = (CStr(grid(0, i).Tag) = room)
                                               Next
                                               frmDefaultChannelList1.btnJoin.PerformClick()
                                           End Sub)
        If Not frmLogin1.Visible Then frmLogin1.Show()
        Application.RaiseIdle(EventArgs.Empty)
        frmLogin1.txtUsername.Text = pseudo
        frmLogin1.txtPassword.Text = pass
        frmLogin1.btnOK.PerformClick()
    End Sub

    ''' <summary>Logged in as pseudo (password = pseudo) on server and identified; done again only when needed.</summary>
    Public Sub LoggedIn(ByVal server As ChatServer, ByVal pseudo As String)
        Prepare(server)
        If current_user.state = UserStatusEnum.AUTHENTIFIED AndAlso mainCnx.Connected AndAlso mainCnx.remotePort = server.IrcPort _
            AndAlso current_user.name = pseudo & "|" Then Return
        TypeLogin(pseudo, pseudo)
        Assert.True(WaitFor(Function() ChooserRows.Count > 0 AndAlso current_user.state = UserStatusEnum.AUTHENTIFIED, 20), "pas identifié: " & frmLogin1.LblConnexionState.Text)
    End Sub

    ''' <summary>The text of the game history panel of the main window.</summary>
    Public ReadOnly Property History As String
        Get
            Return frmMain1.WbGameHistory.Document.Body.InnerText
        End Get
    End Property
End Module

''' <summary>
''' The web side of the login (frmLogin, parseWebData, check_update, the room chooser) and the web
''' pages reached once logged in, through the client's own code against the server stand-in.
''' </summary>
Public Class LoginTests
    Implements IClassFixture(Of ChatServer)

    Private ReadOnly server As ChatServer

    Public Sub New(ByVal server As ChatServer)
        Me.server = server
    End Sub

    <Fact>
    Public Sub Login_accepted_fills_the_room_chooser_and_points_at_the_announced_server()
        Using boxes As New Boxes
            Prepare(server)
            TypeLogin("alice", "alice")
            Assert.True(WaitFor(Function() ChooserRows.Count > 0 AndAlso current_user.state = UserStatusEnum.AUTHENTIFIED, 20), boxes.All)
            Assert.Contains("lorriren_fr", ChooserRows)
            Assert.Contains("Aide", ChooserRows)
            Assert.Equal("[Aucun salon]", ChooserRows.Last)
            Assert.Matches("^Actuellement \d+ connectés$", frmDefaultChannelList1.lblNbusers.Text)
            Assert.Equal(server.Url, webConf.server2_url)
            Assert.Equal(server.IrcPort, mainCnx.remotePort)
            Assert.Equal("", current_user.default_chan)
        End Using
    End Sub

    <Fact>
    Public Sub Wrong_password_is_refused_with_the_server_message()
        Using boxes As New Boxes
            Prepare(server)
            TypeLogin("alice", "mauvais")
            Assert.True(WaitFor(Function() boxes.Seen.Count > 0))
            Assert.Equal("Erreur de connexion: Mot de passe incorrect", boxes.All)
            Assert.Equal("Mot de passe incorrect", frmLogin1.LblConnexionState.Text)
            Assert.Equal("", frmLogin1.txtPassword.Text)
            Assert.True(frmLogin1.btnOK.Enabled)
            Assert.Empty(ChooserRows)
        End Using
    End Sub

    <Fact>
    Public Sub Empty_nickname_is_refused_by_the_client()
        Using boxes As New Boxes
            Prepare(server)
            TypeLogin("  ", "alice")
            Assert.True(WaitFor(Function() boxes.Seen.Count > 0))
            Assert.Equal("Erreur de connexion: Veuillez entrer votre pseudo", boxes.All)
            Assert.Equal("*Veuillez entrer votre pseudo", frmLogin1.LblConnexionState.Text)
            Assert.False(current_user.connecting)
        End Using
    End Sub

    <Fact>
    Public Sub Lost_password_link_opens_the_page_in_the_users_browser()
        ' the user's browser, as xdg-open finds it with no desktop: a script that writes the URL it gets
        Dim dir As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(dir)
        Dim browser As String = Path.Combine(dir, "browser")
        File.WriteAllText(browser, "#!/bin/sh" & vbLf & "echo ""$1"" > """ & dir & "/url""" & vbLf)
        Process.Start("chmod", "+x " & browser).WaitForExit()
        Environment.SetEnvironmentVariable("BROWSER", browser)
        Using boxes As New Boxes
            Prepare(server)
            If Not frmLogin1.Visible Then frmLogin1.Show()
            Dim link = frmLogin1.lnkLostPass
            GetType(LinkLabel).GetMethod("OnLinkClicked", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(link, {New LinkLabelLinkClickedEventArgs(link.Links(0))})
            Assert.True(WaitFor(Function() File.Exists(Path.Combine(dir, "url"))), boxes.All)
            Assert.Equal(server.Url & "/donnepassword.php", File.ReadAllText(Path.Combine(dir, "url")).Trim())
            Assert.Empty(boxes.Seen)
            Assert.True(frmLogin1.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub Newer_version_asks_to_update()
        Using newer As New ChatServer("--version 1.1.11"), boxes As New Boxes
            Prepare(newer)
            boxes.Answer = DialogResult.No
            TypeLogin("bob", "bob")
            ' declined: the login goes on to the room chooser and the identification
            Assert.True(WaitFor(Function() ChooserRows.Count > 0 AndAlso current_user.state = UserStatusEnum.AUTHENTIFIED, 20), boxes.All)
            Assert.Equal(1, boxes.Seen.Count)
            Assert.StartsWith("Mise à jour disponible: Votre version actuelle du logiciel est 1.1.10, la version 1.1.11 de lorriren est disponible.", boxes.All)
        End Using
    End Sub

    <Fact>
    Public Sub Connected_users_are_listed_then_sorted_by_points()
        Using boxes As New Boxes
            LoggedIn(server, "alice")
            Using bob As New RawIrc(server, "bob"), carol As New RawIrc(server, "carol")
                Dim f = Global.lorriren.My.MyProject.Forms.frmUserList
                frmMain1.btnConnectes.PerformClick()
                Assert.True(WaitFor(Function() f.lblDesc.Text = "Liste des connectés"), boxes.All)
                Dim names = Function() Enumerable.Range(0, f.gridUserList.RowCount).Select(Function(i) CStr(f.gridUserList(0, i).Value)).ToList()
                Assert.Equal({"alice", "bob", "carol"}, names())
                f.cmbSort.SelectedIndex = 2
                Assert.Equal({"alice", "carol", "bob"}, names())
                ' a refreshed list is sorted by name, and can be sorted by points again
                f.gridUserList_update()
                Assert.Equal({"alice", "bob", "carol"}, names())
                f.cmbSort.SelectedIndex = 2
                Assert.Equal({"alice", "carol", "bob"}, names())
                f.Hide()
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub Profile_of_a_player_is_shown()
        Using boxes As New Boxes
            LoggedIn(server, "alice")
            frmChat1.TSMSelectedUser.Text = "bob"
            frmChat1.TSMPopViewProfile.PerformClick()
            Dim confirm = Global.lorriren.My.MyProject.Forms.frmProfile_confirm
            Assert.Equal("bob", confirm.txtPseudo.Text)
            confirm.btnOK.PerformClick()
            Assert.True(WaitFor(Function() frmviewProfile1.Visible AndAlso frmviewProfile1.WbProfile.Document IsNot Nothing AndAlso
                                    frmviewProfile1.WbProfile.Document.Body.InnerText.Contains("Fiche de bob")), boxes.All)
            Assert.Equal("Fiche d'information de bob", frmviewProfile1.lblDesc.Text)
            Assert.Contains("1210", frmviewProfile1.WbProfile.Document.Body.InnerText)
            frmviewProfile1.Hide()
            confirm.Dispose()   ' an owned form left to the finalizer breaks the end of the run
        End Using
    End Sub

    <Fact>
    Public Sub Mini_card_of_a_player_is_shown()
        Using boxes As New Boxes
            LoggedIn(server, "alice")
            Dim confirm = Global.lorriren.My.MyProject.Forms.frmMiniFiche_confirm
            WhenDialog(confirm, Sub()
                                    confirm.txtPseudo.Text = "carol"
                                    confirm.btnOK.PerformClick()
                                End Sub)
            MDIParent1.TSMViewMiniFiche.PerformClick()
            Assert.True(WaitFor(Function() frmMiniFiche1.Visible AndAlso frmMiniFiche1.WbMiniFiche.Document.Body.InnerText.Contains("carol")), boxes.All)
            Assert.Contains("PM : 1365", frmMiniFiche1.WbMiniFiche.Document.Body.InnerText)
            frmMiniFiche1.Hide()
        End Using
    End Sub

    <Fact>
    Public Sub Abuse_report_is_posted_and_acknowledged_in_the_history()
        Using boxes As New Boxes
            LoggedIn(server, "alice")
            WhenDialog(frmAbuseReport1, Sub()
                                            frmAbuseReport1.txtMessage.Text = "insultes répétées"
                                            frmAbuseReport1.btnOK.PerformClick()
                                        End Sub)
            frmChat1.TSMSelectedUser.Text = "bob"
            frmChat1.TSMAbuseReport.PerformClick()
            Assert.True(WaitFor(Function() History.Contains("votre signalement contre bob a bien été transmis")), boxes.All)
            Assert.False(frmAbuseReport1.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub Operators_and_message_of_the_day_come_once_identified()
        Using boxes As New Boxes
            Prepare(server)
            frmMotd1.Hide()
            operList.Clear()
            TypeLogin("carol", "carol")
            Assert.True(WaitFor(Function() current_user.state = UserStatusEnum.AUTHENTIFIED AndAlso operList.Count > 0 AndAlso frmMotd1.Visible, 20), boxes.All)
            Assert.Equal("modo", operList(0).name)
            Assert.Equal("Operateur", operList(0).className)
            ' a web site out of reach leaves the list as it was
            webConf.serv_url = "http://127.0.0.1:1"
            OperList_get()
            Assert.Equal("modo", operList(0).name)
            frmMotd1.Hide()
        End Using
    End Sub

    <Fact>
    Public Sub Web_requests_follow_redirects_and_send_cookies_to_a_bare_host()
        ' a site whose /a sends on to /b, /c, then /d (with a page, as sites do); /boucle sends to itself
        Dim url As String = "http://127.0.0.1:" & ChatServer.freePort()
        Dim site As New HttpListener
        site.Prefixes.Add(url & "/")
        site.Start()
        Dim seen As New ConcurrentQueue(Of String)
        Dim answer As AsyncCallback = Nothing
        answer = Sub(ar)
                     Try
                         Dim ctx = site.EndGetContext(ar)
                         site.BeginGetContext(answer, Nothing)
                         Dim p As String = ctx.Request.Url.AbsolutePath
                         seen.Enqueue(p & " " & ctx.Request.Headers("Cookie") & " " & New StreamReader(ctx.Request.InputStream).ReadToEnd())
                         If p = "/a" Or p = "/b" Or p = "/c" Then ctx.Response.Redirect(Chr(Asc(p(1)) + 1))
                         If p = "/boucle" Then ctx.Response.Redirect("boucle")
                         Dim page = Text.Encoding.Default.GetBytes(If(ctx.Response.StatusCode = 200, "fin", "déplacée"))
                         ctx.Response.OutputStream.Write(page, 0, page.Length)
                         ctx.Response.Close()
                     Catch ex As ObjectDisposedException   ' the site is closed
                     End Try
                 End Sub
        site.BeginGetContext(answer, Nothing)
        Try
            Assert.Equal("fin", ModHTTP_request.Post_request(url & "/a", "x=1"))
            Assert.Equal({"/a  x=1", "/b  x=1", "/c  x=1", "/d  x=1"}, seen)
            Dim ex = Assert.Throws(Of WebException)(Function() ModHTTP_request.Post_request(url & "/boucle", "x=1"))
            Assert.Equal("Trop de redirections: " & url & "/boucle", ex.Message)
            Assert.Equal("fin", ModHTTP_request.Get_request(url, "session=1"))
            Assert.Equal("fin", ModHTTP_request.Post_request(url, "x=1", "session=1"))
            Assert.Equal({"/ session=1 ", "/ session=1 x=1"}, seen.Skip(seen.Count - 2))
        Finally
            site.Close()
        End Try
    End Sub

End Class
