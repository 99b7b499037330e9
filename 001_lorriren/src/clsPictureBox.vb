''' <summary>
''' A PictureBox with its index in the score panel, whose mouse events give that index.
''' </summary>
Public Class clsPictureBox
    Public WithEvents pict As New PictureBox
    Public index As Integer

    Public Event Picture_MouseClick(ByVal index As Integer)
    Public Event Picture_MouseHover(ByVal index As Integer)
    Public Event Picture_MouseLeave(ByVal index As Integer)

    Private Sub pict_MouseClick(ByVal sender As Object, ByVal e As MouseEventArgs) Handles pict.MouseClick
        RaiseEvent Picture_MouseClick(index)
    End Sub

    Private Sub pict_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles pict.MouseHover
        RaiseEvent Picture_MouseHover(index)
    End Sub

    Private Sub pict_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles pict.MouseLeave
        RaiseEvent Picture_MouseLeave(index)
    End Sub
End Class
