Imports System.IO
Imports System.Management

Module modFunctions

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

                If TempMacAddress = "True" Or TempMacAddress = "False" Then
                    macAddress = mo.Properties("MACAddress").Value.ToString
                    If rst = "" Then
                        rst = macAddress
                    End If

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

            If rst = "" Then
                rst = "0"
            End If
        Catch e As Exception
        End Try
        Return rst

    End Function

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
    Public Function nombreBase27(ByVal c As String) As Integer
        If (IsNumeric(c)) Then
            Return CInt(c)
        Else
            Return Asc(c) - Asc("A") + 1

        End If

    End Function

    Public Function hashB12(ByVal s As String, ByVal limit As Long) As Long
        Dim poids(7) As Integer
        poids(0) = 729
        poids(1) = 414
        poids(2) = 227
        poids(3) = 149
        poids(4) = 374
        poids(5) = 418
        poids(6) = 216
        Dim l As Integer = s.Length
        Dim c As Char = s.Chars(l - 1)
        Dim x As Long = nombreBase27(c)
        For i As Integer = l - 2 To 0 Step -1
            c = s.Chars(i)
            x = x * 27 + nombreBase27(c) + poids((i + 1) Mod 7)
            If (limit <> 0) Then
                x = x Mod limit
            End If
        Next
        Return x
    End Function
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
    Public Function saveHardInfo(ByVal filePath As String, ByVal strKey As String) As Boolean
        Dim pathSys As String = Environment.SystemDirectory.Substring(0, Environment.SystemDirectory.IndexOf("\"))
        Dim pathStart As String
        Dim temp As String = ""
        Dim hrdINFO As String
        Dim hrdHash As Long
        Dim pathSYSHash As Long
        Dim pathSTARTVSN As String
        Dim pathSTARTHash As Long
        Dim streamL As StreamWriter


        hrdINFO = MC_V3()
        hrdINFO = RC4Encrypt(hrdINFO, strKey)
        hrdHash = hashB12(hrdINFO, 1000000)

        temp = VSN(pathSys)
        If (temp = "") Then
            temp = VSN("C:")
        End If
        If (temp = "") Then
            pathStart = Application.StartupPath.Substring(0, Application.StartupPath.IndexOf("\"))
            temp = VSN(pathStart)
        End If
        temp = RC4Encrypt(temp, strKey)
        pathSYSHash = hashB12(temp, 1000000)

        pathSTARTVSN = HSN()
        pathSTARTVSN = RC4Encrypt(pathSTARTVSN, strKey)
        pathSTARTHash = hashB12(pathSTARTVSN, 1000000)

        streamL = New StreamWriter(filePath)
        streamL.WriteLine(hrdINFO)
        streamL.WriteLine(hrdHash)
        streamL.WriteLine(temp)
        streamL.WriteLine(pathSYSHash)
        streamL.WriteLine(pathSTARTVSN)
        streamL.WriteLine(pathSTARTHash)
        streamL.Close()
        Return True
    End Function

End Module
