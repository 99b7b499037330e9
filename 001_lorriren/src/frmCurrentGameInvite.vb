' Sends an invitation to the nickname typed in txtPseudo for the game currently being played. OK
' checks the invite in order: a game must be in progress and still open to players, and the name
' must be non-empty, valid and not the user's own. A name on the ignore list is sent only after
' the user agrees to remove it. The invite then goes out through Gsend, is logged in the game
' history, and the form closes. Text comparison mode makes the plain string comparisons in this
' file case-insensitive.
Option Compare Text

Public Class frmCurrentGameInvite

    ''' <summary>
    ''' Set to True only by Cancel and reset to False on each Load.
    ''' </summary>
    Public action_cancelled As Boolean

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        action_cancelled = True
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If is_playing() Then
            ' Duplicate games accept invites at any status; other games only while still
            ' initializing.
            If CurrentGame.gameType <> GameTypeEnum.G_DUPLIC AndAlso CurrentGame.gameStatus <> GameStatusEnum.G_INITIALIZE Then
                MessageBox.Show("La partie en cours n'accepte plus de joueurs", "lorriren", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
        Else
            MessageBox.Show("Vous n'avez aucune partie en cours", "Confirmation", MessageBoxButtons.OK)
            Me.Close()
            Exit Sub
        End If
        Dim user As String = txtPseudo.Text.Trim
        If user = "" Then
            MessageBox.Show("Veuillez entrer un pseudo")
            Exit Sub
        End If
        If Not isValidName(user) Then
            MsgBox("Pseudo incorrect! Assurez vous de ne pas utiliser de caractères spéciaux")
            Exit Sub
        End If
        If user.ToLower = realNick(Current_user.Name.ToLower) Then
            MsgBox("Vous ne pouvez pas vous inviter vous meme !")
            Exit Sub
        End If
        ' The search ignores case, and -1 means the name is not on the list.
        If arrayList_icase_indexOf(ignoreList, user) <> -1 Then
            If MessageBox.Show("Vous essayez d'inviter un utilisateur se trouvant dans votre liste noire." & ControlChars.NewLine _
                & ControlChars.NewLine & "Voulez vous retirer cet utilisateur maintenant et envoyer une invitation?", "Confirmation", _
                               MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                ignoreList_remove_user(user)
            Else
                Exit Sub
            End If
        End If
        ' The command word depends on game type, and Nick_V1 converts the name before it is sent.
        If CurrentGame.gameType = GameTypeEnum.G_DUPLIC Then
            Gsend("DINVITE " & Nick_V1(user) & " " & CurrentGame.gameID)
        Else
            Gsend("GINVITE " & Nick_V1(user) & " " & CurrentGame.gameID)
        End If
        GameHistory_addMessage("Invitation envoyée à " & user & ControlChars.NewLine, Color.Red, "")
        Me.action_cancelled = False
        Me.Close()
    End Sub

    Private Sub frmCurrentGameInvite_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.action_cancelled = False
    End Sub
End Class
