' Dialog that sends a channel invitation for a typed nickname to one of the user's active
' channels. Callers set coming_channel and then call load_channels before showing it.
' load_channels throws if coming_channel is Nothing. Channel names appear with '#' shown as '*'
' and are turned back into '#' when the INVITE line is sent. Because Option Compare Text is on,
' '=' string tests here ignore case.
Option Compare Text
Public Class frmChannelInvite

    Public coming_channel As String

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Dim user As String = txtPseudo.Text.Trim()

        If user = "" Then
            MessageBox.Show("Veuillez entrer un pseudo")
            Exit Sub
        End If

        If cmbChannel.SelectedIndex = -1 Then
            MessageBox.Show("Veuillez selectionner un salon")
            Exit Sub
        End If

        Dim chan As String = cmbChannel.SelectedItem.ToString()

        ' Both prefixes are matched without '#' anywhere in the name, because the list shows '*'
        ' instead. With a prefix "#game", a channel "*game12" matches, and Yes hands the nickname
        ' to the current-game invite dialog instead.
        If chan.ToLower().IndexOf(protoclConf.game_room_pref.Replace("#", "").ToLower()) <> -1 Or chan.ToLower().IndexOf(protoclConf.duplic_room_pref.Replace("#", "").ToLower()) <> -1 Then
            If MessageBox.Show("Vous essayez probablement d'inviter un joueur dans le salon d'une partie." & vbCrLf & "Vouliez vous plutôt inviter ce joueur dans la partie en cours ?", "Lorriren", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Me.Hide()
                frmCurrentGameInvite.txtPseudo.Text = user
                frmCurrentGameInvite.ShowDialog(frmMain1)
                Exit Sub
            End If
        End If

        'on controle le pseudo
        If Not isValidName(user) Then
            MsgBox("Pseudo incorrect! Assurez vous de ne pas utiliser de caractères spéciaux")
            Exit Sub
        End If
        If user.ToLower() = realNick(current_user.name.ToLower()) Then
            MsgBox("Vous ne pouvez pas vous inviter vous meme !")
            Exit Sub
        End If

        ' Answering Yes removes the nickname from the ignore list and the invitation is still
        ' sent. Answering No cancels without closing the dialog.
        If arrayList_icase_indexOf(ignoreList, user) <> -1 Then
            If MessageBox.Show("Vous essayez d'inviter un utilisateur se trouvant dans votre liste noire." & vbCrLf & vbCrLf & "Voulez vous retirer cet utilisateur maintenant et envoyer une invitation?", "Confirmation", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                ignoreList_remove_user(user)
            Else
                Exit Sub
            End If
        End If

        ' Sends a raw INVITE line with the nickname converted by Nick_V1. The channel's display
        ' '*' is turned back into '#'.
        Msend("INVITE" & " " & Nick_V1(user) & " " & chan.Replace("*", "#") & vbCrLf)
        GameHistory_addMessage("Invitation envoyée à " & user & vbCrLf, Color.Red, "")

        Me.Close()

    End Sub

    Public Sub load_channels()

        cmbChannel.Items.Clear()

        Dim j As Integer
        ' Only slots 1 to 5 are read, so slot 0 of myChannels is never listed. Empty and inactive
        ' slots are skipped.
        For j = 1 To 5
            If Not myChannels(j) Is Nothing Then
                If myChannels(j).active Then
                    cmbChannel.Items.Add(myChannels(j).name.Replace("#", "*"))
                End If
            End If
        Next

        ' Preselects the channel the dialog was opened from, compared in its '*' display form.
        For j = 0 To cmbChannel.Items.Count - 1
            If cmbChannel.Items(j).ToString() = coming_channel.Replace("#", "*") Then
                cmbChannel.SelectedIndex = j
                Exit For
            End If
        Next

        ' Falls back to the first channel when the originating one is not in the list.
        If cmbChannel.Items.Count > 0 And cmbChannel.SelectedIndex = -1 Then
            cmbChannel.SelectedIndex = 0
        End If

    End Sub

    Private Sub frmChannelInvite_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub cmbChannel_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbChannel.KeyPress
        ' Swallows every keystroke so a channel can only be picked from the list, never typed.
        e.Handled = True
    End Sub

    Private Sub cmbChannel_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbChannel.SelectedIndexChanged

    End Sub
End Class
