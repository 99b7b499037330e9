''' <summary>
''' Smiley picker window: clicking a smiley picture box appends that box's Tag text to the chat
''' message box. Closing the window by the user or through the close button only hides it, so it can
''' be shown again.
''' </summary>
Public Class frmSmileys

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Hide()
    End Sub

    Public Sub imageSmileys_Click(sender As Object, e As EventArgs)

        Dim pbx As PictureBox = CType(sender, PictureBox)

        If pbx Is Nothing Then
            Exit Sub
        Else
            frmChat1.TxtMessage.Text &= pbx.Tag.ToString
        End If

    End Sub

    Private Sub frmSmileys_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Me.Hide()
        End If
    End Sub

    Private Sub frmSmileys_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub
End Class
