''' <summary>
''' Shows currentGame.playerList in a five-column grid: gridUserList_update clears the rows and
''' appends one per player in list order, numbered from 1, with realNick name, PM, score and nbTop,
''' the last three centred. The first cell's Tag keeps the raw player name for code reading a row. A
''' user close is cancelled and the form only hidden, like the Close button, so the same instance
''' can be shown again.
''' </summary>
Public Class frmScoreduplic

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Hide()
    End Sub

    Public Sub gridUserList_update()
        gridUserList.Rows.Clear()
        For i = 0 To currentGame.playerList.Count - 1
            gridUserList_addRows(currentGame.playerList.Item(i))
        Next
    End Sub
    Private Sub gridUserList_addRows(ByVal p As Player)
        gridUserList.RowCount += 1
        Dim i As Integer = gridUserList.RowCount - 1
        gridUserList.Item(0, i).Value = (i + 1).ToString
        gridUserList.Item(1, i).Value = realNick(p.name)
        gridUserList.Item(2, i).Value = p.PM
        gridUserList.Item(2, i).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        gridUserList.Item(3, i).Value = p.score
        gridUserList.Item(3, i).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        gridUserList.Item(4, i).Value = p.nbTop
        gridUserList.Item(4, i).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        gridUserList.Item(0, i).Tag = p.name

    End Sub
    Private Sub frmScoreduplic_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Evite de le fermer
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Me.Hide()
        End If
    End Sub

    Private Sub frmScoreduplic_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub
End Class
