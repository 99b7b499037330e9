' Checks a nickname typed into the dialog and sends a request to the server to add it to the
' user's ignore list. The checks run in this order, and each failure shows a message and leaves
' the dialog open: connection state, empty input, valid name, not the user's own nickname, not
' already listed, list not full. Only after every check passes does the user get a Yes/No
' confirmation, and the form closes whatever the answer.
Option Compare Text
Option Explicit On

Imports System
Imports lorriren.modMain
Imports lorriren.modFunctions
Imports System.Windows.Forms

Public Class frmIgnoreAdd

    Public Sub New()
        ' Cet appel est requis par Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim i As Integer
        Dim nb As Integer
        Dim sPseudo As String

        sPseudo = txtPseudo.Text.Trim

        ' Any state ranked below CONNECTED in the enum blocks the request, because the command
        ' could not reach the server.
        If current_user.state < UserStatusEnum.CONNECTED Then
            MsgBox("Vous n'êtes pas connecté au serveur.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        If sPseudo = "" Then
            MessageBox.Show("Veuillez entrer un pseudo")
            Exit Sub
        End If

        If Not modFunctions.isValidName(sPseudo) Then
            MsgBox("Pseudo incorrect! Assurez vous de ne pas utiliser de caractères spéciaux", MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        If sPseudo.ToLower = realNick(current_user.name.ToLower) Then
            MsgBox("Vous ne pouvez pas vous ajouter dans votre liste noire !", MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' nb counts only the non-Nothing entries, so empty slots do not count toward the limit;
        ' the duplicate test ignores case.
        nb = 0
        For i = 0 To ignoreList.Count - 1
            If Not ignoreList.Item(i) Is Nothing Then
                If ignoreList.Item(i).ToString.ToLower = sPseudo.ToLower Then
                    MsgBox("Ce pseudo est deja dans votre liste noire", MsgBoxStyle.Information)
                    Exit Sub
                End If
                nb += 1
            End If
        Next i

        ' For example, with ignore_limit at 10 and ten filled entries, nb is 10 and the add is
        ' refused; the message depends on whether contribLevel ranks below the two-week-expiry
        ' contributor level.
        If nb >= protoclConf.ignore_limit Then
            If current_user.infos.contribLevel < ContribLevelEnum.U_CONTRIB_EXPIRE_2WEEK Then
                MsgBox("Seuls les membres contributeurs peuvent ajouter plus de " & protoclConf.ignore_limit & " pseudos", MsgBoxStyle.Information)

            Else
                MsgBox("Votre liste noire est pleine", MsgBoxStyle.Information)
            End If
            Exit Sub
        End If


        If sPseudo <> "" And MessageBox.Show("Etes vous sûr de vouloir ajouter " & sPseudo & " à votre liste noire?", "Confirmation", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            ' Sends the command as a single line ending in CR LF; the ignore list itself is not
            ' changed here.
            modFunctions.Gsend("GIgnore " & sPseudo & vbCrLf)
        End If
        Me.Close()

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
    
End Class
