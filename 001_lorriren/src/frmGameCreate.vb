' Collects the settings for a new game and turns them into one space-separated GCREATE command
' line sent to the server. The constructor fills the combos and calls Game_select to load the time
' choices, and the Load handler resets the public option fields that btnOK reads. The PM text
' boxes and scroll bars mirror each other through their TextChanged and Scroll handlers. btnOK
' checks the play state and the PM range, builds the command, may show the event-detection terms
' dialog, then sends it and hides the form. Choosing the third game type leaves a value in
' frmMain1.dialogReturnedValue and closes this form.
Option Compare Text

#Region "Imports"

Imports lorriren.modApi
Imports lorriren.modFunctions
Imports lorriren.modMain

#End Region

Public Class frmGameCreate

#Region "Attributes"

    ''' <summary>
    ''' Minutes; btnOK multiplies it by 60 and sends it only for classic games, so 0 or a tournament
    ''' game sends 0.
    ''' </summary>
    Public gameTimeLimit As Integer
    ''' <summary>
    ''' When False, btnOK appends the "w" flag after the "+" field.
    ''' </summary>
    Public opt_gameRated As Boolean
    ''' <summary>
    ''' Copied into lblOptions once the options dialog returns.
    ''' </summary>
    Public options_changed As String
    ''' <summary>
    ''' When True, btnOK shows the terms dialog before adding the "v" flag.
    ''' </summary>
    Public opt_eventDetect As Boolean
    ''' <summary>
    ''' When True, btnOK appends the "i" flag.
    ''' </summary>
    Public opt_invitedOnly As Boolean

#End Region

