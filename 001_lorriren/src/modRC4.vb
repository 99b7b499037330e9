Option Explicit On

''' <summary>
''' RC4 stream cipher shared by lorriren and updateVersion: the text is taken one byte a character,
''' the crypted text is written as two hex digits a byte.
''' </summary>
Public Module modRC4

    ''' <summary>
    ''' Builds a key-driven permutation of 0-255 in s, then XORs each data byte with the next
    ''' keystream byte. Because XOR undoes itself, encryption and decryption both use this routine.
    ''' An empty key throws, since i Mod 0 divides by zero.
    ''' </summary>
    Private Function RC4(ByVal data() As Byte, ByVal key As String) As Byte()
        Dim s(255) As Integer
        Dim i, j, t As Integer
        Dim result(data.Length - 1) As Byte
        For i = 0 To 255
            s(i) = i
        Next
        j = 0
        For i = 0 To 255
            ' Only the low 8 bits of each key character count, so a key character U+0141 acts as
            ' 0x41; a key shorter than 256 characters repeats.
            j = (j + s(i) + (AscW(key(i Mod key.Length)) And 255)) Mod 256
            t = s(i) : s(i) = s(j) : s(j) = t
        Next
        i = 0 : j = 0
        For k As Integer = 0 To data.Length - 1
            i = (i + 1) Mod 256
            j = (j + s(i)) Mod 256
            t = s(i) : s(i) = s(j) : s(j) = t
            result(k) = CByte(data(k) Xor s((s(i) + s(j)) Mod 256))
        Next
        Return result
    End Function

    Public Function RC4Encrypt(ByVal data As String, ByVal key As String) As String
        Dim bytes(data.Length - 1) As Byte
        For k As Integer = 0 To data.Length - 1
            ' Characters above 255 keep only their low byte, so only text in the 0-255 range comes
            ' back unchanged from RC4Decrypt.
            bytes(k) = CByte(AscW(data(k)) And 255)
        Next
        Dim sb As New System.Text.StringBuilder()
        For Each b As Byte In RC4(bytes, key)
            sb.Append(b.ToString("X2"))
        Next
        Return sb.ToString()
    End Function

    Public Function RC4Decrypt(ByVal hexData As String, ByVal key As String) As String
        ' Integer division drops a trailing odd hex digit: 5 digits give 2 bytes.
        Dim bytes(hexData.Length \ 2 - 1) As Byte
        For k As Integer = 0 To bytes.Length - 1
            bytes(k) = Convert.ToByte(hexData.Substring(k * 2, 2), 16)
        Next
        Dim sb As New System.Text.StringBuilder()
        For Each b As Byte In RC4(bytes, key)
            sb.Append(ChrW(b))
        Next
        Return sb.ToString()
    End Function

End Module
