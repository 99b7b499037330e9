' Shows the lobby's open games in three grids (classic, blitz and duplicate) and lets the user
' pick one to join. GSList_get and GDList_get send the GSLIST and DLIST requests, and each is held
' back by its own delay counter. The update methods rebuild the grids from the shared GSList and
' GDList collections, and other methods add, remove or edit single rows. Every row stores the game
' ID in the Tag of column 0 and the options string in the Tag of column 1. showOptions reads these
' Tags to fill the options label, and btnOK reads them to send GJOIN or DJOIN. Option Compare Text
' makes every = and <> string test here case-insensitive, but IndexOf checks are still
' case-sensitive.
Option Compare Text

Public Class frmGSList

    Private Sub frmGSList_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Only a close by the user is turned into a hide, so the form and its grids survive for
        ' reuse; closes for any other reason go ahead.
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Me.Hide()
        End If
    End Sub

    Private Sub frmGSList_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Gives the blitz grid the same left edge as the classic grid.
        Me.ListCompetition.Left = Me.ListClassic.Left
    End Sub

    ''' <summary>
    ''' Recupere la liste des GameSearch disponibles (GSLIST)
    ''' </summary>
    Public Sub GSList_get()
        ' The request is sent only when the counter is zero or below, and then the counter is
        ' reset to its maximum. Calls made before it comes back down to zero send nothing.
        If gsList_askDelay <= 0 Then
            gsList_askDelay = MAX_GSLIST_ASK_DELAY
            Gsend("GSLIST" & vbCrLf)
        End If
    End Sub

    Public Sub GDList_get()
        ' Same throttle as GSList_get, with its own counter and the DLIST command.
        If gdList_askDelay <= 0 Then
            gdList_askDelay = MAX_GDLIST_ASK_DELAY
            Gsend("DLIST" & vbCrLf)
        End If
    End Sub

    'Met à jour le tableau d'affichage GSList
    Public Sub gridGSList_update()
        ' j counts every entry, whichever grid it lands in, so GSCount ends equal to GSList.Count.
        Dim j As Integer = 0
        Me.ListClassic.RowCount = 0 'On efface le tableau
        Me.ListCompetition.RowCount = 0

        For i = 0 To GSList.Count - 1

            ' Under Option Compare Text, "c" also counts as classic; every other gameType goes to
            ' the blitz grid.
            If GSList.Item(i).gameType = "C" Then
                gridGSList_addRows(Me.ListClassic, GSList.Item(i))
            Else
                gridGSList_addRows(Me.ListCompetition, GSList.Item(i))
            End If

            j = j + 1
        Next

        'mise à jour compteur de parties dans les onglets
        Me.tabGSList.TabPages(0).Text = "Parties classiques (" & ListClassic.RowCount & ")"
        Me.tabGSList.TabPages(1).Text = "Parties blitz (" & ListCompetition.RowCount & ")"

        'nombre de GS dans la liste
        GSCount = j

    End Sub

    ''' ajoute une ligne 'gs' dans le tableau 'dataList'
    Public Sub gridGSList_addRows(ByRef dataList As DataGridView, ByVal gs As TGameSearch)

        ' Raising RowCount by one appends an empty row at the end, and j is that row's index.
        dataList.RowCount = dataList.RowCount + 1 'ajout d'une ligne
        Dim j As Integer = dataList.RowCount - 1

        dataList(0, j).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        ' The plain cell is swapped for an image cell so column 0 can show an icon; "p" in the
        ' options picks the warning icon, otherwise a placeholder pixel.
        dataList(0, j) = New DataGridViewImageCell
        If gs.Goptions.IndexOf("p") <> -1 Then dataList(0, j).Value = My.Resources.fatalerror_obj Else dataList(0, j).Value = My.Resources.pixel1

        dataList(1, j).Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        dataList(1, j).Value = realNick(gs.creator)
        dataList(2, j).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        dataList(2, j).Value = gs.creatorPM
        ' Players are shown as current/minimum, e.g. nbUser 2 and minUser 4 give "2/4".
        dataList(3, j).Value = gs.nbUser & "/" & gs.minUser
        dataList(3, j).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        dataList(4, j).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        dataList(4, j).Value = gs.minPM & "-" & gs.maxPM
        dataList(5, j).Style.Alignment = DataGridViewContentAlignment.MiddleCenter

        ' Classic rows show the turn limit in seconds, or "-" when it is 0. Other rows show the
        ' player limit in minutes and leave the cell empty when it is 0. CInt rounds halves to
        ' even, so 90 s becomes "2 Min" and 150 s also becomes "2 Min".
        If gs.gameType = "C" Then
            If gs.turnTimeLimit <> 0 Then
                dataList(5, j).Value = gs.turnTimeLimit & " Sec"
            Else
                dataList(5, j).Value = "-"
            End If
        Else
            dataList(5, j).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            If gs.playerTimeLimit <> 0 Then dataList(5, j).Value = CInt(gs.playerTimeLimit / 60) & " Min"
        End If


        dataList(6, j).Style.Alignment = DataGridViewContentAlignment.MiddleCenter

        Dim contestMode As String = ""
        ' Maps the contest-mode letter to its label; any other letter leaves the cell empty.
        If gs.contestMode = "A"c Then
            contestMode = "Automatique"
        ElseIf gs.contestMode = "S"c Then
            contestMode = "Simple"
        ElseIf gs.contestMode = "T"c Then
            contestMode = " -10"
        End If

        dataList(6, j).Value = contestMode

        dataList(7, j).Style.Alignment = DataGridViewContentAlignment.MiddleCenter

        ' The game limit is converted from seconds to minutes with the same rounding; a value of 0
        ' leaves the cell empty.
        If gs.GameTimeLimit <> 0 Then
            dataList(7, j).Value = CInt(gs.GameTimeLimit / 60) & " Min"
        End If


        'tag : permet de tagger la colonne pour stocker l'ID de la GS
        dataList(0, j).Tag = gs.gameID
        dataList(1, j).Tag = gs.Goptions

        'mise à jour compteur de parties dans les onglets
        Me.tabGSList.TabPages(0).Text = "Parties classiques (" & ListClassic.RowCount & ")"
        Me.tabGSList.TabPages(1).Text = "Parties blitz (" & ListCompetition.RowCount & ")"

    End Sub


    ''' Supprimer une ligne de la liste avec le SGID de la GS
    Public Sub gridGSList_removeRows(ByRef dataList As DataGridView, ByVal gid As String)
        Dim isSelected As Boolean
        Dim l As Integer = dataList.Rows.Count

        Try
            ' The loop runs one index past the last row. When no row matches, the out-of-range
            ' access throws and the empty Catch absorbs it, so the method goes on to the label
            ' refresh. A row with a null Tag stops the search the same way.
            For i = 0 To l
                If dataList.Item(0, i).Tag.ToString = gid Then
                    ' Whether the matching row is the selected one has to be checked before
                    ' RemoveAt, because the selection changes once the row is gone.
                    If dataList.SelectedRows.Count > 0 Then
                        If dataList.SelectedRows.Item(0).Cells(0).Tag.ToString = gid Then isSelected = True
                    End If
                    dataList.Rows.RemoveAt(i)
                    'partie en cours de selection supprimée, deselection de la ligne
                    If isSelected Then
                        For Each row As DataGridViewRow In dataList.SelectedRows
                            row.Selected = False
                        Next
                    End If
                    ' Only the first row with this ID is removed.
                    Exit For
                End If
            Next
        Catch ex As Exception
        End Try

        'mise à jour compteur de parties dans les onglets
        Me.tabGSList.TabPages(0).Text = "Parties classiques (" & ListClassic.RowCount & ")"
        Me.tabGSList.TabPages(1).Text = "Parties blitz (" & ListCompetition.RowCount & ")"
    End Sub

    ''' Mettre à jour le nombre de joueurs d'une ligne de la liste avec le SGID de la GS
    Public Sub gridGSList_updateNbUsers(ByRef dataList As DataGridView, ByVal gs As TGameSearch)
        Dim l As Integer = dataList.Rows.Count 'totalLigne
        Try
            ' Same search as gridGSList_removeRows, but only the player cell is rewritten. The row
            ' count does not change, so the tab labels are left as they are.
            For i = 0 To l
                If dataList.Item(0, i).Tag.ToString = gs.gameID Then
                    dataList(3, i).Value = gs.nbUser & "/" & gs.minUser
                    Exit For
                End If
            Next
        Catch ex As Exception
        End Try

    End Sub


    'Met à jour le tableau d'affichage GDList
    Public Sub gridGDList_update()
        ' Clearing and refilling the grid means its rows always mirror GDList; the third tab's
        ' label shows the resulting count.
        Me.ListDuplic.RowCount = 0 'On efface le tableau

        For i = 0 To GDList.Count - 1
            gridGDList_addRows(Me.ListDuplic, GDList.Item(i))
        Next

        Me.tabGSList.TabPages(2).Text = "Duplicates en cours(" & ListDuplic.RowCount & ")"
    End Sub

    Private Sub gridGDList_addRows(ByRef dataList As DataGridView, ByVal gs As TGameSearch)
        dataList.RowCount = dataList.RowCount + 1 'ajout d'une ligne
        Dim j As Integer = dataList.RowCount - 1

        dataList(0, j).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        dataList(0, j) = New DataGridViewImageCell
        ' The private check runs first, so options holding both "i" and "e" show the private icon.
        If gs.Goptions.IndexOf("p") <> -1 Or gs.Goptions.IndexOf("i") <> -1 Then
            dataList(0, j).Value = My.Resources.fatalerror_obj
            dataList(0, j).ToolTipText = "Partie privée"
        ElseIf gs.Goptions.IndexOf("e") <> -1 Then
            dataList(0, j).Value = My.Resources.public_16
            dataList(0, j).ToolTipText = "Partie publique"
        Else
            dataList(0, j).Value = My.Resources.pixel1
            dataList(0, j).ToolTipText = ""
        End If

        dataList(1, j).Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        ' Strips every "#" from the room name, e.g. "#salon" becomes "salon".
        dataList(1, j).Value = gs.gameRoom.Replace("#", "")

        dataList(2, j).Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        dataList(2, j).Value = gs.sujet

        dataList(3, j).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        dataList(3, j).Value = gs.nbUser

        dataList(4, j).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        dataList(4, j).Value = gs.minPM & "-" & gs.maxPM

        dataList(5, j).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        ' A limit of 86400 s is shown as "24 H"; any other value stays in seconds, e.g. 300 gives
        ' "300 Sec".
        If gs.turnTimeLimit = 86400 Then 'toujours 1 jour
            dataList(5, j).Value = 24 & " H"
        Else
            dataList(5, j).Value = gs.turnTimeLimit & " Sec"
        End If

        dataList(6, j).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        dataList(6, j).Value = "N° " & gs.turnNumber


        dataList(7, j).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        dataList(7, j).Value = gs.sack_count


        dataList(8, j).Style.Alignment = DataGridViewContentAlignment.MiddleLeft

        'Date et heure du dernier tour : mysql: aannée-mois-jour_heure-minute-seconde
        '2015-04-14_06-00-47
        If gs.last_turn <> "0" Then
            ' Splitting at "_" separates the date from the time. A value with no underscore leaves
            ' the cell empty.
            Dim dDate() As String = gs.last_turn.Split("_"c)
            If dDate.Length > 1 Then
                Dim dDateTab() As String = dDate(0).Split("-"c)
                ' A turn from today shows only the time, e.g. "06:00:47"; an older turn shows the
                ' date converted by Ymd_to_dmY followed by the time.
                If CInt(dDateTab(0)) = Today.Year And CInt(dDateTab(1)) = Today.Month And CInt(dDateTab(2)) = Today.Day Then
                    dataList(8, j).Value = dDate(1).Replace("-", ":")
                Else
                    dataList(8, j).Value = Ymd_to_dmY(dDate(0)) & " " & dDate(1).Replace("-", ":")
                End If
            End If
        Else
            dataList(8, j).Value = "--"
        End If

        'tag : permet de tagger la colonne pour stocker l'ID de la GS
        dataList(0, j).Tag = gs.gameID
        dataList(1, j).Tag = gs.Goptions
    End Sub


    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Dim cgsid As String = ""
        Dim ggsid As String = ""
        Dim options As String = ""
        ' AndAlso means confirm_part is asked only while a game is in progress; if it returns
        ' False, the join is abandoned.
        If is_playing() AndAlso Not confirm_part(1) Then Exit Sub

        'recupere l'id de la game search selectionnée
        Select Case Me.tabGSList.SelectedIndex
            ' Tabs 0 and 1 fill cgsid and tab 2 fills ggsid, and whichever is non-empty later
            ' decides between GJOIN and DJOIN.
            Case 0
                If Me.ListClassic.SelectedRows.Count < 1 Then MsgBox("Veuillez selectionner une partie à rejoindre", MsgBoxStyle.Information) : Exit Sub
                cgsid = Me.ListClassic.SelectedRows(0).Cells(0).Tag.ToString
                options = Me.ListClassic.SelectedRows(0).Cells(1).Tag.ToString
            Case 1
                If Me.ListCompetition.SelectedRows.Count < 1 Then MsgBox("Veuillez selectionner une partie à rejoindre", MsgBoxStyle.Information) : Exit Sub
                cgsid = Me.ListCompetition.SelectedRows(0).Cells(0).Tag.ToString
                options = Me.ListCompetition.SelectedRows(0).Cells(1).Tag.ToString
            Case 2
                If Me.ListDuplic.SelectedRows.Count < 1 Then MsgBox("Veuillez selectionner une partie à rejoindre", MsgBoxStyle.Information) : Exit Sub
                ggsid = Me.ListDuplic.SelectedRows(0).Cells(0).Tag.ToString
                options = Me.ListDuplic.SelectedRows(0).Cells(1).Tag.ToString
        End Select

        If cgsid <> "" Then
            ' Only classic and blitz games go through this check. For a game with option "v", the
            ' user must accept the question and then get a reply other than No from the terms
            ' dialog before the join is sent.
            If options.IndexOf("v") <> -1 Then
                'Partie avec controle de fenetres
                If MessageBox.Show("Le créateur de cette partie a activé le detecteur de fenetres afin de s'assurer de la non utilisation des logiciels d'aide." & vbCrLf & "Voir les conditions?", "Lorriren", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Exit Sub
                Dim newT As New frmEventDetectTerms
                newT.TopMost = True
                newT.ShowInTaskbar = False
                newT.ShowDialog(Me)

                If newT.reply = DialogResult.No Then
                    newT.Close()
                    Exit Sub
                Else
                    newT.Close()
                End If

            End If
            Gsend("GJOIN " & cgsid & vbCrLf)
        ElseIf ggsid <> "" Then
            Gsend("DJOIN " & ggsid & vbCrLf)
        End If

        ' The form also hides when neither ID was set, for example on an unexpected tab index, in
        ' which case nothing is sent.
        Me.Hide()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Hide()
    End Sub

    Private Sub tabGSList_SelectedIndexChanged(sender As Object, e As EventArgs) Handles tabGSList.SelectedIndexChanged
        ' The create button appears only on the duplicate tab. showOptions is called again so the
        ' label follows the selection of the newly shown grid.
        If Me.tabGSList.SelectedIndex = 2 Then
            Me.btnDuplicCreate.Visible = True
        Else
            Me.btnDuplicCreate.Visible = False
        End If
        showOptions()
    End Sub

    Private Sub btnDuplicCreate_Click(sender As Object, e As EventArgs) Handles btnDuplicCreate.Click
        If is_playing() AndAlso Not confirm_part(1) Then Exit Sub
        ' A contribLevel below 2 stops creation before the form is hidden.
        If current_user.infos.contribLevel < 2 Then MsgBox("Seuls les membres contributeurs peuvent créer des parties duplicates." & vbCrLf & "Essayez de rejoindre les parties publiques", MsgBoxStyle.Information) : Exit Sub

        ' The list is hidden first, and then the creation form opens modally, owned by frmMain1.
        Me.Hide()
        frmDuplicCreate.ShowDialog(frmMain1)
    End Sub

    Private Sub ListClassic_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles ListClassic.CellContentClick

    End Sub

    Private Sub ListCompetition_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles ListCompetition.CellContentClick

    End Sub

    Private Sub ListDuplic_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles ListDuplic.CellContentClick

    End Sub

    'Affiche les options de la partie selectionnée
    Public Sub showOptions()
        Dim partOptions As String = ""
        Dim listOptions As String = ""

        'recupere les options de la game search selectionnée
        Select Case Me.tabGSList.SelectedIndex
            Case 0
                ' Or and OrElse share precedence, so the test reads as (A Or B) OrElse C. When
                ' nothing is selected, the OrElse skips reading SelectedRows(0), which would
                ' otherwise fail.
                If Me.ListClassic.Rows.Count = 0 Or Me.ListClassic.SelectedRows.Count < 1 OrElse Me.ListClassic.SelectedRows.Item(0).Cells(1).Tag Is Nothing Then
                    partOptions = ""
                Else
                    partOptions = Me.ListClassic.SelectedRows(0).Cells(1).Tag.ToString
                End If
            Case 1
                If Me.ListCompetition.Rows.Count = 0 Or Me.ListCompetition.SelectedRows.Count < 1 OrElse Me.ListCompetition.SelectedRows.Item(0).Cells(1).Tag Is Nothing Then
                    partOptions = ""
                Else
                    partOptions = Me.ListCompetition.SelectedRows(0).Cells(1).Tag.ToString
                End If
            Case 2
                If Me.ListDuplic.Rows.Count = 0 Or Me.ListDuplic.SelectedRows.Count < 1 OrElse Me.ListDuplic.SelectedRows.Item(0).Cells(1).Tag Is Nothing Then
                    partOptions = ""
                Else
                    partOptions = Me.ListDuplic.SelectedRows(0).Cells(1).Tag.ToString
                End If
            ' On any other tab index the label keeps its current text.
            Case Else
                Exit Sub
        End Select

        'i: prive
        'w: non coté
        'v: detecteur de fenetres
        If partOptions.IndexOf("i") <> -1 Then
            If listOptions <> "" Then listOptions &= ", "
            listOptions &= "partie privée"
        End If

        If partOptions.IndexOf("w") <> -1 Then
            If listOptions <> "" Then listOptions &= ", "
            listOptions &= "partie non cotée"
        End If

        If partOptions.IndexOf("v") <> -1 Then
            If listOptions <> "" Then listOptions &= ", "
            listOptions &= "contrôle de fenêtres activée"
        End If

        If listOptions <> "" Then listOptions = "Options: " & listOptions

        Me.lblOptions.Text = listOptions
    End Sub

    ''' <summary>
    ''' All three grids route to showOptions, which reads the selected tab, so a selection change in
    ''' a hidden grid only recomputes the label for the visible one.
    ''' </summary>
    Private Sub ListDuplic_SelectionChanged(sender As Object, e As EventArgs) Handles ListDuplic.SelectionChanged
        showOptions()
    End Sub

    Private Sub ListCompetition_SelectionChanged(sender As Object, e As EventArgs) Handles ListCompetition.SelectionChanged
        showOptions()
    End Sub

    Private Sub ListClassic_SelectionChanged(sender As Object, e As EventArgs) Handles ListClassic.SelectionChanged
        showOptions()
    End Sub

End Class
