' Dialog that lets the user invite another player to a game by building a "GINVITE" command line
' and sending it with Gsend. The constructor fills the game-type list and calls Game_select, which
' refills the time-limit list whenever the type changes. The public option fields are reset on
' Load and are then shown on lblOptions after the frmGameOptions dialog returns. btnOK_Click
' checks the nickname, reads the selected lists and these fields into the command, and hides the
' form. Callers can read action_cancelled to tell a sent invitation from a cancel.
Option Compare Text

Public Class frmGameInvite

    ''' <summary>
    ''' Game time limit in minutes; 0 means none. It is sent as seconds, and only for classic games.
    ''' </summary>
    Public gameTimeLimit As Integer
    ''' <summary>
    ''' When False, the "w" flag is added to the command.
    ''' </summary>
    Public opt_gameRated As Boolean

    Public opt_eventDetect As Boolean
    Public opt_invitedOnly As Boolean
    ''' <summary>
    ''' Text copied into lblOptions after the options dialog closes.
    ''' </summary>
    Public options_changed As String

    ''' <summary>
    ''' True after Cancel; False after Load or after an invitation is sent.
    ''' </summary>
    Public action_cancelled As Boolean


    ''' <summary>
    ''' The type list is filled before Game_select runs, so cbxTimeLimit holds the classic values
    ''' before the form is first shown.
    ''' </summary>
    Public Sub New()

        Me.InitializeComponent()
        Me.cmbGameType.Items.Clear()
        Me.cmbGameType.Items.Add("Classique")
        Me.cmbGameType.Items.Add("Blitz")
        Me.cmbGameType.SelectedIndex = 0
        Me.Game_select(GameTypeEnum.G_CLASSIC)

    End Sub
    ''' <summary>
    ''' Resets every option to its default: rated, no event detection, open invitation, no game time
    ''' limit.
    ''' </summary>
    Private Sub frmGameInvite_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        lblOptions.Text = ""
        txtPseudo.Focus()

        ' reinitialize options
        action_cancelled = False

        gameTimeLimit = 0
        opt_gameRated = True

        opt_eventDetect = False
        opt_invitedOnly = False
        options_changed = ""


    End Sub

    Private Sub Game_select(ByVal typeGame As GameTypeEnum)

        Dim i As Integer

        ' Classic values are seconds per move and tournament values are minutes per player.
        ' btnOK_Click reads the number back from the item text.
        Dim timelimit_list_classic() As Integer = {60, 90, 120, 150, 180}
        Dim timelimit_list_tournament() As Integer = {5, 10, 15, 20, 25}

        Select Case typeGame

            Case GameTypeEnum.G_CLASSIC

                ' CLASSIC MODE !
                lblTimeLimit.Text = "Temps par coup: "
                ' fill list with time limits:
                cbxTimeLimit.Items.Clear()

                For i = 0 To timelimit_list_classic.Length - 1
                    ' Items must keep the "<number> <unit>" form, because btnOK_Click splits on
                    ' the space and converts the first part with CInt.
                    cbxTimeLimit.Items.Add(timelimit_list_classic(i) & " secondes")
                Next
                ' Index 4 picks the last entry, 180 seconds; the tournament list below defaults
                ' the same way to 25 minutes.
                cbxTimeLimit.SelectedIndex = 4

            Case GameTypeEnum.G_TOURNAMENT

                ' TOURNAMENT MODE !
                lblTimeLimit.Text = "Temps par joueurs: "
                ' fill list with time limits:
                cbxTimeLimit.Items.Clear()

                For i = 0 To timelimit_list_tournament.Length - 1
                    cbxTimeLimit.Items.Add(timelimit_list_tournament(i) & " minutes")
                Next
                cbxTimeLimit.SelectedIndex = 4
        End Select

    End Sub

    ''' <summary>
    ''' Typed characters are swallowed, so the type can only be chosen from the list.
    ''' </summary>
    Private Sub cmbGameType_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbGameType.KeyPress

        e.Handled = True

    End Sub

    Private Sub cmbGameType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbGameType.SelectedIndexChanged

        ' Index 0 is "Classique"; any other index, here "Blitz", is treated as tournament.
        If Me.cmbGameType.SelectedIndex = 0 Then
            Me.Game_select(GameTypeEnum.G_CLASSIC)
        Else
            Me.Game_select(GameTypeEnum.G_TOURNAMENT)
        End If

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Dim _sep() As String

        ' A user already in a game may only invite while that game is still initializing, and only
        ' if confirm_part(1) returns True.
        If is_playing() = True Then

            If currentGame.gameStatus <> GameStatusEnum.G_INITIALIZE Then
                MessageBox.Show("Vous jouez deja dans une autre partie", "lorriren", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Return
            End If

            If confirm_part(1) = False Then
                Exit Sub
            End If
        End If

        Dim tmp_pseudo As String
        tmp_pseudo = txtPseudo.Text.Trim

        If tmp_pseudo = "" Then
            MessageBox.Show("Veuillez entrer un pseudo")
            Exit Sub
        End If

        If Not isValidName(tmp_pseudo) Then
            MsgBox("Pseudo incorrect! Assurez vous de ne pas utiliser de caractères spéciaux")
            Exit Sub
        End If

        ' The typed name and the user's own name are both lowercased before comparing.
        If tmp_pseudo.ToLower = realNick(current_user.name.ToLower) Then
            MsgBox("Vous ne pouvez pas vous inviter vous meme !")
            Exit Sub
        End If

        ' An ignored user can be invited only after agreeing to remove them from the ignore list;
        ' answering No sends nothing.
        If arrayList_icase_indexOf(ignoreList, tmp_pseudo) <> -1 Then

            Dim msg As String = "Vous essayez d'inviter un utilisateur se trouvant dans votre liste noire." & vbNewLine & vbNewLine & _
            "Voulez vous retirer cet utilisateur maintenant et envoyer une invitation?"

            Dim dlgResult As DialogResult = MessageBox.Show(msg, "Confirmation", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If dlgResult <> DialogResult.Yes Then
                Exit Sub
            Else
                ignoreList_remove_user(tmp_pseudo)
            End If
        End If


        Dim cmdcode As String

        Dim game_type As GameTypeEnum
        Dim timelimit As Integer

        If cmbGameType.SelectedIndex = 0 Then
            game_type = GameTypeEnum.G_CLASSIC
        Else
            game_type = GameTypeEnum.G_TOURNAMENT
        End If


        ' Field order: GINVITE <nick> <C|T> <seconds per move> <seconds per player> <game seconds>
        ' <A|S> +<flags>. For example, a rated classic game at 180 seconds with no game limit and
        ' the contest box unchecked gives "GINVITE <nick> C 180 0 0 S +".
        cmdcode = "GINVITE"
        cmdcode = cmdcode & " " & Nick_V1(tmp_pseudo)

        If game_type = GameTypeEnum.G_CLASSIC Then
            cmdcode = cmdcode & " " & "C"
        Else
            cmdcode = cmdcode & " " & "T"
        End If

        ' TIME LIMIT...
        ' for CLASSIC game only:
        If game_type = GameTypeEnum.G_CLASSIC Then
            _sep = cbxTimeLimit.SelectedItem.ToString.Split(" "c)
            timelimit = CInt(_sep(0))
            cmdcode = cmdcode & " " & timelimit.ToString
        Else
            cmdcode = cmdcode & " " & 0
        End If

        ' for TOURNAMENT game only:
        If game_type = GameTypeEnum.G_TOURNAMENT Then
            _sep = cbxTimeLimit.SelectedItem.ToString.Split(" "c)
            ' Minutes become seconds: 25 minutes gives 1500.
            timelimit = 60 * CInt(_sep(0))
            cmdcode = cmdcode & " " & timelimit.ToString
        Else
            cmdcode = cmdcode & " " & 0
        End If

        ' Only classic games carry a game limit. A gameTimeLimit of 30 sends 1800; a tournament
        ' game always sends 0 here.
        If gameTimeLimit <> 0 And game_type = GameTypeEnum.G_CLASSIC Then
            ' GAME FREQUENCY
            timelimit = (60 * gameTimeLimit)
            cmdcode = cmdcode & " " & timelimit.ToString
        Else
            cmdcode = cmdcode & " " & 0
        End If

        If chkOptContestMode.Checked = True Then
            cmdcode = cmdcode & " " & "A"
        Else
            cmdcode = cmdcode & " " & "S"
        End If

        ' Flag letters follow the "+" with no separator; if no option is set, the command ends in
        ' a bare "+".
        cmdcode = cmdcode & " +"

        ' parameters
        ' a: automatic contest
        ' s: semi-automatic contest

        ' w: don't record game: not rated
        ' v: verbose: event detection
        ' i: invitation only

        If opt_gameRated = False Then
            cmdcode &= "w"
        End If

        ' Event detection needs the user to accept the terms dialog; a No reply returns without
        ' sending anything.
        If opt_eventDetect Then

            Dim _msgtxt As New frmEventDetectTerms
            _msgtxt.ShowInTaskbar = False

            ' TopMost is handed to the terms dialog so it stays above this form, then handed back
            ' once the dialog closes.
            Me.TopMost = False
            _msgtxt.TopMost = True

            _msgtxt.ShowDialog()

            Me.TopMost = True

            If _msgtxt.reply = DialogResult.No Then
                _msgtxt.Close()
                Exit Sub
            End If

            _msgtxt.Close()

            cmdcode = cmdcode & "v"
        End If

        If opt_invitedOnly Then
            ' invitation only
            cmdcode = cmdcode & "i"
        End If

        ' The command is terminated with a newline.
        Gsend(cmdcode & vbNewLine)

        GameHistory_addMessage("Invitation envoyée à " & tmp_pseudo & vbNewLine, Color.Red, "")

        action_cancelled = False

        ' The form is hidden rather than closed, so the instance and its fields stay available to
        ' the caller.
        Me.Hide()

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        action_cancelled = True
        Me.Hide()

    End Sub

    ''' <summary>
    ''' Typing is blocked, keeping the item text in the format that btnOK_Click parses.
    ''' </summary>
    Private Sub cbxTimeLimit_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cbxTimeLimit.KeyPress

        e.Handled = True

    End Sub

    Private Sub cbxTimeLimit_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxTimeLimit.SelectedIndexChanged
    End Sub

    Private Sub btnOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOptions.Click

        ' Tells the options form which form opened it, before showing it modally over this one.
        frmGameOptions.from = Me.Name
        frmGameOptions.ShowDialog(Me)

        ' Runs after the modal dialog closes, so it shows the option text as it stands then.
        lblOptions.Text = options_changed


    End Sub

End Class
