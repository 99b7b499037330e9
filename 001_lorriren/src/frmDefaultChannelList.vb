' Lets the user pick the channel to join by default from a grid, and remembers that choice per
' nickname. channelList_get asks the server for the channel list. gridChannelList_update rebuilds
' the grid from DefaultChanList and appends a "[Aucun salon]" row; each row keeps the full channel
' name in the Tag of its first cell. btnJoin_Click reads that Tag, refuses full channels to
' ordinary users, sets current_user.default_chan and stores it through save_chanCursor, which
' load_chanCursor reads back to reselect the row. Option Compare Text makes every "=" string test
' in the file case-insensitive.
Option Compare Text

Public Class frmDefaultChannelList


    ''' <summary>
    ''' A user close only hides the form, so the same instance and its grid are reused next time;
    ''' closes for other reasons go ahead normally.
    ''' </summary>
    Private Sub frmChannelList_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.UserClosing Then
            Me.Hide()
            e.Cancel = True
        End If

    End Sub

    Private Sub frmDefaultChannelList_VisibleChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.VisibleChanged
        ' Mono disables a form shown once before its ShowDialog while the login dialog is open.
        If Me.Modal Then Me.Enabled = True
    End Sub

    Private Sub frmChannelList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.AutoSize = False
        Me.gridchannelList.ScrollBars = ScrollBars.Both

    End Sub
    ''' <summary>
    '''  Function to ask the list to the server
    ''' </summary>
    Public Sub channelList_get()
        ' This relies on the enum order: every state ranked below CONNECTED stops here with a
        ' message.
        If current_user.state < UserStatusEnum.CONNECTED Then
            MsgBox("Impossible de récuperer la liste des salons." & vbCrLf & "Vous n'êtes pas connecté au serveur.", MsgBoxStyle.Information)
            Exit Sub
        End If
        ' A request goes out only when the counter is zero or negative. Resetting it to
        ' MAX_CHANLIST_ASK_DELAY blocks further requests until it drops again, so repeated clicks
        ' send a single LIST.
        If chanList_askDelay <= 0 Then
            chanList_askDelay = MAX_CHANLIST_ASK_DELAY
            lblStatus.Text = "Actualisation de la liste en cours..."
            Msend("LIST" + vbNewLine)
        End If


    End Sub

    ''' <summary>
    ''' function to charge the list from the serveur
    ''' </summary>
    Public Sub gridChannelList_update()

        Dim i As Integer
        Dim newChan As TChannelInfo


        ' Rows are cleared first so that a refresh never duplicates entries.
        gridchannelList.RowCount = 0

        For i = 0 To DefaultChanList.Count - 1 Step 1
            gridChannelList_addRows(DefaultChanList.Item(i))
        Next i
        ' The placeholder row goes last. Its name becomes the row's Tag, which btnJoin_Click tests
        ' to clear the default channel. With no mode set, it gets no icon.
        newChan = New TChannelInfo
        newChan.name = "[Aucun salon]"
        newChan.nbUser = 0
        gridChannelList_addRows(newChan)

    End Sub

    ''' <summary>
    '''   fucntion add a line to the grid after  reading the serveur message
    ''' </summary>
    ''' <param name="chan"></param>
    Private Sub gridChannelList_addRows(ByVal chan As TChannelInfo)
        Dim gridIndex As Integer
        ' The grid grows by one row, and the new last index receives the values below.
        gridchannelList.RowCount = gridchannelList.RowCount + 1
        gridIndex = gridchannelList.RowCount - 1

        gridchannelList.Item(0, gridIndex).Style.Alignment = DataGridViewContentAlignment.MiddleCenter

        ' Icons are checked in priority order: help, operators, official prefix, then key mode
        ' "k". For example, an official-prefix channel with mode "+k" shows the public icon, not
        ' the lock. A row that matches none keeps the column's default cell.
        If chan.name.ToLower = protoclConf.helpChannel.ToLower() Then
            gridchannelList.Item(0, gridIndex) = New DataGridViewImageCell
            gridchannelList.Item(0, gridIndex).Value = My.Resources.support
            gridchannelList.Item(0, gridIndex).ToolTipText = "Salon d'aide"

        ElseIf chan.name.ToLower = protoclConf.opersChannel.ToLower() Then

            gridchannelList.Item(0, gridIndex) = New DataGridViewImageCell
            gridchannelList.Item(0, gridIndex).Value = My.Resources.customer_service_16
            gridchannelList.Item(0, gridIndex).ToolTipText = "Salon opérateur"

        ElseIf chan.name.IndexOf(protoclConf.official_chan_pref) = 0 Then
            gridchannelList.Item(0, gridIndex) = New DataGridViewImageCell
            gridchannelList.Item(0, gridIndex).Value = My.Resources.public_16
            gridchannelList.Item(0, gridIndex).ToolTipText = "Salon public"

        ElseIf chan.mode IsNot Nothing Then
            If chan.mode.IndexOf("k") <> -1 Then
                gridchannelList.Item(0, gridIndex) = New DataGridViewImageCell
                gridchannelList.Item(0, gridIndex).Value = My.Resources.lockedstate
                gridchannelList.Item(0, gridIndex).ToolTipText = "Salon protégé par mot de passe"
            End If
        End If

        'canal name
        gridchannelList.Item(1, gridIndex).Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        ' Every "#" is stripped for display, so "#aide" shows as "aide". The unstripped name is
        ' kept in the Tag.
        gridchannelList.Item(1, gridIndex).Value = chan.name.Replace("#", "")

        gridchannelList.Item(2, gridIndex).Value = chan.nbUser
        gridchannelList.Item(2, gridIndex).Style.Alignment = DataGridViewContentAlignment.MiddleCenter

        'topic
        gridchannelList.Item(3, gridIndex).Value = chan.topic
        gridchannelList.Item(3, gridIndex).Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        gridchannelList.Item(1, gridIndex).ToolTipText = chan.topic
        'flags
        gridchannelList.Item(0, gridIndex).Tag = chan.name
    End Sub

    Private Sub btnJoin_Click(sender As Object, e As EventArgs) Handles btnJoin.Click

        Dim default_chan As String = ""
        Dim i As Integer

        If gridchannelList.SelectedRows.Count < 1 _
            Then
            MsgBox("Veuillez selectionner un salon  à rejoindre", vbInformation)
            Exit Sub
        End If
        ' The Tag holds the full name with "#", which is what DefaultChanList and the saved
        ' setting are compared against.
        default_chan = gridchannelList.SelectedRows.Item(0).Cells(0).Tag.ToString
        If default_chan = "[Aucun salon]" Then
            current_user.default_chan = ""
            Me.Hide()
            Exit Sub
        End If
        For i = 0 To DefaultChanList.Count - 1 Step 1
            If default_chan = DefaultChanList.Item(i).name Then
                ' A channel counts as full when its user count reaches the limit; with a limit of
                ' 50, exactly 50 users is already full. Only users at or above
                ' U_CONTRIB_EXPIRE_2WEEK, or whose nick is in the operator list, may still join.
                If DefaultChanList.Item(i).nbUser >= defaultchan_limit Then
                    If current_user.infos.contribLevel < ContribLevelEnum.U_CONTRIB_EXPIRE_2WEEK And OperList_icase_indexOf(realNick(current_user.name)) = -1 Then
                        MessageBox.Show("Le salon " + default_chan.Replace("#", "*") + " est plein. Essayez d'autres salons." & vbCrLf & vbCrLf & "Seuls les membres contributeurs peuvent rejoindre des salons pleins.", "Lorriren", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        Exit Sub
                    End If
                End If
            End If
        Next i

        If default_chan.ToLower = protoclConf.opersChannel.ToLower Then
            current_user.default_chan = default_chan
        Else
            current_user.default_chan = default_chan
        End If

        ' The choice is stored under the current nick, so each nickname keeps its own default.
        save_chanCursor(current_user.default_chan)
        Me.Hide()


    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        ' The close button clears any default, whereas closing from the title bar only hides the
        ' form and leaves the value unchanged.
        current_user.default_chan = ""
        Me.Hide()
    End Sub


    Public Sub save_chanCursor(chan As String)
        If chan <> "" Then
            ' "#" is stored as "*" (for example "#aide" becomes "*aide"), and load_chanCursor
            ' reverses it. Empty names are never written.
            SaveSetting("Lorriren", Me.Name, "defaultchanCursor" + realNick(current_user.name), chan.Replace("#", "*"))
        End If
    End Sub

    Public Sub load_chanCursor()
        Dim chan As String

        ' A missing key yields "", which leaves the selection untouched.
        chan = GetSetting("Lorriren", Me.Name, "defaultchanCursor" + realNick(current_user.name), "")


        ' This must run after the grid is filled. The first row whose Tag matches, regardless of
        ' case, is selected; if none matches, nothing is selected.
        If chan IsNot Nothing And chan <> "" Then
            chan = chan.Replace("*", "#")
            For i As Integer = 0 To gridchannelList.Rows.Count - 1 Step 1
                If chan = gridchannelList.Rows.Item(i).Cells(0).Tag.ToString Then
                    gridchannelList.Rows.Item(i).Selected = True
                    Exit For
                End If
            Next i
        End If
    End Sub

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click
        ' Opens the help form modally, blocking this form until it closes.
        My.Forms.frmChanHelp.ShowDialog()
    End Sub

    Private Sub gridchannelList_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles gridchannelList.CellContentClick

    End Sub

    Private Sub gridchannelList_CellMouseEnter(sender As Object, e As DataGridViewCellEventArgs) Handles gridchannelList.CellMouseEnter
        Dim Idx As Integer
        Idx = e.RowIndex
        ' Header cells report row index -1, so only data rows switch the cursor to a hand.
        If e.RowIndex >= 0 Then
            gridchannelList.Cursor = Cursors.Hand
        End If
    End Sub

    Private Sub gridchannelList_CellMouseLeave(sender As Object, e As DataGridViewCellEventArgs) Handles gridchannelList.CellMouseLeave
        Dim Idx As Integer
        Idx = e.RowIndex
        ' Mirrors the enter handler and restores the default cursor when leaving a data row.
        If e.RowIndex >= 0 Then
            gridchannelList.Cursor = Cursors.Default
        End If
    End Sub

End Class
