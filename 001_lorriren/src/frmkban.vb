' Sends a GKBAN line through Gsend for a nickname, password and reason. It first rejects an empty
' nickname or password, a nickname failing isValidName, or the user's own nickname. Unlike the
' kick form, it asks for no confirmation.
Option Compare Text

Public Class frmkban
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim realm As String
        Dim passe As String
        Dim reason As String

        realm = txtPseudo.Text.Trim
        passe = txtPassword.Text.Trim
        If realm = "" Then
            MessageBox.Show("Veuillez entrer un pseudo")
            Exit Sub
        End If
        If passe = "" Then
            MessageBox.Show("Veuillez entrer un mot de passe")
            Exit Sub
        End If
        If Not isValidName(realm) Then
            MsgBox("Pseudo incorrect! Assurez vous de ne pas utiliser de caractères spéciaux")
            Exit Sub
        End If
        If realm.ToLower = realNick(current_user.name.ToLower) Then
            MsgBox("Vous ne pouvez pas vous kicker vous meme !")
            Exit Sub
        End If
        reason = txtReason.Text
        reason = reason.Replace(vbLf, " ")
        reason = reason.Replace(vbCr, "")
        ' Line feeds, carriage returns and backspaces are stripped so the command stays a single
        ' line, ending only at the vbCrLf added below.
        reason = reason.Replace(vbBack, "")

        ' The password is placed directly before ":" with no space. Because it was trimmed above,
        ' leading or trailing spaces never reach the command.
        Gsend("GKBAN " & Nick_V1(realm) & " " & passe & ":" & reason & vbCrLf)
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
