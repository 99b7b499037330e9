' Lets a player pick extra game options and hands them to the form that opened it. The caller puts
' its own form name in from before showing the dialog. OK then writes the chosen values into that
' form's public fields and its options_changed marker; a from matching neither form receives
' nothing. Option Compare Text makes those name comparisons ignore case. Checking any option
' requires a contributor level of at least 2.
Option Compare Text
Public Class frmGameOptions

    Public from As String 'Pour savoir quelle est la fenetre d'appel

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub chkGameTimeLimit_CheckedChanged(sender As Object, e As EventArgs) Handles chkGameTimeLimit.CheckedChanged
        cbxGameTimeLimit.Enabled = chkGameTimeLimit.Checked
        If cbxGameTimeLimit.Enabled Then
            ' The box becomes editable while enabled, but the KeyPress handler discards every key,
            ' so only picks from the list change the value.
            cbxGameTimeLimit.DropDownStyle = ComboBoxStyle.DropDown
        Else
            cbxGameTimeLimit.DropDownStyle = ComboBoxStyle.DropDownList
        End If
    End Sub

    Private Sub frmGameOptions_Load(sender As Object, e As EventArgs) Handles Me.Load
        cbxGameTimeLimit.DropDownStyle = ComboBoxStyle.DropDownList
        ' Defaults to the fourth list entry, so the list must hold at least four items when the
        ' form loads.
        cbxGameTimeLimit.SelectedIndex = 3
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Dim iRequired As Boolean = chkGameTimeLimit.Checked Or chkGameRated.Checked Or chkEventDetect.Checked Or chkInvitedOnly.Checked 'Pour savoir si ce niveau de membrre est necessaire

        'Reset values
        If from = frmGameCreate.Name Then
            ' The marker is cleared before the level check, so a refused attempt leaves the caller
            ' showing no added options.
            frmGameCreate.options_changed = ""
        ElseIf from = frmGameInvite.Name Then
            frmGameInvite.options_changed = ""
        End If

        ' Options refused to a non-contributor reach no calling form.
        If iRequired And current_user.infos.contribLevel < 2 Then
            MsgBox("Options réservées aux membres contributeurs.", MsgBoxStyle.Information)
            ' Returns without hiding, so the dialog stays open and the player can untick options.
            Exit Sub
        End If

        'Time limit
        If chkGameTimeLimit.Checked Then
            If from = frmGameCreate.Name Then
                ' Keeps the text before the first space, so an entry such as "15 min" gives 15,
                ' and a non-numeric first word makes the conversion throw. When the box is
                ' unchecked, the caller keeps its earlier limit.
                frmGameCreate.gameTimeLimit = CType(cbxGameTimeLimit.SelectedItem.ToString.Split(" ")(0), Integer)
            ElseIf from = frmGameInvite.Name Then
                frmGameInvite.gameTimeLimit = CType(cbxGameTimeLimit.SelectedItem.ToString.Split(" ")(0), Integer)
            End If
        End If
        'Game rated
        If from = frmGameCreate.Name Then
            frmGameCreate.opt_gameRated = Not chkGameRated.Checked
        ElseIf from = frmGameInvite.Name Then
            frmGameInvite.opt_gameRated = Not chkGameRated.Checked
        End If
        'Event Detect
        If from = frmGameCreate.Name Then
            frmGameCreate.opt_eventDetect = chkEventDetect.Checked
        ElseIf from = frmGameInvite.Name Then
            frmGameInvite.opt_eventDetect = chkEventDetect.Checked
        End If
        'Invited only
        If from = frmGameCreate.Name Then
            frmGameCreate.opt_invitedOnly = chkInvitedOnly.Checked
        ElseIf from = frmGameInvite.Name Then
            frmGameInvite.opt_invitedOnly = chkInvitedOnly.Checked
        End If
        If iRequired Then
            If from = frmGameCreate.Name Then
                frmGameCreate.options_changed = "*Options ajoutées"
            ElseIf from = frmGameInvite.Name Then
                frmGameInvite.options_changed = "*Options ajoutées"
            End If
        End If

        ' The form is hidden rather than closed as Cancel does, so the form instance and its
        ' control states remain.
        Me.Hide()
    End Sub

    Private Sub cbxGameTimeLimit_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cbxGameTimeLimit.KeyPress
        e.Handled = True
    End Sub

    Private Sub cbxGameTimeLimit_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbxGameTimeLimit.SelectedIndexChanged

    End Sub

    Private Sub lblEventDetectHelp_Click(sender As Object, e As EventArgs) Handles lblEventDetectHelp.Click
        MessageBox.Show("Verifie si les utilisateurs de cette partie reduisent la fenêtre de jeu pour utiliser des logiciels d'aide." & vbCrLf & "Un message est dans ce cas envoyé à tous les joueurs de la partie.", "Lorriren", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub chkEventDetect_CheckedChanged(sender As Object, e As EventArgs) Handles chkEventDetect.CheckedChanged

    End Sub
End Class
