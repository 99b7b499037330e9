''' <summary>
''' Sets the public reply field to Yes for OK or No for Cancel, then hides the form instead of
''' closing it, so the caller can read reply afterwards.
''' </summary>
Public Class frmEventDetectTerms
    Public reply As DialogResult

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        reply = DialogResult.Yes
        Me.Hide()
    End Sub

    Private Sub frmEventDetectTerms_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        reply = DialogResult.No
        Me.Hide()
    End Sub
End Class
