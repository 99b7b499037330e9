Imports System.Net.Sockets
Imports System.Reflection

''' <summary>
''' The chat through the client's own code (TorvenexSocket, parseIRCData, frmChat, Channel, the room
''' windows) against the server stand-in; the other users are plain IRC connections.
''' </summary>
Public Class ChatTests
    Implements IClassFixture(Of ChatServer)

    ''' <summary>
    ''' xUnit creates one ChatServer for the whole class, through IClassFixture, and passes it to
    ''' each test's constructor, so every test talks to the same server and its rooms.
    ''' </summary>
    Private ReadOnly server As ChatServer

    Public Sub New(ByVal server As ChatServer)
        Me.server = server
    End Sub

    ''' <summary>What the tab of a room shows (spaces run together as on screen).</summary>
    Private Shared Function Shown(ByVal chan As Channel) As String
        ' The text comes from the body of the room's WebBrowser page; " +" turns every run of
        ' spaces into one, so "bob :   salut" is compared as "bob : salut".
        Return Text.RegularExpressions.Regex.Replace(chan.getTabPage.wbMessage.Document.Body.InnerText, " +", " ")
    End Function

    Private Shared Function Shown(ByVal room As String) As String
        Return Shown(getChannelByName(room))
    End Function

    ''' <summary>The user's way into a room: «Salons», the room in the list, «Rejoindre le salon».</summary>
    Private Shared Sub JoinFromList(ByVal room As String)
        ' Zeroed before btnChat is clicked; a later btnChat click in the same test, as in
        ' Session_closed_in_four_rooms_brings_back_the_login, finds it still zero.
        chanList_askDelay = 0
        frmMain1.btnChat.PerformClick()
        ' The wait on this status text comes before the rows are read, so the loop below sees the
        ' room list and not an empty grid.
        Assert.True(WaitFor(Function() frmChannelList1.lblStatus.Text = "Veuillez selectionner un salon de discussion..."))
        Dim grid = frmChannelList1.gridchannelList
        For i As Integer = 0 To grid.RowCount - 1
            ' Column 0 keeps the IRC name, with '#', in its Tag (as "#lorriren2_fr"), while column
            ' 1 shows the listed name ("Aide" in Room_list_is_shown); every row is set, so only
            ' the wanted room is selected when btnJoin is clicked.
            grid.Rows(i).Selected = (CStr(grid(0, i).Tag) = room)
        Next
        frmChannelList1.btnJoin.PerformClick()
        ' getChannelByName is called again at each check because the Channel does not exist until
        ' the join is under way; the room counts as joined only once it is active and its user
        ' list has arrived.
        Assert.True(WaitFor(Function() getChannelByName(room) IsNot Nothing AndAlso getChannelByName(room).active AndAlso getChannelByName(room).userList_received))
    End Sub

    ''' <summary>Types a message for the chosen recipient and presses Enter.</summary>
    Private Shared Sub Say(ByVal recipient As String, ByVal text As String)
        ' The recipient is chosen before the text is set and Send is clicked; "*causerie" names a
        ' room, a bare name such as "bob" names a user.
        frmChat1.cmbDestinataire_select(recipient)
        frmChat1.TxtMessage.Text = text
        frmChat1.BtnSend.PerformClick()
    End Sub

    <Fact>
    Public Sub Connection_registers_the_user_and_shows_it_connected()
        ' Each test disposes its Boxes at the end; boxes.All is passed as the failure message of
        ' the waits, and it holds the text of message boxes, as Room_is_left shows.
        Using boxes As New Boxes
            Prepare(server)
            TypeLogin("alice", "alice")
            ' state >= CONNECTED holds for CONNECTED and for any later value of the enum, so this
            ' passes once the connection is up; AUTHENTIFIED is waited for separately at the end.
            Assert.True(WaitFor(Function() ChooserRows.Count > 0 AndAlso current_user.state >= UserStatusEnum.CONNECTED, 20), boxes.All)
            Assert.Equal(server.IrcPort, mainCnx.remotePort)
            Assert.True(mainCnx.Connected)
            Assert.Equal("Connecté", MDIParent1.TSSlblStatus.Text)
            Assert.Matches("^\d+ connectés? sur lorriren...$", MDIParent1.TSSlblNbusers.Text)
            Assert.True(WaitFor(Function() current_user.state = UserStatusEnum.AUTHENTIFIED))
        End Using
    End Sub

    <Fact>
    Public Sub Nickname_in_use_gets_an_underscore()
        Using boxes As New Boxes
            LoggedIn(server, "carol")
            ' The raw connection takes "alice|", the IRC nickname the client makes from "alice",
            ' so the client has to pick another.
            Using other As New RawIrc(server, "alice")
                TypeLogin("alice", "alice")
                ' With "alice|" taken, the client appends '_', giving "alice|_"; the wait also
                ' needs that name to reach AUTHENTIFIED.
                Assert.True(WaitFor(Function() current_user.name = "alice|_" AndAlso current_user.state = UserStatusEnum.AUTHENTIFIED, 20), boxes.All)
                Assert.Contains("Résolution du pseudo", History)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub Room_list_is_shown()
        Using boxes As New Boxes
            LoggedIn(server, "alice")
            chanList_askDelay = 0
            frmMain1.btnChat.PerformClick()
            Assert.True(WaitFor(Function() frmChannelList1.lblStatus.Text = "Veuillez selectionner un salon de discussion..."), boxes.All)
            Dim grid = frmChannelList1.gridchannelList
            ' Column 1 holds the room names as listed, without '#'; column 3 of the same row holds
            ' the description.
            Dim rooms = Enumerable.Range(0, grid.RowCount).Select(Function(i) CStr(grid(1, i).Value)).ToList()
            Assert.Contains("lorriren_fr", rooms)
            Assert.Contains("Aide", rooms)
            Dim aide As Integer = rooms.IndexOf("Aide")
            Assert.Equal("Salon d'aide : posez vos questions", CStr(grid(3, aide).Value))
            frmChannelList1.Hide()
        End Using
    End Sub

    <Fact>
    Public Sub Joined_room_shows_its_users()
        Using boxes As New Boxes
            LoggedIn(server, "alice")
            Using bob As New RawIrc(server, "bob")
                ' The word after the room goes as the JOIN key; waiting for 366, the end of the
                ' IRC names list, puts bob in the room before alice joins.
                bob.Send("JOIN #lorriren2_fr officiel")
                bob.WaitLine(" 366 ")
                JoinFromList("#lorriren2_fr")
                Dim chan = getChannelByName("#lorriren2_fr")
                Assert.Equal("Second salon officiel", chan.topic)
                ' Users are kept under their IRC nicknames, '|' included, with '@' in front of an
                ' operator as in an IRC names list.
                Assert.Contains("@bob|", chan.users)
                Assert.Equal("(2)", chan.getTabPage.btnUsers.Text)
                Assert.Contains("alice a rejoint *lorriren2_fr", Shown("#lorriren2_fr"))
                chan.getTabPage.btnUsers.PerformClick()
                Dim list = Global.lorriren.My.MyProject.Forms.frmUserInChannel
                Assert.Equal("Utilisateurs dans *lorriren2_fr (2)", list.Text)
                ' The user grid's column 1 holds bare names, without '|' or '@'; sorting makes the
                ' check independent of row order.
                Assert.Equal({"alice", "bob"}, Enumerable.Range(0, list.gridUserList.RowCount).Select(Function(i) CStr(list.gridUserList(1, i).Value)).OrderBy(Function(n) n))
                list.Hide()
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub Room_bar_keeps_its_topic_and_buttons_when_the_chat_is_restored()
        Using boxes As New Boxes
            LoggedIn(server, "alice")
            Using bob As New RawIrc(server, "bob")
                bob.Send("JOIN #barre")
                bob.WaitLine(" 366 ")
                bob.Send("TOPIC #barre :Le sujet du salon")
                ' Waiting for the TOPIC echo means the topic is set before alice joins and
                ' receives it.
                bob.WaitLine(" TOPIC ")
                JoinFromList("#barre")
                Dim tp = getChannelByName("#barre").getTabPage
                frmChat1.WindowState = FormWindowState.Maximized
                frmChat1.WindowState = FormWindowState.Normal
                ' Maximizing then restoring lays the room bar out again; DoEvents runs the pending
                ' messages before the bounds are read.
                Application.DoEvents()
                Assert.Equal("Le sujet du salon", tp.lblTopic.Text)
                Assert.All(tp.TSTChanControl.Items.Cast(Of ToolStripItem)(), Sub(i) Assert.Equal(ToolStripItemPlacement.Main, i.Placement))
                ' Main placement for every item means none went to the overflow menu; the topic
                ' must end before btnInOut, and the buttons must follow each other left to right.
                Assert.True(tp.lblTopic.Bounds.Right <= tp.btnInOut.Bounds.X AndAlso tp.btnInOut.Bounds.X < tp.btnUsers.Bounds.X AndAlso tp.btnUsers.Bounds.X < tp.btnClose.Bounds.X)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub Message_goes_between_two_users_of_a_room()
        Using boxes As New Boxes
            LoggedIn(server, "alice")
            Using bob As New RawIrc(server, "bob")
                bob.Send("JOIN #causerie")
                bob.WaitLine(" 366 ")
                JoinFromList("#causerie")
                Say("*causerie", "Bonjour bob, ça va ?")
                Assert.EndsWith("PRIVMSG #causerie :Bonjour bob, ça va ?", bob.WaitLine("PRIVMSG #causerie"))
                Assert.Contains("alice: Bonjour bob, ça va ?", Shown("#causerie"))
                ' with no recipient the typed text is kept in the box
                frmChat1.cmbDestinataire.Text = ""
                frmChat1.TxtMessage.Text = "Tu es là ?"
                frmChat1.BtnSend.PerformClick()
                Assert.Equal("Tu es là ?", frmChat1.TxtMessage.Text)
                bob.Send("PRIVMSG #causerie Très bien, merci")
                ' bob's message reaches the client through its socket asynchronously, so it is
                ' waited for rather than read at once.
                Assert.True(WaitFor(Function() Shown("#causerie").Contains("bob: Très bien, merci")), boxes.All)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub Private_message_is_received_and_answered()
        Using boxes As New Boxes
            LoggedIn(server, "alice")
            Using bob As New RawIrc(server, "bob")
                ' bob writes to "alice|" with the text prefixed "msg:", the same form the client
                ' uses in its own answer below, and it is shown in the first of myChannels as "bob
                ' vous dit: …".
                bob.Send("PRIVMSG alice| msg:Coucou alice")
                Assert.True(WaitFor(Function() Shown(myChannels(0)).Contains("bob vous dit: Coucou alice")), boxes.All)
                Assert.Contains("bob", frmChat1.cmbDestinataire.Items.Cast(Of String))
                Say("bob", "Salut bob")
                ' The client turns the recipient "bob" into "bob|" and puts "msg:" before the
                ' text.
                Assert.EndsWith("PRIVMSG bob| :msg:Salut bob", bob.WaitLine("PRIVMSG bob|"))
                Assert.Contains("alice à bob: Salut bob", Shown(myChannels(0)))
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub Invitation_to_a_room_is_accepted()
        Using boxes As New Boxes
            LoggedIn(server, "alice")
            Using bob As New RawIrc(server, "bob")
                bob.Send("JOIN #invitation")
                bob.WaitLine(" 366 ")
                bob.Send("INVITE alice| #invitation")
                Dim notice As frmChannelNotifyInvite = Nothing
                ' The notice is taken from Application.OpenForms inside the wait, and the lambda
                ' stores it in notice for the checks that follow.
                Assert.True(WaitFor(Function()
                                        notice = Application.OpenForms.OfType(Of frmChannelNotifyInvite)().FirstOrDefault()
                                        Return notice IsNot Nothing
                                    End Function), boxes.All)
                Assert.Equal("bob vous invite à rejoindre le salon *invitation", notice.lblInviteDesc.Text)
                ' Accepting sends a JOIN, which bob sees prefixed "alice|!", the nickname followed
                ' by '!' as in IRC.
                notice.btnOK.PerformClick()
                Assert.StartsWith(":alice|!", bob.WaitLine("JOIN :#invitation"))
                Assert.True(WaitFor(Function() getChannelByName("#invitation") IsNot Nothing AndAlso getChannelByName("#invitation").active))
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub Room_is_left()
        Using boxes As New Boxes
            LoggedIn(server, "alice")
            Using bob As New RawIrc(server, "bob")
                bob.Send("JOIN #depart")
                bob.WaitLine(" 366 ")
                JoinFromList("#depart")
                Dim chan = getChannelByName("#depart")
                ' Set before the click, so the confirmation box that closing asks for is answered
                ' Yes; its text then appears in boxes.All.
                boxes.Answer = DialogResult.Yes
                chan.getTabPage.btnClose.PerformClick()
                Assert.StartsWith(":alice|!", bob.WaitLine("PART #depart"))
                ' The Channel object remains after the PART and only turns inactive, so its page
                ' and close button can still be checked.
                Assert.True(WaitFor(Function() Not chan.active), boxes.All)
                Assert.Equal("Confirmation: Voulez vous quitter *depart?", boxes.All)
                Assert.Contains("alice a quitté *depart", Shown(chan))
                Assert.False(chan.getTabPage.btnClose.Enabled)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub Room_operator_kicks_a_user()
        Using boxes As New Boxes
            LoggedIn(server, "alice")
            ' alice creates the room, so she is its operator
            Dim create = Global.lorriren.My.MyProject.Forms.frmChannelCreate
            ' WhenDialog is registered before the click that opens frmChannelCreate; the typed
            ' "salle kick" becomes the room "#salle_kick", with the space turned into '_' and '#'
            ' put in front.
            WhenDialog(create, Sub()
                                   create.txtChannel.Text = "salle kick"
                                   create.btnOK.PerformClick()
                               End Sub)
            chanList_askDelay = 0
            frmMain1.btnChat.PerformClick()
            frmChannelList1.btnCreate.PerformClick()
            Assert.True(WaitFor(Function() getChannelByName("#salle_kick") IsNot Nothing AndAlso getChannelByName("#salle_kick").userList_received), boxes.All)
            Using bob As New RawIrc(server, "bob")
                bob.Send("JOIN #salle_kick")
                Dim chan = getChannelByName("#salle_kick")
                Assert.True(WaitFor(Function() chan.users.Contains("bob|")))
                chan.getTabPage.btnUsers.PerformClick()
                Dim list = Global.lorriren.My.MyProject.Forms.frmUserInChannel
                Assert.True(list.btnKick.Enabled)
                For i As Integer = 0 To list.gridUserList.RowCount - 1
                    ' Only bob's row stays selected, so the kick goes to him and not to alice.
                    list.gridUserList.Rows(i).Selected = (CStr(list.gridUserList(1, i).Value) = "bob")
                Next
                Dim kick = Global.lorriren.My.MyProject.Forms.frmKick
                ' The reason dialog is answered through WhenDialog before btnKick opens it, and
                ' boxes.Answer answers the confirmation box Yes.
                WhenDialog(kick, Sub()
                                     kick.txtReason.Text = "flood"
                                     kick.btnOK.PerformClick()
                                 End Sub)
                boxes.Answer = DialogResult.Yes
                list.btnKick.PerformClick()
                ' The KICK reaches bob with his IRC nickname "bob|" and the typed reason as its
                ' last parameter.
                Assert.EndsWith("KICK #salle_kick bob| :flood", bob.WaitLine(" KICK "))
                Assert.True(WaitFor(Function() Not chan.users.Contains("bob|")), boxes.All)
                Assert.Contains("bob a été kické de *salle_kick par alice raison: flood", Shown("#salle_kick"))
                list.Hide()
                ' the dialog owned by the list goes now, not when the test domain is unloaded
                Global.lorriren.My.MyProject.Forms.frmKick = Nothing
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub Friend_logon_and_logoff_are_announced()
        Using boxes As New Boxes
            LoggedIn(server, "alice")
            ' The wait until friends holds one entry makes sure bob is a friend before he
            ' connects, so his logon is announced.
            Gsend("GFriend bob")
            Assert.True(WaitFor(Function() friends.Count = 1), boxes.All)
            Try
                ' Leaving this Using disposes bob's connection, and that is what produces the
                ' logoff checked after it.
                Using bob As New RawIrc(server, "bob")
                    Assert.True(WaitFor(Function() History.Contains("Connexion de bob")), boxes.All)
                    Assert.Equal(UserStatusEnum.CONNECTED, friends(0).status)
                    Assert.Equal("1 ami connecté", frmMain1.lblShowFriends.Text)
                End Using
                Assert.True(WaitFor(Function() History.Contains("Deconnexion de bob")), boxes.All)
                Assert.Equal(UserStatusEnum.NOT_CONNECTED, friends(0).status)
            Finally
                ' bob is removed, and the list waited on until it is empty, in Finally, so that no
                ' friend is left for other tests even when an assertion fails.
                Gsend("GFriendRM bob")
                WaitFor(Function() friends.Count = 0)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub Count_of_connected_users_is_refreshed()
        Using boxes As New Boxes
            LoggedIn(server, "alice")
            Using bob As New RawIrc(server, "bob"), carol As New RawIrc(server, "carol")
                ' as when the two minutes between two counts are over
                next_lusers_timer = 0
                ' alice, bob and carol make three; the label's own text is the failure message, so
                ' a wrong count shows what was displayed.
                Assert.True(WaitFor(Function() MDIParent1.TSSlblNbusers.Text = "3 connectés sur lorriren..."), MDIParent1.TSSlblNbusers.Text)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub Lost_connection_is_reconnected()
        Using boxes As New Boxes
            LoggedIn(server, "alice")
            ' The private "client" field is read by reflection, both to cut the socket under the
            ' connection and to tell the new TcpClient from the old one.
            Dim field = GetType(TorvenexSocket).GetField("client", BindingFlags.NonPublic Or BindingFlags.Instance)
            Dim before = CType(field.GetValue(mainCnx), TcpClient)
            ' the network goes away under the connection
            before.Client.Shutdown(SocketShutdown.Both)
            ' A different TcpClient in the field shows that a new connection was made, and
            ' AUTHENTIFIED shows that the login ran again on it.
            Assert.True(WaitFor(Function() field.GetValue(mainCnx) IsNot before AndAlso current_user.state = UserStatusEnum.AUTHENTIFIED, 20), boxes.All)
            Assert.StartsWith("Reconnexion en cours ...", Global.lorriren.My.MyProject.Forms.frmReconnect.lblDesc.Text)
            ' The reconnect window keeps its label text but is hidden again once the reconnection
            ' succeeds.
            Assert.False(Global.lorriren.My.MyProject.Forms.frmReconnect.Visible)
            Assert.Equal("Connecté", MDIParent1.TSSlblStatus.Text)
            Assert.Equal(server.IrcPort, mainCnx.remotePort)
        End Using
    End Sub

    <Fact>
    Public Sub Failed_reconnection_says_so()
        Using boxes As New Boxes
            LoggedIn(server, "alice")
            ' The four ports are saved in this order and restored in the same order in Finally, so
            ' later tests reach the server again.
            Dim ports = {scrabConf.serv_port, scrabConf.serv2_port, scrabConf.serverTunnel_port, scrabConf.serverTunnel2_port}
            Try
                ' the server can no longer be reached on any of its ports, then the connection is lost
                scrabConf.serv_port = 1
                scrabConf.serv2_port = 1
                scrabConf.serverTunnel_port = 1
                scrabConf.serverTunnel2_port = 1
                Dim field = GetType(TorvenexSocket).GetField("client", BindingFlags.NonPublic Or BindingFlags.Instance)
                CType(field.GetValue(mainCnx), TcpClient).Client.Shutdown(SocketShutdown.Both)
                Dim reconnect = Global.lorriren.My.MyProject.Forms.frmReconnect
                ' Both servers fail: the chat failure is written on the reconnect window, and the
                ' game failure in a message box collected in boxes.All.
                Assert.True(WaitFor(Function() reconnect.lblDesc.Text.StartsWith("Impossible de se connecter au serveur de chat."), 20), reconnect.lblDesc.Text)
                Assert.Contains("Impossible de se connecter au serveur de jeu.", boxes.All)
                reconnect.Hide()
            Finally
                scrabConf.serv_port = ports(0)
                scrabConf.serv2_port = ports(1)
                scrabConf.serverTunnel_port = ports(2)
                scrabConf.serverTunnel2_port = ports(3)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub Refreshed_users_list_shows_each_user_once()
        Using boxes As New Boxes
            LoggedIn(server, "alice")
            Using bob As New RawIrc(server, "bob")
                bob.Send("JOIN #actualiser")
                bob.WaitLine(" 366 ")
                JoinFromList("#actualiser")
                Dim chan = getChannelByName("#actualiser")
                chan.getTabPage.btnUsers.PerformClick()
                Dim list = Global.lorriren.My.MyProject.Forms.frmUserInChannel
                ' The refresh button Button4 is clicked twice, and each time the wait lasts until
                ' lblDesc is empty again.
                For i As Integer = 1 To 2
                    list.Button4.PerformClick()
                    Assert.True(WaitFor(Function() list.lblDesc.Text = ""), boxes.All)
                Next
                ' The comparison on the sorted names fails if a refresh listed anyone twice, e.g.
                ' alice, alice, bob.
                Assert.Equal({"alice", "bob"}, Enumerable.Range(0, list.gridUserList.RowCount).Select(Function(i) CStr(list.gridUserList(1, i).Value)).OrderBy(Function(n) n))
                Assert.Equal("(2)", chan.getTabPage.btnUsers.Text)
                list.Hide()
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub Session_closed_in_four_rooms_brings_back_the_login()
        Using boxes As New Boxes
            ' modo joins three rooms and creates a fourth, so closing the session has to deal with
            ' four open rooms.
            LoggedIn(server, "modo")
            JoinFromList("#lorriren_fr")
            JoinFromList("#Aide")
            JoinFromList("#Operateur")
            ' a tab made after login, with the topic the server gave at the join (332)
            Assert.Equal("Salon des opérateurs", getChannelByName("#Operateur").getTabPage.lblTopic.Text)
            Dim create = Global.lorriren.My.MyProject.Forms.frmChannelCreate
            WhenDialog(create, Sub()
                                   create.txtChannel.Text = "salle modo"
                                   create.btnOK.PerformClick()
                               End Sub)
            frmMain1.btnChat.PerformClick()
            frmChannelList1.btnCreate.PerformClick()
            Assert.True(WaitFor(Function() getChannelByName("#salle_modo") IsNot Nothing AndAlso getChannelByName("#salle_modo").active), boxes.All)
            frmChannelList1.Hide()
            ' a later room chosen, then a click in its messages
            Dim operateur = getChannelByName("#Operateur").getTabPage
            frmChat1.TabChat.SelectTab(operateur)
            operateur.wbMessage.Focus()
            Dim shown As Boolean = False
            ' WhenDialog records that the login window came back and hides it, so the test can go
            ' on.
            WhenDialog(frmLogin1, Sub()
                                      shown = True
                                      frmLogin1.Hide()
                                  End Sub)
            boxes.Answer = DialogResult.Yes
            MDIParent1.TSMConnexion.PerformClick()
            Assert.True(shown, boxes.All)
            Assert.Equal("Connexion", MDIParent1.TSMConnexion.Text)
            ' Logging in again in the same test checks that the closed session still lets the
            ' client connect and show the user count.
            LoggedIn(server, "modo")
            Assert.True(WaitFor(Function() MDIParent1.TSSlblNbusers.Visible), MDIParent1.TSSlblNbusers.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Room_chosen_at_login_is_joined_once_identified()
        Using boxes As New Boxes
            Prepare(server)
            ' The third argument is the room chosen at login; it is saved as default_chan, and the
            ' room is expected once the user is AUTHENTIFIED.
            TypeLogin("alice", "alice", "#lorriren_fr")
            Assert.True(WaitFor(Function() current_user.state = UserStatusEnum.AUTHENTIFIED AndAlso getChannelByName("#lorriren_fr") IsNot Nothing, 20), boxes.All)
            Assert.Equal("#lorriren_fr", current_user.default_chan)
            Assert.True(WaitFor(Function() getChannelByName("#lorriren_fr").active AndAlso getChannelByName("#lorriren_fr").topic = "Salon officiel de lorriren"))
        End Using
    End Sub

End Class
