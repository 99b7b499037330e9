''' <summary>
''' Shows the users of one channel, whose name is kept in gridUserList.Tag and reused for refresh,
''' title, kick and invite. gridUserList_update rebuilds the grid from the channel's user and
''' operator lists, puts an icon beside operators, and enables kick only for an operator. The
''' refresh button clears the Channel's lists and sends a NAMES request. The nick in the selected
''' row feeds the kick dialog, the chat's recipient list or the invite dialog. Closing the window by
''' the user only hides it.
''' </summary>
Public Class frmUserInChannel

    Private Sub frmUserInChannel_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing

        If e.CloseReason = CloseReason.UserClosing Then
            Me.Hide()
            e.Cancel = True
        End If

    End Sub

    Private Sub frmUserInChannel_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Public Sub gridUserList_update(users As List(Of String), chan_opers As List(Of String))

        ' Dropping all rows first keeps repeated updates from stacking duplicate entries.
        gridUserList.RowCount = 0

        Dim i As Integer
        Dim user As String
        Dim is_oper As Boolean

        For i = 0 To users.Count - 1
            user = users(i)

            is_oper = False

            ' The "@" prefix is stripped and the name is matched without regard to case, with -1
            ' meaning not found; e.g. "@Bob" matches "bob" in chan_opers.
            If List_icase_indexOf(chan_opers, user.Replace("@", "")) <> -1 Then
                is_oper = True
            End If

            gridUserList_addRows(realNick(user), is_oper)
        Next

        ' Kick is only offered when the logged-in user's own name is in the operator list.
        If List_icase_indexOf(chan_opers, current_user.name) <> -1 Then
            btnKick.Enabled = True
        Else
            btnKick.Enabled = False
        End If

    End Sub

    Private Sub gridUserList_addRows(userName As String, is_oper As Boolean)

        ' Each call grows the grid by one row and fills that new last row, whose index is RowCount
        ' - 1.
        gridUserList.RowCount += 1

        Dim index As Integer = gridUserList.RowCount - 1

        If is_oper Then
            ' Only operator rows get an image cell in column 0; other rows keep the column's
            ' default cell.
            gridUserList.Item(0, index) = New DataGridViewImageCell
            gridUserList.Item(0,
            index).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            gridUserList.Item(0, index).Value = My.Resources.Resources.irc_op
        End If
        gridUserList.Item(1,
        index).Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        ' Column 1 holds the bare nick that the kick and private message buttons read back.
        gridUserList.Item(1, index).Value = userName.Replace("@", "")

    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        lblDesc.Text = "Actualisation en cours ..."
        ' the room's lists are filled again by the answer (353, then 366)
        Dim chan As Channel = getChannelByName(gridUserList.Tag.ToString)
        ' The lists are emptied and the received flag is reset before sending, so the reply fills
        ' empty lists rather than adding to stale ones.
        chan.users.Clear()
        chan.opers.Clear()
        chan.userList_received = False
        Msend("Names " & gridUserList.Tag.ToString & vbNewLine)
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click

        Me.Hide()

    End Sub

    Public Sub title_setNbUsers(nb As Integer)

        ' E.g. "#dev" with 5 users gives the title "Utilisateurs dans *dev (5)".
        Me.Text = "Utilisateurs dans " & gridUserList.Tag.ToString.Replace("#", "*") & _
            " (" & nb & ")"

    End Sub

    Private Sub btnKick_Click(sender As Object, e As EventArgs) Handles btnKick.Click

        If gridUserList.SelectedRows.Count < 1 Then
            MsgBox("Veuillez selectionner un pseudo à deconnecter du salon",
                                                MsgBoxStyle.Information)
            Exit Sub
        End If

        ' Only the first selected row is used.
        Dim userTarget As String = gridUserList.SelectedRows(0).Cells(1).Value.ToString

        My.Forms.frmKick.txtPseudo.Text = userTarget
        My.Forms.frmKick.chanName = gridUserList.Tag.ToString

        My.Forms.frmKick.ShowDialog()

    End Sub

    Private Sub btnPrivateMsg_Click(sender As Object, e As EventArgs) Handles btnPrivateMsg.Click

        If gridUserList.SelectedRows.Count < 1 Then

            MsgBox("Veuillez selectionner un pseudo",
                                                MsgBoxStyle.Information)
            Exit Sub

        End If

        Dim userTarget As String = gridUserList.SelectedRows(0).Cells(1).Value.ToString

        'afficher on chatBox
        frmChat1.cmbDestinataire_add(userTarget)
        frmChat1.cmbDestinataire_select(userTarget)

        Me.Hide()

    End Sub

    Private Sub btnInviteInChannel_Click(sender As Object, e As EventArgs) Handles btnInviteInChannel.Click

        Me.Hide()

        ' The channel name is set before load_channels runs and before the modal dialog opens.
        My.Forms.frmChannelInvite.coming_channel = gridUserList.Tag.ToString

        My.Forms.frmChannelInvite.load_channels()

        My.Forms.frmChannelInvite.ShowDialog()

    End Sub

End Class
