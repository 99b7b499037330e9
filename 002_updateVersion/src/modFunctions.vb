Imports System.IO
Imports System.Management

Module modFunctions

    ''' <summary>
    ''' Digits map to their numeric value and letters to their position in the alphabet via the
    ''' character code difference from "A", so "A" gives 1 and "Z" gives 26.
    ''' </summary>
    Public Function nombreBase27(ByVal c As String) As Integer
        If (IsNumeric(c)) Then
            Return CInt(c)
        Else
            Return Asc(c) - Asc("A") + 1

        End If

    End Function

    ''' <summary>
    ''' Reads the string from its last character back to the first, multiplying by 27 each step and
    ''' adding a weight chosen by (i + 1) Mod 7; for "AB" with limit 0, x starts at 2 and becomes
    ''' 2*27 + 1 + 414 = 469.
    ''' </summary>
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
        ' An empty string throws here because the index is -1.
        Dim c As Char = s.Chars(l - 1)
        Dim x As Long = nombreBase27(c)
        For i As Integer = l - 2 To 0 Step -1
            c = s.Chars(i)
            x = x * 27 + nombreBase27(c) + poids((i + 1) Mod 7)
            ' A limit of 0 skips the reduction, so long strings can overflow Long.
            If (limit <> 0) Then
                x = x Mod limit
            End If
        Next
        Return x
    End Function
    Public Function saveHardInfo(ByVal filePath As String, ByVal strKey As String) As Boolean
        Dim pathSys As String = Environment.SystemDirectory.Split("\"c)(0)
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
        ' Falls back to "C:", then to the startup path's drive, when the lookup returns an empty
        ' string.
        If (temp = "") Then
            temp = VSN("C:")
        End If
        If (temp = "") Then
            pathStart = Application.StartupPath.Split("\"c)(0)
            temp = VSN(pathStart)
        End If
        temp = RC4Encrypt(temp, strKey)
        pathSYSHash = hashB12(temp, 1000000)

        pathSTARTVSN = HSN()
        pathSTARTVSN = RC4Encrypt(pathSTARTVSN, strKey)
        pathSTARTHash = hashB12(pathSTARTVSN, 1000000)

        ' Writes six lines, each encrypted value followed by its hash, which is below 1000000.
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
