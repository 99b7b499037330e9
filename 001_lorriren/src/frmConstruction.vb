''' <summary>
''' Dialog whose only behaviour is closing itself when OK is clicked.
''' </summary>
Public Class frmConstruction

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub
End Class
