' Dialog that checks a typed nickname and, if every check passes, sends a GFriend request to the
' server and closes. Checks run in order: connection, empty or invalid name, own name, duplicate,
' then list size; the first failure shows a message and leaves the dialog open.
Option Compare Text

Public Class frmFriendAdd

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub


    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click


        Dim i As Integer

		Dim Pseudo As String = txtPseudo.Text.Trim

		' Relies on enum ordering: any state below CONNECTED blocks the request.
		If current_user.state < UserStatusEnum.CONNECTED Then
			MsgBox("Vous n'êtes pas connecté au serveur.", MsgBoxStyle.Exclamation)
			Exit Sub
		End If


		If Pseudo = "" Then
			MessageBox.Show("Veuillez entrer un pseudo")
			Exit Sub
		ElseIf Not isValidName(Pseudo) Then
			MsgBox("Pseudo incorrect! Assurez vous de ne pas utiliser de caractères spéciaux")
			Exit Sub
		ElseIf Pseudo.ToLower = realNick(current_user.name.ToLower) Then
			MsgBox("Vous ne pouvez pas vous ajouter dans votre liste d'amis !")
			Exit Sub
		End If

        ' If the loop finishes, nb equals friends.Count, because a duplicate exits first.
        Dim nb As Integer = 0
        For i = 0 To friends.Count - 1
            If friends.Item(i).name.ToLower = Pseudo.ToLower Then

                MsgBox("Ce pseudo est deja dans votre liste d'amis", MsgBoxStyle.Information)
                Exit Sub
            End If
            nb += 1
        Next


        ' With a limit of 50 and 50 friends, the request is refused either way; only the message
        ' depends on contributor level.
        If nb >= protoclConf.friends_limit Then
            If current_user.infos.contribLevel < ContribLevelEnum.U_CONTRIB_EXPIRE_2WEEK Then
				MsgBox("Seuls les membres contributeurs peuvent ajouter plus de " & protoclConf.friends_limit & " pseudos", MsgBoxStyle.Information)
                Exit Sub
            Else
                MsgBox("Votre liste d'amis est pleine ", MsgBoxStyle.Information)
                Exit Sub


            End If
        End If

		' The server command is the nickname followed by a line break.
		Gsend("GFriend " & Pseudo & vbNewLine)

        Me.Close()

    End Sub


End Class
