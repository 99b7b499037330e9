''' <summary>
''' Checks the RC4 helpers against fixed vectors and a round trip, and both hardware hash helpers
''' against fixed results.
''' </summary>
Public Class CryptTests

    <Fact>
    Public Sub RC4_gives_the_known_vectors_and_decrypts_back()
        ' Output is uppercase hex: nine plaintext characters give eighteen digits.
        Assert.Equal("BBF316E8D940AF0AD3", modRC4.RC4Encrypt("Plaintext", "Key"))
        Assert.Equal("1021BF0420", modRC4.RC4Encrypt("pedia", "Wiki"))
        Assert.Equal("sid1=ABCD&login=alice|&sid2=ABCD", modRC4.RC4Decrypt(modRC4.RC4Encrypt("sid1=ABCD&login=alice|&sid2=ABCD", "k"), "k"))
    End Sub

    <Fact>
    Public Sub Hardware_hashes_follow_their_base_27_rules()
        Assert.Equal(469L, hashB12("AB", 1000000))
        Assert.Equal(469L Mod 100, hashB12("AB", 100))
        Assert.Equal("1458-1927-3227-3933", cryptB12("00:11:22:33:44:55", 27))
    End Sub

End Class
