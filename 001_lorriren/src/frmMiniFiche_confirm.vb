' Collects a pseudo and rejects it if it is blank or fails isValidName. If it passes, the form
' shows frmMiniFiche1, asks it to fetch that profile and hides itself, while Cancel clears
' requested_profil and hides. Option Compare Text makes this file's string comparisons
' case-insensitive.
Option Compare Text
Public Class frmMiniFiche_confirm
    Public requested_profil As String
    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        requested_profil = ""
        Me.Hide()
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Dim hisPseudo As String = txtPseudo.Text.Trim
        If hisPseudo = "" Then
            MessageBox.Show("Veuillez entrer un pseudo")
            Return
        End If

        If Not isValidName(hisPseudo) Then
            MsgBox("Pseudo incorrect! Assurez vous de ne pas utiliser de caractères spéciaux")
            Return
        End If
        ' On first showing, becoming visible runs frmMiniFiche1's Load, which waits for its blank
        ' page, so request_miniFiche can then write into the document body.
        frmMiniFiche1.Visible = True
        frmMiniFiche1.request_miniFiche(hisPseudo)
        Me.Hide()
    End Sub

    Private Sub TimerCloseMe_Tick(sender As Object, e As EventArgs) Handles TimerCloseMe.Tick
        TimerCloseMe.Enabled = False
    End Sub

    Private Sub frmViewProfile_confirm_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
