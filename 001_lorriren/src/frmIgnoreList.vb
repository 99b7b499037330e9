' Shows ignored user names in a one-column grid rebuilt from ignoreList, and lets the user add one
' through frmIgnoreAdd or remove the selected one after confirmation via ignoreList_remove_user.
Option Compare Text

Public Class frmIgnoreList

    Private Sub frmIgnoreList_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' A user close only hides the form, keeping this instance and its grid for reuse; other
        ' close reasons proceed.
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Me.Hide()
        End If
    End Sub

    Private Sub frmIgnoreList_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Clearing first keeps repeated calls from duplicating rows.
    ''' </summary>
    Public Sub gridignoreList_update()
        gridIgnoreList.Rows.Clear()

        For i As Integer = 0 To ignoreList.Count - 1
            gridignoreList_addRows(ignoreList(i).ToString)
        Next i
    End Sub

    Private Sub gridignoreList_addRows(ByVal userName As String)
        Dim i As Integer

        With gridIgnoreList

            ' Appends one row whose index is the old count, e.g. 3 rows become 4 and the new one
            ' is index 3.
            .RowCount = .RowCount + 1
            i = .RowCount - 1

            .Item(0, i).Value = userName
            .Item(0, i).Tag = userName
        End With

    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Hide()
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        frmIgnoreAdd.ShowDialog()
    End Sub

    Private Sub btnRemove_Click(sender As Object, e As EventArgs) Handles btnRemove.Click
        If gridIgnoreList.SelectedRows.Count() < 1 Then
            MsgBox("Veuillez selectionner un pseudo à retirer de la liste", MsgBoxStyle.Information)

        Else
            ' Only the first selected row counts, and its name comes from the cell Tag set in
            ' gridignoreList_addRows.
            Dim username As String = gridIgnoreList.SelectedRows.Item(0).Cells.Item(0).Tag.ToString

            If username <> "" And MessageBox.Show(username & " va maintenant etre retiré de votre liste noire!" & vbCrLf & "Confirmez ?", "Confirmation", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                ignoreList_remove_user(username)
            End If

        End If
    End Sub
End Class
