''' <summary>
''' Dialog that, on OK, copies three checkbox choices into frmDuplicCreate's opt_ fields and accepts
''' any checked option only when the current user's contribLevel is at least 2.
''' </summary>
Public Class frmGDOptions

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub frmGDOptions_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Dim some_opts As Boolean = False

        ' Cleared first, so an OK with no box checked leaves no marker.
        frmDuplicCreate.options_changed = ""

        ' opt_gameRated is stored as the inverse of its checkbox, yet a checked box still counts
        ' as a selected option.
        frmDuplicCreate.opt_gameRated = Not chkGameRated.Checked
        If chkGameRated.Checked Then some_opts = True

        frmDuplicCreate.opt_eventDetect = chkEventDetect.Checked
        If chkEventDetect.Checked Then some_opts = True

        frmDuplicCreate.opt_invitedOnly = chkInvitedOnly.Checked
        If chkInvitedOnly.Checked Then some_opts = True

        If some_opts Then
            ' When this check refuses, Return skips Hide, so the dialog stays open for the user to
            ' uncheck options.
            If CInt(current_user.infos.contribLevel) < 2 Then
                MsgBox("Options réservées aux membres contributeurs.", MsgBoxStyle.Information)
                Return
            Else
                frmDuplicCreate.options_changed = "*Options ajoutées"
            End If
        End If

        ' Hides the form instead of closing it, unlike the cancel button.
        Hide()
    End Sub

    Private Sub lblEventDetectHelp_Click(sender As Object, e As EventArgs) Handles lblEventDetectHelp.Click
        MessageBox.Show("Verifie si les utilisateurs de cette partie reduisent la fenêtre de jeu pour utiliser des logiciels d'aide." + vbNewLine + _
                        "Un message est dans ce cas envoyé à tous les joueurs de la partie.", "Lorriren",
                        MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub chkEventDetect_CheckedChanged(sender As Object, e As EventArgs) Handles chkEventDetect.CheckedChanged

    End Sub

End Class