#Region "Events"

    ''' <summary>
    ''' Owner-draws each entry: an icon box at the left, as wide as the item is high, then the text.
    ''' With a 20-pixel item and a 14-pixel font, the box is (2, top+2, 20, 15) and the text starts
    ''' at x 25, y top+3. Entries 0 to 2 get resource icons and any later entry gets a red square.
    ''' Text is white when selected or in the edit area, black otherwise. Index -1 draws only the
    ''' background.
    ''' </summary>
    Private Sub cmbGameType_DrawItem(sender As Object, e As System.Windows.Forms.DrawItemEventArgs) Handles cmbGameType.DrawItem

        e.DrawBackground()
        e.DrawFocusRectangle()
        If e.Index >= 0 Then
            Dim rec_img As Rectangle
            rec_img = New Rectangle(2, e.Bounds.Top + 2, e.Bounds.Height, e.Bounds.Height - 5)

            Dim txt As System.Drawing.Brush = Brushes.White
            e.DrawBackground()
            e.DrawFocusRectangle()

            If (e.State And DrawItemState.Selected) = DrawItemState.Selected OrElse (e.State And DrawItemState.ComboBoxEdit) = DrawItemState.ComboBoxEdit Then
                txt = Brushes.White
            Else
                txt = Brushes.Black
            End If

            e.Graphics.DrawString(CType(sender, ComboBox).Items(e.Index).ToString(), CType(sender, ComboBox).Font, txt, e.Bounds.Height + 5, (e.Bounds.Height - CType(sender, ComboBox).Font.Height) \ 2 + e.Bounds.Top)


            If e.Index = 0 Then
                e.Graphics.DrawImage(My.Resources.faq, rec_img)
            ElseIf e.Index = 1 Then
                e.Graphics.DrawImage(My.Resources.Wait_16, rec_img)
            ElseIf e.Index = 2 Then
                e.Graphics.DrawImage(My.Resources.monitor_view, rec_img)
            Else
                Dim clr As Color = Color.Red

                Using p As New Pen(clr), b As New SolidBrush(clr)
                    e.Graphics.DrawRectangle(p, rec_img)
                    e.Graphics.FillRectangle(b, rec_img)
                End Using

            End If
        End If
    End Sub

    Public Sub New()

        ' Cet appel est requis par le concepteur.
        InitializeComponent()

        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().
        Me.cmbGameType.SelectedIndex = 0
        ' Setting the type index to 0 already runs SelectedIndexChanged; the explicit Game_select
        ' call still fills the time combo if that event did not fire.
        Me.cbxNbUser.SelectedIndex = 1
        Game_select(GameTypeEnum.G_CLASSIC)
        Me.HSBPMMax.Minimum = 0
        Me.HSBPMMax.Maximum = 10010
        ' Assigning the text runs txtMaxPM_TextChanged, which moves HSBPMMax to 9999.
        Me.txtMaxPM.Text = "9999"
    End Sub

    Private Sub frmGameCreate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Init some options
        Me.lblOptions.Text = ""
        Me.gameTimeLimit = 0
        Me.opt_gameRated = True
        Me.opt_invitedOnly = False
        Me.options_changed = ""
        Me.opt_eventDetect = False


        ' Index 2 is the computer-opponent entry, so it is reset to 0. That reload of the classic
        ' times runs through SelectedIndexChanged.
        If (Me.cmbGameType.SelectedIndex = 2) Then Me.cmbGameType.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Refills cbxTimeLimit with five choices and selects the last, 180 seconds or 25 minutes.
    ''' btnOK reads the number before the first space, so each item must start with it. Other enum
    ''' values leave the combo unchanged.
    ''' </summary>
    Private Sub Game_select(ByVal typeGame As GameTypeEnum)

        Dim i As Integer
        Dim timeOpt As Integer() = New Integer() {60, 90, 120, 150, 180}
        Dim coupOpt As Integer() = New Integer() {5, 10, 15, 20, 25}

        Select Case typeGame
            'RAPIDE
            Case GameTypeEnum.G_CLASSIC

                'Initialise le combo tps pour un coup
                Me.lblTimeLimit.Text = "Temps par coup"
                Me.cbxTimeLimit.Items.Clear()

                For i = 0 To timeOpt.Length - 1
                    Me.cbxTimeLimit.Items.Add(timeOpt(i) & " secondes")
                Next
                Me.cbxTimeLimit.SelectedIndex = 4

                'LONGUE
            Case GameTypeEnum.G_TOURNAMENT

                'Initialise le combo nbcoups
                Me.lblTimeLimit.Text = "Temps par joueurs"
                Me.cbxTimeLimit.Items.Clear()

                For i = 0 To coupOpt.Length - 1
                    Me.cbxTimeLimit.Items.Add(coupOpt(i) & " minutes")
                Next
                Me.cbxTimeLimit.SelectedIndex = 4

        End Select
        Me.btnOK.Text = "Créer"
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Field order is GCREATE, C or T, player count, seconds per move, seconds per player, computer
    ''' time in seconds, A or S, min PM, max PM, then "+" with flags. A classic game at 150 seconds,
    ''' no computer time, no contest, PM 0 to 9999, rated: "GCREATE C &lt;players&gt; 150 0 0 S 0
    ''' 9999 +".
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Dim s As String
        Dim splitstring As String
        Dim timeLimit As Integer
        Dim gametype As GameTypeEnum

        ' Obtention du type de partie
        If Me.cmbGameType.SelectedIndex = 0 Then
            gametype = GameTypeEnum.G_CLASSIC
        Else
            gametype = GameTypeEnum.G_TOURNAMENT
        End If

        'Verifier si je joue deja
        If (is_playing()) Then
            'Je joue deja mais en tant qu'observateur
            'Rq: ID systeme pour verifier une bonne initialisation

            If (currentGame.gameStatus <> GameStatusEnum.G_INITIALIZE) Then
                MessageBox.Show("Vous jouez deja dans une autre partie", "lorriren", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return
            Else
                ' A current game still in G_INITIALIZE may be replaced only if confirm_part(1)
                ' returns True. Any other status stops creation above.
                If Not confirm_part(1) Then Exit Sub
            End If
        End If

        ' verification du niveau comme il faut
        If Val(Me.txtMinPM.Text) < 0 Then
            ' Val reads only leading digits, so empty text counts as 0. An empty minimum passes,
            ' while an empty maximum fails the 1000 floor below.
            MessageBox.Show("Veuillez corriger le PM minimum des adversaires")
            Return
        End If
        If Val(Me.txtMaxPM.Text) > 9999 Then
            MessageBox.Show("Le PM maximum des adversaires est trop grand, veuillez corriger")
            Return
        End If
        If Val(Me.txtMaxPM.Text) < 1000 Then
            MessageBox.Show("Le PM maximum des adversaires est trop petit, veuillez corriger")
            Return
        End If
        If Val(Me.txtMinPM.Text) > Val(Me.txtMaxPM.Text) Then
            MessageBox.Show("Le PM minimal ne peut pas etre supérieur au PM maximal")
            Return
        End If

        'Contruire la phrase de commande
        s = "GCREATE"


        ' Type de partie
        If (gametype = GameTypeEnum.G_CLASSIC) Then
            s &= " C"
        ElseIf (gametype = GameTypeEnum.G_TOURNAMENT) Then
            s &= " T"
        End If

        ' Nombre de joueurs
        s &= " " & Me.cbxNbUser.SelectedItem.ToString

        ' Temps de reflexion
        If (gametype = GameTypeEnum.G_CLASSIC) Then

            'RAPIDE
            splitstring = Me.cbxTimeLimit.SelectedItem.ToString.Split(" ")(0)
            ' "150 secondes" gives 150.
            timeLimit = CInt(splitstring)
            s &= " " & timeLimit.ToString

        Else
            ' autres types
            s &= " " & CStr(0)
        End If

        ' Temps tournante
        If (gametype = GameTypeEnum.G_TOURNAMENT) Then

            'LONGUE
            splitstring = Me.cbxTimeLimit.SelectedItem.ToString.Split(" ")(0)
            timeLimit = CInt(splitstring)
            ' "25 minutes" gives 25, sent as 1500 seconds.
            timeLimit *= 60
            s &= " " & timeLimit.ToString

        Else
            ' autres types
            s &= " " & CStr(0)
        End If

        ' Temps IA
        If ((Me.gameTimeLimit <> 0) And (gametype = GameTypeEnum.G_CLASSIC)) Then
            ' For example, 3 minutes is sent as 180.
            timeLimit = Me.gameTimeLimit * 60
            s &= " " & timeLimit.ToString
        Else
            ' autres types
            s &= " " & CStr(0)
        End If

        ' Contest mode
        If (Me.chkOptContestMode.Checked) Then
            s &= " A"
        Else
            s &= " S"
        End If

        ' PM
        s &= " " & CInt(Val(Me.txtMinPM.Text))
        s &= " " & CInt(Val(Me.txtMaxPM.Text))

        ' Other options (from game options form)
        s &= " +"

        ' Calculated levels
        If (Not Me.opt_gameRated) Then
            ' Flags follow "+" with no separator; with none set, "+" alone ends the line.
            s &= "w"
        End If

        ' Event detection
        If (Me.opt_eventDetect) Then
            ' This form drops TopMost so the modal terms dialog shows above it, then takes it
            ' back. A No reply abandons the whole command and leaves this form open.
            Dim form As New frmEventDetectTerms
            form.ShowInTaskbar = False
            Me.TopMost = False
            form.TopMost = True
            form.ShowDialog()
            Me.TopMost = True

            If (form.reply = DialogResult.No) Then
                form.Close()
                Exit Sub
            End If

            form.Close()
            s &= "v"
        End If

        ' Private games?
        If (Me.opt_invitedOnly) Then
            s &= "i"
        End If

        ' Below CONNECTED nothing is sent, but the form still hides.
        If current_user.state < UserStatusEnum.CONNECTED Then
            MsgBox("Impossible de créer une partie." & vbCrLf & "Vous n'êtes pas connecté au serveur.", MsgBoxStyle.Information)
        Else
            ' The command ends with CRLF. The history note is added only when something was
            ' actually sent.
            Gsend(s & vbCrLf)
            GameHistory_addMessage("Invitation envoyée" & vbCrLf, Color.Red, "")
        End If

        ' Hiding keeps this instance, so its option fields and control values are still there the
        ' next time it is shown.
        Me.Hide()

    End Sub

    ''' <summary>
    ''' Swallowing every key keeps the combo to list choices only. The other combo KeyPress handlers
    ''' do the same.
    ''' </summary>
    Private Sub cmbGameType_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbGameType.KeyPress
        e.Handled = True
    End Sub

    Private Sub cmbGameType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbGameType.SelectedIndexChanged

        If (Me.cmbGameType.SelectedIndex = 0) Then
            Game_select(GameTypeEnum.G_CLASSIC)
        ElseIf (Me.cmbGameType.SelectedIndex = 1) Then
            Game_select(GameTypeEnum.G_TOURNAMENT)
        Else
            ' The computer-opponent choice passes "GCREATE"-free control back: frmMain1 receives
            ' "GameCreateBot" and this form closes. lblChooseOrdi reaches this path by selecting
            ' index 2.
            frmMain1.dialogReturnedValue = "GameCreateBot"
            Me.Close()
        End If

    End Sub

    Private Sub btnOptions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOptions.Click
        ' Show options dialog form
        frmGameOptions.from = Me.Name
        frmGameOptions.ShowInTaskbar = False

        Me.TopMost = False
        frmGameOptions.TopMost = True
        frmGameOptions.ShowDialog()
        Me.TopMost = True

        Me.lblOptions.Text = Me.options_changed
    End Sub

    Private Sub cbxTimeLimit_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cbxTimeLimit.KeyPress
        e.Handled = True
    End Sub

    Private Sub cbxTimeLimit_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxTimeLimit.SelectedIndexChanged

    End Sub

    Private Sub cbxNbUser_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cbxNbUser.KeyPress
        e.Handled = True
    End Sub

    Private Sub txtMinPM_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMinPM.KeyPress
        ' Only backspace (code 8) and digits get through; any other key shows a message and is
        ' dropped.
        If (Not Asc(e.KeyChar) = 8) And Not Char.IsDigit(e.KeyChar) Then
            MsgBox("Le PM doit etre un nombre")
            e.Handled = True
        End If
    End Sub

    Private Sub txtMinPM_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMinPM.TextChanged
        ' Skips the write when the text already matches the bar, as after a Scroll update.
        If Not (Me.txtMinPM.Text = Me.HSBPMMin.Value.ToString) Then
            Me.HSBPMMin.Value = Val(Me.txtMinPM.Text)
        End If
    End Sub

    Private Sub txtMaxPM_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMaxPM.KeyPress
        If (Not Asc(e.KeyChar) = 8) And Not Char.IsDigit(e.KeyChar) Then
            MsgBox("Le PM doit etre un nombre")
            e.Handled = True
        End If
    End Sub

    Private Sub txtMaxPM_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMaxPM.TextChanged
        If Not (Me.txtMaxPM.Text = Me.HSBPMMax.Value.ToString) Then
            Me.HSBPMMax.Value = Val(Me.txtMaxPM.Text)
        End If
    End Sub

    Private Sub cbxNbUser_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxNbUser.SelectedIndexChanged

    End Sub

    Private Sub HSBPMMin_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles HSBPMMin.Scroll
        Me.txtMinPM.Text = Math.Min(Me.HSBPMMin.Value, 9999).ToString
    End Sub

    Private Sub HSBPMMax_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles HSBPMMax.Scroll
        ' HSBPMMax's Maximum is 10010, so the text is capped at 9999 to stay within the limit
        ' btnOK enforces.
        Me.txtMaxPM.Text = Math.Min(Me.HSBPMMax.Value, 9999).ToString
    End Sub

    Private Sub lblChooseOrdi_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblChooseOrdi.LinkClicked
        Me.cmbGameType.SelectedIndex = 2
    End Sub

#End Region

End Class
