' Stand-in for the framework's System.Management (WMI), which throws NotImplementedException under Mono.
' Only the members that modComputerInfo calls; the queries on Win32_NetworkAdapter,
' Win32_NetworkAdapterConfiguration and Win32_LogicalDisk are answered from this machine
' (its network interfaces and MAC addresses; its root filesystem as disk "C:").
Imports System.Collections.Generic
Imports System.Net.NetworkInformation

Namespace Global.System.Management

    Friend Class ConnectionOptions
    End Class

    Friend Class ManagementScope
        ''' <summary>
        ''' Path and options are ignored here, whereas WMI connects to the namespace they name.
        ''' </summary>
        Public Sub New(ByVal path As String, ByVal options As ConnectionOptions)
        End Sub
    End Class

    Friend Class ObjectQuery
        Public ReadOnly QueryString As String

        Public Sub New(ByVal query As String)
            QueryString = query
        End Sub
    End Class

    Friend Class PropertyData
        Public Value As Object
    End Class

    Friend Class ManagementObject
        Public ReadOnly Properties As New Dictionary(Of String, PropertyData)(StringComparer.OrdinalIgnoreCase)

        Default Public ReadOnly Property Item(ByVal propertyName As String) As Object
            Get
                Return Properties(propertyName).Value
            End Get
        End Property

        Friend Sub Add(ByVal name As String, ByVal value As Object)
            Properties(name) = New PropertyData With {.Value = value}
        End Sub
    End Class

    Friend Class ManagementObjectCollection
        Inherits List(Of ManagementObject)
    End Class

    Friend Class ManagementObjectSearcher
        Private ReadOnly query As String

        Public Sub New(ByVal queryString As String)
            query = queryString
        End Sub

        Public Sub New(ByVal scope As ManagementScope, ByVal query As ObjectQuery)
            Me.New(query.QueryString)
        End Sub

        ' "select ... from <classe>": one object per network interface, or the disk C:
        Public Function [Get]() As ManagementObjectCollection
            Dim result As New ManagementObjectCollection
            ' Only the text after the last " from " is read, as the class name; unlike WMI, the
            ' answers come from this machine: its non-loopback interfaces, or a single disk C:.
            Dim className As String = query.Substring(query.ToLower().LastIndexOf(" from ") + 6).Trim().ToLower()
            If className = "win32_networkadapter" OrElse className = "win32_networkadapterconfiguration" Then
                For Each nic As NetworkInterface In NetworkInterface.GetAllNetworkInterfaces()
                    If nic.NetworkInterfaceType <> NetworkInterfaceType.Loopback Then
                        Dim mo As New ManagementObject
                        Dim up As Boolean = nic.OperationalStatus = OperationalStatus.Up
                        mo.Add("MACAddress", String.Join(":", Array.ConvertAll(nic.GetPhysicalAddress().GetAddressBytes(), Function(b) b.ToString("X2"))))
                        mo.Add("NetEnabled", up)
                        mo.Add("IPEnabled", up)
                        result.Add(mo)
                    End If
                Next
            ElseIf className = "win32_logicaldisk" Then
                Dim disk As New ManagementObject
                Dim serial As String = DriveInfo.MachineSerial()
                disk.Add("Name", "C:")
                disk.Add("VolumeSerialNumber", serial.Substring(0, Math.Min(8, serial.Length)))
                result.Add(disk)
            End If
            Return result
        End Function
    End Class

End Namespace
