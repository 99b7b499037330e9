''' <summary>
''' Lets the user pick the settings for a new game and sends them as one space-separated GCREATE
''' command through modFunctions.Gsend. Game_select records the game type and refills cbxTimeLimit
''' with that type's choices. btnOK_Click reads the chosen value back by taking the number before
''' the first space of the selected item. gameTimeLimit (in minutes) and added_options are public
''' fields; besides resetting them on load, this form only reads them, and lblOptions shows
''' added_options after the modal frmGameOptions closes. The bot button sends nothing: it sets
''' frmMain1.dialogReturnedValue and closes.
''' </summary>
Public Class frmGameCreate_old2
    Public selectedGameType As GameTypeEnum
    Public gameTimeLimit As Integer
    Public added_options As String

    Private Sub frmGameCreate_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' set default values
        cbxNbUser.SelectedIndex = 1
        ' Filling cbxTimeLimit here means btnOK can always read a SelectedItem; the default
        ' classic game starts at 180 secondes.
        Call Game_select(GameTypeEnum.G_CLASSIC)
        lblOptions.Text = ""
        gameTimeLimit = 0
        added_options = ""
    End Sub


    Private Sub Game_select(ByVal typeGame As GameTypeEnum)
        Dim iloop As Integer
        ' Each number must stay the first word of its item text, because btnOK_Click parses it
        ' back by splitting on a space.
        Dim defaultTimeLimit As Integer() = {60, 90, 120, 180}
        Dim tournamentTimeLimit As Integer() = {5, 10, 15, 20, 25}

        selectedGameType = typeGame
        Select Case typeGame

            Case GameTypeEnum.G_CLASSIC
                lblTimeLimit.Text = "Temps par coup"
                cbxTimeLimit.Items.Clear()
                For iloop = 0 To defaultTimeLimit.Length - 1
                    cbxTimeLimit.Items.Add(CStr(defaultTimeLimit(iloop)) & " secondes")
                Next
                ' Index 3 is the last entry, 180 secondes; the index must stay below the array's
                ' length.
                cbxTimeLimit.SelectedIndex = 3
            Case GameTypeEnum.G_TOURNAMENT
                lblTimeLimit.Text = "Temps par joueurs"
                cbxTimeLimit.Items.Clear()
                For iloop = 0 To tournamentTimeLimit.Length - 1
                    cbxTimeLimit.Items.Add(CStr(tournamentTimeLimit(iloop)) & " minutes")
                Next
                ' Index 4 selects 25 minutes, the last tournament entry.
                cbxTimeLimit.SelectedIndex = 4
        End Select
        btnOK.Text = "Créer"
    End Sub


#Region "interface"
    Private Sub btnClassic_Click(sender As Object, e As EventArgs) Handles btnClassic.Click
        Call Game_select(GameTypeEnum.G_CLASSIC)
    End Sub

    Private Sub btnCompetition_Click(sender As Object, e As EventArgs) Handles btnCompetition.Click
        Call Game_select(GameTypeEnum.G_TOURNAMENT)
    End Sub

    Private Sub btnBOT_Click(sender As Object, e As EventArgs) Handles btnBOT.Click
        modMain.frmMain1.dialogReturnedValue = "GameCreateBot"
        Me.Close()
    End Sub
#End Region

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click

        Dim command As String
        Dim tmpstring As String
        Dim value As Integer
        Dim minPM As Integer
        Dim maxPM As Integer

        ' Only min ≥ 0 and max ≤ 9999 are checked on their own; the step below also requires min ≤
        ' max.
        If Not Integer.TryParse(txtMinPM.Text, minPM) OrElse minPM < 0 Then
            MessageBox.Show("Veuillez corriger le PM minimum des adversaires")
            Exit Sub
        End If
        If Not Integer.TryParse(txtMaxPM.Text, maxPM) OrElse maxPM > 9999 Then
            MessageBox.Show("Veuillez corriger le PM maximum des adversaires")
            Exit Sub
        End If

        If CInt(txtMinPM.Text) > CInt(txtMaxPM.Text) Then
            MessageBox.Show("Le PM minimal ne peut pas etre supérieur au PM maximal")
            Exit Sub
        End If
        ' Field order is type, players, seconds per move, seconds per player, game limit in
        ' seconds, mode, min PM, max PM, end flag. For example: "GCREATE C n 180 0 0 S 0 9999 +".
        command = "GCREATE"

        If selectedGameType = GameTypeEnum.G_CLASSIC Then
            command = command & " C"

        ElseIf selectedGameType = GameTypeEnum.G_TOURNAMENT Then
            command = command & " T"
        End If
        'nb joueurs
        command = command & " " & cbxNbUser.SelectedItem.ToString
        'nombre de secondes par coup
        If (selectedGameType = GameTypeEnum.G_CLASSIC) Then
            tmpstring = cbxTimeLimit.SelectedItem.ToString
            ' "180 secondes" gives 180.
            value = CInt(tmpstring.Split(CChar(" "))(0))
            command = command & " " & value.ToString
        Else
            command = command & " " & CStr(0)
        End If

        'nombre de secondes par joueur
        If (selectedGameType = GameTypeEnum.G_TOURNAMENT) Then
            tmpstring = cbxTimeLimit.SelectedItem.ToString
            ' "25 minutes" gives 25 × 60 = 1500 seconds.
            value = CInt(tmpstring.Split(CChar(" "))(0)) * 60
            command = command & " " & value.ToString
        Else
            command = command & " " & CStr(0)
        End If
        'contraintes supplémentaires
        If (gameTimeLimit <> 0) And (selectedGameType = GameTypeEnum.G_CLASSIC) Then
            value = gameTimeLimit * 60
            command = command & " " & value.ToString
        Else
            command = command & " " & CStr(0)
        End If

        'Mode contestation
        If chkOptContestMode.Checked = True Then
            command = command & " A"
        Else
            command = command & " S"
        End If

        'pm val min, vmal max
        command = command & " " & CInt(txtMinPM.Text)
        command = command & " " & CInt(txtMaxPM.Text)
        'Flag de fin
        command = command & " +"
        modFunctions.Gsend(command)
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnOptions_Click(sender As Object, e As EventArgs) Handles btnOptions.Click
        frmGameOptions.ShowDialog()
        ' ShowDialog blocks, so the label shows added_options as it stands when the options dialog
        ' closes.
        lblOptions.Text = Me.added_options
    End Sub
End Class
