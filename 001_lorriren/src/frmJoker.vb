' Lets the player pick which letter a joker stands for and reports it through selectedLetter,
' which holds "?" when nothing was chosen. OK and Cancel hide the form rather than close it, so
' the caller can read selectedLetter afterwards. Load resets the result to "?" and fills the list
' with A to Z.
Imports VB = Microsoft.VisualBasic
Public Class frmJoker
    Public selectedLetter As Char

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Call jokerSelect_cancel()
    End Sub

    Public Sub jokerSelect_cancel()
        ' "?" marks a cancelled choice and cannot be confused with any letter in the list.
        selectedLetter = "?"c
        Me.Hide()
    End Sub

    Private Sub frmJoker_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

    End Sub

    Private Sub frmJoker_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        selectedLetter = "?"c
        Call cmbLetter.Items.Clear()

        ' Chr(ctr + 64) maps 1..26 to codes 65..90, so 1 gives "A" and 26 gives "Z".
        For ctr As Integer = 1 To 26
            Call cmbLetter.Items.Add(VB.Chr(ctr + 64))
        Next

        cmbLetter.SelectedIndex = 0
        cmbLetter.IntegralHeight = False
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' The list holds upper-case letters but the result is lower-case, e.g. choosing "Q" stores
        ' "q".
        selectedLetter = Char.ToLower(cmbLetter.SelectedItem.ToString.Chars(0))
        Me.Hide()
    End Sub

    Private Sub cmbLetter_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbLetter.KeyDown

    End Sub

    ''' <summary>
    ''' Typing a letter jumps to it, with lower-case input matched to the upper-case items; every
    ''' key, letter or not, is then discarded by setting Handled.
    ''' </summary>
    Private Sub cmbLetter_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbLetter.KeyPress
        Dim key As Char = e.KeyChar

        If Char.IsLetter(key) Then
            cmbLetter.SelectedItem = Char.ToUpper(key)
        End If

        e.Handled = True
    End Sub

    Private Sub cmbLetter_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbLetter.SelectedIndexChanged

    End Sub

End Class
