''' <summary>
''' Confirms joining a game whose ID and option letters the caller sets through the public fields
''' before showing the window. On OK, if the option string contains "v", the user is first asked
''' whether to view the window-detection terms. Declining that question or refusing the terms
''' cancels without sending anything; otherwise a GJOIN command carrying the game ID is sent and the
''' window closes. Every way of closing decrements the shared count of open invite windows in
''' FormClosed.
''' </summary>
Public Class frmJoinConfirm
    Public gameID As String
    Public goptions As String

    ''' <summary>
    ''' Enabling also moves focus to OK so Enter confirms at once; disabling leaves focus where it
    ''' is.
    ''' </summary>
    Public Sub btnOK_enable(ByVal state As Boolean)

        btnOK.Enabled = state

        If state = True Then
            btnOK.Focus()
        End If

    End Sub

    Private Sub lblInviteDesc_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        btnOK_enable(True)
    End Sub

    Private Sub GroupBox1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        btnOK_enable(True)
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        ' A "v" anywhere in the option string triggers the check, e.g. "v" or "xv".
        If goptions.IndexOf("v") <> -1 Then
            ' Only an explicit No cancels here; Yes opens the terms dialog.
            If MessageBox.Show("Le créateur de cette partie a activé le detecteur de fenetres afin de s'assurer de la non utilisation des logiciels d'aide." & vbCrLf & "Voir les conditions?", "Lorriren", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.No Then

                Dim dlgEventDetection As New frmEventDetectTerms
                dlgEventDetection.TopMost = True
                dlgEventDetection.ShowInTaskbar = False
                dlgEventDetection.ShowDialog()

                ' The dialog's reply field, not the value ShowDialog returns, decides whether
                ' joining goes ahead.
                If dlgEventDetection.reply = DialogResult.No Then
                    dlgEventDetection.Close()
                    Exit Sub

                Else
                    dlgEventDetection.Close()
                End If
            Else
                Exit Sub
            End If
        End If

        ' Reached only when no monitoring is required or its terms were accepted. The invite
        ' counter drops when the window closes (FormClosed), whatever closes it.
        Gsend("GJOIN " & gameID & vbCrLf)
        Me.Close()
    End Sub

    Private Sub frmJoinConfirm_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        nb_windows_notify_invite -= 1
    End Sub

    ''' <summary>
    ''' Each key pressed while OK has focus beeps, and its KeyPress is suppressed.
    ''' </summary>
    Private Sub btnOK_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles btnOK.KeyDown
        Beep()
        e.SuppressKeyPress = True 'disable keys 
    End Sub
End Class
