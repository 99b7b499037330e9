' Keeps a friend list window with a two-column grid of names and connection states. The grid is
' either rebuilt from the shared friends collection or updated one row at a time when a status
' changes. The selected row's first-cell Tag holds the name that the remove, private-message and
' invite buttons act on. Removal notifies both servers, drops the entry from friends and rebuilds
' the grid, while the other buttons pass the name to another form and hide this one. Option
' Compare Text makes the name comparisons here case-insensitive.
Option Compare Text

Public Class frmFriendList
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Hide()
    End Sub

    Private Sub frmFriendList_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Closing by the user is cancelled, so the form is only hidden and the same instance, with
        ' its grid, stays available for status updates and reuse.
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Me.Hide()
        End If
    End Sub

    Private Sub frmFriendList_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub

    ''' <summary>
    ''' Grows the grid by one row and fills the new last index; for example, with 3 rows, RowCount
    ''' becomes 4 and nextLine is 3. Offline rows are greyed, and the name is also stored in the
    ''' first cell's Tag, which every button handler reads.
    ''' </summary>
    Private Sub gridFriendList_addRows(ByVal userName As String, ByVal userStatus As UserStatusEnum)

        gridFriendList.RowCount = gridFriendList.RowCount + 1

        Dim nextLine As Integer
        nextLine = gridFriendList.RowCount - 1

        gridFriendList.Item(0, nextLine).Value = userName

        If userStatus = UserStatusEnum.CONNECTED Then
            gridFriendList.Item(1, nextLine).Value = "Connecté"
        Else
            gridFriendList.Rows(nextLine).DefaultCellStyle.ForeColor = Color.DarkGray
            gridFriendList.Item(1, nextLine).Value = "Non connecté"

        End If

        gridFriendList.Item(1, nextLine).Style.Alignment = DataGridViewContentAlignment.MiddleLeft

        gridFriendList.Item(0, nextLine).Tag = userName

    End Sub


    ''' <summary>
    ''' Clears every row and re-adds one row per entry of friends, in collection order, so that
    ''' after each call the grid mirrors friends entry for entry.
    ''' </summary>
    Public Sub gridfriendList_update()
        Dim i As Integer
        gridFriendList.Rows.Clear()

        For i = 0 To friends.Count - 1
            gridFriendList_addRows(friends(i).name, friends(i).status)
        Next i

    End Sub

    ''' <summary>
    ''' Scans the rows for the first name equal to username, compared case-insensitively under
    ''' Option Compare Text. It rewrites that row's status text, colour and font weight, then stops,
    ''' so an unknown name leaves the grid unchanged.
    ''' </summary>
    Public Sub gridfriendList_updateFriendStatut(ByVal username As String, newStatus As UserStatusEnum)
        Dim i As Integer
        For i = 0 To (gridFriendList.Rows.Count - 1)

            If gridFriendList.Item(0, i).Value.ToString = username Then
                If newStatus = UserStatusEnum.CONNECTED Then
                    gridFriendList.Item(1, i).Value = "Connecté"
                    gridFriendList.Rows(i).DefaultCellStyle.ForeColor = Color.Orange
                    gridFriendList.Rows(i).DefaultCellStyle.Font = New Font(gridFriendList.DefaultCellStyle.Font, FontStyle.Bold)
                Else
                    gridFriendList.Item(1, i).Value = "Non connecté"
                    gridFriendList.Rows(i).DefaultCellStyle.ForeColor = Color.DarkGray
                    gridFriendList.Rows(i).DefaultCellStyle.Font = New Font(gridFriendList.DefaultCellStyle.Font, FontStyle.Regular)
                End If
                Exit Sub

            End If
        Next

    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click

        frmFriendAdd.ShowDialog()

    End Sub

    Private Sub btnRemove_Click(sender As Object, e As EventArgs) Handles btnRemove.Click

        ' Each button handler first requires a selected row, because it reads the name from that
        ' row.
        If gridFriendList.SelectedRows.Count < 1 Then
            MsgBox("Veuillez selectionner un pseudo à retirer de la liste", MsgBoxStyle.Information)
            Exit Sub
        End If

        Dim pseudo As String
        ' The name comes from the Tag set in gridFriendList_addRows rather than from the displayed
        ' cell value.
        pseudo = gridFriendList.SelectedRows.Item(0).Cells(0).Tag.ToString

        ' Nothing is sent or removed unless the user answers Yes to the confirmation box.
        If pseudo <> "" And MessageBox.Show(pseudo + " va maintenant etre retiré de votre liste d'amis!" + vbNewLine + "Confirmez ?", "Confirmation", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

            'send to friend list server
            Gsend("GFriendRM " + pseudo + vbNewLine)

            'send to IRC server in order to remove it from WATCH list
            Msend("Watch -" + Nick_V1(pseudo) + vbNewLine)

            ' Removes only the first entry whose lower-cased name matches; the grid is then
            ' rebuilt from friends, so the removed row disappears from view.
            Dim i As Integer
            For i = 0 To friends.Count - 1
                If friends(i).name.ToLower = pseudo.ToLower Then
                    friends.RemoveAt(i)
                    Exit For
                End If
            Next

            GameHistory_addMessage("Mise à jour de la liste d'amis effectuée" & vbNewLine, Color.Red, "")

            gridfriendList_update()
            ' The main form is asked to refresh its friends label after the list has shrunk.
            frmMain1.update_lblShowFriends()

        End If

    End Sub

    Private Sub btnPrivateMsg_Click(sender As Object, e As EventArgs) Handles btnPrivateMsg.Click
        Dim pseudo As String
        If gridFriendList.SelectedRows.Count < 1 Then
            MsgBox("Veuillez selectionner un pseudo", MsgBoxStyle.Information)
            Exit Sub
        End If
        pseudo = gridFriendList.SelectedRows.Item(0).Cells(0).Tag.ToString

        'add new contact to the ComboBox destinataire and select it
        frmChat1.cmbDestinataire_add(pseudo)
        ' The name is added to the chat form's recipient list and then selected, making it the
        ' current recipient before this window hides.
        frmChat1.cmbDestinataire_select(pseudo)

        Me.Hide()
    End Sub

    Private Sub btnGameInvite_Click(sender As Object, e As EventArgs) Handles btnGameInvite.Click

        If gridFriendList.SelectedRows.Count < 1 Then
            MsgBox("Veuillez selectionner un pseudo à inviter", MsgBoxStyle.Information)
            Exit Sub
        End If

        Dim pseudo As String
        pseudo = gridFriendList.SelectedRows.Item(0).Cells(0).Tag.ToString

        ' During a game, a G_DUPLIC game always accepts an invitation, while any other type
        ' accepts one only while its status is still G_INITIALIZE. Outside a game, the general
        ' invite form is shown with an editable name field in place of the selected-pseudo label.
        ' In every path, this form hides before a TopMost modal invite dialog opens over frmMain1.
        If is_playing() Then
            If currentGame.gameType = GameTypeEnum.G_DUPLIC Then
                Me.Hide()
                frmCurrentGameInvite.txtPseudo.Text = pseudo
                frmCurrentGameInvite.TopMost = True
                frmCurrentGameInvite.ShowDialog(frmMain1)
            Else
                If currentGame.gameStatus <> GameStatusEnum.G_INITIALIZE Then
                    MessageBox.Show("La partie en cours n'accepte plus de joueurs", "lorriren", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Exit Sub
                Else
                    Me.Hide()
                    frmCurrentGameInvite.txtPseudo.Text = pseudo
                    frmCurrentGameInvite.TopMost = True
                    frmCurrentGameInvite.ShowDialog(frmMain1)
                End If
            End If
        Else
            frmGameInvite.lblSelectedPseudo.Visible = False
            frmGameInvite.txtPseudo.Visible = True
            frmGameInvite.txtPseudo.Text = pseudo
            Me.Hide()
            frmGameInvite.TopMost = True
            frmGameInvite.ShowDialog(frmMain1)
        End If

    End Sub

End Class
