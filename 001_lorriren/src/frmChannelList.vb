Option Compare Text

Public Class frmChannelList

    ''' <summary>
    ''' Closing by the user only hides the form, so the form and its grid stay alive to be shown
    ''' again; closes for other reasons, such as application exit, go ahead.
    ''' </summary>
    Private Sub frmChannelList_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.UserClosing Then
            Me.Hide()
            e.Cancel = True
        End If
    End Sub

    Private Sub frmChannelList_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub

    Sub channelList_get()
        ' The state is compared by order, so any state ranked below CONNECTED stops the request.
        If current_user.state < UserStatusEnum.CONNECTED Then
            MsgBox("Impossible de récuperer la liste des salons." & vbCrLf & _
                   "Vous n'êtes pas connecté au serveur.", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' A LIST request goes out only when the delay counter is at or below zero, and it is then
        ' reset to the maximum. Clicks made before the counter drops back send nothing and leave
        ' the status label unchanged.
        If chanList_askDelay <= 0 Then
            chanList_askDelay = MAX_CHANLIST_ASK_DELAY
            lblStatus.Text = "Actualisation de la liste en cours..."
            Msend("LIST" & vbCrLf)
        End If
    End Sub

    Sub gridChannelList_update()
        ' Clearing all rows first means each call rebuilds the grid from allChannels instead of
        ' appending duplicates.
        gridchannelList.RowCount = 0
        For i As Integer = 0 To allChannels.Count - 1
            gridChannelList_addRows(allChannels(i))
        Next
    End Sub

    Private Sub gridChannelList_addRows(chan As TChannelInfo)
        ' Each call adds one row by raising RowCount and then fills the last index.
        gridchannelList.RowCount += 1
        With gridchannelList
            Dim index As Integer = .RowCount - 1
            .Item(0, index).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            ' The checks run in order, so only the first match sets the icon. Any other channel
            ' keeps column 0's default cell with no image.
            If chan.name.ToLower = protoclConf.helpChannel.ToLower Then
                gridchannelList.Item(0, index) = New DataGridViewImageCell
                .Item(0, index).Value = My.Resources.support
                .Item(0, index).ToolTipText = "Salon d'aide"
            ElseIf chan.name.ToLower = protoclConf.opersChannel.ToLower Then
                gridchannelList.Item(0, index) = New DataGridViewImageCell
                .Item(0, index).Value = My.Resources.customer_service_16
                .Item(0, index).ToolTipText = "Salon opérateur"
            ElseIf chan.name.IndexOf(protoclConf.official_chan_pref) = 0 Then
                gridchannelList.Item(0, index) = New DataGridViewImageCell
                .Item(0, index).Value = My.Resources.public_16
                .Item(0, index).ToolTipText = "Salon public"
            ElseIf chan.mode.IndexOf("k") <> -1 Then
                gridchannelList.Item(0, index) = New DataGridViewImageCell
                .Item(0, index).Value = My.Resources.lockedstate
                .Item(0, index).ToolTipText = "Salon protégé par mot de passe"
            End If
            .Item(1, index).Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            ' The displayed name drops every "#". The full name is kept in column 0's Tag so that
            ' joining uses the real channel name.
            .Item(1, index).Value = chan.name.Replace("#", "")
            .Item(2, index).Value = chan.nbUser
            .Item(2, index).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Item(3, index).Value = chan.topic
            .Item(3, index).Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Item(1, index).ToolTipText = chan.topic
            .Item(0, index).Tag = chan.name
        End With
    End Sub

    Private Sub btnJoin_Click(sender As Object, e As EventArgs) Handles btnJoin.Click
        Dim channel As String = ""
        With gridchannelList
            If .SelectedRows.Count < 1 Then
                MsgBox("Veuillez selectionner un salon  à rejoindre", MsgBoxStyle.Information)
                Exit Sub
            End If
            ' The channel is read from the Tag of the first selected row, not from the displayed
            ' text.
            channel = .SelectedRows(0).Cells(0).Tag.ToString
        End With
        If channel.ToLower = protoclConf.opersChannel.ToLower Then
            ' A classLevel of 0 is refused. Any other level joins through Gsend with GSAJOIN
            ' rather than a plain JOIN.
            If current_user.infos.classLevel = 0 Then
                MessageBox.Show("Ce salon est reservé aux opérateurs du site", "Lorriren", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Else
                Gsend("GSAJOIN " & channel & vbCrLf)
            End If

        Else
            ' The prefix is searched for without its "#", so a match at index 1 means the name is
            ' "#" followed by that prefix. Those channels are joined with the configured password.
            If channel.ToLower.IndexOf(protoclConf.official_chan_pref.Replace("#", "").ToLower) = 1 Then
                Msend("JOIN " & channel & " " & scrabConf.official_channel_pass & vbCrLf)

            Else
                Msend("JOIN " & channel & vbCrLf)
            End If
        End If

        ' The list hides after every path, including the refusal message.
        Me.Hide()

    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Hide()
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        channelList_get()

    End Sub

    Private Sub btnCreate_Click(sender As Object, e As EventArgs) Handles btnCreate.Click
        frmChannelCreate.ShowDialog()
    End Sub
End Class
