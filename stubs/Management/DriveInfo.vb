' Stand-in for the missing class DriveInfo (New(n) gives the serial number of the computer's
' physical disk n, Nothing when there is no such disk), read by modComputerInfo.HSN.
' Disk 0 is this machine's root disk; its serial is taken from /etc/machine-id.
Namespace Global.System.Management

    Friend Class DriveInfo
        Public ReadOnly SerialNumber As String

        Public Sub New(ByVal drive As Integer)
            If drive = 0 Then SerialNumber = MachineSerial()
        End Sub

        ' identifiant de cette machine (ou son nom, a defaut)
        Friend Shared Function MachineSerial() As String
            If IO.File.Exists("/etc/machine-id") Then
                Return IO.File.ReadAllText("/etc/machine-id").Trim().ToUpper()
            End If
            Return Environment.MachineName.ToUpper()
        End Function
    End Class

End Namespace
