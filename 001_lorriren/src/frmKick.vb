' Kicks a nickname from the channel in chanName. OK rejects an empty, invalid or own nickname,
' asks for Yes/No confirmation, then sends one KICK line through Msend and closes.
Option Compare Text

Public Class frmKick
    ''' <summary>
    ''' Must be set before OK is clicked, because the confirmation prompt calls Replace on it. The
    ''' "#" to "*" swap affects only that prompt; the KICK command keeps the raw name.
    ''' </summary>
    Public chanName As String

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub


    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        Dim pseudo As String
        Dim reason As String
        pseudo = (txtPseudo.Text.Trim)
        If pseudo = "" Then
            MessageBox.Show("Veuillez entrer un pseudo à deconnecter")
            Exit Sub
        End If
        If Not isValidName(pseudo) Then
            MsgBox("Pseudo incorrect! Assurez vous de ne pas utiliser de caractères spéciaux")
            Exit Sub
        End If
        If pseudo.ToLower = realNick(current_user.name.ToLower) Then
            MsgBox("Vous ne pouvez pas vous kicker vous meme !")
            Exit Sub
        End If

        Dim ret As DialogResult
        ret = MessageBox.Show("Etes vous sûr de vouloir kicker " & Chr(34) & pseudo & Chr(34) & " de " & chanName.Replace("#", "*") & "?", "Confirmation", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If ret = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        reason = txtReason.Text
        ' The command ends at vbCrLf, so line breaks in the reason are flattened: "a" & vbCrLf &
        ' "b" becomes "a b" (LF turns into a space, CR is dropped).
        reason = reason.Replace(vbLf, " ")
        reason = reason.Replace(vbCr, "")
        Msend("KICK " & chanName & " " & Nick_V1(pseudo) & " :" & reason & vbCrLf)
        Me.Close()
    End Sub


End Class
