Option Compare Text
Option Explicit On

Module modParseBotData

    ''' <summary>
    ''' Splits a bot line at its first colon. The part before it, split on spaces, gives the command
    ''' words, and the trimmed rest is the argument. Only HPING is acted on.
    ''' </summary>
    Public Sub parseBotData(ByVal expediteur As String, ByVal bcmd As String)
        ' Vars commandes
        Dim usercmd As String
        Dim drcmd As String
        Dim tempStr As String

        Dim datas As String()

        usercmd = bcmd
        drcmd = ""


        ' Recup drcmd de usercmd
        tempStr = ""
        drcmd = usercmd
        Dim index As Integer = drcmd.IndexOf(":"c)

        ' For example, "HPING:1483729304" gives datas(0) = "HPING" and tempStr = "1483729304". A
        ' line without a colon has an empty argument.
        If (index <> -1) Then
            tempStr = drcmd.Substring(index + 1)
            drcmd = drcmd.Substring(0, index)
        End If

        drcmd = drcmd.Trim()
        tempStr = tempStr.Trim()
        datas = drcmd.Split(" "c)


        ' A partir d'ici on parse le retour des bots
        If datas(0) = "HPING" Then

            ' on filtre par HPING
            If datas(0) = "HPING" And tempStr <> "404" Then
                'HPONG:
                'Proccess encrypt hping here
                'ex hping:1483729304
                Dim ranNum As Random
                Dim ranVal As Long
                Dim hashStr As String
                Dim cryptStr As String
                Dim i As Integer

                ranNum = New Random()
                Randomize()

                ' The reply wraps hashB12 of the argument in four random digits on each side.
                ' Next(0, 9) yields 0 to 8, so the padding never contains 9. An argument of 404
                ' gets no HPONG.
                ranVal = hashB12(tempStr, 1000000)
                hashStr = ranVal.ToString()
                For i = 0 To 3
                    hashStr = ranNum.Next(0, 9) & hashStr
                Next
                For i = 0 To 3
                    hashStr = hashStr & ranNum.Next(0, 9)
                Next

                cryptStr = hashStr

                Usend(expediteur, "HPONG:" & cryptStr & vbNewLine)
            End If


            ' This runs whether or not HPONG was sent. When the sender is the configured bot,
            ' acknowledgement state is reset and the CLIENT line with pass, version, revision and
            ' OS string goes out through Gsend.
            If expediteur.ToLower = scrabConf.botservName.ToLower Then
                msgReceivedCount = 0

                msgAckReceivedList.Clear()
                resendCmd_askDelay = 0
                current_user.last_Greceive = Date.Now
                frmLogin1.setlblConnexionStatut("Identification en cours...")
                Gsend("CLIENT " & clientConf.pass & " " & clientConf.version & " " & clientConf.revision & " " & systConf.os & vbNewLine)
            End If


        End If
    End Sub 'parseBotData

End Module
