' Dialog for creating a game. The three mode radio buttons all go through TimeGame_Select, which
' shows the time or level controls for that mode and locks the opponent settings in computer mode.
' Loading selects classic mode and the default list entries. OK checks the PM range, builds a
' space-separated GCREATE command from the form, hands it to Gsend and closes. Option Compare Text
' makes the mode string comparisons ignore case.
Option Compare Text
Public Class frmGameCreate_old

    Private Sub radClassic_CheckedChanged(sender As Object, e As EventArgs) Handles radClassic.CheckedChanged
        Call TimeGame_Select("CLASSIC")
    End Sub

    Private Sub radCompetition_CheckedChanged(sender As Object, e As EventArgs) Handles radCompetition.CheckedChanged
        Call TimeGame_Select("TOURNAMENT")
    End Sub

    Private Sub radOrdinateur_CheckedChanged(sender As Object, e As EventArgs) Handles radOrdinateur.CheckedChanged
        Call TimeGame_Select("ORDINATEUR")
    End Sub

    ''' <summary>
    ''' Each flag is set from a plain string comparison, so any string other than the three modes
    ''' hides every mode-specific control and leaves the opponent controls enabled.
    ''' </summary>
    Public Sub TimeGame_Select(ByVal typeGame As String)

        lblTurnTimeLimit.Visible = typeGame = "CLASSIC"

        cbxTurnTimeLimit.Visible = typeGame = "CLASSIC"
        chkGameTimeLimit.Visible = typeGame = "CLASSIC"
        cbxGameTimeLimit.Visible = typeGame = "CLASSIC"

        lblPlayerTimeLimit.Visible = typeGame = "TOURNAMENT"
        cbxPlayerTimeLimit.Visible = typeGame = "TOURNAMENT"

        lblNiveauOrdi.Visible = typeGame = "ORDINATEUR"
        cbxNiveauOrdi.Visible = typeGame = "ORDINATEUR"

        cbxNbUser.Enabled = typeGame <> "ORDINATEUR"
        txtMinPM.Enabled = typeGame <> "ORDINATEUR"
        txtMaxPM.Enabled = typeGame <> "ORDINATEUR"
        chkOptContestMode.Visible = typeGame <> "ORDINATEUR"
        btnOptions.Enabled = typeGame <> "ORDINATEUR"


        If typeGame = "ORDINATEUR" Then
            btnOK.Text = "Demarrer"
        Else
            btnOK.Text = "Créer"

        End If

    End Sub

    Private Sub frmGameCreate1_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Checking the button raises radClassic_CheckedChanged, so the first layout is the classic
        ' one before any list entry is chosen.
        radClassic.Checked = True

        cbxTurnTimeLimit.SelectedIndex = 3
        cbxGameTimeLimit.SelectedIndex = 5
        cbxPlayerTimeLimit.SelectedIndex = 3
        cbxNbUser.SelectedIndex = 1
        cbxNiveauOrdi.SelectedIndex = 9
    End Sub

    Private Sub chkGameTimeLimit_CheckedChanged(sender As Object, e As EventArgs) Handles chkGameTimeLimit.CheckedChanged
        cbxGameTimeLimit.Enabled = chkGameTimeLimit.Checked

    End Sub

    Private Sub cbxTimeByTurn_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbxTurnTimeLimit.SelectedIndexChanged

    End Sub

    Private Sub cbxTimeByTurn_TextChanged(sender As Object, e As EventArgs) Handles cbxTurnTimeLimit.TextChanged

    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Close()

    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click

        ' The IsNumeric checks must come before the CInt checks, because CInt throws on text that
        ' is not numeric.
        If Not IsNumeric(txtMinPM.Text) Then
            MessageBox.Show("Veuillez corriger le PM minimum des adversaires")
            Exit Sub
        End If

        If Not IsNumeric(txtMaxPM.Text) Then
            MessageBox.Show("Veuillez corriger le PM maximum des adversaires")
            Exit Sub
        End If

        If CInt(txtMinPM.Text) < 0 Then
            MessageBox.Show("Veuillez corriger le PM minimum des adversaires")
            Exit Sub
        End If

        If CInt(txtMaxPM.Text) > 9999 Then
            MessageBox.Show("Veuillez corriger le PM maximum des adversaires")
            Exit Sub
        End If

        If CInt(txtMinPM.Text) > CInt(txtMaxPM.Text) Then
            MessageBox.Show("Le PM minimal ne peut pas etre supérieur au PM maximal")
            Exit Sub
        End If

        ' With classic mode, player item "2", turn item "30 …", game limit checked on "10 …",
        ' contest off and PM 0 to 9999, the result is "GCREATE C 2 30 0 600 S 0 9999 +".
        Dim cmd As String = "GCREATE"

        If radClassic.Checked Then
            cmd += " C"
        ElseIf radCompetition.Checked Then
            cmd += " T"
        Else
            cmd += " B"
        End If

        cmd += " " + cbxNbUser.SelectedItem.ToString



        Dim t_turn As Integer
        Dim t_game As Integer
        If radClassic.Checked Then
            ' Only the number before the first space of the item text is used, so every list item
            ' must start with an integer.
            t_turn = CInt(cbxTurnTimeLimit.SelectedItem.ToString().Split(" "c)(0))
            cmd += " " + t_turn.ToString
            cmd += " " + 0.ToString
            If chkGameTimeLimit.Checked Then
                t_game = 60 * CInt(cbxGameTimeLimit.SelectedItem.ToString().Split(" "c)(0))
                cmd += " " + t_game.ToString
            Else
                cmd += " " + 0.ToString
            End If
        ElseIf radCompetition.Checked Then
            ' The three time fields are always sent in the same order: turn, player, game.
            ' Tournament fills only the middle field, and classic fills the first and last.
            t_game = 60 * CInt(cbxPlayerTimeLimit.SelectedItem.ToString().Split(" "c)(0))
            cmd += " " + 0.ToString
            cmd += " " + t_game.ToString
            cmd += " " + 0.ToString
        Else
            cmd += " " + 0.ToString
            cmd += " " + 0.ToString
            cmd += " " + 0.ToString
        End If

        ' In computer mode this checkbox is hidden but still read, so an earlier tick still sends
        ' A.
        If chkOptContestMode.Checked Then
            cmd += " " + "A"
        Else
            cmd += " " + "S"
        End If
        ' The values are re-emitted through CInt, so text such as "007" is sent as 7.
        cmd += " " + CInt(txtMinPM.Text).ToString
        cmd += " " + CInt(txtMaxPM.Text).ToString
        cmd += " " + "+"

        Gsend(cmd)
        Me.Close()

    End Sub
End Class
