' Checks a nickname search term typed by the user, then resets the search-list form, shows it and
' has it run the search before this dialog hides. Text comparison makes string tests here
' case-insensitive.
Option Compare Text

Public Class frmUserSearch

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        'on verifie que le pseudo rentré est correct
        Dim pseudo As String = txtPseudo.Text.Trim()
        If (pseudo = "") Then
            MessageBox.Show("Veuillez entrer un pseudo ou une partie du pseudo")
            Exit Sub
        End If
        ' The trimmed term needs at least three characters, so "ab" is refused while "abc" goes on
        ' to the name check.
        If pseudo.Length < 3 Then
            MsgBox("Le texte a rechercher est trop court, trop de résultats possibles")
            Exit Sub
        End If

        If Not isValidName(pseudo) Then
            MsgBox("Pseudo incorrect! Assurez vous de ne pas utiliser de caractères spéciaux")
            Exit Sub
        End If
        ' The old icon and result rows are reset before the new search fills the grid.
        frmSearchList.pictDesc.Image = My.Resources.user_media
        frmSearchList.gridSearchList.Rows.Clear()
        frmSearchList.Visible = False
        frmSearchList.Show(frmMain1)
        frmSearchList.Activate()
        frmSearchList.getList_searchByName(pseudo)
        Me.Hide()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
