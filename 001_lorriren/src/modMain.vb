Option Explicit On

''' <summary>
''' The program's globals: the form instances, the configurations, the current user and game, the
''' lists received from the servers, the request throttles and the board tables.
''' </summary>
Public Module modMain

    Public Delegate Sub startConnexion(ByVal is_auto_reconnect As Boolean)

    ' Form instances
    Public MDIParent1 As MDIParent
    Public frmMain1 As frmMain
    Public frmChat1 As frmChat
    Public frmLogin1 As frmLogin
    Public frmExchange1 As frmExchange
    Public frmJoker1 As frmJoker
    Public frmChannelList1 As frmChannelList
    Public frmDefaultChannelList1 As frmDefaultChannelList
    Public frmMiniFiche1 As frmMiniFiche
    Public frmviewProfile1 As frmViewProfile
    Public frmAbuseReport1 As frmAbuseReport
    Public frmMotd1 As frmMotd

    ' State and configuration
    Public current_user As TcurrentUser
    Public currentGame As TGame
    Public clientConf As clientConfig
    Public webConf As WebConfig
    Public protoclConf As TProtoclConfig
    Public scrabConf As ScrabConfig
    Public systConf As systConfig
    Public latestClientConf As latestClientConfig
    Public mainCnx As TorvenexSocket
    Public _startConnexion_delegate As startConnexion = New startConnexion(AddressOf connect_to_serv)

    ' Lists
    Public myChannels(6) As Channel
    Public userList(675) As List(Of User)                  'users by the two first letters of their name
    Public userAvailableList(675) As List(Of User)         'free players by the two first letters of their name
    Public searchList As New List(Of User)
    Public friends As New List(Of User)
    Public ignoreList As New ArrayList
    Public operList As New List(Of Oper)
    Public allChannels As New List(Of TChannelInfo)
    Public DefaultChanList As New List(Of TChannelInfo)
    Public DefaultChanList_except As New List(Of String)
    Public GSList As New List(Of TGameSearch)
    Public GDList As New List(Of TGameSearch)
    Public msgToSendList As New Queue(Of String)
    Public msgToParse As New List(Of String)
    Public msgAckReceivedList As New List(Of String)
    Public hashSmileys As New SortedList(Of String, String)
    Public imageSmileys As New List(Of String)
    Public colorEnum As List(Of Color)
    Public fontFamilyEnum As List(Of FontFamily)

    ' Request throttles (seconds, counted down by MDIParent.timerTask)
    Public Const MAX_USERLIST_ASK_DELAY As Integer = 30
    Public Const MAX_CHANLIST_ASK_DELAY As Integer = 30
    Public Const MAX_GSLIST_ASK_DELAY As Integer = 10
    Public Const MAX_GDLIST_ASK_DELAY As Integer = 10
    Public Const MAX_MSG_SENT_COUNT As Integer = 5
    Public Const MAX_WINDOWS_NOTIFY_INVITE As Integer = 3
    Public Const INVITATION_TIMEOUT As Integer = 30
    Public Const RPING_DELAY As Integer = 30
    Public Const RPING_DELAY_TIMER_DISABLED As Integer = 120
    Public max_connexion_tries As Integer = 4
    Public userList_askDelay As Integer
    Public userAvailableList_askDelay As Integer
    Public chanList_askDelay As Integer
    Public gsList_askDelay As Integer
    Public gdList_askDelay As Integer
    Public searchList_askDelay As Integer
    Public message_sent_inDelay As Integer
    Public resendCmd_askDelay As Integer
    Public userList_lastWebRequest As Long
    Public userAvailableList_lastWebRequest As Long

    ' Other scalars
    Public smileysDir As String
    Public async_enum_loaded As Boolean
    Public GSCount As Integer
    Public GSList_received As Boolean
    Public DEFAULT_TILES_FONT_SIZE As Integer = 12
    Public last_incomplete_line As String = ""
    Public last_selected_user As String
    Public nb_windows_notify_invite As Integer
    Public msgReceivedCount As Integer
    Public nb_connexion_tries As Integer
    Public next_lusers_timer As Integer
    Public defaultchan_limit As Integer
    Public lock_pictureChange As New Object
    Public frmMainWidth As Integer
    Public panelGameInfoPercent As Double = 0.3

    ' Board: letter and word multipliers of the 15x15 squares
    Public boardLetterValue(14, 14) As Integer
    Public boardWordValue(14, 14) As Integer
    ' Tile values from A to Z
    Public TileLetterValue_fr() As Integer = {1, 3, 3, 2, 1, 4, 2, 4, 1, 8, 10, 1, 2, 1, 1, 3, 8, 1, 1, 1, 1, 4, 10, 10, 10, 10}
    Public TileLetterValue_en() As Integer = {1, 3, 3, 2, 1, 4, 2, 4, 1, 8, 5, 1, 3, 1, 1, 3, 10, 1, 1, 1, 1, 4, 4, 8, 4, 10}

    ''' <summary>
    ''' Fills the premium squares of one eighth of the board and mirrors them on the others:
    ''' word x3 on the corners and middles of the sides, word x2 on the diagonals and the centre,
    ''' letter x3 and letter x2 on their usual squares.
    ''' </summary>
    Public Sub board_init_values()
        Dim tw(,) As Integer = {{0, 0}, {0, 7}}
        Dim dw(,) As Integer = {{1, 1}, {2, 2}, {3, 3}, {4, 4}, {7, 7}}
        Dim tl(,) As Integer = {{1, 5}, {5, 5}}
        Dim dl(,) As Integer = {{0, 3}, {2, 6}, {3, 7}, {6, 6}}
        Dim x, y As Integer
        For x = 0 To 14
            For y = 0 To 14
                boardLetterValue(x, y) = 1
                boardWordValue(x, y) = 1
            Next
        Next
        board_set_values(tw, boardWordValue, 3)
        board_set_values(dw, boardWordValue, 2)
        board_set_values(tl, boardLetterValue, 3)
        board_set_values(dl, boardLetterValue, 2)
    End Sub

    Private Sub board_set_values(ByVal squares(,) As Integer, ByVal table(,) As Integer, ByVal value As Integer)
        For i As Integer = 0 To squares.GetUpperBound(0)
            Dim a As Integer = squares(i, 0), b As Integer = squares(i, 1)
            For Each p As Point In {New Point(a, b), New Point(b, a)}
                table(p.X, p.Y) = value
                table(14 - p.X, p.Y) = value
                table(p.X, 14 - p.Y) = value
                table(14 - p.X, 14 - p.Y) = value
            Next
        Next
    End Sub

    ''' <summary>
    ''' Value of a two digits hexadecimal text.
    ''' </summary>
    Public Function Dec(ByVal hex As String) As Integer
        Return Convert.ToInt32(hex, 16)
    End Function

    ''' <summary>
    ''' Ends the program: the tray icon is removed and the process stops, whatever the windows do.
    ''' </summary>
    Public Sub applicationEnd(ByVal reason As String)
        Debug.WriteLine("applicationEnd: " & reason)
        If MDIParent1 IsNot Nothing Then MDIParent1.NotifyIcon1.Visible = False
        ' The open windows are disposed while Mono's X11 side still runs. Left to the finalizers at
        ' the end of the process, a closed dialog lays out its owner window on the closed connection.
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
            f.Dispose()
        Next
        End
    End Sub

End Module
