Option Compare Text

Module modParseWebData
    ''' <summary>
    ''' Scans server text for blocks of the form &lt;div&gt;COMMAND:value&lt;/div&gt; and hands each
    ''' inner text to parseWebCMD in document order; beforehand, if the lowercased text contains an
    ''' error, warning or notice marker ending in &lt;/b&gt;, a warning box is shown, but parsing
    ''' still goes on.
    ''' </summary>
    Sub parseWebData(ByVal data As String)
        Dim delStart As String = "<div>"
        Dim delEnd As String = "</div>"
        Dim start As Integer, _end As Integer

        'search for unwanted html data
        Dim arr_err() As String = New String() {"error</b>", "warning</b>", "notice</b>"}
        Dim n As Integer
        ' Nothing or an empty string skips both the error check and the command scan.
        If data IsNot Nothing AndAlso data <> "" Then
            For n = 0 To arr_err.Length - 1
                If data.ToLower.IndexOf(arr_err(n)) >= 0 Then
                    MessageBox.Show("Erreur survenue lors de la connexion au site.",
                                    "Erreur survenue",
                                    MessageBoxButtons.OK,
                                    MessageBoxIcon.Warning)
                    ' Leaving the loop at the first match means at most one warning box, however
                    ' many markers appear.
                    Exit For
                End If
            Next

            'search for lorriren command
            start = data.IndexOf(delStart)
            _end = data.IndexOf(delEnd)
            Dim currentCMD As String
            ' The loop needs the closing tag after the opening one; for "x</div><div>A:1</div>"
            ' start is 6 and _end is 1, so no command is processed at all.
            While (start >= 0 AndAlso _end > start)
                ' Example: for "<div>BOTSERV:abc</div>", start is 0 and _end is 16; the block is
                ' 22 characters, and the inner text starts at 5 with length 22-5-6=11, giving
                ' "BOTSERV:abc".
                currentCMD = data.Substring(start, _end - start + delEnd.Length)
                parseWebCMD(currentCMD.Substring(delStart.Length, currentCMD.Length - delStart.Length - delEnd.Length))

                'passe au prochain bloc
                data = data.Substring(_end + delEnd.Length)
                start = data.IndexOf(delStart)
                _end = data.IndexOf(delEnd)
            End While
        End If
    End Sub
    ''' <summary>
    ''' Splits at the first colon only, so values may keep their own colons: "BOTSERVLIST:a:b" gives
    ''' "BOTSERVLIST" and "a:b". Unrecognised keys fall through the Select and are ignored.
    ''' </summary>
    Private Sub parseWebCMD(ByVal cmd As String)
        Dim arrcmd() As String = Split(cmd, ":", 2)
        If arrcmd.Length >= 1 Then
            Select Case arrcmd(0).ToUpper
                Case "AUTH"
                    ' After a successful login, checks for updates, then starts a background POST
                    ' for the channel list on the second web server, naming parseWebData as its
                    ' post function.
                    If arrcmd(1).ToUpper = "DONE" Then
                        frmLogin1.setlblConnexionStatut("Verifications des mises à jour ... ")
                        modFunctions.check_update()
                        frmLogin1.setlblConnexionStatut("Chargement des salons ... ")

                        Dim url As String = webConf.server2_url & webConf.defaultChanListPage
                        Dim data As String = "list=chanlist&zip=0&lang=" & current_user.lang
                        Dim request = New clsHTTP_request(url)
                        request.method = "POST"
                        request.data = data
                        request.runAsBackgroundWorker = True
                        request.postFunction = "parseWebData"
                        request.StartThread()
                        'send request
                    End If
                Case "BOTSERV"
                    scrabConf.botservName = arrcmd(1)
                Case "BOTSERVLIST"
                    scrabConf.botservList.Clear()
                    ' Each colon-separated name becomes one entry, replacing the previous list.
                    Dim arr As String() = arrcmd(1).Split(CChar(":"))
                    Dim n As Integer
                    For n = 0 To arr.Length - 1
                        scrabConf.botservList.Add(arr(n))
                    Next
                Case "CH" 'salon à proposer par defaut
                    ' The value is space-separated name:count pairs; pieces with fewer than two
                    ' parts are skipped and Val turns a non-numeric count into 0. Example: "#a:12
                    ' #b:3" adds two channels.
                    arrcmd = Split(arrcmd(1), " ")

                    Dim n As Integer
                    Dim ch As TChannelInfo
                    For n = 0 To arrcmd.Length - 1
                        Dim arrInfos As String()
                        arrInfos = arrcmd(n).Trim.Split(CChar(":"))
                        If arrInfos.Length >= 2 Then
                            ch = New TChannelInfo()
                            ch.name = arrInfos(0)
                            ch.nbUser = Val(arrInfos(1))
                            DefaultChanList.Add(ch)
                        End If
                    Next
                Case "CHECK_UPDATE"
                    'force le check de mise à jour
                    modFunctions.check_update()
                Case "CHL" 'salon à proposer par defaut
                    ' The value is name:count:topic, split into at most three parts so a topic
                    ' keeps its colons.
                    arrcmd = Split(arrcmd(1), ":", 3)
                    If arrcmd.Length >= 2 Then
                        Dim chanInfo As New TChannelInfo
                        chanInfo.name = arrcmd(0)
                        chanInfo.nbUser = Val(arrcmd(1))

                        Dim topic As String = ""
                        If arrcmd.Length >= 3 Then
                            topic = arrcmd(2)
                        End If

                        ' A topic of "*" drops the whole entry: nothing is added to
                        ' DefaultChanList.
                        If topic <> "*" Then
                            Dim modeindexChanlimit_start As Integer = topic.IndexOf("[+")
                            Dim modeindexChanlimit_end As Integer = topic.IndexOf("]")
                            ' A mode is read only when the topic starts with "[+". Example: "[+nt]
                            ' Hello" gives start 0 and end 4, so mode is Substring(1,3)="+nt" and
                            ' the topic becomes "Hello" after trimming.
                            If modeindexChanlimit_start = 0 And 0 < modeindexChanlimit_end Then
                                'a mode defined
                                chanInfo.mode = topic.Substring(modeindexChanlimit_start + 1, modeindexChanlimit_end - 1)
                                topic = topic.Substring(modeindexChanlimit_end + 1)
                            Else
                                chanInfo.mode = ""
                            End If
                            chanInfo.topic = topic.Trim

                            DefaultChanList.Add(chanInfo)
                        End If
                    End If
                Case "CHLIST"
                    ' START clears the grid, the channel list and the exceptions so that the CH,
                    ' CHL and CHEXCEPT commands that follow build fresh lists; END shows the
                    ' chooser and then moves on to the chat connection.
                    If arrcmd(1).ToUpper = "START" Then
                        frmDefaultChannelList1.gridchannelList.Rows.Clear()
                        DefaultChanList.Clear()
                        DefaultChanList_except.Clear()
                    ElseIf arrcmd(1).ToUpper = "END" Then
                        frmDefaultChannelList1.gridChannelList_update()
                        frmDefaultChannelList1.Visible = True
                        frmDefaultChannelList1.Visible = False

                        frmDefaultChannelList1.load_chanCursor()
                        Try
                            frmDefaultChannelList1.ShowDialog()
                        Catch ex As StackOverflowException
                            frmDefaultChannelList1.Show()
                        Catch ex As Exception
                        End Try

                        frmLogin1.setlblConnexionStatut("Connexion au serveur de chat ... ")
                        frmMain1.Workspace_reset()
                        frmMain1.panelChat_reset()
                        ' The retry counter is set to its maximum before connecting, so each login
                        ' starts with the full number of attempts.
                        nb_connexion_tries = max_connexion_tries
                        connect_to_serv(False)
                    End If
                Case "CONTRIBLEVEL"
                    current_user.infos.contribLevel = arrcmd(1)
                Case "CRM"
                    ' The payload is decrypted with RC4 using webConf.strkey and parsed as a
                    ' complete response, so it may hold further div blocks, including another CRM.
                    cmd = modRC4.RC4Decrypt(arrcmd(1), webConf.strkey)
                    parseWebData(cmd)
                Case "GAMESERV"
                    scrabConf.gameservName = arrcmd(1)
                Case "CHEXCEPT"
                    arrcmd = Split(arrcmd(1), ":")
                    Dim n As Integer
                    For n = 0 To arrcmd.Length - 1
                        DefaultChanList_except.Add(arrcmd(n))
                    Next
                Case "CHLIMIT"
                    ' Val returns 0 for a non-numeric limit.
                    defaultchan_limit = Val(arrcmd(1))
                Case "CHSELECT"

                Case "MSG_ALERT"
                    modFunctions.GameHistory_addMessage(arrcmd(1), Color.Red, "")
                Case "MSG_CRITICAL"
                    ' Auto-reconnect is disabled before the session is closed so it is not
                    ' reopened; MSG_EXIT differs from this case only in ending the application
                    ' afterwards.
                    current_user.allow_auto_reconnect = False
                    EndConnexion("Session closed")
                    System.Windows.Forms.MessageBox.Show(arrcmd(1), "lorriren", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Case "MSG_EXIT"
                    current_user.allow_auto_reconnect = False
                    EndConnexion("Session closed")
                    System.Windows.Forms.MessageBox.Show(arrcmd(1), "lorriren", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    applicationEnd("MessageExit")
                Case "MSG_INFO"
                    modFunctions.GameHistory_addMessage(arrcmd(1), Color.Blue, "")
                Case "MSG_NOTICE"
                    MessageBox.Show(arrcmd(1), "lorriren", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    modFunctions.GameHistory_addMessage(arrcmd(1), Color.Red, "")
                Case "NBUSERS"
                    frmDefaultChannelList1.lblNbusers.Text = "Actuellement " & Val(arrcmd(1)) & " connectés"
                Case "NETWORK"

                Case "NETWORK_PASS"
                    scrabConf.serv_pass = arrcmd(1)
                Case "OFFICIAL_CHANNEL_PASS"
                    scrabConf.official_channel_pass = arrcmd(1)
                Case "SERVER_1"
                    scrabConf.server1 = arrcmd(1)
                Case "SERVER_2"
                    scrabConf.server2 = arrcmd(1)
                Case "SERVER_TUNNEL"
                    scrabConf.serverTunnel = arrcmd(1)
                Case "SERVER_TUNNEL_PORT"
                    scrabConf.serverTunnel_port = arrcmd(1)
                Case "SERVER_TUNNEL2"
                    scrabConf.serverTunnel2 = arrcmd(1)
                Case "SERVER_TUNNEL2_PORT"
                    scrabConf.serverTunnel2_port = arrcmd(1)
                Case "SERVER_PORT"
                    scrabConf.serv_port = arrcmd(1)
                Case "SERVER2_PORT"
                    scrabConf.serv2_port = arrcmd(1)
                Case "SOFT_NAME"
                    latestClientConf.name = arrcmd(1)
                Case "SOFT_CURRENT_VERSION"
                    latestClientConf.version = arrcmd(1)
                Case "SOFT_CURRENT_REVISION"
                    latestClientConf.Revision = arrcmd(1)
                Case "SOFT_MINALLOWED_VERSION"
                    latestClientConf.MinAllowedVersion = arrcmd(1)
                Case "SOFT_ALLOWUPDATE_FROM"
                    latestClientConf.allowUpdate_from = arrcmd(1)
                Case "SOFT_DOWNLOAD_LINK"
                    latestClientConf.download_link = arrcmd(1)
                Case "SOFT_UPDATE_LINK"
                    latestClientConf.update_link = arrcmd(1)
                Case "OP"
                    ' The value is name:className; entries without a second part are ignored.
                    arrcmd = Split(arrcmd(1), ":", 2)
                    If arrcmd.Length >= 2 Then
                        Dim op As New Oper
                        op.name = arrcmd(0)
                        op.className = arrcmd(1)
                        operList.Add(op)
                    End If
                Case "OPLIST"
                    If arrcmd(1).ToUpper = "START" Then
                        ' Only START is handled: it empties operList so the OP lines that follow
                        ' rebuild it.
                        operList.Clear()
                    End If
                Case "RS"
                    ' Each RS line is parsed into a User; a result of Nothing is skipped.
                    Dim foundUser As User = modFunctions.parseToUser(arrcmd(1))
                    If foundUser IsNot Nothing Then searchList.Add(foundUser)
                Case "RSLIST"
                    If arrcmd(1).ToUpper = "START" Then
                        searchList.Clear()
                    ElseIf arrcmd(1).ToUpper = "END" Then
                        frmSearchList.gridSearchList_update()
                        frmSearchList.lblDesc.Text = "Résultat de la recherche"
                    End If
                Case "UAL"
                    Dim res As String() = Split(arrcmd(1), " ", 2)
                    ' The value is "number list", split at the first space; a non-numeric number
                    ' makes CInt throw out of parseWebCMD.
                    Dim albumnumber = CInt(res(0))
                    Dim ualList As String = res(1)
                    modFunctions.userAvailableList_addList(albumnumber, ualList)
                Case "UALIST"
                    If arrcmd(1).ToUpper = "END" Then
                        frmSearchList.gridUserAvailableList_update()
                        frmSearchList.lblDesc.Text = "Liste des joueurs libres"
                    End If
                Case "UALIST_TIME"
                    userAvailableList_lastWebRequest = CLng(arrcmd(1))
                Case "UL"
                    Dim res As String() = Split(arrcmd(1), " ", 2)
                    Dim userIndex As Integer = CInt(res(0))
                    modFunctions.userList_addList(userIndex, res(1))
                    ' Example: indexes 25, 50 and 75 pump the message loop so the window keeps
                    ' responding while long user lists arrive; index 0 is excluded.
                    If userIndex > 0 And userIndex Mod 25 = 0 Then
                        Application.DoEvents()
                    End If
                Case "ULIST"
                    If arrcmd(1).ToUpper = "END" Then
                        frmUserList.gridUserList_update()
                        frmUserList.lblDesc.Text = "Liste des connectés"
                    End If
                Case "ULIST_TIME"
                    userList_lastWebRequest = CLng(arrcmd(1))
                Case "WEBSERV2"
                    webConf.server2_url = arrcmd(1)
                Case "ZIP"
                    Try
                        Dim zipFile As String = arrcmd(1)
                        Dim tmpfile As String = Application.StartupPath & "\tmp" & Hex(Int(Rnd() * &H16E360))
                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                Case "ERROR_HTTP"
                    ' During login the message carries a checklist, clears the password and
                    ' unlocks the login form; outside login a shorter box is shown.
                    If current_user.connecting = True Then
                        Dim msg As String = "Impossible de se connecter au serveur."
                        msg &= vbCrLf & "Erreur: " & arrcmd(1) & vbCrLf & vbCrLf
                        msg &= "Vérifiez que: " & vbCrLf & "1. Vous êtes bien connecté à internet." & vbCrLf &
                            "2. Votre firewall, antivirus ou serveur proxy ne bloque la connexion à lorriren." & vbCrLf &
                            "3. Le site " & webConf.serv_url.Replace("http://", "").Replace("https://", "") & " est accessible." & vbCrLf &
                            "Puis réessayez."
                        frmLogin1.setlblConnexionStatut(msg)
                        frmLogin1.txtPassword.Text = ""
                        frmLogin1.controlsLock(False)

                        MessageBox.Show(msg, "Erreur de connexion", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Else

                        Dim msg As String = "Erreur de connexion au serveur."
                        ' Only this branch checks that a value follows the colon before using it.
                        If arrcmd.Length > 1 Then
                            msg &= vbCrLf & arrcmd(1) & vbCrLf
                        End If
                        MessageBox.Show(msg, "Erreur de connexion", MessageBoxButtons.OK)
                    End If
                Case "ERROR_AUTH"
                    ' An authentication error resets the login form the same way a failed HTTP
                    ' login does, showing the server's own text.
                    frmLogin1.setlblConnexionStatut(arrcmd(1))
                    frmLogin1.txtPassword.Text = ""
                    frmLogin1.controlsLock(False)

                    MessageBox.Show(arrcmd(1), "Erreur de connexion", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Case "ERROR"
                    MessageBox.Show(arrcmd(1), "Erreur survenue", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Select
        End If
    End Sub
End Module
