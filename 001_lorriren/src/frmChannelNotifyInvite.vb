''' <summary>
''' Invitation prompt that joins target_channel on OK, or refuses on Cancel or when Timer1's
''' countdown runs out. Each exit disables the timer, decrements the shared nb_windows_notify_invite
''' counter once and closes the form.
''' </summary>
Public Class frmChannelNotifyInvite
    Public target_channel As String
    Public remaining_time_to_refuse As Integer

    Private Sub frmChannelNotifyInvite_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Timer1.Enabled = False
        nb_windows_notify_invite -= 1
        Me.Close()
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Timer1.Enabled = False
        Msend("JOIN " & target_channel & vbCrLf)
        nb_windows_notify_invite -= 1
        Me.Close()
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Starting from 3, the button shows 2, then 1, and the third tick closes the form. A value
        ' of 1 or less closes it on the first tick.
        If remaining_time_to_refuse <= 1 Then
            Timer1.Enabled = False
            nb_windows_notify_invite -= 1
            Me.Close()
            Exit Sub
        End If
        remaining_time_to_refuse -= 1
        btnCancel.Text = "Refuser (" & remaining_time_to_refuse & ")"
    End Sub
End Class
