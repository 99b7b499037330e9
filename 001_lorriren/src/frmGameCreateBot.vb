''' <summary>
''' Form for starting a game against the computer. OK checks the chosen level against the user's
''' contribution level, asks for confirmation when the level is not 10, then sends a GBCREATE
''' command to the server if the user is connected. Cancel instead stores "Cancel" in
''' frmMain1.dialogReturnedValue.
''' </summary>
Public Class frmGameCreateBot

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        ' Users with a contribution level below 2 may only choose index 0 or 9, the levels 1 and
        ' 10 named in the message.
        If CInt(current_user.infos.contribLevel) < 2 AndAlso (cbxNiveauOrdi.SelectedIndex <> 0 And cbxNiveauOrdi.SelectedIndex <> 9) Then
            MsgBox("Seuls les membres contributeurs peuvent changer le niveau de l'ordinateur." & vbCrLf & "Essayez les niveaux 1 et 10", MsgBoxStyle.Information)
            Exit Sub
        End If

        If cbxNiveauOrdi.SelectedIndex <> 9 Then
            ' Answering No returns before anything is sent and leaves the form open.
            If MessageBox.Show("Seules les parties de niveau 10 sont prises en compte pour le changement de PMO." & vbCrLf & vbCrLf & "Continuer ?", "Lorriren", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.No Then Exit Sub
        End If

        Dim message As String = "GBCREATE "
        message &= " 2"
        ' Takes the number before the first space of the selected item and subtracts one, so an
        ' item starting with "10" sends " +L9".
        message &= " +L" & CStr(CInt(Val(cbxNiveauOrdi.SelectedItem.ToString.Split(Chr(32))(0))) - 1)

        If CInt(current_user.state) < 2 Then
            MsgBox("Impossible de créer une partie." & vbCrLf & "Vous n'êtes pas connecté au serveur.", MsgBoxStyle.Information)
        Else
            Gsend(message & vbCrLf)
        End If

        ' The form hides even when nothing was sent because the user is not connected.
        Me.Hide()

    End Sub

    Private Sub frmGameCreateBot_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Index 9 is applied only when nothing is selected, so an earlier choice survives when the
        ' hidden form is shown again.
        If cbxNiveauOrdi.SelectedIndex = -1 Then cbxNiveauOrdi.SelectedIndex = 9
        cbxTimeLimit.SelectedIndex = 0

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        frmMain1.dialogReturnedValue = "Cancel"
        Me.Hide()

    End Sub


    Private Sub cbxNiveauOrdi_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxNiveauOrdi.SelectedIndexChanged

    End Sub

    Private Sub cbxTimeLimit_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxTimeLimit.SelectedIndexChanged

    End Sub
End Class
