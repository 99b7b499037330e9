''' <summary>
''' A Label with its index in the score panel, whose mouse events give that index.
''' </summary>
Public Class clsLabel
    Public WithEvents lbl As New Label
    Public index As Integer

    Public Event label_MouseClick(ByVal index As Integer)
    Public Event label_MouseHover(ByVal index As Integer)
    Public Event label_MouseLeave(ByVal index As Integer)

    Private Sub lbl_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles lbl.MouseClick
        RaiseEvent label_MouseClick(index)
    End Sub

    Private Sub lbl_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles lbl.MouseHover
        RaiseEvent label_MouseHover(index)
    End Sub

    Private Sub lbl_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles lbl.MouseLeave
        RaiseEvent label_MouseLeave(index)
    End Sub
End Class
