Imports System.Management

' Fonctions de lecture du materiel (cartes reseau, disques), communes a lorriren et updateVersion
Module modComputerInfo

    ''' <summary>
    ''' Returns the MAC address of the first Win32_NetworkAdapter whose NetEnabled is True, else
    ''' that of the first adapter reporting NetEnabled at all, else "". Any exception inside the Try
    ''' yields "0".
    ''' </summary>
    Public Function MC_V1() As String
        Try
            Dim query As ManagementObjectSearcher = New ManagementObjectSearcher("select NetEnabled,MacAddress from Win32_networkAdapter")
            Dim rst, rst1, TempMacAddress, macAddress As String
            Dim mo As ManagementObject
            rst = ""
            rst1 = ""
            TempMacAddress = ""
            For Each mo In query.Get
                TempMacAddress = CStr(mo("NetEnabled"))

                ' CStr of a missing NetEnabled gives "", so adapters without that property are
                ' passed over.
                If TempMacAddress = "True" Or TempMacAddress = "False" Then
                    macAddress = mo.Properties("MACAddress").Value.ToString
                    If rst = "" Then
                        rst = macAddress
                    End If

                    ' Exit For stops at the first enabled adapter, and rst already holds the first
                    ' candidate as the fallback.
                    If rst1 = "" And TempMacAddress = "True" Then
                        rst1 = macAddress
                        Exit For
                    End If
                End If

            Next
            If rst1 <> "" Then
                Return rst1
            End If
            Return rst
        Catch ex As Exception
            Return "0"
        End Try
    End Function

	''' <summary>
	''' Queries the local root\cimv2 namespace explicitly and skips adapters with no MACAddress. The
	''' result is the first non-null address, "" when there is none, or "0" on an exception.
	''' </summary>
	Public Function MC_V2() As String
		Dim options As New ConnectionOptions
		Try
			Dim path As String = "localhost"
			Dim scope As New ManagementScope("\\" & path & "\root\cimv2", options)
			Dim query As New ObjectQuery("SELECT MACAddress FROM Win32_NetworkAdapter")
			Dim search As New ManagementObjectSearcher(scope, query)
			Dim info As ManagementObjectCollection = search.Get()
			Dim rst, rst1, rst2, TempMacAddress As String
			Dim info2 As ManagementObject
            Dim info3 As PropertyData
			rst1 = ""
            rst2 = ""
			TempMacAddress = ""
			For Each info2 In info
                info3 = info2.Properties("MACAddress")
                If (info3.Value IsNot Nothing) Then
                    rst = info3.Value.ToString
					If rst1 = "" Then
						rst1 = rst
					End If
					If rst2 = "" And TempMacAddress = "True" Then
						rst2 = rst
						Exit For
					End If
				End If
			Next
			If rst2 <> "" Then
				Return rst2
			End If
			Return rst1
		Catch e As Exception
			Return "0"
		End Try
	End Function

    ''' <summary>
    ''' Makes the same choice as MC_V1, but over Win32_NetworkAdapterConfiguration and IPEnabled,
    ''' and adapters with a null MACAddress are skipped. Exceptions are caught silently and rst is
    ''' returned as it stands.
    ''' </summary>
    Public Function MC_V3() As String
        Dim rst As String = "0"
        Try
            Dim query As ManagementObjectSearcher = New ManagementObjectSearcher("select IPEnabled,MacAddress from Win32_networkAdapterConfiguration")
            Dim rst1, TempMacAddress, macAddress As String
            Dim mo As ManagementObject
            macAddress = ""
            rst1 = ""
            TempMacAddress = ""
            rst = "0"
            For Each mo In query.Get
                TempMacAddress = CStr(mo("IPEnabled"))
                If (TempMacAddress = "True" Or TempMacAddress = "False") And mo.Properties("MACAddress").Value IsNot Nothing Then
                    rst = mo.Properties("MACAddress").Value.ToString
                    If macAddress = "" Then
                        macAddress = rst
                    End If
                    If rst1 = "" And TempMacAddress = "True" Then
                        rst1 = rst
                        Exit For
                    End If
                End If
            Next
            If rst1 <> "" Then
                rst = rst1
            Else
                rst = macAddress
            End If

            ' With no usable adapter rst is empty; "0" keeps the result non-empty, matching the
            ' other two functions' error value.
            If rst = "" Then
                rst = "0"
            End If
        Catch e As Exception
        End Try
        Return rst

    End Function

	''' <summary>
	''' Scans logical disks for one whose Name equals deviceID exactly, such as "C:", and returns
	''' its VolumeSerialNumber as text, or "" when no disk matches.
	''' </summary>
	Public Function VSN(ByVal deviceID As String) As String
		Dim strQuery As String
		strQuery = "select name,VolumeSerialNumber from Win32_LogicalDisk"
		Dim MgmtQuery As New ManagementObjectSearcher(strQuery)
		Dim mgtObj As ManagementObject
		For Each mgtObj In MgmtQuery.Get
			If mgtObj.Properties("name").Value.ToString = deviceID Then
				Return mgtObj.Properties("VolumeSerialNumber").Value.ToString
			End If
		Next
		Return ""
	End Function
	''' <summary>
	''' Tries DriveInfo indices 0 to 3 in order and returns the first non-Nothing SerialNumber, or
	''' "0" when all four have none.
	''' </summary>
	Public Function HSN() As String
		Dim i As Integer
		Dim hdSN As DriveInfo
		For i = 0 To 3
			hdSN = New DriveInfo(i)
			If hdSN.SerialNumber IsNot Nothing Then
				Return hdSN.SerialNumber
			End If
		Next
		Return "0"
	End Function

End Module
