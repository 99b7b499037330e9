' Asks for a nickname. If it is non-empty after trimming and passes isValidName, its realNick form
' goes into requested_profil and to frmviewProfile1.request_profile, and the form hides; Cancel
' clears requested_profil instead. Option Compare Text makes this file's string comparisons
' case-insensitive.
Option Compare Text
Public Class frmProfile_confirm
    Public requested_profil As String
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.requested_profil = ""
        Me.Hide()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim pseudo As String = txtPseudo.Text.Trim()
        If pseudo = "" Then
            MessageBox.Show("Veuillez entrer un pseudo")
            Exit Sub
        End If
        If Not isValidName(pseudo) Then
            MsgBox("Pseudo incorrect! Assurez vous de ne pas utiliser de caractères spéciaux")
            Exit Sub
        End If
        Me.requested_profil = realNick(pseudo)
        frmviewProfile1.request_profile(realNick(pseudo))
        Me.Hide()
    End Sub


    Private Sub TimerCloseMe_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerCloseMe.Tick
        ' The tick only disables the timer, so each enabling yields one tick.
        Me.TimerCloseMe.Enabled = False
    End Sub

    Private Sub frmViewProfile_confirm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
