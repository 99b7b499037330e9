' Keeps a grid of connected users in virtual mode. Users are read from a global userList of 676
' buckets and flattened into the private userListTmp, and the grid pulls each cell from that list
' by row index through CellValueNeeded. UserList_get sends a throttled background POST whose reply
' goes to parseWebData. gridUserList_update rebuilds everything in name order,
' gridUserList_update2 merges changes into the existing rows, and the sort combo re-sorts
' userListTmp in place. Text compare mode makes the <, > and = tests on names case-insensitive,
' and the buttons pass the selected pseudo to other forms, usually hiding this one.
Option Compare Text
Public Class frmUserList
    ''' <summary>
    ''' Flat copy of the bucketed users in the order the grid shows them; grid row i displays
    ''' userListTmp(i), so any sort or removal must keep both in step.
    ''' </summary>
    Private userListTmp As New List(Of User) ' current user list for preview
    ''' <summary>
    ''' Index of the cmbSort entry the list was last sorted by; 0 stands for the default name order
    ''' set by gridUserList_update.
    ''' </summary>
    Private sorted_colIndex As Integer  ' current column sorted for preview
    'URL Request pour récupèrer la liste des utilisateurs connectés au forum
    Public Sub UserList_get()
        ' Throttle on the shared userList_askDelay: while it is above zero the call does nothing,
        ' and each accepted call sets it back to MAX_USERLIST_ASK_DELAY.
        If userList_askDelay > 0 Then Exit Sub
        userList_askDelay = MAX_USERLIST_ASK_DELAY

        lblDesc.Text = "Liste des connectés. Actualisation de la liste en cours..."

        ' The POST body carries the user's language and userList_lastWebRequest; because the
        ' request runs as a background worker, its reply is handed to parseWebData rather than
        ' handled here.
        Dim userListRequest As New clsHTTP_request(webConf.server2_url & webConf.userListPage) With {
            .method = "POST",
            .data = "list=user&zip=0&lang=" & current_user.lang & "&last_request=" & userList_lastWebRequest,
            .runAsBackgroundWorker = True,
            .postFunction = "parseWebData"}
        userListRequest.StartThread()
        Dim s = userListRequest.result
    End Sub

    Private Sub frmUserList_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Only a close by the user is cancelled and turned into Hide, so the form and its grid
        ' survive for the next display; closes for any other reason go through.
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Hide()
        End If
    End Sub

    Private Sub frmUserList_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Starting on entry 0 with a matching sorted_colIndex makes CmbSort_SelectedIndexChanged
        ' ignore this selection.
        cmbSort.SelectedIndex = 0
        sorted_colIndex = 0
    End Sub
    ' Méthode pour garnir la grille des utilisateurs connectés
    ' Remarque : En cas d'utilisation des méthodes asynchrone avec callback, il n'est pas possible de mettre à jour la méthode pendant le traitement de la grille
    ' Par la suite, si cette grille prend trop de temps à charger par rapport à l'ajout des pseudos dnas l'array, il faudra mettre à jour la grille partiellement manuellement,
    ' sans passer par cette méthode
    Public Sub gridUserList_update()
        ' Full rebuild: the list and the grid rows are both emptied before the buckets are copied
        ' in.
        userListTmp.Clear()
        gridUserList.Rows.Clear()
        Me.Cursor = Cursors.WaitCursor
        ' Buckets 0 to 675 are copied in ascending order; the DoEvents below runs only for a
        ' non-empty bucket whose index is a multiple of 100, so at most seven times (0, 100, ...,
        ' 600).
        For index As Integer = 0 To 675
            If userList(index) IsNot Nothing Then
                For uList_index As Integer = 0 To userList(index).Count - 1
                    userListTmp.Add(userList(index)(uList_index))
                Next
                'Remarque : la méthode DoEvents doit être utilisée avec précaution car elle rend les évènements réentrants (et donc plusieurs phases d'execution simultanées)
                If index Mod 100 = 0 Then Application.DoEvents()
            End If
        Next
        ' Setting RowCount creates the rows without values; their cells are filled later by
        ' CellValueNeeded from userListTmp.
        gridUserList.RowCount = userListTmp.Count
        Me.Cursor = Cursors.Default

        ' Putting the combo back on entry 0 raises SelectedIndexChanged, which exits at once for
        ' that index; the name sort is then applied here.
        cmbSort.SelectedIndex = 0
        sorted_colIndex = 0

        userListTmp.Sort(AddressOf UserCompareByName)
        ' Refresh makes the grid ask again for its visible cells, now from the sorted list.
        gridUserList.Refresh()

    End Sub
    ' Méthode pour mettre à jour la grille des utilisateurs connectés
    Public Sub gridUserList_update2()
        Dim current_letterIndex As Integer = -1
        Dim current_subIndex As Integer = -1
        Dim index As Integer = 0
        Dim letterIndex As Integer
        Dim last_pseudo As String
        Dim uList_index As Integer
        ' An empty grid has nothing to merge into, so a full rebuild is done instead.
        If gridUserList.RowCount = 0 Then
            gridUserList_update()
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        'On supprime les pseudos qui ne sont plus connectés
        While index < gridUserList.RowCount - 1
            ' First pass: grid rows are taken to be in name order, so one forward cursor
            ' (current_letterIndex, current_subIndex) through the buckets checks every row; the
            ' loop bound stops before the last grid row.
            last_pseudo = gridUserList(0, index).Value.ToString.ToUpper
            ' Bucket index from the first two letters of the upper-cased name: for "BOB",
            ' (66-65)*26 + (79-65) = 40. It only lands in 0..675 when both characters are A to Z.
            letterIndex = (Asc(last_pseudo.Chars(0)) - 65) * 26 + (Asc(last_pseudo.Chars(1)) - 65)

            ' Moving on to a later bucket restarts the cursor at its first entry; within the same
            ' bucket the cursor keeps its place, since rows arrive in ascending order.
            If letterIndex > current_letterIndex Then
                current_letterIndex = letterIndex
                current_subIndex = 0
            End If
            ' Skips bucket entries that sort before the row's name, stopping at the first entry
            ' equal to or after it, or at the bucket's end.
            While userList(current_letterIndex) IsNot Nothing AndAlso current_subIndex <= userList(current_letterIndex).Count - 1 AndAlso userList(current_letterIndex)(current_subIndex).name.ToUpper < last_pseudo
                current_subIndex += 1
            End While
            ' Si on ne trouve pas le pseudo dans la liste : l'utilisateur n'est donc plus connecté. On le supprime de la grille
            If userList(current_letterIndex) Is Nothing OrElse current_subIndex > userList(current_letterIndex).Count - 1 OrElse userList(current_letterIndex)(current_subIndex).name.ToUpper > last_pseudo Then
                ' Removing at index shifts the next row into place, so index stays put; the
                ' userListTmp entry at the same position goes too so rows and list stay aligned.
                If index < userListTmp.Count Then userListTmp.RemoveAt(index)
                Me.gridUserList.Rows.RemoveAt(index)
            Else
                index += 1
            End If
        End While

        'On ajoutes les pseudos de la liste absents de la grille
        index = 0
        current_letterIndex = 0

        ' Second pass: every bucket is walked in ascending order and each user is merged into the
        ' grid with a forward cursor, stepping over users already shown and inserting missing ones
        ' at their sorted place.
        For letterIndex = 0 To 675
            If userList(letterIndex) IsNot Nothing Then
                For uList_index = 0 To userList(letterIndex).Count - 1
                    While index <= gridUserList.RowCount - 1 AndAlso gridUserList(0, index).Value.ToString.ToUpper < userList(letterIndex)(uList_index).name.ToUpper
                        index += 1
                    End While
                    If index <= gridUserList.RowCount - 1 Then last_pseudo = gridUserList(0, index).Value.ToString.ToUpper Else last_pseudo = ""
                    ' Past the grid's end, or sorting before the row at the cursor, means the user
                    ' is missing: an empty row is inserted there and filled through
                    ' gridList_setUser, without a matching userListTmp entry. The cursor stays on
                    ' the new row, which the next user's scan then passes.
                    If index > gridUserList.RowCount - 1 OrElse userList(letterIndex)(uList_index).name.ToUpper < last_pseudo Then
                        gridUserList.Rows.Insert(index, New Object() {})
                        gridList_setUser(gridUserList, index, userList(letterIndex)(uList_index))
                    ElseIf userList(letterIndex)(uList_index).name.ToUpper = last_pseudo Then
                        ' The user is already displayed, so the cursor steps over that row.
                        index += 1
                    End If
                Next
            End If
        Next
        Me.Cursor = Cursors.Default


    End Sub

    Private Sub btnPrivateMsg_Click(sender As Object, e As EventArgs) Handles btnPrivateMsg.Click
        ' Each action on a user needs a selected row; the pseudo is read from the Tag of the row's
        ' first cell, not from its displayed value.
        If gridUserList.SelectedRows.Count < 1 Then
            MsgBox("Veuillez selectionner un pseudo", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim selected_pseudo As String = gridUserList.SelectedRows(0).Cells(0).Tag.ToString
        frmChat1.cmbDestinataire_add(selected_pseudo)
        frmChat1.cmbDestinataire_select(selected_pseudo)
        Me.Hide()
    End Sub

    Private Sub btnGameInvite_Click(sender As Object, e As EventArgs) Handles btnGameInvite.Click
        If gridUserList.SelectedRows.Count < 1 Then
            MsgBox("Veuillez selectionner un pseudo à inviter", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim selected_pseudo As String = gridUserList.SelectedRows(0).Cells(0).Tag.ToString
        ' During a game, a G_DUPLIC game accepts invitations at any status, other game types only
        ' while in G_INITIALIZE; both go through the current-game invite dialog owned by frmMain1.
        If is_playing() Then
            If currentGame.gameType = GameTypeEnum.G_DUPLIC Then
                Me.Hide()
                frmCurrentGameInvite.txtPseudo.Text = selected_pseudo
                frmCurrentGameInvite.ShowDialog(frmMain1)
                Exit Sub
            End If
            If currentGame.gameStatus <> GameStatusEnum.G_INITIALIZE Then
                MessageBox.Show("La partie en cours n'accepte plus de joueurs", "lorriren", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If
            Me.Hide()
            frmCurrentGameInvite.txtPseudo.Text = selected_pseudo
            frmCurrentGameInvite.ShowDialog(frmMain1)
        Else
            ' With no game running, the new-game invite shows the pseudo and the second cell's
            ' value in a label, hides the text box but still fills it, and this form hides only if
            ' that dialog was not cancelled.
            frmGameInvite.lblSelectedPseudo.Visible = True
            frmGameInvite.txtPseudo.Visible = False
            frmGameInvite.lblSelectedPseudo.Text = selected_pseudo & " (PM: " & gridUserList.SelectedRows(0).Cells(1).Value.ToString & ")"
            frmGameInvite.txtPseudo.Text = selected_pseudo
            frmGameInvite.ShowDialog()
            If Not frmGameInvite.action_cancelled Then Me.Hide()
        End If
    End Sub

    Private Sub btnViewProfile_Click(sender As Object, e As EventArgs) Handles btnViewProfile.Click
        If gridUserList.SelectedRows.Count < 1 Then
            MsgBox("Veuillez selectionner un pseudo pour voir la fiche", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim selected_pseudo As String = gridUserList.SelectedRows(0).Cells(0).Tag.ToString
        Me.Hide()
        wrap_profileView(selected_pseudo)
    End Sub
    Private Sub btnAddFriend_Click(sender As Object, e As EventArgs) Handles btnAddFriend.Click
        If gridUserList.SelectedRows.Count < 1 Then
            MsgBox("Veuillez selectionner un pseudo", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim selected_pseudo As String = gridUserList.SelectedRows(0).Cells(0).Tag.ToString
        frmFriendAdd.txtPseudo.Text = selected_pseudo
        Me.Hide()
        frmFriendAdd.ShowDialog(frmMain1)
    End Sub

    Private Sub btnIgnore_Click(sender As Object, e As EventArgs) Handles btnIgnore.Click
        If gridUserList.SelectedRows.Count < 1 Then
            MsgBox("Veuillez selectionner un pseudo", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim selected_pseudo As String = gridUserList.SelectedRows(0).Cells(0).Tag.ToString
        frmIgnoreAdd.txtPseudo.Text = selected_pseudo
        Me.Hide()
        frmIgnoreAdd.ShowDialog(frmMain1)
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        ' Refresh goes through the main form's btnConnectes button rather than calling
        ' UserList_get here.
        frmMain1.btnConnectes.PerformClick()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Hide()
    End Sub

    Private Sub btnNote_Click(sender As Object, e As EventArgs) Handles btnNote.Click
        frmConstruction.ShowDialog()
    End Sub

    Private Sub btnInviteInChannel_Click(sender As Object, e As EventArgs) Handles btnInviteInChannel.Click
        If gridUserList.SelectedRows.Count < 1 Then
            MsgBox("Veuillez selectionner un pseudo", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim selected_pseudo As String = gridUserList.SelectedRows(0).Cells(0).Tag.ToString
        ' coming_channel is cleared and the channels loaded before the invite form is shown
        ' modelessly.
        frmChannelInvite.coming_channel = ""
        frmChannelInvite.txtPseudo.Text = selected_pseudo
        frmChannelInvite.load_channels()
        Me.Hide()
        frmChannelInvite.Show(frmMain1)
    End Sub

    Private Sub btnUserAvailable_Click(sender As Object, e As EventArgs) Handles btnUserAvailable.Click
        Me.Hide()
        frmSearchList.Show()
        frmSearchList.Activate()
        ' The search form is shown and activated before getList_searchAvailable is called on it.
        frmSearchList.getList_searchAvailable()
    End Sub

    Private Sub lblUserAvailable_Click(sender As Object, e As EventArgs) Handles lblUserAvailable.Click
        btnUserAvailable.PerformClick()
    End Sub

    Private Sub gridUserList_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles gridUserList.CellContentClick
    End Sub
    Private Sub gridUserList_CellValueNeeded(sender As Object, e As DataGridViewCellValueEventArgs) Handles gridUserList.CellValueNeeded
        ' Virtual-mode callback: row e.RowIndex shows userListTmp(e.RowIndex). Rows inserted by
        ' gridUserList_update2 can make the grid longer than the list, and the guard leaves cells
        ' of such rows untouched.
        If e.RowIndex < userListTmp.Count Then e.Value = gridList_getValue(gridUserList, e.RowIndex, e.ColumnIndex, userListTmp(e.RowIndex))
    End Sub

    Private Sub gridUserList_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles gridUserList.DataError
        ' Handling DataError writes grid data errors to the game history in red instead of letting
        ' the grid show its own error dialog.
        GameHistory_addMessage("Err:" & e.Exception.Message & vbCrLf, Color.Red, "")
    End Sub

    Private Sub CmbSort_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cmbSort.KeyPress
        ' Swallows typed characters so the sort can only be changed by picking an entry.
        e.Handled = True
    End Sub
    Private Sub CmbSort_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbSort.SelectedIndexChanged
        ' Entry 0, no selection, or re-picking the current criterion does nothing; any other entry
        ' re-sorts the list in place.
        If Not cmbSort.SelectedIndex > 0 OrElse cmbSort.SelectedIndex = sorted_colIndex Then Exit Sub
        sorted_colIndex = cmbSort.SelectedIndex

        ' Rows are recreated empty with the same count, the chosen comparison reorders
        ' userListTmp, and Refresh makes CellValueNeeded read the new order.
        gridUserList.Rows.Clear()
        gridUserList.RowCount = userListTmp.Count
        If cmbSort.SelectedIndex = 1 Then
            userListTmp.Sort(AddressOf UserCompareByName)

        ElseIf cmbSort.SelectedIndex = 2 Then
            userListTmp.Sort(AddressOf UserCompareByPM)

        ElseIf cmbSort.SelectedIndex = 3 Then
            userListTmp.Sort(AddressOf UserCompareByNote)

        ElseIf cmbSort.SelectedIndex = 4 Then
            userListTmp.Sort(AddressOf UserCompareByclassName)

        ElseIf cmbSort.SelectedIndex = 5 Then
            userListTmp.Sort(AddressOf UserCompareByFairPlay)

        ElseIf cmbSort.SelectedIndex = 6 Then
            userListTmp.Sort(AddressOf UserCompareByPlayingStatus)
        Else
            Exit Sub
        End If
        gridUserList.Refresh()
    End Sub

    Private Sub cmbSort_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbSort.SelectedValueChanged
    End Sub

    Private Sub btnBan_Click(sender As Object, e As EventArgs) Handles btnBan.Click
        If gridUserList.SelectedRows.Count < 1 Then
            MsgBox("Veuillez selectionner un pseudo à bannir", MsgBoxStyle.Information)
            Exit Sub
        End If
        Dim selected_pseudo As String = gridUserList.SelectedRows(0).Cells(0).Tag.ToString
        frmkban.txtPseudo.Text = selected_pseudo
        ' Opened modally, without hiding this form.
        frmkban.ShowDialog()
    End Sub

    Private Sub txtPseudoSearch_TextChanged(sender As Object, e As EventArgs) Handles txtPseudoSearch.TextChanged
        Dim row_index As Integer

        ' Blank or whitespace search text leaves the selection as it is.
        If txtPseudoSearch.Text.Trim = "" Then Exit Sub

        For row_index = 0 To userListTmp.Count - 1
            ' Case-insensitive prefix match over the list in its current sort order; the first
            ' match is selected and scrolled to the top, provided the grid has that row.
            If userListTmp(row_index).name.ToLower.IndexOf(txtPseudoSearch.Text.ToLower.Trim) = 0 Then
                If row_index >= gridUserList.Rows.Count Then Exit Sub
                gridUserList.Rows(row_index).Selected = True
                gridUserList.FirstDisplayedScrollingRowIndex = row_index
                Exit Sub
            End If
        Next row_index
    End Sub

    Private Sub lklUserAvail_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lklUserAvail.LinkClicked
        btnUserAvailable.PerformClick()
    End Sub
End Class
