''' <summary>
''' Retry resets nb_connexion_tries to the maximum and queues _startConnexion_delegate with True.
''' </summary>
Public Class frmReconnect
    Private Sub btnRetry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRetry.Click
        nb_connexion_tries = max_connexion_tries
        Me.BeginInvoke(_startConnexion_delegate, True)
    End Sub

End Class
