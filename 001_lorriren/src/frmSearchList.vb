Option Compare Text
Public Class frmSearchList
    Private searchListTmp As New List(Of User) ' liste affichée dans la grille (mode virtuel)
    Private Const MAX_SEARCHLIST_ASK_DELAY As Integer = 5

    Sub New()

        ' Cet appel est requis par le concepteur.
        InitializeComponent()

        ' Ajoutez un code d'initialisation quelconque après l'appel InitializeComponent().
        gridList_init(gridSearchList, "searchlist")
    End Sub

    'URL Request pour récupèrer la liste des joueurs libres
    Public Sub getList_searchAvailable()
        Me.Text = "Joueurs libres"
        ' Pendant le délai, la liste déjà reçue est réaffichée sans nouvelle requête
        If userAvailableList_askDelay > 0 Then
            gridUserAvailableList_update()
            lblDesc.Text = "Liste des joueurs libres"
            Exit Sub
        End If
        userAvailableList_askDelay = MAX_USERLIST_ASK_DELAY

        lblDesc.Text = "Liste des joueurs libres. Actualisation de la liste en cours..."

        ' La réponse (UAL, UALIST_TIME, UALIST:END) est traitée par parseWebData
        Dim request As New clsHTTP_request(webConf.server2_url & webConf.userListPage) With {
            .method = "POST",
            .data = "list=available&zip=0&lang=" & current_user.lang & "&last_request=" & userAvailableList_lastWebRequest,
            .runAsBackgroundWorker = True,
            .postFunction = "parseWebData"}
        request.StartThread()
    End Sub

    'URL Request pour rechercher les utilisateurs dont le pseudo contient le texte
    Public Sub getList_searchByName(ByVal pseudo As String)
        Me.Text = "Recherche"
        If searchList_askDelay > 0 Then
            lblDesc.Text = "Veuillez patienter quelques secondes avant une nouvelle recherche"
            Exit Sub
        End If
        searchList_askDelay = MAX_SEARCHLIST_ASK_DELAY

        lblDesc.Text = "Recherche de """ & pseudo & """ en cours..."

        ' La réponse (RSLIST:START, RS, RSLIST:END) est traitée par parseWebData
        Dim request As New clsHTTP_request(webConf.server2_url & webConf.userListPage) With {
            .method = "POST",
            .data = "list=search&zip=0&lang=" & current_user.lang & "&pseudo=" & pseudo,
            .runAsBackgroundWorker = True,
            .postFunction = "parseWebData"}
        request.StartThread()
    End Sub

    ' Méthode pour garnir la grille avec le résultat de la recherche
    Public Sub gridSearchList_update()
        searchListTmp.Clear()
        searchListTmp.AddRange(searchList)
        gridSearchList_fill()
    End Sub

    ' Méthode pour garnir la grille avec les joueurs libres
    Public Sub gridUserAvailableList_update()
        searchListTmp.Clear()
        For index As Integer = 0 To 675
            If userAvailableList(index) IsNot Nothing Then searchListTmp.AddRange(userAvailableList(index))
        Next
        gridSearchList_fill()
    End Sub

    Private Sub gridSearchList_fill()
        searchListTmp.Sort(AddressOf UserCompareByName)
        ' En mode virtuel, les valeurs des cellules sont demandées par CellValueNeeded
        gridSearchList.Rows.Clear()
        gridSearchList.RowCount = searchListTmp.Count
        gridSearchList.Refresh()
    End Sub

    Private Sub gridSearchList_CellValueNeeded(sender As Object, e As DataGridViewCellValueEventArgs) Handles gridSearchList.CellValueNeeded
        If e.RowIndex < searchListTmp.Count Then e.Value = gridList_getValue(gridSearchList, e.RowIndex, e.ColumnIndex, searchListTmp(e.RowIndex))
    End Sub

    Private Sub frmSearchList_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Hide()
        End If
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Hide()
    End Sub
End Class
