Option Compare Text

Public Class frmChannelCreate

    Private Sub frmChannelCreate_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Le coût de création est donné par le serveur (protocl chan_create)
        If protoclConf.chan_create > 0 Then
            lblCost.Text = "La création d'un salon coûte " & protoclConf.chan_create & " PM"
        Else
            lblCost.Text = ""
        End If
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' Comme pour les messages, "*" remplace "#" et les espaces deviennent "_"
        Dim channel As String = txtChannel.Text.Trim.Replace("*", "").Replace("#", "").Replace(" ", "_")
        Dim key As String = txtKey.Text.Trim.Replace(" ", "")

        If current_user.state < UserStatusEnum.CONNECTED Then
            MsgBox("Impossible de créer un salon." & vbCrLf & "Vous n'êtes pas connecté au serveur.", MsgBoxStyle.Information)
            Exit Sub
        End If

        If channel = "" Then
            MessageBox.Show("Veuillez entrer le nom du salon")
            Exit Sub
        ElseIf Not isValidName(channel) Or channel.IndexOf("|") <> -1 Then
            MsgBox("Nom de salon incorrect! Assurez vous de ne pas utiliser de caractères spéciaux")
            Exit Sub
        End If

        If current_user.infos.PM < protoclConf.chan_create Then
            MsgBox("Il faut au moins " & protoclConf.chan_create & " PM pour créer un salon", MsgBoxStyle.Information)
            Exit Sub
        End If

        ' Le premier JOIN d'un salon inexistant le crée sur le serveur, avec son mot de passe s'il y en a un
        If key <> "" Then
            Msend("JOIN #" & channel & " " & key & vbCrLf)
        Else
            Msend("JOIN #" & channel & vbCrLf)
        End If

        Me.Close()
    End Sub
End Class
