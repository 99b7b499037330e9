''' <summary>
''' Splash screen shown while the program starts: its name and version.
''' </summary>
Public Class frmSplash
    Private Sub frmSplash_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        lblVersion.Text = "Version " & clientConf.version & " (révision " & clientConf.revision & ")"
    End Sub
End Class
