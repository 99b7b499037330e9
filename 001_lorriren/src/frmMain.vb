Option Compare Text

''' <summary>
''' Main game window. The board is drawn into the wbBoard browser through a Tboard object, and game
''' progress is written as HTML into the WbGameHistory browser. Moves and turns go to the server
''' with Gsend as text commands: GMOVE, GPASS, GEXCHANGE, GJOIN, GCONTEST and GNOTCONTEST. The
''' methods here read and write currentGame and current_user, and keep this form's buttons and
''' labels, the MDIParent1 menus and the chat form in step with them.
''' </summary>
Public Class frmMain

    ''' <summary>
    ''' Cleared in the constructor and not set anywhere else in this class.
    ''' </summary>
    Public form_loaded As Boolean

    ''' <summary>
    ''' Shared object that board_mouseDoubleClick locks on. That handler sets the field to Nothing
    ''' while it sweeps the selection, and stores a fresh object before leaving the lock.
    ''' </summary>
    Public Shared lock_useKeyBoard As New Object
    ''' <summary>
    ''' Set by wbBoard_DocumentCompleted. FrmMain_Load pumps messages until it is True, so that init
    ''' can use wbBoard.Document.
    ''' </summary>
    Public board_loaded As Boolean

    ''' <summary>
    ''' Base height of tlpTOP, in pixels. init scales it by the screen height over 600 and caps it
    ''' at 45. On a 600 px high screen it stays 37; on a 768 px screen 37 × 1.28 = 47.36 rounds to
    ''' 47 and is then capped to 45.
    ''' </summary>
    Public Const TLPTOP_HEIGHT As Double = 37 'Hauteur de la barre du haut 
    ''' <summary>
    ''' Assigned only in init, so it is Nothing until the form has loaded. The board handlers and
    ''' frmMain1_resize all go through it.
    ''' </summary>
    Public board As Tboard
    ''' <summary>
    ''' Ticks left in the blink of lblGSCount. lblGScount_start_blink sets it to 12 and
    ''' TimerBlink_Tick counts it down, with one show/hide toggle per tick.
    ''' </summary>
    Public gscount_blink_remaining As Integer

    ''' <summary>
    ''' Tile picked up with the left mouse button on the board. board_mouseDown sets it,
    ''' board_mouseUp drops it on whatever lies under the pointer and clears it, and board_mouseMove
    ''' clears it when no button is held.
    ''' </summary>
    Public selectedTile As Ttile

    'Déclaration d'évenement en cas d'erreur
    Private Event onError(ByVal Description As String)

    ''' <summary>
    ''' Resize state of the form's right and bottom edges. mainBorder_detectMouseDown turns an armed
    ''' edge into the matching selected flag and cursor; mainBorder_detectMouseUp clears both
    ''' selected flags.
    ''' </summary>
    Private mainBorder_right_selected As Boolean
    Private mainBorder_bottom_selected As Boolean
    Private mainBorder_right_resizeCursorActivated As Boolean
    Private mainBorder_bottom_resizeCursorActivated As Boolean


    ''' <summary>
    ''' Set by WbGameHistory_DocumentCompleted on the first completed navigation. FrmMain_Load waits
    ''' on it before touching WbGameHistory.Document.
    ''' </summary>
    Public gameHistory_loaded As Boolean

    Private poscolor As Integer = 0
    ''' <summary>
    ''' Reply slot for the game-creation dialogs. GameCreate_showDialog and GameCreateBot_showDialog
    ''' clear it before each modal call and read it afterwards, looking for "GameCreateBot" or
    ''' "Cancel".
    ''' </summary>
    Public dialogReturnedValue As String
    ''' <summary>
    ''' Points at the form itself, so anything holding only this field can use the form's
    ''' ISynchronizeInvoke members to run work on its UI thread.
    ''' </summary>
    Public synchr As ComponentModel.ISynchronizeInvoke


    Public Sub New()
        ' Cet appel est requis par le concepteur.
        InitializeComponent()

        ' The form paints everything itself in WM_PAINT, into an off-screen buffer, which avoids
        ' flicker while it is redrawn.
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint Or ControlStyles.DoubleBuffer, True)


        synchr = Me

        gameHistory_loaded = False
        board_loaded = False
        form_loaded = False
    End Sub


    Private Sub frmMain_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' When the main window is activated and the chat window is minimized, firstZOrder is
        ' called on the chat window. Nothing happens if the chat form does not exist.
        If frmChat1 IsNot Nothing Then
            If frmChat1.WindowState = FormWindowState.Minimized Then
                frmChat1.firstZOrder()
            End If
        End If
    End Sub


    Sub FrmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Start with no edge grabbed or armed, so a stray mouse-down after load does not begin a
        ' resize.
        mainBorder_right_selected = False
        mainBorder_bottom_selected = False
        mainBorder_right_resizeCursorActivated = False
        mainBorder_bottom_resizeCursorActivated = False

        ' The score panel is initialised before its events are wired below.
        ScorePanel1.init()

        ' The six ScorePanel1 events each pass the row index. Hovering a player label or image
        ' calls miniFiche_show; leaving a label calls miniFiche_hide. A click on row 2 of a
        ' duplicate game opens frmScoreduplic.
        AddHandler ScorePanel1.imagePlayers_MouseClick, AddressOf scorePanel1_ImagePlayers_MouseClick
        AddHandler ScorePanel1.imagePlayers_MouseHover, AddressOf scorePanel1_ImagePlayers_MouseHover
        AddHandler ScorePanel1.imagePlayers_MouseLeave, AddressOf scorePanel1_ImagePlayers_MouseLeave
        AddHandler ScorePanel1.PlayersInfo_MouseClick, AddressOf scorePanel1_lblPlayersInfo_MouseClick
        AddHandler ScorePanel1.PlayersInfo_MouseHover, AddressOf scorePanel1_lblPlayersInfo_MouseHover
        AddHandler ScorePanel1.PlayersInfo_MouseLeave, AddressOf scorePanel1_lblPlayersInfo_MouseLeave


        wbBoard.Visible = True

        Me.PanelGameInfo.Visible = True


        ' The contest bar takes the same spot as the move command bar. GameContestCommand_show
        ' displays one and hides the other.
        TLPContest.Top = TLPanelGameCMD.Top
        TLPContest.Visible = False

        ' Browser key shortcuts are turned off on both pages, so keystrokes over them are not
        ' handled as browser commands.
        wbBoard.WebBrowserShortcutsEnabled = False
        WbGameHistory.WebBrowserShortcutsEnabled = False

        ' Attente du chargement des elements des web-browser
        AddHandler WbGameHistory.DocumentCompleted, AddressOf Me.WbGameHistory_DocumentCompleted
        ' The history browser is given an empty page. Its Document is only usable once
        ' DocumentCompleted has fired, so the loop pumps messages with DoEvents until
        ' WbGameHistory_DocumentCompleted sets the flag. The flag is the loop's only exit.
        WbGameHistory.Navigate("about:blank")
        While Not gameHistory_loaded
            Application.DoEvents()
        End While

        'Désactive les menu contextuels Javascript
        AddHandler WbGameHistory.Document.ContextMenuShowing, AddressOf GameHistory_contextMenuShowing
        AddHandler WbGameHistory.Document.Click, AddressOf GameHistory_mouseClick

        AddHandler wbBoard.DocumentCompleted, AddressOf wbBoard_DocumentCompleted
        ' Same wait for the board browser: init reads wbBoard.Document, so it must not run until
        ' board_loaded is True.
        wbBoard.Navigate("about:blank")
        While Not board_loaded
            Application.DoEvents()
        End While


        init()

    End Sub

    ''' <summary>
    ''' Forgets the logged-in name and any tile held by the mouse.
    ''' </summary>
    Sub WorkSpace_init()
        current_user.name = ""
        selectedTile = Nothing
    End Sub

    ''' <summary>
    ''' Returns the whole client to the not-connected state. Request timestamps and message queues
    ''' go back to zero, and the user and game records are cleared. The game buttons revert to "new
    ''' game" and every list and grid on the helper forms is emptied. Default protocol settings are
    ''' reloaded, and the board and history are wiped.
    ''' </summary>
    Sub Workspace_reset()

        last_incomplete_line = ""

        last_selected_user = ""

        userList_lastWebRequest = 0
        userAvailableList_lastWebRequest = 0
        userList_askDelay = 0 ' Timestamp de la date la plus ancienne pour laquelle on peut recevoir la réponse à la requete UserList
        userAvailableList_askDelay = 0
        gsList_askDelay = 0 'Timestamp de la date la plus ancien pour laquelle on peut leur et recevoir la réponse à la requete Gslist
        gdList_askDelay = 0
        chanList_askDelay = 0 'Timestamp de la date la plus ancien pour laquelle on peut leur et recevoir la réponse à la requete chanlist
        searchList_askDelay = 0
        message_sent_inDelay = 0 'false si le délai imposé par la command mute est terminé

        msgToSendList.Clear() 'Liste d'attente des messages devant etre envoyés au server lorsque le délai des commandes mute n'est pas terminé
        msgToParse.Clear() 'Liste des message a parser (message recu par chunk)

        nb_windows_notify_invite = 0

        ScorePanel1.setNbPlayers(1)

        current_user.state = UserStatusEnum.NOT_CONNECTED
        current_user.playing_status = UserPlayingstatusEnum.U_FREE
        current_user.allow_auto_reconnect = False
        current_user.picture = Nothing

        currentGame.gameStatus = GameStatusEnum.G_NOT_STARTED
        currentGame.gameID = ""
        currentGame.playerList.Clear()


        ' Réinitialisation de l'interface
        LblPlayerTurnInfo.Text = "Aucune partie"

        TimerGameTurn.Enabled = False

        'Commande actives
        btnNewGame.Tag = "NEW_GAME"
        btnNewGame.Text = lang("Nouvelle partie")
        btnNewGame.Image = My.Resources.happy
        ToolTip1.SetToolTip(btnNewGame, "Commencer une nouvelle partie")
        ' With False, all three move buttons end up disabled whatever the game type, and the turn
        ' progress bar is hidden.
        GameCommand_enable(False)

        GameContestCommand_show(False)

        GameInfo_show(False)

        GameCommand_show(False)

        'Réinitialisation de la liste des partie proposées
        GSList_clear()

        'Réinitialisation du tableau
        ScorePanel1.setNbPlayers(1)
        board.Grid_reset()
        board.Tiles_createHandleInRack()

        'Réinitilaisation de la liste des utilisateurs
        Dim i As Integer
        ' userList and userAvailableList are indexed 0 to 675, 676 slots in all. Slots that were
        ' never created are skipped; the others are emptied but kept.
        For i = 0 To 675
            If userList(i) IsNot Nothing Then userList(i).Clear()
            If userAvailableList(i) IsNot Nothing Then userAvailableList(i).Clear()
        Next

        'Réinitialisation des listes
        GSList.Clear()
        GDList.Clear()
        searchList.Clear()


        frmUserList.gridUserList.Rows.Clear()

        frmGSList.ListClassic.Rows.Clear()
        frmGSList.ListCompetition.Rows.Clear()
        frmGSList.ListDuplic.Rows.Clear()

        frmChannelList1.gridchannelList.Rows.Clear()

        frmUserInChannel.gridUserList.Rows.Clear()

        frmFriendList.gridFriendList.Rows.Clear()
        frmIgnoreList.gridIgnoreList.Rows.Clear()

        friends.Clear()
        ignoreList.Clear()
        ' friends has just been cleared, so the label reads "Aucun ami connecté".
        update_lblShowFriends()

        GSCount = 0
        ' With GSCount at 0 the label reads "Aucune partie proposée".
        lblGSCount_update()

        'Initialisation des protocols
        protocl_init_default()

        opersCommand_show(False)

        ' Neutral game labels. setlblEcart(0,1,1) shows "Ecart: 0" with the happy image, because
        ' the rank is 1. setlblGlobalTime(-1,0,0) shows "00:00" in grey: the negative hour is left
        ' out, and the red case needs an hour of exactly 0.
        setlblNbLettres(0)
        setlblEcart(0, 1, 1)
        setlblGlobalTime(-1, 0, 0)

        ' The global clock stays hidden until Game_new finds a game time limit.
        lblGlobalTime.Visible = False
        imgGlobalTime.Visible = False

        MDIParent1.update_windowCaption()


        frmChat1.TabChat.Focus()
        frmChat1.TabChat.Controls.Clear()
        frmChat1.cmbDestinataire.Text = ""
        frmChat1.cmbDestinataire.Items.Clear()

        GameHistory_clear()

    End Sub


    ''' <summary>
    ''' Leaves the client logged out. The user-count label and status strip are switched off, the
    ''' login controls are unlocked, and the connection menu item goes back to its CONNEXION role.
    ''' </summary>
    Sub WorkSpace_close()

        current_user.name = ""

        MDIParent1.TSSlblNbusers.Visible = False
        MDIParent1.set_lstatus(False)

        frmLogin1.controlsLock(False)
        frmLogin1.setlblConnexionStatut("Veuillez vous identifier")
        MDIParent1.TSMConnexion.Text = "Connexion"
        MDIParent1.TSMConnexion.Tag = "CONNEXION"

    End Sub

    ''' <summary>
    ''' Rebuilds the chat tabs from scratch. The six channel slots are reset, their tab pages
    ''' deleted and the slots emptied. Then slot 0 becomes the private-message channel, slot 1 the
    ''' default room #Salon1 and slot 2 the help channel, each on a new tab page. Slots 3 to 5 stay
    ''' Nothing.
    ''' </summary>
    Sub panelChat_reset()

        'Réinitialisation de la console de ve
        Dim i As Integer

        ' A slot that is already Nothing is only skipped; either way it ends as Nothing.
        For i = 0 To 5
            If myChannels(i) IsNot Nothing Then
                myChannels(i).reset()
                myChannels(i).deleteTabPage()
            End If

            myChannels(i) = Nothing
        Next

        frmChat1.TabChat.TabPages.Clear()

        Dim ptabpage As ChannelTabPage = frmChat1.createTabPage()
        ptabpage.wbMessageClear()
        ' The private tab is created with hideChanControl(True), unlike the two room tabs below.
        ptabpage.hideChanControl(True)

        Dim newChannel As New Channel("Privés", ptabpage)
        newChannel.reset()
        newChannel.topic = "Messages privés"
        newChannel.active = True
        newChannel.allow_blink = True
        newChannel.addMessage(MessageType.MSG_USER, "Lorriren", "Bienvenue au club" & vbNewLine)
        newChannel.stop_blink()
        newChannel.chanImageIndex = predefiniteChanImageIndex("private")
        myChannels(0) = newChannel

        'Ajout du channel par defautt
        ptabpage = frmChat1.createTabPage()
        ptabpage.wbMessageClear()

        newChannel = New Channel("#Salon1", ptabpage)
        newChannel.reset()
        newChannel.topic = "Rejoindre un salon de chat..."
        ' Instead of a conversation, each room placeholder carries a link with an ?action= query:
        ' select_room for the default room, join_help for the help room.
        newChannel.addLink("Rejoindre un salon de chat...", "?action=select_room")
        newChannel.active = True
        newChannel.chanImageIndex = predefiniteChanImageIndex("default_first_chan")
        myChannels(1) = newChannel


        'Ajout du channel d'aide'
        ptabpage = frmChat1.createTabPage()
        ptabpage.wbMessageClear()

        newChannel = New Channel(protoclConf.helpChannel, ptabpage)
        newChannel.reset()
        newChannel.topic = "Rejoindre le salon aide..."
        newChannel.addLink("Rejoindre le salon aide...", "?action=join_help")
        newChannel.active = True
        newChannel.chanImageIndex = predefiniteChanImageIndex(protoclConf.helpChannel)
        myChannels(2) = newChannel

        ' Reinitlisation des informations du chat
        frmChat1.cmbDestinataire.Items.Clear()
        frmChat1.TxtMessage.Text = ""

        ' Both room channels are built active and then marked inactive here, so only the private
        ' channel stays active.
        myChannels(1).active = False
        myChannels(2).active = False

        ' Tab index 1 and channel slot 1 are marked selected together, so the chat window opens on
        ' the default room.
        frmChat1.TabChat.SelectedIndex = 1
        myChannels(1).is_tabPage_selected = True


    End Sub

    ''' <summary>
    ''' Every completed navigation sets the flag, not only the first.
    ''' </summary>
    Private Sub wbBoard_DocumentCompleted(ByVal sender As Object, ByVal e As WebBrowserDocumentCompletedEventArgs)
        board_loaded = True
    End Sub

    '-----------------------------------------------------------
    ' Initialisation de la mise en page
    '-----------------------------------------------------------
    Sub init()

        Dim devwidth As Integer = Screen.PrimaryScreen.Bounds.Width '  1366 px
        Dim devheight As Integer = Screen.PrimaryScreen.Bounds.Height ' 768 px
        Dim screenfactor As Double

        ' screenfactor is the screen height over 600, never below 1: 768 px gives 1.28 and 1080 px
        ' gives 1.8. Screens 600 px high or smaller all use 1. The 45 px cap on the top bar takes
        ' over from about 730 px up.
        screenfactor = Math.Max(devheight / 600, 1)
        tlpTOP.Height = Math.Min(CInt(TLPTOP_HEIGHT * screenfactor), 45)


        ' A new Tboard is built each time init runs. Its Height and Width set the size of the
        ' board browser.
        board = New Tboard


        'Positionnement du tableau
        wbBoard.Left = 0
        wbBoard.Top = tlpTOP.Top + tlpTOP.Height
        wbBoard.Padding = New Padding(0)
        wbBoard.Height = board.Height
        wbBoard.Width = board.Width
        ' The board draws into the browser's document, which is ready because FrmMain_Load waited
        ' for board_loaded.
        board.document = wbBoard.Document
        board.documentStyle.padding = 0
        board.documentStyle.margin = 0
        board.documentStyle_update()

        board.Draw()


        ' A screenfactor below 1.2 means a screen under 720 px high. Labels and buttons throughout
        ' the form then drop to 8 pt.
        If screenfactor < 1.2 Then
            controls_textResize(Me, 8)
        End If


        'TLPTopLeft
        Dim tlpTop_barwidth As Integer

        ' Share of the top bar, in percent, that sits above the board. With the board 600 px wide
        ' and the form 1010 px, 100 × 600 / 1000 = 60, so the columns become 60 % and 40 %. The
        ' quotient is rounded when assigned to the Integer.
        tlpTop_barwidth = (100 * wbBoard.Width) / (Me.Width - 10)

        tlpTOP.ColumnStyles(0) = New ColumnStyle(SizeType.Percent, tlpTop_barwidth)
        tlpTOP.ColumnStyles(1) = New ColumnStyle(SizeType.Percent, 100 - tlpTop_barwidth)


        ' Pending layout messages are handled before controls_resize reads control positions and
        ' sizes.
        Application.DoEvents()

        controls_resize()

        ' Mouse, menu and click events come from board.document, and key, double-click and focus
        ' events from its Body. The board_* handlers below receive them.
        AddHandler board.document.MouseDown, AddressOf board_mouseDown
        AddHandler board.document.MouseUp, AddressOf board_mouseUp
        AddHandler board.document.MouseMove, AddressOf board_mouseMove
        AddHandler board.document.ContextMenuShowing, AddressOf board_contextMenuShowing
        AddHandler board.document.Click, AddressOf board_mouseClick
        AddHandler board.document.Body.DoubleClick, AddressOf board_mouseDoubleClick
        AddHandler board.document.Body.KeyDown, AddressOf board_KeyDown
        AddHandler board.document.Body.KeyUp, AddressOf board_KeyUp
        AddHandler board.document.Body.KeyPress, AddressOf board_KeyPress
        AddHandler board.document.Body.GotFocus, AddressOf board_GotFocus

        board.document.Body.SetAttribute("background", Application.StartupPath & "\images\wood_1.jpg")

    End Sub


    '-----------------------------------------------------------
    ' Mise en page des controles
    '-----------------------------------------------------------
    Sub controls_resize()

        Dim btn_size As Double

        ' The four main buttons form one row starting a seventh of the way across the board. A 700
        ' px board puts btnNewGame at 100, and each next button starts at the previous one's Left
        ' plus Width.
        btnNewGame.Left = (wbBoard.Width - 0) / 7
        btnConnectes.Left = btnNewGame.Left + btnNewGame.Width
        btnChat.Left = btnConnectes.Left + btnConnectes.Width
        btnGSList.Left = btnChat.Left + btnChat.Width

        ' buff is the width left to the right of the board, less 6 px. free_height is the height
        ' left under the top bar once the board browser's current height is taken out.
        Dim buff As Integer = Me.Width - wbBoard.Left - wbBoard.Width - 6
        Dim free_height As Integer = Me.Height - (wbBoard.Height + tlpTOP.Height)


        ' Spare height is shared out. Above 30 px, one third pushes the board down and two thirds,
        ' less BOARD_MARGIN_BOTTOM, are added to its height: 90 spare px gives 30 down and 60
        ' taller, less the margin. From 1 to 30 px the board only grows, by the spare less the
        ' margin and 5 px. With no spare height the board is left as it is. Both heights start
        ' from board.Height, so repeated calls do not pile up.
        If free_height > 30 Then
            wbBoard.Top = tlpTOP.Top + tlpTOP.Height + CInt(free_height * 1 / 3)
            wbBoard.Height = board.Height + CInt(free_height * 2 / 3) - board.BOARD_MARGIN_BOTTOM
        ElseIf free_height > 0 Then
            wbBoard.Height = board.Height + free_height - board.BOARD_MARGIN_BOTTOM - 5
        End If

        ' The side panel takes 97 % of the free width, so 400 px free gives 388. When no width is
        ' free, the panel keeps its previous width.
        btn_size = 0.97
        If buff > 0 Then PanelGameInfo.Width = Convert.ToInt32(buff * btn_size)
        PanelGameInfo.Left = wbBoard.Left + wbBoard.Width + 2

        ' The side panel lines up with the board's top and height.
        PanelGameInfo.Top = wbBoard.Top
        PanelGameInfo.Height = wbBoard.Height

        PanelGameInfo.Refresh()


        TLPanelGameCMD.Width = PanelGameInfo.Width

        WbGameHistory.Width = PanelGameInfo.Width - 2
        WbGameHistory.Top = TLPContest.Top + 10
        ' The history browser fills the panel from just below the contest bar down to the
        ' games-count label, and is never less than 10 px high.
        WbGameHistory.Height = Math.Max(10, PanelGameInfo.Height - WbGameHistory.Top - lblGSCount.Height - 10)
        WbGameHistory.Left = 2

        PanelGameInfo.Refresh()


        TLPTurnContentBar.Top = 0
        TLPTurnContentBar.Left = 0
        ' The filled part of the turn bar matches the bar's height. Its width is set by
        ' GameCommand_enable and by the turn timer.
        TLPTurnContentBar.Height = TLPTurnProgBar.Height + 1

    End Sub


    ''' <summary>
    ''' Walks the control tree depth first. Containers are recursed into, and every Label and
    ''' Button, nested or not, gets a new font of the same family at newSize. The three move buttons
    ''' also lose their left margin and keep 1 px on the right.
    ''' </summary>
    Sub controls_textResize(ctl As Control, newSize As Integer)

        For Each obj As Control In ctl.Controls
            If obj.Controls.Count > 0 Then
                controls_textResize(obj, newSize)
            End If
            If TypeOf obj Is Label Or TypeOf obj Is Button Then
                obj.Font = New Font(obj.Font.FontFamily, newSize) 'Ces 2 instructions sont obligatoires car le relache de frmmain change la taille des Objets. L'attribut Me.ScaleMode semble y changer quelque chose
                If obj Is btnValider Or obj Is btnPasser Or obj Is BtnEchanger Then
                    obj.Margin = New Padding(0, obj.Margin.Top, 1, obj.Margin.Bottom)
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Resize handler, attached only through Handle_createFormResize. The board recomputes its
    ''' scale first, and the board browser takes the board's new size. Grid, rack and tiles are then
    ''' resized, and controls_resize lays everything else out around the board.
    ''' </summary>
    Sub frmMain1_resize(ByVal sender As Object, ByVal e As System.EventArgs)
        board.detect_screen_scale()

        wbBoard.Height = board.Height
        wbBoard.Width = board.Width
        board.grid_resize()
        board.rack_resize()
        board.tiles_resize()

        controls_resize()

    End Sub


    '-----------------------------------------------------------
    ' Console du jeu
    '-----------------------------------------------------------
    Sub Invoked_GameHistory_addMessage(Msg As String, MsgColor As System.Drawing.Color, format As String)

        ' Line breaks become HTML breaks. "a" CR LF "b" turns into a<BR>b: the LF gives the tag
        ' and the CR is dropped.
        Msg = Msg.Replace(vbLf, "<BR>")
        Msg = Msg.Replace(vbCr, "")


        Dim buff As String = ""
        Dim i As Integer
        ' A MsgColor equal to the default Color value gets no color attribute, so the page's
        ' default text color applies.
        If MsgColor = Nothing Then
            buff = buff & "<font style=""font-size:10pt"" >" & Msg.ToString & "</font>"
        Else
            buff = buff & "<font color=""" & Drawing.ColorTranslator.ToHtml(MsgColor) & """ style=""font-size:10pt"" >" & Msg.ToString & "</font>"
        End If

        Dim lenght As Integer
        Dim max_scroll As Integer

        For i = 0 To format.Length - 1

            If format(i) = "b" Then buff = "<b>" & buff & "</b>"
            If format(i) = "i" Then buff = "<i>" & buff & "</i>"
            If format(i) = "u" Then buff = "<u>" & buff & "</u>"
        Next

        ' Auto-scroll. The content height is read before the new text is added. If the bottom of
        ' the visible part was within 75 px of that old height, the view jumps to the new end;
        ' otherwise the reader's position is kept. With content 1000 high, ScrollTop 700 and a
        ' view 250 high, 950 + 75 > 1000 and it scrolls. With ScrollTop 500, 825 is not above 1000
        ' and the view stays.
        max_scroll = WbGameHistory.Document.Body.ScrollRectangle.Height
        WbGameHistory.Document.Body.InnerHtml = WbGameHistory.Document.Body.InnerHtml & buff

        lenght = WbGameHistory.Document.Body.ScrollTop + WbGameHistory.Document.Body.OffsetRectangle.Height
        If lenght + 75 > max_scroll Then
            WbGameHistory.Document.Body.ScrollTop = WbGameHistory.Document.Body.ScrollRectangle.Height
        End If

    End Sub

    Sub Invoked_GameHistory_clear()

        ' Any failure, for example before the history page has a body, is ignored and leaves the
        ' history as it was.
        Try
            WbGameHistory.Document.Body.InnerHtml = ""
        Catch ex As Exception

        End Try

    End Sub
    '-----------------------------------------------------------
    ' Evennement collés au tableau
    '-----------------------------------------------------------


    Sub board_mouseDown(ByVal sender As Object, ByVal e As HtmlElementEventArgs)

        ' The floating drag image is hidden on every button press.
        board.tempTile_Hide()

        ' Only the left button picks up a tile; other buttons leave selectedTile as it was. If a
        ' tile is under the pointer it becomes the selection; a grid cell, a rack cell or nothing
        ' clears it.
        If e.MouseButtonsPressed = MouseButtons.Left Then

            Dim boardElement As Object
            boardElement = board.getBoardElementFromPoint(e.MousePosition)

            If boardElement Is Nothing Then
                'Aucune lettre trouvée'
                selectedTile = Nothing

            ElseIf TypeOf boardElement Is Ttile Then
                selectedTile = CType(boardElement, Ttile)

            Else
                selectedTile = Nothing

            End If

        End If

    End Sub

    ''' <summary>
    ''' Drops selectedTile where the button is released. On a free grid cell the tile is placed, but
    ''' only in an active game, and outside duplicate games not while the turn timer runs for
    ''' another player. On an empty rack cell it goes back to the rack, and on another tile the two
    ''' are swapped. Unless it returns early, the handler ends by recalculating the move preview in
    ''' lblMoveInfo.
    ''' </summary>
    Sub board_mouseUp(ByVal sender As Object, ByVal e As HtmlElementEventArgs)

        Dim boardElement As Object
        Dim move As Tmove
        Dim focusedCell As TGridCell
        Dim rackcell As TRackCell

        board.tempTile_Hide()

        If selectedTile Is Nothing Then Exit Sub

        ' A rack slot whose letter is a space or '*' holds no real tile, so there is nothing to
        ' drag.
        If selectedTile.letter = " "c Or selectedTile.letter = "*"c Then 'Le joueur clic sur cellule du porte lettre sans lettre
            selectedTile = Nothing
            Exit Sub
        End If

        boardElement = board.getBoardElementFromPoint(e.MousePosition)
        'Le joeuur deplace une tuile de RAck est la place sur une cellule libre'
        If TypeOf boardElement Is TGridCell Then
            ' Touching the grid while the contest countdown runs counts as declining the contest:
            ' GNOTCONTEST is sent and the contest buttons are hidden.
            If TimerContest.Enabled Then NotContest()
            If Not board.GridFixed Then board.grid_FixAllLetter()

            If currentGame.gameStatus <> GameStatusEnum.G_ACTIVE Then
                GameHistory_addMessage("Veuillez commencer une partie" & vbNewLine, Color.Red, "")
                Exit Sub
            End If
            ' Turn check. The drop is refused only when the game is not duplicate, the current
            ' player's name differs from the user's (case ignored) and the turn timer is running.
            If currentGame.gameType <> GameTypeEnum.G_DUPLIC And currentGame.playerList.Item(currentGame.currentPlayerNum).name.ToLower <> current_user.name.ToLower AndAlso TimerGameTurn.Enabled Then
                GameHistory_addMessage("Ce n'est pas votre tour" & vbNewLine, Color.Red, "")
                Exit Sub
            End If
            board.grid_deselectAll()

            focusedCell = CType(boardElement, TGridCell)
            'Le case est vide
            If focusedCell.letter = " "c Then


                If focusedCell.containedTile Is Nothing Then
                    board.gridCell_TileDragDrop(focusedCell, selectedTile)
                Else
                    boardElement = focusedCell.containedTile
                    'Placement de la tuile ne fonctionne pas'
                End If

            Else
                'La case est pleine
                Exit Sub
            End If

        ElseIf TypeOf boardElement Is TRackCell Then
            rackcell = CType(boardElement, TRackCell)

            If rackcell.containedTile Is Nothing Then
                board.rackCell_TileDragDrop(rackcell, selectedTile)
            Else
                boardElement = rackcell.containedTile
            End If

        ElseIf TypeOf boardElement Is Ttile Then

            ' Releasing on a different tile swaps the two. Releasing on the dragged tile itself,
            ' compared by element Id, does nothing.
            If CType(boardElement, Ttile).element.Id <> selectedTile.element.Id Then
                board.Tiles_exchange(CType(boardElement, Ttile), selectedTile)
            End If

        End If

        selectedTile = Nothing

        ' The preview shows points and word, for example "12 (CHAT)", or "X" when grid_getUserMove
        ' reports an error.
        move = board.grid_getUserMove()
        If move.err = 0 Then
            lblMoveInfo.Text = move.point & " (" & move.word & ")"
        Else
            lblMoveInfo.Text = "X"
        End If

    End Sub

    ''' <summary>
    ''' A move event with no button down means the drag ended outside these handlers, so the
    ''' selection and the drag image are dropped.
    ''' </summary>
    Sub board_mouseMove(ByVal sender As Object, ByVal e As HtmlElementEventArgs)

        'Déselectionne les tuiles si personne n'est pressé'
        If e.MouseButtonsPressed = MouseButtons.None Then
            selectedTile = Nothing
            board.tempTile_Hide()
        End If

        ' Returning False cancels the browser's default handling of the move event.
        e.ReturnValue = False
        If selectedTile Is Nothing Then Exit Sub

        board.tempTile_move(selectedTile, e.MousePosition.X, e.MousePosition.Y)

    End Sub

    Sub board_mouseClick(ByVal sender As Object, ByVal e As HtmlElementEventArgs)

        ' The click target's Id is matched case-insensitively. TDBTNRAPPEL recalls every tile to
        ' the rack and resets the preview to "X". A click on no element, or on one whose Id cannot
        ' be read, is caught and ignored.
        Dim i As HtmlElement = board.document.GetElementFromPoint(e.MousePosition)
        Try
            Select Case i.Id.ToUpper
                Case "TDBTNRAPPEL"
                    board.grid_deselectAll()
                    board.Tiles_backInRack(False)
                    lblMoveInfo.Text = "X"
            End Select

        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Double-clicking a grid cell first recalls all placed tiles, then selects a run of cells from
    ''' that cell to the board edge for keyboard entry. The direction alternates. A cell last set to
    ''' V switches to H and marks grid(x, y..14); any other cell switches to V and marks grid(x..14,
    ''' y). Cells already used are skipped, but the sweep continues past them.
    ''' </summary>
    Sub board_mouseDoubleClick(ByVal sender As Object, ByVal e As HtmlElementEventArgs)

        Dim boardElement As Object
        Dim focusedCell As TGridCell
        Dim i As Integer
        Dim j As Integer

        Try
            SyncLock (lock_useKeyBoard)
                lock_useKeyBoard = Nothing

                boardElement = board.getBoardElementFromPoint(e.MousePosition)
                'Le joeuur deplace une tuile de RAck est la place sur une cellule libre'
                If TypeOf boardElement Is TGridCell Then
                    board.Tiles_backInRack(False)
                    lblMoveInfo.Text = "X"


                    focusedCell = CType(boardElement, TGridCell)

                    Select Case focusedCell.selected_orientation
                        Case "V"c 'on sélectionne vers la droite
                            board.grid_deselectAll()

                            focusedCell.selected_orientation = "H"c
                            For j = focusedCell.y To 14
                                If board.grid(focusedCell.x, j).isused = False Then
                                    board.grid(focusedCell.x, j).global_orientation = "H"c
                                    board.grid(focusedCell.x, j).selected = True
                                    ' Each marked cell is painted and followed by a 10 ms pause,
                                    ' so the run appears cell by cell. From index 10, the five
                                    ' cells take about 50 ms.
                                    Application.DoEvents()
                                    Threading.Thread.Sleep(10)
                                End If
                            Next
                        Case Else

                            board.grid_deselectAll()

                            ' on  selectionne versl le bas
                            focusedCell.selected_orientation = "V"c
                            For i = focusedCell.x To 14
                                If board.grid(i, focusedCell.y).isused = False Then
                                    board.grid(i, focusedCell.y).global_orientation = "V"c
                                    board.grid(i, focusedCell.y).selected = True
                                    Application.DoEvents()
                                    Threading.Thread.Sleep(10)
                                End If
                            Next


                    End Select


                End If

                lock_useKeyBoard = New Object
            End SyncLock

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Returning False stops the browser's context menu over the board.
    ''' </summary>
    Sub board_contextMenuShowing(ByVal sender As Object, ByVal e As HtmlElementEventArgs)

        e.ReturnValue = False

    End Sub

    Sub board_KeyPress(ByVal sender As Object, ByVal e As HtmlElementEventArgs)

    End Sub

    Sub board_KeyDown(ByVal sender As Object, ByVal e As HtmlElementEventArgs)

    End Sub

    ''' <summary>
    ''' Typing a letter places a rack tile on the next free selected cell. The key code is turned
    ''' into a character; anything that is not a letter is ignored, and letters are upper-cased. The
    ''' same game and turn checks as a mouse drop apply.
    ''' </summary>
    Sub board_KeyUp(ByVal sender As Object, ByVal e As HtmlElementEventArgs)

        'Les lettre s'ajoutent au prochaine lettre sur la cellule sélectionnée
        Dim focusedCell As TGridCell
        Dim tile As Ttile
        Dim char_input As Char
        Dim i As Integer
        Dim j As Integer


        char_input = Chr(e.KeyPressedCode)

        If (Char.IsLetter(char_input) = False) Then Exit Sub


        char_input = Char.ToUpper(char_input)

        If currentGame.gameStatus <> GameStatusEnum.G_ACTIVE Then
            GameHistory_addMessage("Veuillez commencer une partie" & vbNewLine, Color.Red, "")
            Exit Sub
        End If
        If currentGame.gameType <> GameTypeEnum.G_DUPLIC And currentGame.playerList.Item(currentGame.currentPlayerNum).name.ToLower <> current_user.name.ToLower AndAlso TimerGameTurn.Enabled Then
            GameHistory_addMessage("Ce n'est pas votre tour" & vbNewLine, Color.Red, "")
            Exit Sub
        End If

        ' The grid is scanned with i outer and j inner, and the first selected cell that is not
        ' used and holds no tile wins. board_mouseDoubleClick selects along one line from low to
        ' high index, so this is the next empty cell of the selection.
        focusedCell = Nothing
        For i = 0 To 14
            For j = 0 To 14
                If board.grid(i, j).selected And board.grid(i, j).isused = False And board.grid(i, j).containedTile Is Nothing Then
                    focusedCell = board.grid(i, j)
                End If
                If focusedCell IsNot Nothing Then Exit For
            Next
            If focusedCell IsNot Nothing Then Exit For
        Next

        ' With no such cell, the key does nothing.
        If focusedCell IsNot Nothing Then
            tile = Nothing
            ' The rack is searched for the exact letter first; a '?' joker is used only if none is
            ' found. Typing E with A, ?, B in the rack places the joker.
            For i = 0 To 6
                If board.rack(i).containedTile IsNot Nothing Then
                    If board.rack(i).containedTile.letter = char_input Then
                        tile = board.rack(i).containedTile
                        Exit For
                    End If
                End If
            Next
            If tile Is Nothing Then
                For i = 0 To 6
                    If board.rack(i).containedTile IsNot Nothing Then
                        If board.rack(i).containedTile.letter = "?"c Then
                            tile = board.rack(i).containedTile
                            Exit For
                        End If
                    End If
                Next
            End If

            If tile IsNot Nothing Then
                board.gridCell_TileDragDrop(focusedCell, tile)
                ' Deselecting the filled cell sends the next keystroke to the following cell of
                ' the run.
                focusedCell.selected = False

                Dim move As Tmove
                move = board.grid_getUserMove()
                If move.err = 0 Then
                    lblMoveInfo.Text = move.point & " (" & move.word & ")"
                Else
                    lblMoveInfo.Text = "X"
                End If

            Else
                ' No matching tile and no joker: the user hears a beep and a red message goes to
                ' the history.
                Beep()
                GameHistory_addMessage("Impossible de placer la lettre: " & char_input & vbNewLine, Color.Red, "")
            End If
        End If

    End Sub


    ''' <summary>
    ''' Whenever the board body gets focus, focus is moved to btnNewGame and the focus event is
    ''' cancelled.
    ''' </summary>
    Sub board_GotFocus(ByVal sender As Object, ByVal e As HtmlElementEventArgs)

        btnNewGame.Focus()
        e.ReturnValue = False

    End Sub

    Sub board_selectionStart(ByVal sender As Object, ByVal e As HtmlElementEventArgs)

    End Sub

    ''' <summary>
    ''' Brings the rack in line with the letters in newTiles, in three passes. First, each tile
    ''' holding a letter keeps it if newTiles still has that letter unconsumed; tiles with no match
    ''' are reset. Second, each unconsumed letter goes into the first tile whose letter is a space,
    ''' with its letterValue. Third, tiles still holding a space are removed from their container
    ''' and marked '*'.
    ''' </summary>
    Sub board_addLettersToRack(ByVal newTiles As String)

        Dim tileChar() As Char
        Dim already_Exist As Boolean
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer

        tileChar = newTiles.ToCharArray
        For i = 0 To 6
            ' Tiles marked ' ' or '*' are empty and take no part in matching.
            If board.tiles(i).letter <> " "c And board.tiles(i).letter <> "*"c Then
                already_Exist = False
                For k = 0 To tileChar.Length - 1
                    If board.tiles(i).letter = tileChar(k) Then
                        already_Exist = True
                        ' A matched letter is overwritten with '*', so each copy of a letter in
                        ' newTiles serves only one tile. A '*' in newTiles is never placed. With a
                        ' rack of A, B, C and "ACE", A and C are kept, B is reset and E goes to
                        ' the second pass.
                        tileChar(k) = "*"c
                        Exit For
                    End If
                Next
                If already_Exist = False Then
                    board.tiles(i).reset()
                End If
            End If
        Next


        ' Only tiles whose letter is a space receive new letters; tiles marked '*' are not
        ' refilled here. Letters left over when no such tile remains are dropped.
        For k = 0 To tileChar.Length - 1
            If tileChar(k) <> "*" Then
                For j = 0 To 6
                    If board.tiles(j).letter = " "c Then
                        board.tiles(j).setLetter(tileChar(k), letterValue(tileChar(k)))
                        tileChar(k) = "*"c
                        Exit For
                    End If
                Next
            End If
        Next

        ' Tiles still blank after filling are taken off the board and marked '*', the same marker
        ' the earlier passes skip.
        For j = 0 To 6
            If board.tiles(j).letter <> "*"c Then
                If board.tiles(j).letter = " "c Then
                    board.tiles(j).removeFromContainer()
                    board.tiles(j).letter = "*"c
                End If
            End If
        Next

    End Sub


    ''' <summary>
    ''' Runs its setup once. The first completion sets gameHistory_loaded, adds a border to the body
    ''' style and sets a light grey background; later completions change nothing.
    ''' </summary>
    Private Sub WbGameHistory_DocumentCompleted(ByVal sender As Object, ByVal e As WebBrowserDocumentCompletedEventArgs)

        If gameHistory_loaded = False Then
            gameHistory_loaded = True
            WbGameHistory.Document.Body.Style = WbGameHistory.Document.Body.Style & ";border:'#aebfe2 1px solid';"
            WbGameHistory.Document.BackColor = ColorTranslator.FromHtml("#f7f7f7")
        End If

    End Sub

    ''' <summary>
    ''' Shows and raises the user list window, then asks for a fresh list.
    ''' </summary>
    Private Sub btnConnectes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConnectes.Click
        frmUserList.Show()
        frmUserList.Activate()
        frmUserList.UserList_get()
    End Sub


    Private Sub btnGSList_Click(sender As Object, e As EventArgs) Handles btnGSList.Click


        ' Opening the list ends any blink and restores the games-count text.
        lblGScount_stop_blink()

        ' When not connected, an information box is shown and no request is sent, but the list
        ' window still opens with what it already holds.
        If current_user.state < UserStatusEnum.CONNECTED Then
            MsgBox("Impossible de récuperer la liste des parties." & vbNewLine & "Vous n'êtes pas connecté au serveur.", MsgBoxStyle.Information, Nothing)
        Else
            ' The list of proposed games is requested only while none has been received and no
            ' game is active or away. The GD list is requested every time.
            If Not GSList_received And currentGame.gameStatus <> GameStatusEnum.G_AWAY And currentGame.gameStatus <> GameStatusEnum.G_ACTIVE Then frmGSList.GSList_get()

            frmGSList.GDList_get()
        End If

        frmGSList.Show()
        frmGSList.Activate()

    End Sub


    Private Sub btnChat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChat.Click

        frmChannelList1.channelList_get()
        frmChannelList1.Show()
        frmChannelList1.Activate()

    End Sub

    ''' <summary>
    ''' The button has three roles, chosen by its Tag and compared case-insensitively under Option
    ''' Compare Text. NEW_GAME opens game creation. ABANDON_GAME beeps and asks to leave a game in
    ''' play. Any other tag sends GJOIN for currentGame.gameID.
    ''' </summary>
    Private Sub btnNewGame_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewGame.Click

        If btnNewGame.Tag.ToString = "NEW_GAME" Then

            Me.GameCreate_showDialog()

        ElseIf btnNewGame.Tag.ToString = "ABANDON_GAME" Then

            If is_playing() Then
                Beep()
                confirm_part(0)
            End If

        Else

            Gsend("GJOIN " & currentGame.gameID & vbNewLine)

        End If

    End Sub


    ''' <summary>
    ''' The game-creation and bot-creation dialogs hand control back and forth. "GameCreateBot" from
    ''' this dialog opens the bot dialog; "Cancel" from the bot dialog, when it was opened from
    ''' here, reopens this one. Each round is a nested call. Clearing dialogReturnedValue first
    ''' keeps an earlier answer from triggering the next dialog.
    ''' </summary>
    Private Sub GameCreate_showDialog()

        dialogReturnedValue = ""

        frmGameCreate.TopMost = True
        frmGameCreate.ShowDialog(Me)

        If dialogReturnedValue = "GameCreateBot" Then GameCreateBot_showDialog("GameCreate")

    End Sub

    Sub GameCreateBot_showDialog(frmSenderName As String)

        dialogReturnedValue = ""

        frmGameCreateBot.TopMost = True
        frmGameCreateBot.ShowDialog(Me)

        ' A bot dialog opened with any other frmSenderName does not return to game creation on
        ' cancel.
        If dialogReturnedValue = "Cancel" And frmSenderName = "GameCreate" Then GameCreate_showDialog()

    End Sub


    ''' <summary>
    ''' Validates the move on the board and sends it. Each '?' in the word is a joker, and the user
    ''' picks a letter for each one in frmJoker1. The first '?' left in the word becomes that letter
    ''' in lower case, and the first '?' tile on the grid takes it. The move is then logged and sent
    ''' as GMOVE. When the move has an error code, only its message is written to the history.
    ''' </summary>
    Private Sub btnValider_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnValider.Click

        Dim userMove As Tmove
        userMove = board.grid_getUserMove()

        If userMove.err = 0 Then

            Dim jokerCounter As Integer = 0
            Dim i As Integer
            Dim j As Integer
            Dim k As Integer

            Dim title As String
            Dim joker_found As Boolean
            For i = 0 To userMove.word.Length - 1
                If userMove.word(i) = "?" Then
                    jokerCounter = jokerCounter + 1
                End If
            Next

            ' The title wording depends on the joker count: "le joker" for one, "premier" and
            ' "deuxieme" for the first two of several, and a number from the third on.
            For j = 0 To jokerCounter - 1

                If jokerCounter = 1 Then
                    title = "Selectionnez la lettre representant le joker"
                ElseIf j = 0 Then
                    title = "Selectionnez la lettre representant le premier joker"
                ElseIf j = 1 Then
                    title = "Selectionnez la lettre representant le deuxieme joker"
                Else
                    title = "Selectionnez la lettre representant le joker " & (j + 1)
                End If
                title = title & " dans le mot: " & userMove.word


                frmJoker1.lblDesc.Text = title
                frmJoker1.ShowInTaskbar = False
                frmJoker1.TopMost = True

                frmJoker1.ShowDialog(frmMain1)

                ' A returned '?' means no letter was chosen. Every grid tile with a lower-case
                ' letter is set back to '?', and the method ends without sending anything.
                If frmJoker1.selectedLetter = "?"c Then
                    For i = 0 To 14
                        For k = 0 To 14
                            If board.grid(i, k).containedTile IsNot Nothing Then
                                If Char.IsLower(board.grid(i, k).containedTile.letter) Then
                                    board.grid(i, k).containedTile.setLetter("?"c, letterValue("?"c))
                                End If
                            End If
                        Next
                        If joker_found Then Exit For
                    Next

                    Exit Sub
                Else

                    ' Mid is 1-based, hence IndexOf + 1. With the word CH?T and A chosen, position
                    ' 3 is replaced and the word sent becomes CHaT.
                    Mid(userMove.word, userMove.word.IndexOf("?") + 1, 1) = Char.ToLower(frmJoker1.selectedLetter)

                    ' The grid is scanned with i outer, and joker_found is reset for each i. The
                    ' first '?' tile met takes the chosen letter, and both loops stop.
                    For i = 0 To 14
                        joker_found = False
                        For k = 0 To 14
                            If board.grid(i, k).containedTile IsNot Nothing Then
                                If board.grid(i, k).containedTile.letter = "?"c Then
                                    board.grid(i, k).containedTile.setLetter(frmJoker1.selectedLetter, letterValue(frmJoker1.selectedLetter))
                                    joker_found = True
                                    Exit For
                                End If
                            End If
                        Next
                        If joker_found Then Exit For
                    Next

                End If
            Next

            ' The square is written as a letter from x and a number from y + 1: x = 7, y = 7 gives
            ' H8. A horizontal CHaT is then sent as "GMOVE H8 CHaT H".
            GameHistory_addMessage("Vous: " & userMove.point & " (" & userMove.word & " en " & Chr(userMove.x + 65) & (userMove.y + 1).ToString & ")" & vbNewLine, Color.Black, "b")
            Gsend("GMOVE " & Chr(userMove.x + 65) & (userMove.y + 1).ToString & " " & userMove.word & " " & userMove.orientation & vbNewLine)

            board.grid_deselectAll()

            ' Outside duplicate games the user's turn ends here, and the timer and buttons stop.
            ' The turn label reads "Validation en cours" in contest mode 'A'. Otherwise it says
            ' the decision lies with the opponent when nbUser is 2 or less, and with the opponents
            ' when it is higher.
            If currentGame.gameType <> GameTypeEnum.G_DUPLIC Then
                TimerGameTurn.Enabled = False
                GameCommand_enable(False)

                If currentGame.contestMode = "A"c Then
                    LblPlayerTurnInfo.Text = "Validation en cours"
                ElseIf currentGame.nbUser <= 2 Then
                    LblPlayerTurnInfo.Text = "Attente décision de l'adversaire"
                Else
                    LblPlayerTurnInfo.Text = "Attente décision des adversaires"
                End If
            End If

        Else
            GameHistory_addMessage(strMoveError(userMove.err) & vbNewLine, Color.Red, "")
        End If

    End Sub

    Private Sub btnPasser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPasser.Click


        ' Passing is only allowed with no tile on the board, that is when grid_getUserMove reports
        ' ERR_NO_TILES_FOUND. Any other result, including a valid move, gets the information box.
        If (board.grid_getUserMove.err <> TmoveErrorEnum.ERR_NO_TILES_FOUND) Then
            MessageBox.Show("Pour passer votre tour, vous ne devez pas placer de lettres sur le tableau.", "Lorriren", MessageBoxButtons.OK, MessageBoxIcon.Information)

            Exit Sub
        End If

        GameHistory_addMessage("Vous: passe" & vbNewLine, Color.Black, "b")
        Gsend("GPASS" & vbNewLine)

        TimerGameTurn.Enabled = False
        GameCommand_enable(False)

    End Sub


    Private Sub BtnEchanger_Click(sender As Object, e As EventArgs) Handles BtnEchanger.Click

        ' An exchange is refused when fewer than 7 letters are left in the sack.
        If currentGame.sack_count < 7 Then
            System.Windows.Forms.MessageBox.Show("Vous ne pouvez pas" & vbNewLine & "Le nombre de lettres restants est inferieur à 7", "Lorriren", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Dim i As Integer
        Dim Tiles As String
        ' Tiles on the grid are called back first, so the string covers the whole rack, read in
        ' rack order from slot 0 to 6.
        board.Tiles_backInRack(False)

        lblMoveInfo.Text = "X"

        Tiles = ""

        For i = 0 To 6
            If board.rack(i).containedTile IsNot Nothing Then
                Tiles = Tiles & board.rack(i).containedTile.letter
            End If
        Next

        ' The exchange window's own board is cleared and its buttons disabled. It then receives
        ' the rack letters and is shown modally.
        frmExchange1.board.Tiles_backInRack()
        frmExchange1.btnRappel.Enabled = False
        frmExchange1.btnChange.Enabled = False

        frmExchange1.board_addLettersToRack(Tiles)

        frmExchange1.ShowInTaskbar = False
        frmExchange1.TopMost = True
        frmExchange1.ShowDialog(Me)


    End Sub


    ''' <summary>
    ''' Test routine: places a random word of capital letters, H or V at random, at a random
    ''' position from 0 to 13 on each axis. When the centre cell (7,7) is still empty, the word is
    ''' anchored there.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs)
        'Boutton de test'

        Dim testMove As New Tmove
        Dim i As Integer
        Dim rnd As New Random
        Dim j As Integer


        testMove.x = rnd.Next(0, 14)
        testMove.y = rnd.Next(0, 14)
        testMove.word = ""
        ' rnd.Next(0, 8) returns 0 to 7 and the loop runs that value plus one times, so the word
        ' has 1 to 8 letters.
        For j = 0 To rnd.Next(0, 8)
            testMove.word = testMove.word & Chr(rnd.Next(0, 26) + 65)
        Next

        testMove.orientation = "H"c
        If rnd.Next(0, 2) = 1 Then testMove.orientation = "V"c

        If board.grid(7, 7).letter = " " Then
            testMove.y = 7
            testMove.x = 7
        End If

        board.grid_addMove(testMove)


    End Sub


    ''' <summary>
    ''' Sets up currentGame from a split server message. args(0) picks the layout. With G_GINFO,
    ''' args(2) gives the type (C, T or B; any other code keeps the previous type); nbUser through
    ''' gameTimeLimit come from args(5) to args(9); the contest mode is the first character of
    ''' args(10) and the options are args(13). Any other message describes a duplicate game: room
    ''' args(2), nbUser args(4), minUser args(5), turn limit args(6), contest args(7), options
    ''' args(10), turn args(11), sack args(12).
    ''' </summary>
    Sub Game_new(ByVal args() As String)


        'Instanciation de la nouvelle partie
        With currentGame

            .gameID = args(1)
            If args(0) = "G_GINFO" Then
                Select Case args(2)
                    Case "C" : .gameType = GameTypeEnum.G_CLASSIC
                    Case "T" : .gameType = GameTypeEnum.G_TOURNAMENT
                    Case "B" : .gameType = GameTypeEnum.G_BOT
                End Select
                .creatorName = args(3)
                .nbUser = CInt(args(5))
                .minUser = CInt(args(6))
                .turnTimeLimit = CInt(args(7))
                .playerTimeLimit = CInt(args(8))
                .gameTimeLimit = CInt(args(9))
                .contestMode = CChar(args(10))
                .Goptions = args(13)

            Else

                .gameType = GameTypeEnum.G_DUPLIC
                .gameRoom = args(2)
                .creatorName = args(3)
                .nbUser = CInt(args(4))
                .minUser = CInt(args(5))
                .turnTimeLimit = CInt(args(6))
                .contestMode = CChar(args(7))
                .Goptions = args(10)
                .turnNumber = CInt(args(11))
                .sack_count = CInt(args(12))
                ' Duplicate games have no per-player or global clock, so TimerGameTurn runs only
                ' the turn countdown for them.
                .playerTimeLimit = 0
                .gameTimeLimit = 0

            End If

        End With

        'Affichage du groupe d'éléments d parties
        GameInfo_show(True)

        'Affichage des commandes de la partie'
        GameCommand_show(True)


        'Réinitialisation du tableau
        board.grid_deselectAll()
        board.Grid_reset()
        board.Tiles_createHandleInRack()

        With currentGame

            .playerList.Clear()

            ' Duplicate score panel. Row 0 shows the room, with '#' turned into '*'. Row 1 shows
            ' the user with its PMD value. Row 2 is the "Tous les scores" entry in blue, and a
            ' click on it opens frmScoreduplic.
            If .gameType = GameTypeEnum.G_DUPLIC Then

                ScorePanel1.setNbPlayers(2)
                ScorePanel1.setPlayerName(0, .gameType, .gameRoom.Replace("#", "*"), -1)
                ScorePanel1.setPlayerName(1, .gameType, current_user.name, current_user.infos.PMD)
                ScorePanel1.setPlayerName(2, GameTypeEnum.G_DUPLIC, "Tous les scores", -1)
                ScorePanel1.tlpPlayersInfo(2).Visible = True
                ScorePanel1.lblPlayersName(2).lbl.ForeColor = Color.Blue
                ScorePanel1.lblPlayersName(2).lbl.TextAlign = ContentAlignment.MiddleLeft

                lblGlobalTime.Visible = False
                imgGlobalTime.Visible = False
                ' When the global clock is hidden, the letters label spans the three columns and
                ' takes the space the clock leaves. With a game time limit it shrinks back to one
                ' column.
                tlpGameInfo.SetColumnSpan(lblNbLettres, 3)

            Else

                ' Other games start with minUser rows. Row 2 loses the duplicate colour and
                ' alignment a previous game may have set.
                ScorePanel1.setNbPlayers(.minUser)
                ScorePanel1.lblPlayersName(2).lbl.ForeColor = Color.Black
                ScorePanel1.lblPlayersName(2).lbl.TextAlign = ContentAlignment.TopLeft

                If .gameTimeLimit = 0 Then
                    lblGlobalTime.Visible = False
                    imgGlobalTime.Visible = False
                    tlpGameInfo.SetColumnSpan(lblNbLettres, 3)
                Else
                    tlpGameInfo.SetColumnSpan(lblNbLettres, 1)
                    lblGlobalTime.Visible = True
                    imgGlobalTime.Visible = True
                End If
            End If

            lblNbLettres.Visible = True
            ' Below 60 px the letters label is too narrow, so the relay label is shown instead.
            ' setlblNbLettres fills it with the same text.
            If lblNbLettres.Width < 60 Then
                lblNbLettres.Visible = False
                lblNbLettresRelay.Visible = True
            Else
                lblNbLettres.Visible = True
                lblNbLettresRelay.Visible = False
            End If

            ' The game waits in G_NOT_STARTED. The counters and clock start from the same neutral
            ' values as in Workspace_reset, and btnNewGame turns into the quit button.
            .gameStatus = GameStatusEnum.G_NOT_STARTED
            current_user.event_detect_sent = False
            current_user.event_detect_warn = False
            frmMain1.setlblNbLettres(0)
            frmMain1.setlblEcart(0, 1, 1)
            frmMain1.setlblGlobalTime(-1, 0, 0)

            'Instanciation de la barre de boutons
            frmMain1.btnNewGame.Tag = "ABANDON_GAME"
            frmMain1.btnNewGame.Text = "Quitter la partie"
            frmMain1.btnNewGame.Image = My.Resources.abandon_20
            ToolTip1.SetToolTip(btnNewGame, "Abandonner la partie en cours")

        End With
    End Sub

    ''' <summary>
    ''' Puts the form back in its no-game state: commands off, turn timer stopped, status G_FINISHED
    ''' and btnNewGame back to NEW_GAME.
    ''' </summary>
    Sub Game_finish()

        frmMain1.GameCommand_enable(False)
        frmMain1.TimerGameTurn.Enabled = False
        currentGame.gameStatus = GameStatusEnum.G_FINISHED

        LblPlayerTurnInfo.Text = "Partie terminée"

        GameCommand_show(False)

        btnNewGame.Tag = "NEW_GAME"
        btnNewGame.Text = lang("Nouvelle partie")
        btnNewGame.Image = My.Resources.happy
        ToolTip1.SetToolTip(btnNewGame, "Commencer une nouvelle partie")

    End Sub


    'Interruption de la partie
    Sub Game_interrupt()

        ' Open exchange or joker dialogs are cancelled before the turn timer and the commands are
        ' stopped.
        If frmExchange1.Visible = True Then frmExchange1.Exchange_cancel()
        If frmJoker1.Visible = True Then frmJoker1.jokerSelect_cancel()

        frmMain1.TimerGameTurn.Enabled = False
        frmMain1.GameCommand_enable(False)
    End Sub


    ''' <summary>
    ''' Adds a player, unless one with the same name (case ignored) is already listed; in that case
    ''' nothing changes, nbUser included. A new player goes to the end of the list. Its position is
    ''' the score panel row it fills, except in duplicate games, where the panel rows are fixed.
    ''' nbUser grows by one for each player added.
    ''' </summary>
    Sub currentGame_addPlayer(ByVal newPlayer As Player)

        Dim score_index As Integer
        Dim index As Integer
        Dim i As Integer

        With currentGame

            'Vérification de la présence du joueur'
            For i = 0 To .playerList.Count - 1
                If .playerList.Item(i).name.ToLower = newPlayer.name.ToLower Then
                    Exit Sub
                End If
            Next

            'Ajout du neuvueau joueur dans la liste'
            .playerList.Add(newPlayer)
            index = .playerList.Count - 1

            If currentGame.gameType <> GameTypeEnum.G_DUPLIC Then

                ScorePanel1.setPlayerInfo(index, currentGame.gameType, newPlayer)

            End If

            .nbUser += 1

        End With
    End Sub


    ''' <summary>
    ''' Valider always follows state. In a duplicate game that is initialising or active, enabling
    ''' leaves Passer and Echanger off; in every other case they follow state too. The progress bar
    ''' shows with the commands, and its filled part starts empty until the timer redraws it.
    ''' </summary>
    Sub GameCommand_enable(ByVal state As Boolean)

        btnValider.Enabled = state
        If currentGame.gameType = GameTypeEnum.G_DUPLIC And state And (currentGame.gameStatus = GameStatusEnum.G_INITIALIZE Or currentGame.gameStatus = GameStatusEnum.G_ACTIVE) Then
            btnPasser.Enabled = False
            BtnEchanger.Enabled = False
        Else
            btnPasser.Enabled = state
            BtnEchanger.Enabled = state
        End If
        TLPTurnProgBar.Visible = state
        TLPTurnContentBar.Width = 0 'Mis à jour par le timer

    End Sub

    ''' <summary>
    ''' Menus follow the commands. While they are shown, abandon and invite-to-game are enabled,
    ''' status change and new game are disabled, and "busy" is ticked; hiding reverses each of
    ''' these. The invite captions are reworded to match.
    ''' </summary>
    Sub GameCommand_show(ByVal state As Boolean)

        tlpGameTurn.Visible = state '' ON masque ce PRogress Bar
        TLPanelGameCMD.Visible = state

        lblMoveInfo.Text = ""

        MDIParent1.TSMGameAbandon.Enabled = state
        MDIParent1.TSMChangeStatut.Enabled = Not state
        MDIParent1.TSMStatusBusy.Checked = state 'Suite au statut gerrer au niveau de parent.vb (Evennement)
        MDIParent1.TSMStatusAvailable.Checked = Not state
        MDIParent1.TSMStatusAvailable.Enabled = Not state

        MDIParent1.TSMNewGame.Enabled = Not state

        MDIParent1.TSMCurrentGameInvite.Enabled = state

        If state Then
            MDIParent1.TSMUserInvite.Text = "Inviter à rejoindre la partie"
            frmChat1.TSMPopInvite.Text = "Inviter à rejoindre la partie"
        Else
            MDIParent1.TSMUserInvite.Text = "Inviter un joueur"
            frmChat1.TSMPopInvite.Text = "Inviter"
        End If

    End Sub

    ''' <summary>
    ''' The contest buttons and the normal move buttons are never visible together. TimerContest
    ''' runs exactly while the contest buttons are shown, so hiding them also stops the countdown.
    ''' </summary>
    Sub GameContestCommand_show(ByVal state As Boolean)

        btnContest.Visible = state
        btnNotContest.Visible = state
        TimerContest.Enabled = state

        TLPContest.Visible = state

        TLPanelGameCMD.Visible = Not state
        btnValider.Visible = Not state
        btnPasser.Visible = Not state
        BtnEchanger.Visible = Not state

    End Sub

    Sub opersCommand_show(ByVal state As Boolean)
        ' Ban entries appear only when state is True and protoclConf.can_kban is set.
        MDIParent1.TSMBan.Visible = state And protoclConf.can_kban
        frmChat1.TSMPOPBan.Visible = state And protoclConf.can_kban
        frmUserList.btnBan.Visible = state And protoclConf.can_kban
    End Sub


    Sub GameInfo_show(ByVal state As Boolean)

        tlpGameInfo.Visible = state

    End Sub


    ''' <summary>
    ''' Counts the active clocks down by one per tick. In an active game three clocks run
    ''' independently, each only when its limit is not zero: the turn time, the current player's own
    ''' time and the global game time. In the away state only waiting_time runs. Each countdown
    ''' stops at 0, because a value that would go below it is not stored.
    ''' </summary>
    Private Sub TimerGameTurn_Tick(sender As System.Object, e As System.EventArgs) Handles TimerGameTurn.Tick

        Dim strID As String = ""
        Dim int_1 As Integer
        Dim sec As Integer
        Dim hour As Integer
        Dim min As Integer
        Dim prog As Double

        If currentGame.gameStatus = GameStatusEnum.G_ACTIVE Then

            'Gestion du  temps de jeu: "GameTurn.TimeLimit"
            If currentGame.turnTimeLimit <> 0 Then

                int_1 = currentGame.turnTimeLeft - 1
                If int_1 >= 0 Then
                    currentGame.turnTimeLeft = int_1
                    ScorePanel1.setPlayerTime(currentGame.currentPlayerNum, int_1)

                    ' The bar is redrawn on even seconds, or every second below 60, and only when
                    ' the user can act: in duplicate, or otherwise on the user's own turn. Its
                    ' width is the share of the limit left: 90 s of 120 gives 0.75 of the bar. It
                    ' is red below 16 s, salmon below 60 and blue otherwise.
                    If (int_1 Mod 2 = 0 Or int_1 < 60) AndAlso (currentGame.gameType = GameTypeEnum.G_DUPLIC Or currentGame.playerList.Item(currentGame.currentPlayerNum).name.ToLower = current_user.name.ToLower) Then
                        prog = int_1 / currentGame.turnTimeLimit
                        TLPTurnContentBar.Width = TLPTurnProgBar.Width * prog
                        If int_1 < 16 Then
                            If TLPTurnContentBar.BackColor <> Color.Red Then TLPTurnContentBar.BackColor = Color.Red
                        ElseIf int_1 < 60 Then
                            If TLPTurnContentBar.BackColor <> Color.Salmon Then TLPTurnContentBar.BackColor = Color.Salmon
                        Else
                            If TLPTurnContentBar.BackColor <> Color.CornflowerBlue Then TLPTurnContentBar.BackColor = Color.CornflowerBlue
                        End If
                    End If

                End If

                ' From 15 s down to 1 the turn label shows the count. Outside duplicate this
                ' happens on the user's own turn. In duplicate the wording depends on whether a
                ' word has already been retained.
                If int_1 > 0 And int_1 <= 15 Then
                    If currentGame.gameType <> GameTypeEnum.G_DUPLIC Then
                        If currentGame.playerList.Item(currentGame.currentPlayerNum).name.ToLower = current_user.name.ToLower Then
                            frmMain1.LblPlayerTurnInfo.Text = "A vous de jouer " & vbNewLine & int_1
                        End If
                    Else
                        If current_user.duplic_turn_validated Then
                            frmMain1.LblPlayerTurnInfo.Text = "Mot retenu" & vbNewLine & "Placer un autre mot ? " & int_1
                        Else
                            frmMain1.LblPlayerTurnInfo.Text = "Placer votre mot " & vbNewLine & int_1

                        End If
                    End If


                End If

            End If


            'Gestion du  temps de jeu par joueur: "GTURN_Player_x.TLIM"
            If currentGame.playerTimeLimit <> 0 Then

                ' Same countdown on the current player's own clock. The bar is redrawn every 5 s,
                ' or each second below 60, and turns red below 60.
                int_1 = currentGame.playerList.Item(currentGame.currentPlayerNum).timeLimitLeft - 1
                If int_1 >= 0 Then
                    ScorePanel1.setPlayerTime(currentGame.currentPlayerNum, int_1)
                    currentGame.playerList.Item(currentGame.currentPlayerNum).timeLimitLeft = int_1

                    If (int_1 Mod 5 = 0 Or int_1 < 60) AndAlso (currentGame.gameType = GameTypeEnum.G_DUPLIC Or currentGame.playerList.Item(currentGame.currentPlayerNum).name.ToLower = current_user.name.ToLower) Then

                        prog = int_1 / currentGame.playerTimeLimit
                        TLPTurnContentBar.Width = TLPTurnProgBar.Width * prog

                        If int_1 < 60 Then
                            If TLPTurnContentBar.BackColor <> Color.Red Then TLPTurnContentBar.BackColor = Color.Red
                        Else
                            If TLPTurnContentBar.BackColor <> Color.CornflowerBlue Then TLPTurnContentBar.BackColor = Color.CornflowerBlue
                        End If
                    End If

                End If

                ' In the last minute of their own clock, the user sees the count in the turn label
                ' during their turn.
                If int_1 > 0 And int_1 < 60 And currentGame.playerList.Item(currentGame.currentPlayerNum).name.ToLower = current_user.name.ToLower Then
                    frmMain1.LblPlayerTurnInfo.Text = "A vous de jouer " & vbNewLine & int_1
                End If

            End If


            'Gestion du  temps de jeu: "TurnGame.GameTimeLimit"
            If currentGame.gameTimeLimit <> 0 Then

                int_1 = currentGame.gameTimeLeft - 1
                If int_1 >= 0 Then
                    currentGame.gameTimeLeft = int_1
                    If int_1 < 60 Or int_1 Mod 5 = 0 Then

                        ' The seconds are split into h:m:s. 3725 gives 5 s and 62 min; 62 is above
                        ' 59, so it becomes 2 min and 1 h, shown as 01:02:05. Subtracting the
                        ' remainder first keeps each division exact. The display updates every 5
                        ' s, and every second in the last minute.
                        sec = int_1 Mod 60
                        min = (int_1 - sec) / 60

                        If min < 60 Then
                            hour = 0
                        Else
                            Dim buff As Integer = min
                            min = buff Mod 60
                            hour = (buff - min) / 60
                        End If

                        setlblGlobalTime(hour, min, sec)
                    End If

                End If

            End If

        ElseIf currentGame.gameStatus = GameStatusEnum.G_AWAY Then

            ' While waiting in the away state, a reminder goes to the history every 30 s left, but
            ' not at 0.
            int_1 = currentGame.waiting_time - 1
            If int_1 >= 0 Then
                If int_1 > 0 And int_1 Mod 30 = 0 Then
                    GameHistory_addMessage("Temps d'attente restant: " & int_1 & " secondes" & vbNewLine, Color.Red, "")
                End If
                currentGame.waiting_time = int_1

            End If

        End If

    End Sub


    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs)
        frmExchange1.Visible = True
    End Sub


    ''' <summary>
    ''' Logs the exchanged letters, sends GEXCHANGE, and stops the turn timer and commands as a pass
    ''' does.
    ''' </summary>
    Sub Exchange(ByVal s As String)

        GameHistory_addMessage("Vous: Changement de lettres (" & s & ")" & vbNewLine, Color.Black, "b")
        Gsend("GEXCHANGE " & s & vbNewLine)
        TimerGameTurn.Enabled = False
        GameCommand_enable(False)

    End Sub

    ''' <summary>
    ''' Counts the contest window down, showing the time left on the "Ne pas contester" button. With
    ''' 3 left it shows 2, then 1. The next tick reaches 0 and hides the contest buttons, which
    ''' stops the timer without sending any answer.
    ''' </summary>
    Private Sub TimerContest_Tick(sender As Object, e As System.EventArgs) Handles TimerContest.Tick

        Dim buff As Integer

        buff = currentGame.remaining_contestation_time - 1

        If buff > 0 Then
            currentGame.remaining_contestation_time = buff
            btnNotContest.Text = "Ne pas contester (" & buff & ")"
        Else
            GameContestCommand_show(False)
        End If

    End Sub

    Private Sub btnNotContest_Click(sender As Object, e As EventArgs) Handles btnNotContest.Click
        NotContest()

    End Sub

    Private Sub btnContest_Click(sender As Object, e As EventArgs) Handles btnContest.Click

        ' GCONTEST is sent, then the contest buttons close and their countdown stops.
        GameHistory_addMessage("Vous: Contestation" & vbNewLine, Color.Black, "b")
        Gsend("GCONTEST " & vbNewLine)

        GameContestCommand_show(False)

    End Sub

    ''' <summary>
    ''' Declines the contest. Also called from board_mouseUp when a tile is dropped on the grid
    ''' while the contest countdown runs.
    ''' </summary>
    Sub NotContest()

        Gsend("GNOTCONTEST " & vbNewLine)
        GameContestCommand_show(False)

    End Sub


    Sub GameHistory_contextMenuShowing(ByVal sender As Object, ByVal e As HtmlElementEventArgs)
        ' Stops the browser's context menu in the history.
        e.ReturnValue = False
    End Sub


    ''' <summary>
    ''' A click on an element whose classname attribute is UNREAD_MSG (case ignored) points the user
    ''' to the account menu. Failures while reading the attribute are ignored.
    ''' </summary>
    Sub GameHistory_mouseClick(ByVal sender As Object, ByVal e As HtmlElementEventArgs)

        Dim i As HtmlElement = WbGameHistory.Document.GetElementFromPoint(e.MousePosition)

        If i IsNot Nothing Then
            Try
                If i.GetAttribute("classname").ToUpper = "UNREAD_MSG" Then
                    MsgBox("Menu 'Fichier' > 'Mon compte' pour lire ", MsgBoxStyle.Information, Nothing)
                End If

            Catch ex As Exception
            End Try

        End If


    End Sub

    ''' <summary>
    ''' Counts friends whose status is CONNECTED or higher in UserStatusEnum, and words the label
    ''' for zero, one or more: three connected gives "3 amis connectés".
    ''' </summary>
    Public Sub update_lblShowFriends()
        Dim i As Integer
        Dim nb As Integer = 0

        For i = 0 To friends.Count - 1
            If friends.Item(i).status >= UserStatusEnum.CONNECTED Then
                nb = nb + 1
            End If
        Next
        If nb = 0 Then
            lblShowFriends.Text = "Aucun ami connecté"
        ElseIf nb = 1 Then
            lblShowFriends.Text = "1 ami connecté"
        Else
            lblShowFriends.Text = nb & " amis connectés"
        End If
    End Sub

    Private Sub lblShowFriends_Click(sender As Object, e As EventArgs) Handles lblShowFriends.Click

        frmFriendList.Show()
        frmFriendList.Activate()

    End Sub


    ''' <summary>
    ''' The relay label always mirrors lblNbLettres, so whichever one Game_new shows is up to date.
    ''' </summary>
    Public Sub setlblNbLettres(ByVal nb As Integer)
        lblNbLettres.Text = "Lettres: " & nb.ToString
        lblNbLettresRelay.Text = lblNbLettres.Text
    End Sub

    ''' <summary>
    ''' Scores the user against the other players and returns the names sharing the top score.
    ''' hightest_score is the best score and user_score the user's, 0 if the user is not listed.
    ''' lowest_score ends as the best score among the other players. The rank is 1 plus the number
    ''' of players scoring more than the user.
    ''' </summary>
    Public Function updatelblEcart() As List(Of String)

        Dim pscore As Player
        Dim hightest_score As Integer
        Dim user_score As Integer
        Dim lowest_score As Integer
        Dim go As Integer
        Dim rank As Integer
        Dim ecart As Integer
        Dim first As List(Of String) = New List(Of String)
        Dim i As Integer

        hightest_score = 0
        user_score = 0
        lowest_score = 0
        rank = 1

        With currentGame
            For i = 0 To .playerList.Count - 1
                pscore = .playerList.Item(i)
                If pscore.score > hightest_score Then hightest_score = pscore.score 'Détermination du score le plus haut de la partie

                If pscore.name.ToLower = current_user.name.ToLower Then
                    user_score = pscore.score
                Else
                    If pscore.score > lowest_score Then lowest_score = pscore.score
                End If

            Next

            'Détermination du classement de l'utilisateur
            For i = 0 To .playerList.Count - 1
                If .playerList.Item(i).score > user_score Then
                    rank = rank + 1
                End If
                If .playerList.Item(i).score = hightest_score Then
                    ' Players tied for first all go in the returned list.
                    first.Add(.playerList.Item(i).name)
                End If
            Next

            'Détermination de l'écart le plus élevé'
            If user_score < hightest_score Then
                ecart = hightest_score - user_score
            Else
                ecart = user_score - lowest_score
            End If

            'Mise à jour de l'affichage
            setlblEcart(ecart, rank, .playerList.Count)
        End With
        Return first
    End Function

    Public Sub setlblEcart(ByVal nb As Integer, ByVal rang As Integer, ByVal nbUser As Integer)
        ' Only the size of the gap is shown. The happy image marks rank 1, and any other rank
        ' shows the unhappy one.
        lblEcart.Text = "Ecart: " & Math.Abs(nb)

        If rang = 1 Then
            imgEcart.BackgroundImage = My.Resources.happy1
        Else
            imgEcart.BackgroundImage = My.Resources.unhappy
        End If

    End Sub

    ''' <summary>
    ''' Hours appear only when above 0, and each part is padded to two digits: (0,3,7) gives 03:07,
    ''' (1,2,5) gives 01:02:05 and (-1,0,0) gives 00:00. The text is red when under 4 minutes with
    ''' no hours, and grey otherwise.
    ''' </summary>
    Public Sub setlblGlobalTime(ByVal tHour As Integer, ByVal tMin As Integer, ByVal tSec As Integer)
        Dim globaltime As String = ""

        If tHour > 0 Then
            If tHour < 10 Then globaltime = globaltime & "0" & tHour.ToString Else globaltime = globaltime & tHour.ToString
            globaltime = globaltime & ":"
        End If
        If tMin < 10 Then globaltime = globaltime & "0" & tMin.ToString Else globaltime = globaltime & tMin.ToString
        globaltime = globaltime & ":"
        If tSec < 10 Then globaltime = globaltime & "0" & tSec.ToString Else globaltime = globaltime & tSec.ToString

        lblGlobalTime.Text = globaltime
        If tHour = 0 And tMin < 4 And tSec < 60 Then
            If lblGlobalTime.ForeColor <> Color.Red Then lblGlobalTime.ForeColor = Color.Red
        Else
            If lblGlobalTime.ForeColor <> Color.DimGray Then lblGlobalTime.ForeColor = Color.DimGray
        End If
    End Sub

    Public Sub lblGSCount_update()
        ' TimerBlink_Tick calls this to restore the text after blanking it, so the wording always
        ' matches the current GSCount: 5 gives "5 parties proposées".
        If GSCount = 0 Then
            lblGSCount.Text = "Aucune partie proposée"
        ElseIf GSCount = 1 Then
            lblGSCount.Text = "1 partie proposée"
        Else
            lblGSCount.Text = GSCount & " parties proposées"
        End If
    End Sub


    ''' <summary>
    ''' Opens the list through the same path as btnGSList. If the third tab is showing, it then
    ''' moves to the classic tab, unless only the competition tab has rows.
    ''' </summary>
    Private Sub lblGSCount_Click(sender As System.Object, e As System.EventArgs) Handles lblGSCount.Click

        btnGSList.PerformClick()

        If frmGSList.tabGSList.SelectedIndex = 2 Then

            If frmGSList.ListClassic.RowCount <> 0 Then
                frmGSList.tabGSList.SelectedIndex = 0
            ElseIf frmGSList.ListCompetition.RowCount <> 0 Then
                frmGSList.tabGSList.SelectedIndex = 1
            Else
                frmGSList.tabGSList.SelectedIndex = 0
            End If

        End If
    End Sub


    ''' <summary>
    ''' WhiteSmoke comes with the back2 texture; any other color clears the background image.
    ''' </summary>
    Public Sub setBackGroundColor(acolor As Color)
        If acolor = Color.WhiteSmoke Then
            BackgroundImage = My.Resources.back2
        Else
            BackgroundImage = Nothing
        End If

        BackColor = acolor
    End Sub

    Public Function getBackGroundColor() As Color
        Return BackColor
    End Function


    'Démarre le mécanisme de clignotement de la mention "Parties Proposées" - Notifie la présence de nouvelles parties proposées
    Public Sub lblGScount_start_blink()

        ' 12 ticks at 500 ms give six blinks over 6 seconds. Calling this again restarts the
        ' count.
        gscount_blink_remaining = 12
        TimerBlink.Interval = 500
        TimerBlink.Enabled = True

    End Sub

    'Arrete le mécanisme de clignotement de la mention "Parties Proposées" - Demande confirmation à la consultation de la liste
    Public Sub lblGScount_stop_blink()

        TimerBlink.Enabled = False
        lblGSCount_update()

    End Sub

    Private Sub TimerBlink_Tick(sender As System.Object, e As System.EventArgs) Handles TimerBlink.Tick


        ' Each tick swaps the label between a single space and the count text. When the count runs
        ' out, lblGScount_stop_blink turns the timer off and rewrites the text, so the label is
        ' not left blank.
        If gscount_blink_remaining > 0 Then
            gscount_blink_remaining -= 1

            If lblGSCount.Text = " " Then
                lblGSCount_update()
            Else
                lblGSCount.Text = " "
            End If

            If gscount_blink_remaining = 0 Then lblGScount_stop_blink()
        End If

    End Sub

    ''' <summary>
    ''' Mouse events from the form and from the side panel feed the same edge-resize helpers.
    ''' </summary>
    Private Sub frmMain_MouseMove(sender As Object, e As MouseEventArgs) Handles MyBase.MouseMove
        mainBorder_detectMouseMove(Me.Left + e.X, e.Y)
    End Sub
    Private Sub frmMain_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown
        mainBorder_detectMouseDown(e.X, e.Y)
    End Sub
    Private Sub frmMain_MouseUp(sender As Object, e As MouseEventArgs) Handles MyBase.MouseUp
        mainBorder_detectMouseUp(e.X, e.Y)
    End Sub

    Private Sub PanelGameInfo_MouseDown(sender As Object, e As MouseEventArgs) Handles PanelGameInfo.MouseDown
        mainBorder_detectMouseDown(e.X, e.Y)
    End Sub
    Private Sub PanelGameInfo_MouseMove(sender As Object, e As MouseEventArgs) Handles PanelGameInfo.MouseMove
        mainBorder_detectMouseMove(Me.Left + PanelGameInfo.Left + e.X, Me.Top + PanelGameInfo.Top + e.Y)
    End Sub
    Private Sub PanelGameInfo_MouseUp(sender As Object, e As MouseEventArgs) Handles PanelGameInfo.MouseUp
        mainBorder_detectMouseUp(e.X, e.Y)
    End Sub

    Private Sub mainBorder_detectMouseDown(ByVal e_x As Integer, ByVal e_y As Integer)

        ' The right edge wins when both edges are armed. The coordinates are not read.
        If mainBorder_right_resizeCursorActivated Then
            mainBorder_right_selected = True
            Me.Cursor = Cursors.SizeWE
        ElseIf mainBorder_bottom_resizeCursorActivated Then
            mainBorder_bottom_selected = True
            Me.Cursor = Cursors.SizeNS
        End If
    End Sub
    Private Sub mainBorder_detectMouseUp(ByVal e_x As Integer, ByVal e_y As Integer)

        ' Releasing the button anywhere clears both edges and the cursor.
        mainBorder_right_selected = False
        mainBorder_bottom_selected = False
        Me.Cursor = Cursors.Default

    End Sub
    Private Sub mainBorder_detectMouseMove(ByVal e_x As Integer, ByVal e_y As Integer)
    End Sub

    Private Sub lblGSCount_MouseMove(sender As Object, e As MouseEventArgs) Handles lblGSCount.MouseMove

    End Sub

    ''' <summary>
    ''' Clearing GSList_received lets the next btnGSList_Click request the list again.
    ''' </summary>
    Sub GSList_clear()
        GSCount = 0
        GSList.Clear()
        GSList_received = False
        lblGSCount_update()
    End Sub

    Private Sub tlpGameInfo_Paint(sender As Object, e As Windows.Forms.PaintEventArgs) Handles tlpGameInfo.Paint

    End Sub

    ''' <summary>
    ''' Removing the handler first means repeated calls leave a single subscription; removing a
    ''' handler that is not attached does nothing.
    ''' </summary>
    Sub Handle_createFormResize()
        RemoveHandler Me.Resize, AddressOf frmMain1_resize
        AddHandler Me.Resize, AddressOf frmMain1_resize
    End Sub


    ''' <summary>
    ''' Only row 2 of a duplicate game, the "Tous les scores" entry, opens the duplicate score
    ''' window.
    ''' </summary>
    Public Sub scorePanel1_lblPlayersInfo_MouseClick(index As Integer)
        If currentGame.gameType = GameTypeEnum.G_DUPLIC And index = 2 Then
            frmScoreduplic.Show()
        End If

    End Sub

    Public Sub scorePanel1_lblPlayersInfo_MouseHover(index As Integer)
        miniFiche_show(index)
    End Sub
    Public Sub scorePanel1_lblPlayersInfo_MouseLeave(index As Integer)
        miniFiche_hide()
    End Sub

    Public Sub scorePanel1_ImagePlayers_MouseClick(index As Integer)
    End Sub

    Public Sub scorePanel1_ImagePlayers_MouseHover(index As Integer)
        miniFiche_show(index)
    End Sub

    Public Sub scorePanel1_ImagePlayers_MouseLeave(index As Integer)

    End Sub

    ''' <summary>
    ''' Hovering a score row shows a player card, except for row 1 in bot games and any row but 1 in
    ''' duplicate games. In bot and duplicate games the name comes from realNick(current_user.name),
    ''' otherwise from the row's label. A name that is blank after trimming shows nothing.
    ''' </summary>
    Public Sub miniFiche_show(index As Integer)

        If currentGame.gameType = GameTypeEnum.G_BOT And index = 1 Then
            Exit Sub
        ElseIf currentGame.gameType = GameTypeEnum.G_DUPLIC And index <> 1 Then
            Exit Sub
        End If

        Dim playername As String


        If currentGame.gameType = GameTypeEnum.G_BOT Or currentGame.gameType = GameTypeEnum.G_DUPLIC Then
            playername = realNick(current_user.name)
        Else

            playername = ScorePanel1.lblPlayersName(index).lbl.Text
        End If

        playername = playername.Trim()

        If playername <> "" Then
            frmMiniFiche1.Visible = True

            frmMiniFiche1.request_miniFiche(playername)

        End If
    End Sub

    Public Sub miniFiche_hide()
    End Sub


    Private Sub frmMain_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

    End Sub


    Private Sub frmMain_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown


    End Sub

    Private Sub ScorePanel1_Paint(sender As Object, e As Windows.Forms.PaintEventArgs) Handles ScorePanel1.Paint

    End Sub

    Private Sub WbGameHistory_DocumentCompleted_1(sender As Object, e As WebBrowserDocumentCompletedEventArgs) Handles WbGameHistory.DocumentCompleted

    End Sub
End Class
