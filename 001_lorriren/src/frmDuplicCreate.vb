Option Compare Text

Public Class frmDuplicCreate
    Public opt_gameRated As Boolean
    Public options_changed As String
    Public opt_eventDetect As Boolean
    Public opt_invitedOnly As Boolean

    Private Sub btnOptions_Click(sender As Object, e As EventArgs) Handles btnOptions.Click

        frmGDOptions.ShowInTaskbar = False
        ' This form is TopMost, so it drops that flag while the options dialog is shown, then
        ' takes it back.
        Me.TopMost = False
        frmGDOptions.TopMost = True
        frmGDOptions.ShowDialog()
        Me.TopMost = True
        ' options_changed is read back after the dialog closes.
        lblOptions.Text = options_changed

    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Dim str As String
        Dim local_timelimit As Integer

        If is_playing() Then ' je suis en état de jouer

            If currentGame.gameStatus <> GameStatusEnum.G_INITIALIZE Then
                MessageBox.Show("Vous jouez deja dans une autre partie", "lorriren", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            If confirm_part(1) = False Then Exit Sub

        End If
        ' le minimum de PM ne doit pas etre inferieur a 0
        If Val(txtMinPM.Text) < 0 Then
            MessageBox.Show("Veuillez corriger le PM minimum des adversaires")
            Exit Sub
        End If

        ' le maximum de PM ne doit pas etre superieur a 9999
        If Val(txtMaxPM.Text) > 9999 Then
            MessageBox.Show("Le PM maximum des adversaires est trop grand, veuillez corriger")
            Exit Sub
        End If

        ' le maximum de PM ne doit pas etre inferieur a 1000
        If Val(txtMaxPM.Text) < 1000 Then
            MessageBox.Show("Le PM maximum des adversaires est trop petit, veuillez corriger")
            Exit Sub
        End If

        ' le maximum de PM doit etre superieur au minimum de PM
        If Val(txtMinPM.Text) > Val(txtMaxPM.Text) Then
            MessageBox.Show("Le PM minimal ne peut pas etre supérieur au PM maximal")
            Exit Sub
        End If

        ' le minimum d'utilisateurs ne doit pas etre inferieur a 1
        If Val(txtMinUser.Text.Trim) < 1 Then
            MessageBox.Show("Le nombre de joueurs minimum incorrect")
            Exit Sub
        End If

        ' le nombre minimum de joueurs pas superieur a 30
        If (Val(txtMinUser.Text.Trim) > 30) Then
            MessageBox.Show("Nombre de joueurs minimum trop grand")
            Exit Sub
        End If

        ' With defaults plus event detection, the command reads "DCREATE 1 180 0 9999 +v
        ' :subject". The fields are space-separated in this fixed order.
        str = "DCREATE"

        ' ajoute le nombre minimum de joueurs souhaites
        str = str + " " + CStr(CInt(Val(txtMinUser.Text.Trim)))

        ' on ajoute le temps par coup voulu
        local_timelimit = CInt(cbxTimeLimit.SelectedItem.ToString.Split(" "c)(0))
        ' The time is the number before the first space of the selected item, so "180 secondes"
        ' gives 180.
        str = str + " " + local_timelimit.ToString

        ' ajoute le minimum de PM
        str = str + " " + CStr(CInt(Val(txtMinPM.Text)))
        ' ajoute le maximum de PM
        str = str + " " + CStr(CInt(Val(txtMaxPM.Text)))

        ' ajoute les options minimes de creation de la table
        str = str + " +"
        ' The flag block always starts with "+", even when no flag follows. "w" is added only for
        ' an unrated game.
        If opt_gameRated = False Then
            str = str + "w"
        End If
        If opt_eventDetect = True Then
            ' traite la logique d'approbation du terme de la detection automatique des parties
            Dim frmEvent As New frmEventDetectTerms
            frmEvent.ShowInTaskbar = False
            Me.TopMost = False
            frmEvent.TopMost = True
            frmEvent.ShowDialog()
            Me.TopMost = True
            ' Refusing the terms stops before anything is sent and leaves this dialog open.
            If frmEvent.reply = DialogResult.No Then
                frmEvent.Close()
                Exit Sub
            Else
                frmEvent.Close()
            End If
            str = str + "v"
        End If
        If opt_invitedOnly = True Then
            str = str + "i"
        End If

        ' le sujet du jeu est ajoute avec ":"
        If txtSubject.Text.Trim <> "" Then
            ' The subject goes last, after every space-separated field.
            str = str + " :" + txtSubject.Text.Trim
        End If

        If current_user.state < UserStatusEnum.CONNECTED Then
            MsgBox("Impossible de créer une partie." + vbNewLine + "Vous n'êtes pas connecté au serveur.", vbOKOnly + MsgBoxStyle.Information)
        Else
            Gsend(str)
        End If
        ' The dialog closes whether or not the request was sent.
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub txtMinUser_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtMinUser.KeyPress
        ' Code 8 is backspace. Pasted text is not filtered here, so btnOK_Click still checks the
        ' value with Val, where empty text gives 0.
        If ((Asc(e.KeyChar) <> 8) And Not Char.IsDigit(e.KeyChar)) Then
            MsgBox("Le nombre minimum de joueurs doit etre un nombre", MsgBoxStyle.OkOnly)
            e.Handled = True

        End If
    End Sub

    Private Sub txtMinUser_TextChanged(sender As Object, e As EventArgs) Handles txtMinUser.TextChanged

    End Sub

    Private Sub txtMinPM_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtMinPM.KeyPress
        If ((Asc(e.KeyChar) <> 8) And Not Char.IsDigit(e.KeyChar)) Then
            MsgBox("Le PM doit etre un nombre", MsgBoxStyle.OkOnly)
            e.Handled = True

        End If
    End Sub

    Private Sub txtMinPM_TextChanged(sender As Object, e As EventArgs) Handles txtMinPM.TextChanged

    End Sub

    Private Sub txtMaxPM_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtMaxPM.KeyPress
        If ((Asc(e.KeyChar) <> 8) And Not Char.IsDigit(e.KeyChar)) Then
            MsgBox("Le PM doit etre un nombre", MsgBoxStyle.OkOnly)
            e.Handled = True
        End If
    End Sub


    Private Sub txtMaxPM_TextChanged(sender As Object, e As EventArgs) Handles txtMaxPM.TextChanged

    End Sub

    Private Sub frmDuplicCreate_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim arr As Integer() = {60, 90, 120, 150, 180}

        lblOptions.Text = ""
        ' The options are reset on every load: rated, open to all, no event detection.
        opt_gameRated = True
        opt_invitedOnly = False
        options_changed = ""
        opt_eventDetect = False
        cbxTimeLimit.Items.Clear()
        For i As Integer = 0 To arr.Length - 1
            ' Keep the number first in each item, since btnOK_Click parses it back from the text.
            cbxTimeLimit.Items.Add(CStr(arr(i)) + " secondes")
        Next
        ' Index 4 selects 180 seconds and makes sure SelectedItem is never Nothing when OK is
        ' clicked.
        cbxTimeLimit.SelectedIndex = 4

    End Sub

    ''' <summary>
    ''' Typed keys are swallowed so the time can only come from the list.
    ''' </summary>
    Private Sub cbxTimeLimit_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cbxTimeLimit.KeyPress
        e.Handled = True
    End Sub

    Private Sub cbxTimeLimit_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbxTimeLimit.SelectedIndexChanged

    End Sub
End Class
