Imports System.IO
Imports System.Net
Imports System.Net.Sockets

''' <summary>
''' The five forms that the repository lacked: free players and search list, About, background
''' colour, room creation.
''' </summary>
Public Class FormsTests

    ' Answers one POST with the given text, as the web side does, and keeps the request.
    Private Class OneAnswer
        ''' <summary>
        ''' Base address with the port the system chose and no trailing slash; path and body stay
        ''' Nothing until the single request has been read.
        ''' </summary>
        Public url As String
        Public path As String
        Public body As String
        Private listener As New HttpListener
        Sub New(ByVal answer As String)
            ' Port 0 lets the system pick a free port; this listener only finds it out and is
            ' stopped at once so the HttpListener below can take it.
            Dim l As New TcpListener(IPAddress.Loopback, 0)
            l.Start()
            url = "http://127.0.0.1:" & CType(l.LocalEndpoint, IPEndPoint).Port
            l.Stop()
            ' HttpListener prefixes must end with a slash, hence the one added to the bare
            ' address.
            listener.Prefixes.Add(url & "/")
            listener.Start()
            ' Only one BeginGetContext is issued, so only the first request gets an answer; the
            ' callback runs on a pool thread and records path and body before closing the
            ' response.
            listener.BeginGetContext(Sub(ar)
                                         Dim ctx = listener.EndGetContext(ar)
                                         path = ctx.Request.Url.AbsolutePath
                                         body = New StreamReader(ctx.Request.InputStream).ReadToEnd()
                                         ' Text.Encoding.Default turns the answer into bytes with
                                         ' the machine's default code page.
                                         Dim bytes = Text.Encoding.Default.GetBytes(answer)
                                         ctx.Response.OutputStream.Write(bytes, 0, bytes.Length)
                                         ctx.Response.Close()
                                     End Sub, Nothing)
        End Sub
        Sub Close()
            listener.Close()
        End Sub
    End Class

    ''' <summary>
    ''' Polls for up to 15 seconds, pumping the message loop with DoEvents so answers posted to the
    ''' UI context get handled; on timeout it returns quietly and the asserts that follow report the
    ''' failure.
    ''' </summary>
    Private Shared Sub wait_until(ByVal cond As Func(Of Boolean))
        Dim t = Date.Now.AddSeconds(15)
        While Not cond() AndAlso Date.Now < t
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
    End Sub

    Private Shared Function web_setup(ByVal answer As String) As OneAnswer
        ' as on the program's UI thread, the web answers come back through the message loop
        Threading.SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
        Dim web As New OneAnswer(answer)
        ' The client's list requests go to the local listener; userListPage supplies the path that
        ' the first test finds as /gamedata/gestlist.php.
        webConf.server2_url = web.url
        webConf.userListPage = "/gamedata/gestlist.php"
        current_user.lang = "FR"
        Return web
    End Function

    <Fact>
    Public Sub Free_players_list_is_filled_from_the_web_answer()
        Dim web = web_setup("<div>UALIST_TIME:1234</div><div>UAL:40 bob:0:user:0:1500:3:80:0 bonnie:1:oper:3:1600:4:90:0</div>" &
                            "<div>UAL:11 alice:0:user:0:1400:2:70:0</div><div>UALIST:END</div>")
        ' With both counters at zero the request goes out at once and carries last_request=0, as
        ' the body assertion expects.
        userAvailableList_askDelay = 0
        userAvailableList_lastWebRequest = 0
        Dim f = Global.lorriren.My.MyProject.Forms.frmSearchList
        f.Show()
        f.getList_searchAvailable()
        ' The label is set once the answer has been handled, so it serves as the signal that the
        ' grid is filled.
        wait_until(Function() f.lblDesc.Text = "Liste des joueurs libres")
        web.Close()

        Assert.Equal("/gamedata/gestlist.php", web.path)
        Assert.Equal("list=available&zip=0&lang=FR&last_request=0", web.body)
        Assert.Equal("Liste des joueurs libres", f.lblDesc.Text)
        ' The UALIST_TIME value is kept as the stamp sent with the next request.
        Assert.Equal(1234L, userAvailableList_lastWebRequest)
        Assert.InRange(userAvailableList_askDelay, MAX_USERLIST_ASK_DELAY - 5, MAX_USERLIST_ASK_DELAY)   ' counted down each second by the main window
        ' Two UAL lines give three players; rows come out by name (alice, bob, bonnie), and the
        ' indexer takes column then row, so column 3 of row 2 holds bonnie's oper.
        Assert.Equal(3, f.gridSearchList.RowCount)
        Assert.Equal("alice", f.gridSearchList(0, 0).Value)
        Assert.Equal("bonnie", f.gridSearchList(0, 2).Value)
        Assert.Equal("oper", f.gridSearchList(3, 2).Value)
        f.Hide()
        ' Reset so later tests are not held back by the delay this answer started.
        userAvailableList_askDelay = 0
    End Sub

    <Fact>
    Public Sub Search_by_nickname_fills_the_list_from_the_web_answer()
        Dim web = web_setup("<div>RSLIST:START</div><div>RS:bobby:0:user:0:1450:3:80:1</div><div>RS:bob:0:user:0:1500:3:80:0</div><div>RSLIST:END</div>")
        searchList_askDelay = 0
        Dim f = Global.lorriren.My.MyProject.Forms.frmSearchList
        f.Show()
        f.getList_searchByName("bob")
        wait_until(Function() f.lblDesc.Text = "Résultat de la recherche")
        web.Close()

        ' A name search sends pseudo in place of last_request.
        Assert.Equal("list=search&zip=0&lang=FR&pseudo=bob", web.body)
        Assert.Equal("Résultat de la recherche", f.lblDesc.Text)
        Assert.Equal(2, f.gridSearchList.RowCount)
        Assert.Equal("bob", f.gridSearchList(0, 0).Value)
        ' bobby's 1450 sits in column 1 of row 1, after bob in row 0, so rows are sorted by name
        ' and the value is kept as a number.
        Assert.Equal(1450, f.gridSearchList(1, 1).Value)
        f.Hide()
        searchList_askDelay = 0
    End Sub

    <Fact>
    Public Sub Background_colour_is_applied_saved_and_reloaded()
        Program.Start()
        Dim name As String = current_user.name
        ' The settings key checked below is backgroundColorfondtest, so the trailing "|" of this
        ' name is not part of it.
        current_user.name = "fondtest|"
        frmMain1.setBackGroundColor(Color.WhiteSmoke)

        Dim f As New frmParamBackground()
        f.Show()
        ' Picking a colour already repaints the main window; only Apply writes it to the settings.
        f.cmbBackgroundColor.SelectedItem = Color.LightBlue
        Assert.Equal(Color.LightBlue, frmMain1.getBackGroundColor())
        f.btnApply.PerformClick()
        Assert.Equal("LightBlue", GetSetting("Lorriren", "frmParamBackground", "backgroundColorfondtest", ""))

        ' Resetting the colour first shows that config_load_settings really reads the saved value
        ' back.
        frmMain1.setBackGroundColor(Color.WhiteSmoke)
        config_load_settings()
        Assert.Equal(Color.LightBlue, frmMain1.getBackGroundColor())
        f.Close()
        current_user.name = name
    End Sub

    <Fact>
    Public Sub A_room_is_created_by_its_first_join()
        Program.Start()
        ' A bare TcpListener on a free port stands in for the chat server, so the test reads
        ' exactly what the client sends.
        Dim server As New TcpListener(IPAddress.Loopback, 0)
        server.Start()
        scrabConf.serv_pass = ""
        current_user.name = "salontest|"
        protoclConf.chan_create = 0
        ' The program's connection is kept aside and put back once the exchange is over.
        Dim programCnx As TorvenexSocket = mainCnx
        mainCnx = New TorvenexSocket()
        mainCnx.Connect("127.0.0.1", CType(server.LocalEndpoint, IPEndPoint).Port)
        Dim cnx = server.AcceptTcpClient()
        ' With a 10 second receive timeout ReadLine throws instead of blocking forever when no
        ' JOIN arrives.
        cnx.ReceiveTimeout = 10000
        Dim reader As New StreamReader(cnx.GetStream())
        current_user.state = UserStatusEnum.CONNECTED

        Dim f As New frmChannelCreate()
        f.Show()
        f.txtChannel.Text = "mon salon"
        f.txtKey.Text = "secret"
        f.btnOK.PerformClick()

        Dim line As String
        ' Lines sent before the JOIN are skipped; Nothing means the client closed the connection.
        Do
            line = reader.ReadLine()
        Loop Until line Is Nothing OrElse line.StartsWith("JOIN")
        cnx.Close()
        server.Stop()
        mainCnx = programCnx
        current_user.state = UserStatusEnum.NOT_CONNECTED
        ' "mon salon" with key "secret" becomes JOIN #mon_salon secret: a # prefix, the space
        ' turned into an underscore and the key after the name.
        Assert.Equal("JOIN #mon_salon secret", line)
    End Sub

    <Fact>
    Public Sub About_box_shows_the_version()
        Config_init_version()
        Dim f As New frmAbout()
        f.Show()
        ' The label is filled from what Config_init_version set up.
        Assert.Equal("Version 1.1.10 (révision 4)", f.lblVersion.Text)
        f.Close()
    End Sub

End Class
