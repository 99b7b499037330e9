' Builds and updates a four-row scoreboard, one row per player with a picture, a block holding
' name, PM and score, and a clock. init must run before anything else: it creates every control,
' nests them in per-row panels and wires their mouse events, which the handlers at the end
' re-raise as this panel's own events carrying the row index. setNbPlayers shows and clears the
' rows in use, then the setPlayer methods fill each row by index. Option Compare Text makes every
' string = and <> test in this file ignore case.
Option Compare Text

Public Class scorePanel
    Inherits TableLayoutPanel

    'CONSTANTES
    Public Const MAX_PLAYERS As Integer = 4
    ''' <summary>
    ''' Matches the three grid columns init fills per row: picture, info block, clock.
    ''' </summary>
    Public Const NB_COLUMNS As Integer = 3

    'Donnés données
    Private _nbPlayer As Integer

    'Données affichées
    Private _imagePlayers(MAX_PLAYERS) As clsPictureBox
    ''' <summary>
    ''' Each array has upper bound MAX_PLAYERS, so slots 0 to 4 exist; init fills slots 0 to 3, and
    ''' the row index is the array index throughout.
    ''' </summary>
    Public tlpNameInfo(MAX_PLAYERS) As TableLayoutPanel
    Public tlpScoreInfo(MAX_PLAYERS) As TableLayoutPanel
    Public tlpPlayersInfo(MAX_PLAYERS) As TableLayoutPanel
    Public lblPlayersName(MAX_PLAYERS) As clsLabel
    Private _lblPlayersPM(MAX_PLAYERS) As clsLabel
    Private _lblPlayersPM_Wrap(MAX_PLAYERS) As clsLabel
    Private _lblPlayersScore(MAX_PLAYERS) As Label
    Private _lblPlayersTime(MAX_PLAYERS) As Label


    'EVENTS
    Public Event imagePlayers_MouseClick(ByVal _index As Integer)
    ''' <summary>
    ''' All six events carry the row index (0 to 3) taken from the index field that init stores on
    ''' each wrapped control.
    ''' </summary>
    Public Event imagePlayers_MouseHover(ByVal _index As Integer)
    Public Event imagePlayers_MouseLeave(ByVal _index As Integer)

    Public Event PlayersInfo_MouseClick(ByVal _index As Integer)
    Public Event PlayersInfo_MouseHover(ByVal _index As Integer)
    Public Event PlayersInfo_MouseLeave(ByVal _index As Integer)

    'FUNCTIONS
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Creates every control, so no other method may run before it, since the arrays stay empty
    ''' until here. Calling it twice would add a second set of controls and handlers.
    ''' </summary>
    Public Sub init()

        'Init Sizes members of table
        Me.RowCount = 4
        Me.ColumnCount = 3
        Me.AutoSize = True

        ' Each pass builds one complete scoreboard row i, from the control styles through the
        ' nested panels to the grid placement.
        For i = 0 To 3

            'INIT ELEMENTS
            _imagePlayers(i) = New clsPictureBox
            ' Default picture; setNbPlayers clears it to Nothing for rows in use, and
            ' setPlayerInfo or setPlayerImage puts a real photo in.
            _imagePlayers(i).pict.BackgroundImage = My.Resources.person
            _imagePlayers(i).pict.BackgroundImageLayout = ImageLayout.Zoom
            _imagePlayers(i).pict.Height = 35
            _imagePlayers(i).pict.Width = 25
            _imagePlayers(i).pict.Dock = System.Windows.Forms.DockStyle.Fill
            _imagePlayers(i).pict.Margin = New System.Windows.Forms.Padding(1)
            _imagePlayers(i).pict.Padding = New System.Windows.Forms.Padding(0)
            _imagePlayers(i).pict.Cursor = Cursors.Hand
            ' This index is what the forwarded events report, so it must equal the row i the
            ' control is placed in.
            _imagePlayers(i).index = CInt(i)
            AddHandler _imagePlayers(i).Picture_MouseClick, AddressOf _imagePlayers_MouseClick
            AddHandler _imagePlayers(i).Picture_MouseHover, AddressOf _imagePlayers_MouseHover
            AddHandler _imagePlayers(i).Picture_MouseLeave, AddressOf _imagePlayers_MouseLeave

            lblPlayersName(i) = New clsLabel
            lblPlayersName(i).lbl.Text = " "
            lblPlayersName(i).lbl.TextAlign = System.Drawing.ContentAlignment.TopLeft
            lblPlayersName(i).lbl.AutoSize = False
            lblPlayersName(i).lbl.AutoEllipsis = True
            lblPlayersName(i).lbl.Dock = System.Windows.Forms.DockStyle.Top
            lblPlayersName(i).lbl.Font = New System.Drawing.Font(lblPlayersName(i).lbl.Font.FontFamily, 9)
            lblPlayersName(i).lbl.Margin = New System.Windows.Forms.Padding(0)
            lblPlayersName(i).lbl.Padding = New System.Windows.Forms.Padding(0)
            lblPlayersName(i).lbl.Cursor = Cursors.Hand
            lblPlayersName(i).index = CInt(i)
            ' The name and both PM labels all route to the same PlayersInfo handlers, so a click
            ' anywhere on the text block reports the same row.
            AddHandler lblPlayersName(i).label_MouseClick, AddressOf _PlayersInfo_MouseClick
            AddHandler lblPlayersName(i).label_MouseHover, AddressOf _PlayersInfo_MouseHover
            AddHandler lblPlayersName(i).label_MouseLeave, AddressOf _PlayersInfo_MouseLeave

            _lblPlayersPM(i) = New clsLabel
            _lblPlayersPM(i).lbl.Text = ""
            _lblPlayersPM(i).lbl.TextAlign = System.Drawing.ContentAlignment.TopLeft
            _lblPlayersPM(i).lbl.AutoSize = False
            _lblPlayersPM(i).lbl.AutoEllipsis = True
            _lblPlayersPM(i).lbl.Dock = System.Windows.Forms.DockStyle.Top
            _lblPlayersPM(i).lbl.Font = New System.Drawing.Font(_lblPlayersPM(i).lbl.Font.FontFamily, 7)
            _lblPlayersPM(i).lbl.Margin = New System.Windows.Forms.Padding(0)
            _lblPlayersPM(i).lbl.Padding = New System.Windows.Forms.Padding(0)
            _lblPlayersPM(i).lbl.ForeColor = Color.FromArgb(16, 16, 16)
            _lblPlayersPM(i).lbl.Cursor = Cursors.Hand
            _lblPlayersPM(i).index = CInt(i)
            AddHandler _lblPlayersPM(i).label_MouseClick, AddressOf _PlayersInfo_MouseClick
            AddHandler _lblPlayersPM(i).label_MouseHover, AddressOf _PlayersInfo_MouseHover
            AddHandler _lblPlayersPM(i).label_MouseLeave, AddressOf _PlayersInfo_MouseLeave

            _lblPlayersPM_Wrap(i) = New clsLabel
            _lblPlayersPM_Wrap(i).lbl.Text = ""
            _lblPlayersPM_Wrap(i).lbl.TextAlign = System.Drawing.ContentAlignment.TopLeft
            _lblPlayersPM_Wrap(i).lbl.AutoSize = False
            _lblPlayersPM_Wrap(i).lbl.AutoEllipsis = True
            _lblPlayersPM_Wrap(i).lbl.Dock = System.Windows.Forms.DockStyle.Top
            _lblPlayersPM_Wrap(i).lbl.Font = New System.Drawing.Font(_lblPlayersPM_Wrap(i).lbl.Font.FontFamily, 7)
            _lblPlayersPM_Wrap(i).lbl.Margin = New System.Windows.Forms.Padding(0)
            _lblPlayersPM_Wrap(i).lbl.Padding = New System.Windows.Forms.Padding(0)
            _lblPlayersPM_Wrap(i).lbl.ForeColor = Color.FromArgb(16, 16, 16)
            _lblPlayersPM_Wrap(i).lbl.Cursor = Cursors.Hand
            _lblPlayersPM_Wrap(i).index = CInt(i)
            AddHandler _lblPlayersPM_Wrap(i).label_MouseClick, AddressOf _PlayersInfo_MouseClick
            AddHandler _lblPlayersPM_Wrap(i).label_MouseHover, AddressOf _PlayersInfo_MouseHover
            AddHandler _lblPlayersPM_Wrap(i).label_MouseLeave, AddressOf _PlayersInfo_MouseLeave

            ' Score and clock use plain Labels with no index or handlers, so clicks on them raise
            ' no event.
            _lblPlayersScore(i) = New Label
            _lblPlayersScore(i).Text = "000"
            _lblPlayersScore(i).TextAlign = System.Drawing.ContentAlignment.MiddleRight
            _lblPlayersScore(i).AutoSize = True
            _lblPlayersScore(i).Dock = System.Windows.Forms.DockStyle.Top
            _lblPlayersScore(i).Margin = New System.Windows.Forms.Padding(0)
            _lblPlayersScore(i).Padding = New System.Windows.Forms.Padding(0)
            _lblPlayersScore(i).ForeColor = Color.Blue
            _lblPlayersScore(i).Font = New System.Drawing.Font(_lblPlayersScore(i).Font.FontFamily, 9, FontStyle.Bold)

            _lblPlayersTime(i) = New Label
            _lblPlayersTime(i).Text = "00:00"
            _lblPlayersTime(i).TextAlign = System.Drawing.ContentAlignment.MiddleCenter
            _lblPlayersTime(i).AutoSize = True
            _lblPlayersTime(i).Dock = System.Windows.Forms.DockStyle.Fill
            _lblPlayersTime(i).Margin = New System.Windows.Forms.Padding(0)
            _lblPlayersTime(i).Padding = New System.Windows.Forms.Padding(0)
            _lblPlayersTime(i).Font = New System.Drawing.Font(_lblPlayersTime(i).Font.FontFamily, 9)
            _lblPlayersTime(i).ForeColor = Color.FromArgb(64, 64, 64)

            'LOCATION TABLE LAYOUT PANEL NAME
            tlpNameInfo(i) = New TableLayoutPanel
            ' Column 0 holds the name and column 1 the inline PM; the absolute widths here are
            ' replaced by tlpPlayersInfo_usePMWrap at the end of this pass and again by
            ' setPlayerName.
            tlpNameInfo(i).RowCount = 1
            tlpNameInfo(i).ColumnCount = 2
            tlpNameInfo(i).ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 10))
            tlpNameInfo(i).ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 60))
            tlpNameInfo(i).Controls.Add(lblPlayersName(i).lbl, 0, 0)
            tlpNameInfo(i).Controls.Add(_lblPlayersPM(i).lbl, 1, 0)
            tlpNameInfo(i).Dock = System.Windows.Forms.DockStyle.Top
            tlpNameInfo(i).Margin = New System.Windows.Forms.Padding(0)
            tlpNameInfo(i).Padding = New System.Windows.Forms.Padding(0)

            'LOCATION TABLE LAYOUT PANEL SCORE
            tlpScoreInfo(i) = New TableLayoutPanel
            tlpScoreInfo(i).RowCount = 1
            tlpScoreInfo(i).ColumnCount = 2
            ' The percent column takes all leftover width for the wrapped PM label, while the
            ' autosized column shrinks to the score, pushing it to the right edge.
            tlpScoreInfo(i).ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100))
            tlpScoreInfo(i).ColumnStyles.Add(New ColumnStyle(SizeType.AutoSize))
            tlpScoreInfo(i).Controls.Add(_lblPlayersPM_Wrap(i).lbl, 0, 0)
            tlpScoreInfo(i).Controls.Add(_lblPlayersScore(i), 1, 0)
            tlpScoreInfo(i).Dock = System.Windows.Forms.DockStyle.Bottom
            tlpScoreInfo(i).Margin = New System.Windows.Forms.Padding(0)
            tlpScoreInfo(i).Padding = New System.Windows.Forms.Padding(0)

            'LOCATION TABLE LAYOUT PANEL PLAYER INFO
            tlpPlayersInfo(i) = New TableLayoutPanel
            ' Row 0 holds the name panel and row 1 the score panel, which carries the PM when it
            ' is wrapped.
            tlpPlayersInfo(i).RowCount = 2
            tlpPlayersInfo(i).ColumnCount = 1
            tlpPlayersInfo(i).Dock = DockStyle.Fill
            tlpPlayersInfo(i).ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100))
            tlpPlayersInfo(i).RowStyles.Add(New RowStyle(SizeType.Percent, 50))
            tlpPlayersInfo(i).RowStyles.Add(New RowStyle(SizeType.Percent, 40))
            tlpPlayersInfo(i).Margin = New Padding(0)
            tlpPlayersInfo(i).Padding = New Padding(0)
            tlpPlayersInfo(i).Controls.Add(tlpNameInfo(i), 0, 0)
            tlpPlayersInfo(i).Controls.Add(tlpScoreInfo(i), 0, 1)

            'LOCATION GLOBAL TABLE LAYOUT PANEL
            Me.Controls.Add(_imagePlayers(i).pict, 0, CInt(i))
            Me.Controls.Add(tlpPlayersInfo(i), 1, CInt(i))
            Me.Controls.Add(_lblPlayersTime(i), 2, CInt(i))

            'Init for non PM use
            tlpPlayersInfo_usePMWrap(CInt(i), False)
        Next

    End Sub

    ''' <summary>
    ''' Shows rows below nbPlayers and resets their contents; for example nbPlayers = 2 shows and
    ''' clears rows 0 and 1 and hides rows 2 and 3, whose old text is kept. Values above 4 show all
    ''' four rows; 0 or less hides them all.
    ''' </summary>
    Public Sub setNbPlayers(nbPlayers As Integer)

        Dim i As Integer
        Dim visible As Boolean

        For i = 0 To 3
            visible = False
            If i < nbPlayers Then visible = True

            _imagePlayers(i).pict.Visible = visible
            tlpPlayersInfo(i).Visible = visible
            _lblPlayersScore(i).Visible = visible
            _lblPlayersTime(i).Visible = visible

            If i < nbPlayers Then
                _imagePlayers(i).pict.BackgroundImage = Nothing
                lblPlayersName(i).lbl.Text = " "
                _lblPlayersPM(i).lbl.Text = ""
                _lblPlayersPM_Wrap(i).lbl.Text = ""
                _lblPlayersScore(i).Text = " "
                _lblPlayersTime(i).Text = "00:00"
            End If
        Next

    End Sub

    ''' <summary>
    ''' Switches one row between two PM layouts. In wrap mode the inline PM label is hidden, the
    ''' name spans both columns of tlpNameInfo and takes its full width, and the PM shows on the
    ''' score line instead. Normal mode does the reverse.
    ''' </summary>
    Public Sub tlpPlayersInfo_usePMWrap(index As Integer, PM_wrap As Boolean)
        If PM_wrap Then
            'Mode PM wrap
            _lblPlayersPM(index).lbl.Visible = False
            tlpNameInfo(index).SetColumnSpan(lblPlayersName(index).lbl, 2)
            tlpNameInfo(index).ColumnStyles(0) = New ColumnStyle(SizeType.Percent, 100)
            _lblPlayersPM_Wrap(index).lbl.Visible = True
        Else
            'Mode PM normal
            _lblPlayersPM(index).lbl.Visible = True
            tlpNameInfo(index).SetColumnSpan(lblPlayersName(index).lbl, 1)
            ' These replacement styles carry no width, so a caller wanting visible columns must
            ' set widths after this call, as setPlayerName does.
            tlpNameInfo(index).ColumnStyles(0) = New ColumnStyle(SizeType.Absolute)
            tlpNameInfo(index).ColumnStyles(1) = New ColumnStyle(SizeType.Absolute)
            _lblPlayersPM_Wrap(index).lbl.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Formats the PM text, measures the name and PM in their fonts, and picks inline or wrapped
    ''' layout so the name is not squeezed; then writes the same PM text into both labels so the
    ''' visible one is always current.
    ''' </summary>
    Public Sub setPlayerName(index As Integer, gametype As GameTypeEnum, newName As String, newPM As Integer)
        Dim prefixPM As String
        Dim nameColor As Color
        Dim name As String

        If index >= 4 Then
            Exit Sub
        End If

        'Color
        If newName.ToLower = current_user.name.ToLower Then
            nameColor = Color.Black
        Else
            nameColor = Color.Black
        End If
        name = newName

        ' The realNick result is both measured and displayed, so the layout fits the shown text
        ' rather than the raw name.
        Dim namefiltered = realNick(name)


        'PM
        Dim sPM As String
        ' -1 means no PM: the text is empty and the row is put in wrap mode, where the empty wrap
        ' label takes no name space.
        If newPM = -1 Then
            sPM = ""
        Else
            If gametype = GameTypeEnum.G_BOT Then
                prefixPM = "PMO"
            ElseIf gametype = GameTypeEnum.G_DUPLIC Then
                prefixPM = "PMD"
            Else
                prefixPM = "PM"
            End If
            ' For example a G_DUPLIC game with newPM = 12 gives "(PMD:12)", and a game of any type
            ' other than G_BOT or G_DUPLIC with 12 gives "(PM:12)".
            sPM = "(" & prefixPM & ":" + CStr(newPM) + ")"
        End If

        If newPM = -1 Then
            tlpPlayersInfo_usePMWrap(index, True)
        Else
            Dim g As Graphics
            Dim namesz As Single
            Dim pmsz As Single
            ' Measuring against this panel's window handle needs a handle to exist; the Graphics
            ' is disposed right after the two measurements.
            g = Graphics.FromHwnd(Me.Handle)
            ' The trailing space in each measured string leaves a small gap; the widths are
            ' rounded to whole pixels.
            namesz = CInt(g.MeasureString(namefiltered & " ", lblPlayersName(index).lbl.Font).Width)
            pmsz = CInt(g.MeasureString(sPM & " ", _lblPlayersPM(index).lbl.Font).Width)
            g.Dispose()
            ' For example name 40 px and PM 30 px need 40 + 30 + 11 = 81, so a 100 px panel keeps
            ' them inline, with columns of 45 and 36 px; at 80 px wide the PM moves to the score
            ' line.
            If namesz + pmsz + 11 < tlpNameInfo(index).Width Then
                'OK 
                tlpPlayersInfo_usePMWrap(index, False)
                tlpNameInfo(index).ColumnStyles(0).Width = namesz + 5
                tlpNameInfo(index).ColumnStyles(1).Width = pmsz + 6
            Else
                tlpPlayersInfo_usePMWrap(index, True)
            End If
        End If

        lblPlayersName(index).lbl.Text = namefiltered
        _lblPlayersPM(index).lbl.Text = sPM
        _lblPlayersPM_Wrap(index).lbl.Text = sPM.Trim

    End Sub

    ''' <summary>
    ''' Fills a whole row from a Player: name and PM through setPlayerName, then photo and score.
    ''' </summary>
    Public Sub setPlayerInfo(index As Integer, gametype As GameTypeEnum, p As Player)
        Dim nickname As String
        Dim photo As Image

        If index >= 4 Then Exit Sub

        nickname = p.name
        setPlayerName(index, gametype, nickname, p.PM)

        photo = p.photo
        _imagePlayers(index).pict.BackgroundImage = photo

        _lblPlayersScore(index).Text = p.score.ToString

    End Sub

    ''' <summary>
    ''' Writes only when the text changes, so repeated calls with the same score leave the label
    ''' alone.
    ''' </summary>
    Public Sub setPlayerScore(index As Integer, score As Integer)
        'UPDATE PLAYER SCORE
        If index >= 4 Then Exit Sub
        If _lblPlayersScore(index).Text <> score.ToString Then
            _lblPlayersScore(index).Text = score.ToString
        End If
    End Sub

    ''' <summary>
    ''' Formats playerTime seconds as MM:SS, or HH:MM:SS from one hour up, and writes it only when
    ''' the text changes.
    ''' </summary>
    Public Sub setPlayerTime(index As Integer, playerTime As Integer)
        Dim s, m, h As Integer
        Dim nh As String = ""

        ' Zero shows just ":" instead of "00:00".
        If (playerTime = 0 AndAlso index < 4) Then
            If _lblPlayersTime(index).Text <> ":" Then
                _lblPlayersTime(index).Text = ":"
            End If
            Exit Sub
        End If

        'CHECK IF ITS TIME TO UPDATE TIME
        s = (playerTime Mod 60)
        ' playerTime - s is a multiple of 60, so this division is exact; for example 125 gives s =
        ' 5, m = 2 and the text "02:05".
        m = ((playerTime - s) / 60)
        ' From 60 minutes the hours split off: 3725 gives m = 62, then m = 2 and h = 1, and the
        ' text "01:02:05".
        If (m < 60) Then
            h = 0
        Else
            Dim tmp As Integer
            tmp = m
            m = (tmp Mod 60)
            h = ((tmp - m) / 60)
            If (h < 10) Then
                nh = "0" & h.ToString
            Else
                nh = h.ToString
            End If
            nh &= ":"
        End If

        If (m < 10) Then
            nh &= "0" & m.ToString
        Else
            nh &= m.ToString
        End If

        nh &= ":"

        If (s < 10) Then
            nh &= "0" & s.ToString
        Else
            nh &= s.ToString
        End If

        ' Indexes 4 and above return here after the formatting, so nothing is written for them.
        If index >= 4 Then Exit Sub
        If _lblPlayersTime(index).Text <> nh Then
            _lblPlayersTime(index).Text = nh
        End If

    End Sub

    ''' <summary>
    ''' Both branches set size 8 in the same font family, so bold and regular names keep the same
    ''' size. index must be 0 to 3, as there is no range check.
    ''' </summary>
    Public Sub setPlayerInfoBold(index As Integer, state As Boolean)
        If state Then
            lblPlayersName(index).lbl.Font = New System.Drawing.Font(lblPlayersName(index).lbl.Font.FontFamily, 8, FontStyle.Bold)
        Else
            lblPlayersName(index).lbl.Font = New System.Drawing.Font(lblPlayersName(index).lbl.Font.FontFamily, 8, FontStyle.Regular)
        End If
    End Sub

    ''' <summary>
    ''' No range check: index must be 0 to 3.
    ''' </summary>
    Public Sub setPlayerImage(index As Integer, newImage As Image)
        _imagePlayers(index).pict.BackgroundImage = newImage
    End Sub

    ''' <summary>
    ''' Each handler below re-raises the matching event unchanged, so subscribers only ever see the
    ''' row index.
    ''' </summary>
    Public Sub _imagePlayers_MouseClick(index As Integer)
        RaiseEvent imagePlayers_MouseClick(index)
    End Sub

    Public Sub _imagePlayers_MouseHover(index As Integer)
        RaiseEvent imagePlayers_MouseHover(index)
    End Sub

    Public Sub _imagePlayers_MouseLeave(index As Integer)
        RaiseEvent imagePlayers_MouseLeave(index)
    End Sub

    Public Sub _PlayersInfo_MouseClick(index As Integer)
        RaiseEvent PlayersInfo_MouseClick(index)
    End Sub

    Public Sub _PlayersInfo_MouseHover(index As Integer)
        RaiseEvent PlayersInfo_MouseHover(index)
    End Sub

    Public Sub _PlayersInfo_MouseLeave(index As Integer)
        RaiseEvent PlayersInfo_MouseLeave(index)
    End Sub

End Class
