' Stand-in for the game's server (web site + IRC network): the few shared routines of the real server,
' written to match the client's own (001_lorriren/src/modFunctions.vb hashB12, getMd5Hash, and the key
' of modConfig.vb webConf.strkey).
Imports System.Security.Cryptography

Public Module modFunctions

    ' The client's key (modConfig.vb Config_init_default), as it stands.
    Public Function strkey() As String
        Dim key As String
        key = "<KEY_PART_1>"
        key = key & "<KEY_PART_2>"
        key = key & "<KEY_PART_3>"
        key = key & "<KEY_PART_4>"
        key = key & "<KEY_PART_5>"
        Return key
    End Function

    ' Copy of the client's nombreBase27 / hashB12 (the rc of a crypted request, the HPONG answer).
    Public Function nombreBase27(ByVal c As String) As Integer
        If (c = "\r" Or c = "\n") Then
            Return 0
        ElseIf (IsNumeric(c)) Then
            Return CInt(c)
        Else
            Return Asc(c) - 64
        End If
    End Function

    Public Function hashB12(ByVal s As String, ByVal limit As Long) As Long
        Dim i As Integer
        Dim res As Long
        Dim c As Char
        Dim prime(7) As Integer

        prime(0) = 729
        prime(1) = 414
        prime(2) = 227
        prime(3) = 149
        prime(4) = 374
        prime(5) = 418
        prime(6) = 216

        Dim size As Integer
        size = s.Length
        c = s.Chars(size - 1)
        res = nombreBase27(c)

        For i = size - 2 To 0 Step -1

            c = s(i)
            res = (res * 27) + nombreBase27(c) + prime((i + 1) Mod 7)
            If (limit <> 0) Then
                res = (res Mod limit)
            End If

        Next i

        Return res

    End Function

    ' md5 of a password, lower-case hex, as the client computes md5pass.
    Public Function getMd5Hash(ByVal input As String) As String
        Dim data As Byte() = MD5.Create().ComputeHash(Encoding.Default.GetBytes(input))
        Dim sBuilder As New StringBuilder()
        For i As Integer = 0 To data.Length - 1
            sBuilder.Append(data(i).ToString("x2"))
        Next
        Return sBuilder.ToString()
    End Function

    Public Function unixTime() As Long
        Return CLng((DateTime.UtcNow - New DateTime(1970, 1, 1)).TotalSeconds)
    End Function

End Module
