Option Compare Text

Imports System.ComponentModel
Imports System.Drawing
Imports System.IO
Imports System.Net.Sockets
Imports System.Security.Cryptography
Imports System.Text
Imports System.Web
Imports System.Windows.Forms

''' <summary>
''' The module compiles under Option Compare Text, so every =, &lt;, &gt; and Select Case on strings
''' here ignores letter case. Tests such as userPicture_url = "GET_URL" or contestMode = "A"
''' therefore match other casings too. String.Replace, IndexOf and ToLower are not affected by that
''' option and behave as usual.
''' </summary>
Module modFunctions
    ''' <summary>
    ''' A new worker is created on each async_connect_to_serv call. Its DoWork runs bgworker_DoWork
    ''' on a thread-pool thread.
    ''' </summary>
    Private WithEvents bgWorker As BackgroundWorker
    ''' <summary>
    ''' Holds the worker started by async_load_enum, which fills the color and font lists and then
    ''' sets async_enum_loaded.
    ''' </summary>
    Private WithEvents bgEnumWorker As BackgroundWorker
    ''' <summary>
    ''' Returns the handle of the window that currently has the foreground; application_desactivated
    ''' compares it with this process's windows.
    ''' </summary>
    Private Declare Function GetForegroundWindow Lib "user32" Alias "GetForegroundWindow" () As IntPtr
    ''' <summary>
    ''' Returns the ID of the thread that created the window and writes the owning process ID into
    ''' lpdwProcessId. application_desactivated uses only the process IDs.
    ''' </summary>
    Public Declare Auto Function GetWindowThreadProcessId Lib "user32" (ByVal hwnd As IntPtr, ByRef lpdwProcessId As IntPtr) As IntPtr

    ''' <summary>
    ''' '?' and any lowercase letter score 0. Any other character is looked up by its alphabet
    ''' position in the letter-value table of the current language.
    ''' </summary>
    Public Function letterValue(ByVal letter As Char) As Integer
        If letter = "?" Then
            Return 0
        ElseIf (Char.IsLower(letter)) Then
            Return 0
        Else
            Dim lett_index As Integer
            ' Asc - 65 turns 'A' into 0 and 'E' into 4, which is the index used in both value
            ' tables.
            lett_index = Asc(letter) - 65
            ' Any lang other than "EN" uses the French table; the test ignores case because of
            ' Option Compare Text.
            If (current_user.lang = "EN") Then
                Return TileLetterValue_en(lett_index)
            Else
                Return TileLetterValue_fr(lett_index)
            End If
        End If
    End Function

    ''' <summary>
    ''' Searches the six channel slots 0–5 and returns the first active channel whose name matches
    ''' case-insensitively, or Nothing when none does.
    ''' </summary>
    Public Function getChannelByName(ByVal name As String) As Channel

        ' Under VB rules a String compared with = Nothing is also true for "", so an empty name
        ' returns Nothing just like a null one.
        If name = Nothing Then
            Return Nothing
        Else
            Dim ind As Integer

            For ind = 0 To 5
                ' AndAlso checks for an empty slot before its fields are read. An inactive slot is
                ' skipped even when its name matches.
                If myChannels(ind) IsNot Nothing AndAlso (myChannels(ind).active = True And myChannels(ind).name.ToLower = name.ToLower) Then
                    Return myChannels(ind)
                End If
            Next

            Return Nothing

        End If

    End Function

    ''' <summary>
    ''' Inserts element into a list that is already sorted case-insensitively and keeps it sorted.
    ''' The first loop stops at the first item greater than element; if none is greater, the For
    ''' variable ends at liste.Count and element goes last. Example: ["apple","cherry"] plus
    ''' "banana" stops at i = 1, then "cherry" shifts to index 2 and "banana" lands at 1. An equal
    ''' item does not stop the scan, so a duplicate goes after the existing equals.
    ''' </summary>
    Public Sub StringList_insertTri(ByRef liste As List(Of String), ByVal element As String)

        Dim i As Integer
        Dim j As Integer

        For i = 0 To liste.Count - 1
            If liste.Item(i).ToLower > element.ToLower Then
                Exit For
            End If
        Next

        ' Grows the list by one so the shift loop has room. The blank is overwritten either by the
        ' shift or by the final assignment.
        liste.Add("")

        ' Runs backwards from the old last item so each item is copied before its slot is
        ' overwritten. For an empty list or an insert at the end, this loop runs zero times.
        For j = liste.Count - 2 To i Step -1
            liste.Item(j + 1) = liste.Item(j)
        Next
        liste.Item(i) = element

        Return

    End Sub

    ''' <summary>
    ''' Forwards the text to the main form's history view. Any exception thrown there is discarded,
    ''' so a display failure never reaches the caller. format is passed on as given; callers here
    ''' use "b" for bold.
    ''' </summary>
    Public Sub GameHistory_addMessage(ByVal Msg As String, ByVal MsgColor As Color, Optional ByVal format As String = "")

        Try

            frmMain1.Invoked_GameHistory_addMessage(Msg, MsgColor, format)
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Builds an inline HTML span that carries className, the normal color, and mouseover/mouseout
    ''' handlers that switch to hover_color and back. It then logs the span. msg is inserted as is,
    ''' so any markup inside it is rendered; user text has to be escaped with strip_html_tags before
    ''' it is passed in.
    ''' </summary>
    Public Sub GameHistory_addLink(ByVal msg As String, ByVal className As String, ByVal acolor As Color, hover_color As Color)
        Dim link As String

        link = "<span class=""" & className & """ style='cursor:hand;color:" & ColorTranslator.ToHtml(acolor) & ";' onmouseover=""this.style.color='" & ColorTranslator.ToHtml(hover_color) & "' "" onmouseout=""this.style.color='" & ColorTranslator.ToHtml(acolor) & "' "">" & msg & "</span>"
        ' Passing Nothing for a Color structure gives Color.Empty; the span sets its own colors
        ' through the style attribute.
        GameHistory_addMessage(link, Nothing)

    End Sub

    ''' <summary>
    ''' Clears the history through the main form. Unlike GameHistory_addMessage, this call does not
    ''' catch exceptions.
    ''' </summary>
    Public Sub GameHistory_clear()

        frmMain1.Invoked_GameHistory_clear()

    End Sub

    ''' <summary>
    ''' Sends an IRC-style PRIVMSG to username over the main connection, with message placed after
    ''' one space and no colon before it. Every caller in this module adds the trailing vbCrLf
    ''' itself.
    ''' </summary>
    Public Sub Usend(ByVal username As String, ByVal message As String)

        mainCnx.send("PRIVMSG " & username & " " & message)

    End Sub

    ''' <summary>
    ''' Sends a command to the game service, whose nick is scrabConf.gameservName.
    ''' </summary>
    Public Sub Gsend(ByVal cmd As String)

        Usend(scrabConf.gameservName, cmd)

        Return

    End Sub

    ''' <summary>
    ''' Writes a raw protocol line on the main connection with no prefix; callers supply the vbCrLf.
    ''' </summary>
    Public Sub Msend(ByVal cmd As String)

        mainCnx.send(cmd)

        Return
    End Sub

    ''' <summary>
    ''' Digit value for hashB12. A numeric character gives its own value, and any other character
    ''' gives Asc(c) - 64, so 'A' → 1 and 'Z' → 26.
    ''' </summary>
    Public Function nombreBase27(ByVal c As String) As Integer
        If (c = "\r" Or c = "\n") Then
            Return 0
        ElseIf (IsNumeric(c)) Then
            Return CInt(c)
        Else
            Return Asc(c) - 64
        End If
    End Function

    ''' <summary>
    ''' Hex-style digit value for hashBL. '0'–'9' give 0–9 and any other character gives Asc(c) -
    ''' 55, so 'A' → 10 and 'F' → 15.
    ''' </summary>
    Function nombreBase16(ByVal c As String) As Integer
        If (IsNumeric(c)) Then
            Return CInt(c)
        Else
            Return Asc(c) - 55
        End If
    End Function
    ''' <summary>
    ''' Polynomial hash that reads the string from its last character to its first. The last
    ''' character seeds res; each earlier character at index i then gives res*27 + digit + a
    ''' position offset, and the result is reduced Mod limit when limit is not 0. Example with limit
    ''' 1000000: "AB" starts at 2 for 'B', then 'A' at i = 0 gives 2*27 + 1 + prime(1) = 469.
    ''' </summary>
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
            ' (i + 1) Mod 7 cycles through the seven filled entries, so the same character adds a
            ' different offset depending on its position.
            res = (res * 27) + nombreBase27(c) + prime((i + 1) Mod 7)
            ' Reducing after every step keeps res below limit before the next multiply by 27;
            ' every caller in this module passes 1000000. With limit 0, the value grows by a
            ' factor of 27 per character.
            If (limit <> 0) Then
                res = (res Mod limit)
            End If

        Next i

        Return res

    End Function
    ''' <summary>
    ''' Works like hashB12 but has no position offsets, lets the caller choose the base, and uses
    ''' hex-style digits from nombreBase16. The last character is read first and each earlier one is
    ''' added after multiplying by base, so the first character ends up as the lowest digit. Example
    ''' with base 27: "12" starts at 2, then '1' gives 2*27 + 1 = 55. Mid$ is 1-based, which is why
    ''' the loop runs from size - 1 down to 1.
    ''' </summary>
    Function hashBL(ByVal s As String, Optional ByVal limit As Integer = 0, Optional ByVal base As Integer = 27) As Long
        Dim i As Integer
        Dim res As Long
        Dim c As String
        Dim size As Integer

        size = Len(s)
        c = Mid$(s, size, 1)
        res = nombreBase16(c)

        For i = size - 1 To 1 Step -1
            c = Mid$(s, i, 1)
            res = ((res * base) + nombreBase16(c))
            If (limit <> 0) Then
                res = res Mod limit
            End If
        Next i

        hashBL = res

    End Function
    ''' <summary>
    ''' Turns a string into four numbers joined with "-". Spaces and colons are removed, the text is
    ''' padded with "0" to 12 characters, and it is split into four 3-character groups. Each group
    ''' is hashed with hashBL in the given base, and prime(i) is added for its position. Characters
    ''' past the twelfth are ignored.
    ''' </summary>
    Public Function cryptB12(ByVal s As String, Optional ByVal base As Integer = 27) As String
        Dim prime() As Integer = New Integer(6) {}
        Dim tabStr() As String
        Dim tabHlr() As Long
        Dim i As Integer
        Dim j As Integer = 4
        Dim taille As Integer = 3
        Dim hashstr As String

        prime(0) = 729
        prime(1) = 414
        prime(2) = 227
        prime(3) = 149
        prime(4) = 374
        prime(5) = 418
        prime(6) = 216

        s = Replace(s, " ", "", , , vbTextCompare)
        s = Replace(s, ":", "", , , vbTextCompare)

        Do While (Len(s) < 12)
            s = s + "0"
        Loop

        ' j = 4 groups of taille = 3 characters cover exactly the first 12 characters that the
        ' padding loop guarantees.
        ReDim tabStr(j)
        For i = 0 To j - 1
            tabStr(i) = Mid$(s, taille * i + 1, taille)
        Next i

        ReDim tabHlr(UBound(tabStr))


        ' Worked example, base 27: "AB:CD:EF" becomes "ABCDEF000000". "ABC" hashes to 12*27 + 11 =
        ' 335, then 335*27 + 10 = 9055, plus 729 gives 9784. "DEF" gives 11326 + 414 = 11740. Each
        ' "000" group hashes to 0 and keeps only its offset, 227 and 149. The result is
        ' "9784-11740-227-149".
        For i = 0 To j - 1
            tabHlr(i) = hashBL(tabStr(i), 0, base)
            If (i <= 6) Then
                tabHlr(i) = tabHlr(i) + prime(i)
            End If
        Next i

        hashstr = ""
        For i = 0 To j - 1
            If (hashstr <> "") Then
                hashstr = hashstr + "-"
            End If
            hashstr = hashstr + CStr(Val(tabHlr(i)))
        Next i

        cryptB12 = hashstr

    End Function

    ''' <summary>
    ''' Sends data to url as one encrypted POST field. A random 4-letter tag is added both before
    ''' the payload (sid1) and after it (sid2). The whole string is RC4-encrypted with strkey,
    ''' optionally re-encoded as Base64, and sent as cmd together with rc, a hashB12 check value mod
    ''' 1000000, and crm, the numeric method. Returns http_client.result after StartThread, or "" if
    ''' the request throws.
    ''' </summary>
    Public Function Post_crypted_request(ByVal url As String, ByVal data As String, ByVal CryptMethod As CryptAlgorithmEnum, ByVal strkey As String) As String
        Dim sid As String
        Dim Postdata As String
        Dim cryptedcmd As String
        Dim hashrc As Long
        Dim currentUrl As String
        Dim x As Integer
        Dim result As String
        Dim http_client As clsHTTP_request
        sid = ""
        ' Each letter is Chr(Asc("A") + CInt(Rnd() * 26)). The same tag goes into sid1 and sid2,
        ' so both ends of the plaintext carry it.
        For x = 1 To 4
            sid = sid + Chr(Asc("A") + CInt(Rnd() * 26))
        Next
        data = "sid1=" & sid & "&" & data
        data = data & "&sid2=" & sid

        ' Any method other than RC4 or RC4_B64 is reported in a message box and replaced by RC4,
        ' so crm below always carries one of those two values.
        If (CryptMethod <> CryptAlgorithmEnum.RC4 And CryptMethod <> CryptAlgorithmEnum.RC4_B64) Then
            MsgBox("Methode non disponible", MsgBoxStyle.Exclamation)
            CryptMethod = CryptAlgorithmEnum.RC4
        End If

        cryptedcmd = modRC4.RC4Encrypt(data, strkey)

        ' For RC4_B64, the RC4 output is read two characters at a time. Each pair is turned into a
        ' number by Dec and then into one character. That text is encoded to ASCII bytes,
        ' converted to Base64, and finally URL-encoded, because Base64 output can contain +, / and
        ' =.
        If CryptMethod = CryptAlgorithmEnum.RC4_B64 Then
            Dim cryptedString As String
            Dim ichar As Integer

            Dim currentHex As Integer
            cryptedString = ""

            For ichar = 1 To Len(cryptedcmd) Step 2
                currentHex = Dec(Mid(cryptedcmd, ichar, 2))
                cryptedString = cryptedString & ChrW(currentHex)
            Next

            cryptedcmd = Convert.ToBase64String(System.Text.Encoding.ASCII.GetBytes(cryptedString))
            cryptedcmd = HttpUtility.UrlEncode(cryptedcmd)

        End If

        ' The check value is computed on cmd exactly as it is sent, after any Base64 and URL
        ' encoding.
        hashrc = hashB12(cryptedcmd, 1000000)

        Postdata = "cmd=" & cryptedcmd & "&rc=" & hashrc & "&crm=" & CryptMethod

        currentUrl = url

        ' Any exception while building or running the request shows a connection error, clears the
        ' login form's connection-state image, and makes the function return "".
        Try
            http_client = New clsHTTP_request(currentUrl)
            http_client.method = "POST"
            http_client.data = Postdata
            http_client.runAsBackgroundWorker = True
            ' Besides returning result, the client is also told to hand its response to
            ' parseWebData.
            http_client.postFunction = "parseWebData"
            http_client.StartThread()
            result = http_client.result
        Catch ex As Exception
            MessageBox.Show("Erreur de connexion: " & ex.Message & vbCrLf & "Verifiez que vous etes connecté à internet et réessayez", "Erreur de connexion", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            result = ""
            frmLogin1.LblConnexionState.Image = Nothing

        End Try

        Return result

    End Function

    ''' <summary>
    ''' Fetches a player's picture in two steps, reading http_client.result right after each
    ''' StartThread. First the picture page for realNick(playerName) is requested and scanned for
    ''' the text between "&lt;div&gt;Image:" and the first "&lt;/div&gt;". That text is then
    ''' requested as an image. Every failure path returns the built-in My.Resources.person picture.
    ''' </summary>
    Public Function WebUser_Image(ByVal playerName As String) As Image
        Dim url As String
        Dim http_client As clsHTTP_request
        Dim result As String

        Dim userPicture_url As String
        url = webConf.serv_url & webConf.picturePage & "?login=" & realNick(playerName)
        http_client = New clsHTTP_request(url)
        http_client.method = "GET"
        http_client.StartThread()
        result = http_client.result

        If result = "" Then
            Return My.Resources.person
        Else
            Dim start As Integer
            Dim last_pos As Integer

            start = result.IndexOf("<div>Image:")
            last_pos = result.IndexOf("</div>")
            ' A missing marker, or a closing tag found before the opening one, means there is no
            ' URL to use.
            If start = -1 Or last_pos = -1 Or start >= last_pos Then
                Return My.Resources.person
            Else
                ' 11 is the length of "<div>Image:", so the substring starts right after that
                ' marker and ends just before "</div>".
                userPicture_url = result.Trim.Substring(start + 11, last_pos - start - 11)
            End If

            If userPicture_url = "" Then
                Return My.Resources.person
            Else

                ' Only the image download is inside Try; an exception from the first request
                ' reaches the caller.
                Try
                    http_client = New clsHTTP_request(userPicture_url)
                    http_client.method = "IMAGE"
                    http_client.StartThread()
                    Return http_client.result_image
                Catch ex As Exception
                    Return My.Resources.person
                End Try

            End If


        End If

    End Function

    ''' <summary>
    ''' Opens the main connection. nb_connexion_tries selects the host, port and timeout; on failure
    ''' the sub calls itself with the counter lowered by one, until the counter reaches 1. Starting
    ''' from 5, the attempts go to server1 (5 and 4), serverTunnel (3), serverTunnel2 (2) and
    ''' server2 (1), and then an error box appears. An automatic reconnect returns at once if the
    ''' user has disallowed it.
    ''' </summary>
    Public Sub connect_to_serv(Optional ByVal is_auto_reconnect As Boolean = False)
        If is_auto_reconnect And Not current_user.allow_auto_reconnect Then
            Return
        End If
        Try
            ' Closes any open session first. When the link was up, EndConnexion also sets
            ' allow_auto_reconnect to False, and the guard above reads that flag on later
            ' automatic calls.
            EndConnexion()
            ' Counter values of 4 and above use a 9000 ms timeout; 3 and below use 30000 ms.
            If (nb_connexion_tries >= 4) Then
                mainCnx.timeoutMSec = 9000
            Else
                mainCnx.timeoutMSec = 30000
            End If

            If (nb_connexion_tries >= 4) Then
                mainCnx.remoteHost = scrabConf.server1
                mainCnx.remotePort = scrabConf.serv_port
            ElseIf (nb_connexion_tries = 3) Then
                mainCnx.remoteHost = scrabConf.serverTunnel
                mainCnx.remotePort = scrabConf.serverTunnel_port
            ElseIf (nb_connexion_tries = 2) Then 'serv 2 est aussi un tunnel
                mainCnx.remoteHost = scrabConf.serverTunnel2
                mainCnx.remotePort = scrabConf.serverTunnel2_port
            Else
                mainCnx.remoteHost = scrabConf.server2
                mainCnx.remotePort = scrabConf.serv2_port
            End If
            ' For automatic reconnects, the reconnect window shows the current counter before
            ' Connect is called.
            If is_auto_reconnect Then
                frmReconnect.lblDesc.Text = "Reconnexion en cours ... " & nb_connexion_tries
                frmReconnect.Visible = True
                frmReconnect.Activate()
            End If
            mainCnx.Connect(mainCnx.remoteHost, mainCnx.remotePort)
        Catch socket_ex As SocketException
            ' Each retry is a recursive call, so the depth is bounded by the starting counter. The
            ' message shows the counter value the next attempt will use.
            If nb_connexion_tries > 1 Then
                GameHistory_addMessage("Tentative de reconnexion..." & (nb_connexion_tries - 1) & vbCrLf, Color.Green)
                nb_connexion_tries = nb_connexion_tries - 1
                connect_to_serv(is_auto_reconnect)
            Else
                ' When no tries are left, the login controls are unlocked and the socket's native
                ' error code is shown. For automatic reconnects, the reconnect window also
                ' displays that code.
                frmLogin1.controlsLock(False)
                MessageBox.Show("Impossible de se connecter au serveur de jeu." & vbCrLf & "Erreur: " & socket_ex.NativeErrorCode() & vbCrLf & vbCrLf & "Vérifiez que: " & vbCrLf & "1. Vous êtes bien connecté à Internet." & vbCrLf & "2. Votre firewall, antivirus ou serveur proxy ne bloque pas la connexion à Lorriren." & vbCrLf & "Puis réessayez.", "Erreur de connexion", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                If is_auto_reconnect Then
                    frmReconnect.lblDesc.Text = "Impossible de se connecter au serveur de chat." & vbCrLf & "Erreur: " & socket_ex.NativeErrorCode() & vbCrLf & vbCrLf & "Vérifiez que vous etes connecté à Internet et ré-essayez."
                    frmReconnect.Visible = True
                    frmReconnect.Activate()
                End If

            End If
        Catch ex As Exception
            ' Any other exception follows the same retry path. It reports only a generic error and
            ' leaves the reconnect window as it is.
            If nb_connexion_tries > 1 Then
                GameHistory_addMessage("Tentative de reconnexion..." & (nb_connexion_tries - 1) & vbCrLf, Color.Green)
                nb_connexion_tries = nb_connexion_tries - 1
                connect_to_serv(is_auto_reconnect)
            Else
                frmLogin1.controlsLock(False)
                MessageBox.Show("Impossible de se connecter au serveur de jeu." & vbCrLf & "Erreur: Systeme" & vbCrLf & vbCrLf & "Vérifiez que vous etes connecté à Internet et ré-essayez.", "Erreur de connexion", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If

        End Try


    End Sub

    ''' <summary>
    ''' Runs a full connection sequence off the calling thread. A new BackgroundWorker is created on
    ''' each call, and its DoWork runs bgworker_DoWork on a thread-pool thread.
    ''' </summary>
    Public Sub async_connect_to_serv()
        bgWorker = New BackgroundWorker

        bgWorker.WorkerReportsProgress = False
        bgWorker.WorkerSupportsCancellation = True

        AddHandler bgWorker.DoWork, AddressOf bgworker_DoWork
        bgWorker.RunWorkerAsync()

    End Sub

    ''' <summary>
    ''' Resets the counter to max_connexion_tries before the first attempt, so every async connect
    ''' walks the whole server sequence in connect_to_serv.
    ''' </summary>
    Private Sub bgworker_DoWork(sender As Object, e As DoWorkEventArgs)
        nb_connexion_tries = max_connexion_tries
        connect_to_serv()

    End Sub
    ''' <summary>
    ''' Sends QUIT with the reason only while the socket is connected. Clearing allow_auto_reconnect
    ''' makes a later connect_to_serv(True) return without connecting until the flag is set again.
    ''' </summary>
    Public Sub EndConnexion(Optional ByVal reason As String = "")
        If mainCnx.Connected = True Then
            current_user.allow_auto_reconnect = False
            Msend("Quit :" & reason & vbCrLf)

        End If
    End Sub
    Function version_compare(ByVal version1 As String, ByVal version2 As String) As Integer
        'version1 < version2 => -1 
        'version1 = version2 => 0
        'version1 > version2 => 1
        Dim digit1() As String
        Dim digit2() As String
        Dim i As Integer

        digit1 = version1.Split(".")
        While digit1.Length < 4
            version1 = version1 & ".0"
            digit1 = version1.Split(".")
        End While

        digit2 = version2.Split(".")
        While digit2.Length < 4
            version2 = version2 & ".0"
            digit2 = version2.Split(".")
        End While

        ' The loop runs over version1's parts; after padding, both arrays hold at least four.
        For i = 0 To digit1.Length - 1
            If CInt(digit1(i)) < CInt(digit2(i)) Then
                Return -1
            ElseIf CInt(digit1(i)) > CInt(digit2(i)) Then
                Return 1
            End If
        Next
        Return 0

    End Function

    ''' <summary>
    ''' Resets a DataGridView and gives it the columns for list_type. Rows are cleared, the shared
    ''' styling and read-only behaviour are applied, then the Select Case sets ColumnCount, names,
    ''' alignments and some widths. An unknown list_type gets the shared styling but keeps its
    ''' columns as they were.
    ''' </summary>
    Public Sub gridList_init(ByRef list As DataGridView, ByVal list_type As String)
        Dim list_scale As Double
        ' Widths below are percentages of the grid's width at call time: with a width of 400,
        ' list_scale is 4 and a factor of 6 gives 24 pixels.
        list_scale = list.Width / 100

        list.Rows.Clear()
        With list
            .RowsDefaultCellStyle.BackColor = Color.Honeydew
            .AlternatingRowsDefaultCellStyle.BackColor = Color.White

            .MultiSelect = False
            ' With EditProgrammatically, users cannot edit cells; only code changes the values.
            .EditMode = DataGridViewEditMode.EditProgrammatically
            .AllowUserToAddRows = False
            .AllowUserToDeleteRows = False
            .AllowUserToOrderColumns = False
            .AllowUserToResizeColumns = True
            .AllowUserToResizeRows = False
            .RowHeadersVisible = False
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect

            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
            .ColumnHeadersDefaultCellStyle.Font = New Font(.ColumnHeadersDefaultCellStyle.Font, FontStyle.Bold)
            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            .DefaultCellStyle.Font = New Font("Verdana", 10)
            .DefaultCellStyle.ForeColor = Color.Orange
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        End With

        ' Matching ignores case. The "userlist" layout built here is the one that gridList_setUser
        ' and gridList_getValue fill.
        Select Case list_type.ToLower
            Case "blacklist"
                list.ColumnCount = 1
                list.Columns.Item(0).Name = "Pseudo"
                list.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                list.DefaultCellStyle.ForeColor = Color.Black

            Case "channellist"
                list.ColumnCount = 4

                list.Columns.Item(0).Name = "Acces"
                list.Columns.Item(1).Name = "Nom"
                list.Columns.Item(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                list.Columns.Item(2).Name = "Utilisateurs"
                list.Columns.Item(3).Name = "Description"
                list.Columns.Item(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                list.Columns.Item(0).Width = 6 * list_scale
                list.Columns.Item(2).Width = 15 * list_scale
                list.Columns.Item(3).Width = 50 * list_scale

            Case "channel_userlist"
                list.ColumnCount = 2
                list.Columns.Item(0).Name = " "
                list.Columns.Item(1).Name = "Pseudo"
                list.Columns.Item(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                list.Columns.Item(0).Width = 8 * list_scale
            Case "default_channellist"
                list.ColumnCount = 4

                list.Columns.Item(0).Name = "Acces"
                list.Columns.Item(1).Name = "Nom"
                list.Columns.Item(2).Name = "Utilisateurs"
                list.Columns.Item(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                list.Columns.Item(3).Name = "Description"
                list.Columns.Item(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                list.Columns.Item(0).Width = 9 * list_scale
                list.Columns.Item(2).Width = 15 * list_scale
                list.Columns.Item(3).Width = 50 * list_scale

            Case "friendlist"
                list.ColumnCount = 2

                list.Columns.Item(0).Name = "Pseudo"
                list.Columns.Item(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                list.Columns.Item(1).Name = "Statut"
                list.Columns.Item(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

            Case "gdlist"
                list.ColumnCount = 9
                With list
                    .Columns.Item(0).Name = "Acces"
                    .Columns.Item(1).Name = "Duplic"
                    .Columns.Item(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    .Columns.Item(2).Name = "Sujet"
                    .Columns.Item(3).Name = "Joueurs"
                    .Columns.Item(4).Name = "PM cherché"
                    .Columns.Item(5).Name = "Temps/ coup"
                    .Columns.Item(6).Name = "Tirage"
                    .Columns.Item(7).Name = "Lettres"
                    .Columns.Item(8).Name = "Dernier coup"

                    .Columns.Item(0).Width = 6 * list_scale
                    .Columns.Item(1).Width = 20 * list_scale
                    .Columns.Item(2).Width = 25 * list_scale
                    .Columns.Item(6).Width = 7 * list_scale
                    .Columns.Item(7).Width = 7 * list_scale
                    .Columns.Item(8).Width = 13 * list_scale
                End With

                ' Game lists use a smaller cell font than the other kinds.
                list.DefaultCellStyle.Font = New Font("Verdana", 9)
            ' Both game-list kinds share eight columns. Only the header of column 5 differs,
            ' chosen by the inner test on list_type, which also ignores case.
            Case "gslist_c", "gslist_t"
                list.ColumnCount = 8
                With list
                    .Columns.Item(0).Name = "Acces"
                    .Columns.Item(1).Name = "Createur"
                    .Columns.Item(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    .Columns.Item(2).Name = "PM"
                    .Columns.Item(3).Name = "Joueurs/Max"
                    .Columns.Item(4).Name = "PM cherché"
                    If list_type = "gslist_c" Then
                        .Columns.Item(5).Name = "Temps/coup"
                    Else
                        .Columns.Item(5).Name = "Temps/joueur"
                    End If
                    .Columns.Item(6).Name = "Mode Contest"
                    .Columns.Item(7).Name = "Temps Limite"

                    .Columns.Item(0).Width = 6 * list_scale

                End With

            Case "scoreduplic_userlist"
                list.ColumnCount = 5

                With list
                    .Columns.Item(0).Name = "Rang"
                    .Columns.Item(1).Name = "Login"
                    .Columns.Item(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    .Columns.Item(2).Name = "PMD"
                    .Columns.Item(3).Name = "Score"
                    .Columns.Item(4).Name = "Top"

                    .Columns.Item(0).Width = 8 * list_scale


                End With


            ' Five text columns are created, and then an image column is added as column 5. This
            ' gives six columns: name, PM, note, class, escape_mark and the playing icon.
            Case "userlist", "searchlist"
                list.ColumnCount = 5

                Dim avatarcol As New DataGridViewImageColumn
                avatarcol.HeaderText = " - "
                list.Columns.Add(avatarcol)
                With list
                    .Columns.Item(0).Name = "Pseudo"
                    .Columns.Item(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    .Columns.Item(1).Name = "PM"

                    .Columns.Item(2).Name = "Note"
                    .Columns.Item(3).Name = "Privilège"
                    .Columns.Item(4).Name = "Fair Play"
                    .Columns.Item(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    .Columns.Item(5).Name = " - "

                    .Columns.Item(0).Width = 30 * list_scale
                    .Columns.Item(5).Width = 5 * list_scale

                End With
        End Select

    End Sub

    ''' <summary>
    ''' Removes every "|" from a nick, undoing the suffix that Nick_V1 adds: "bob|" → "bob".
    ''' </summary>
    Public Function realNick(ByVal name As String) As String
        name = name.Replace("|", "")
        Return name
    End Function

    ''' <summary>
    ''' Appends "|" unless the name contains "#": "bob" → "bob|", while a name containing "#" is
    ''' returned unchanged.
    ''' </summary>
    Public Function Nick_V1(ByVal name As String) As String
        If name.IndexOf("#") = -1 Then
            Return name & "|"
        Else
            Return name
        End If
    End Function

    ''' <summary>
    ''' Marks a nick as temporary by appending "_"; istempNick and originNick read that marker.
    ''' </summary>
    Public Function tempNick(ByVal name As String) As String

        Return name & "_"

    End Function

    ''' <summary>
    ''' Returns True only when the first "_" is the last character: "bob_" → True, "a_b_" → False,
    ''' "bob" → False. For an empty name both sides are -1, so it returns True.
    ''' </summary>
    Public Function istempNick(ByVal name As String) As Boolean

        If name.IndexOf("_") = name.Length - 1 Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Removes every underscore, not only the trailing marker, so "a_b_" becomes "ab".
    ''' </summary>
    Public Function originNick(ByVal name As String) As String

        Return name.Replace("_", "")

    End Function

    ''' <summary>
    ''' Case-insensitive search that compares each item's ToString. Returns the first matching
    ''' index, or -1.
    ''' </summary>
    Public Function arrayList_icase_indexOf(ByVal list As ArrayList, ByVal element As String) As Integer
        Dim i As Integer

        For i = 0 To list.Count - 1
            If list.Item(i).ToString.ToLower = element.ToLower Then
                Return i
            End If
        Next

        Return -1

    End Function

    ''' <summary>
    ''' Same scan as arrayList_icase_indexOf, for a typed string list.
    ''' </summary>
    Public Function List_icase_indexOf(ByVal list As List(Of String), ByVal element As String) As Integer
        Dim i As Integer

        For i = 0 To list.Count - 1
            If list.Item(i).ToString.ToLower = element.ToLower Then
                Return i
            End If
        Next

        Return -1

    End Function

    ''' <summary>
    ''' Removes a user from the blacklist in order. It tells the game service (GIgnoreRM), lifts the
    ''' server-side silence on the Nick_V1 form of the nick, logs a confirmation, drops the first
    ''' case-insensitive match from ignoreList, and refreshes the blacklist grid. The server
    ''' commands and the message are sent even when the name is not in the local list.
    ''' </summary>
    Public Sub ignoreList_remove_user(ByVal pseudo As String)

        Dim index As Integer

        Gsend("GIgnoreRM " & pseudo & vbCrLf)
        Msend("Silence -" & Nick_V1(pseudo) & vbCrLf)
        GameHistory_addMessage("Mise à jour de la liste noire effectuée" & vbCrLf, Color.Red)

        index = arrayList_icase_indexOf(ignoreList, pseudo)

        If index <> -1 Then
            ignoreList.RemoveAt(index)
        End If

        frmIgnoreList.gridignoreList_update()

    End Sub

    ''' <summary>
    ''' Rebuilds slot list_id of userList from a space-separated string of user records. An existing
    ''' list object is reused, so anything holding that reference sees the new contents. Blank or
    ''' short records are skipped by parseToUser. A non-numeric number field makes CInt throw, which
    ''' leaves the list partly filled.
    ''' </summary>
    Public Sub userList_addList(ByVal list_id As Integer, ByVal data As String)
        Dim ar() As String
        Dim i As Integer
        Dim u As User

        If userList(list_id) Is Nothing Then
            userList(list_id) = New List(Of User)
        Else
            userList(list_id).Clear()
        End If

        ar = data.Split(" ")
        For i = 0 To ar.Length - 1
            u = parseToUser(ar(i))
            If u IsNot Nothing Then
                userList(list_id).Add(u)
            End If
        Next


    End Sub

    ''' <summary>
    ''' Same rebuild as userList_addList, applied to the userAvailableList slots.
    ''' </summary>
    Public Sub userAvailableList_addList(ByVal list_id As Integer, ByVal data As String)
        Dim ar() As String
        Dim i As Integer
        Dim u As User

        If userAvailableList(list_id) Is Nothing Then
            userAvailableList(list_id) = New List(Of User)
        Else
            userAvailableList(list_id).Clear()
        End If

        ar = data.Split(" ")
        For i = 0 To ar.Length - 1
            u = parseToUser(ar(i))
            If u IsNot Nothing Then
                userAvailableList(list_id).Add(u)
            End If
        Next

    End Sub

    ''' <summary>
    ''' Parses one colon-separated user record with at least seven fields: name, classLevel,
    ''' className, contribLevel, PM, note and escape_mark, plus an optional eighth field,
    ''' playing_status. Example: "bob:1:user:0:1500:4:80:0" gives PM 1500, note 4, escape_mark 80
    ''' and an empty className. Blank input, or fewer than seven fields, returns Nothing.
    ''' </summary>
    Public Function parseToUser(ByVal data As String) As User
        Dim ar() As String
        Dim usr As User

        If data.Trim = "" Then
            Return Nothing
        End If

        ar = data.Split(":")
        If ar.Length < 7 Then
            Return Nothing
        Else
            usr = New User

            usr.name = ar(0)
            usr.classLevel = CInt(ar(1))
            usr.className = ar(2)
            usr.contribLevel = CInt(ar(3))
            usr.PM = CInt(ar(4))
            usr.note = CInt(ar(5))
            usr.escape_mark = CInt(ar(6))
            If ar.Length > 7 Then
                usr.playing_status = CInt(ar(7))
            End If


            ' The class "user", in any casing, is stored as empty text, so grid column 3 shows
            ' nothing for it.
            If usr.className.ToLower = "user" Then
                usr.className = ""
            End If

            Return usr

        End If

    End Function

    ''' <summary>
    ''' Identifies this machine to the game service. The three hardware strings from systConf are
    ''' sent with their combined check value and the MD5 hex of the password. Each hashB12 term is
    ''' below 1000000, so hc is below 3000000.
    ''' </summary>
    Public Sub send_identify()
        Dim hc As Long
        hc = hashB12(systConf.HSN, 1000000) + hashB12(systConf.MAC, 1000000) + hashB12(systConf.VSN, 1000000)
        Gsend("IDENTIFY2 " & getMd5Hash(current_user.pass) & " " & systConf.HSN & " " & systConf.MAC & " " & systConf.VSN & " " & hc & vbCrLf)

    End Sub

    ''' <summary>
    ''' Reads the hardware identifiers from infoPath, a six-line file of pairs: an RC4-encrypted
    ''' value, then its hashB12 check value mod 1000000, for MAC, VSN and HSN in that order. Each
    ''' value is decrypted with strkey only after its check value matches the encrypted text.
    ''' Returns False on an empty value, a mismatch or any exception. On False, the ByRef outputs
    ''' may hold partial or still-encrypted text, so callers must check the result.
    ''' </summary>
    Public Function getHardInfo(ByVal infoPath As String, ByVal strkey As String, ByRef strMac As String, ByRef strVSN As String, ByRef strHSN As String) As Boolean
        Dim hash_checksum As Long
        ' Resets the outputs first so a failed read does not leave the caller's earlier values
        ' behind; HSN defaults to "0".
        strMac = ""
        strVSN = ""
        strHSN = "0"
        ' A missing file is produced by running updateVersion.exe through saveHInfo, which waits
        ' for that program to exit. The read below still fails if no file appears.
        If Not File.Exists(infoPath) Then
            saveHInfo()
        End If

        Try
            Dim sr As StreamReader
            sr = New StreamReader(infoPath)

            Dim strHSN_hc As Long
            Dim strVSN_hc As Long
            strMac = sr.ReadLine
            ' The check line is converted to Long implicitly. Text that is not a number raises an
            ' exception, which the Catch turns into False.
            hash_checksum = sr.ReadLine
            If strMac = "" OrElse hash_checksum <> hashB12(strMac, 1000000) Then
                sr.Close()
                Return False
            Else
                strMac = modRC4.RC4Decrypt(strMac, strkey)
            End If

            strVSN = sr.ReadLine
            strVSN_hc = sr.ReadLine
            If strVSN = "" OrElse strVSN_hc <> hashB12(strVSN, 1000000) Then
                sr.Close()
                Return False
            Else
                strVSN = modRC4.RC4Decrypt(strVSN, strkey)
            End If

            strHSN = sr.ReadLine
            strHSN_hc = sr.ReadLine


            If strHSN = "" OrElse strHSN_hc <> hashB12(strHSN, 1000000) Then
                sr.Close()
                Return False
            Else
                strHSN = modRC4.RC4Decrypt(strHSN, strkey)
            End If


            sr.Close()

        Catch ex As Exception
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Runs updateVersion.exe from the application folder with the argument "saveInfo" and waits
    ''' for it to exit. True means only that the program started and finished, not that it wrote
    ''' anything. If the start fails, the exception message is shown and False is returned.
    ''' </summary>
    Public Function saveHInfo() As Boolean
        Dim myp As Process
        myp = New Process
        myp.StartInfo.UseShellExecute = True
        myp.StartInfo.FileName = IO.Path.Combine(Application.StartupPath, "updateVersion.exe")
        myp.StartInfo.Arguments = "saveInfo"

        Try
            myp.Start()
            myp.WaitForExit()
            myp.Close()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Lorriren")
            Return False
        End Try

        Return True

    End Function

    ''' <summary>
    ''' Chooses an image index for a channel name. The checks run in order, so "private",
    ''' "default_first_chan", the help channel and the operators channel are matched before the
    ''' official-prefix test. Any other name gets defaultChanImageIndex, which is 10.
    ''' </summary>
    Public Function predefiniteChanImageIndex(ByVal chanName As String) As Integer
        If chanName.ToLower = "private" Then
            Return 0

        ElseIf chanName.ToLower = "default_first_chan" Then
            Return 1


        ElseIf chanName.ToLower = protoclConf.helpChannel.ToLower Then
            Return 2


        ElseIf chanName.ToLower = protoclConf.opersChannel.ToLower Then
            Return 13

        ElseIf chanName.ToLower.IndexOf(protoclConf.official_chan_pref) = 0 Then
            Return 1

        Else
            Return defaultChanImageIndex()
        End If

    End Function

    Public Function defaultChanImageIndex() As Integer

        Return 10

    End Function

    ''' <summary>
    ''' Maps a move-validation error code to the French text shown to the player; any code not
    ''' listed gives "Inconnu".
    ''' </summary>
    Public Function strMoveError(ByVal errorNum As TmoveErrorEnum) As String
        Select Case errorNum

            Case TmoveErrorEnum.ERR_NONE
                Return "Aucun"
            Case TmoveErrorEnum.ERR_NO_TILES_FOUND
                Return "Aucune lettre n'a été placée"
            Case TmoveErrorEnum.ERR_NOT_CONTINUE
                Return "Votre mot doit continuer sur une ligne ou sur une colonne"
            Case TmoveErrorEnum.ERR_SHOULD_START_MIDDLE
                Return "Votre mot doit passer par la case centrale (en position H8)"
            Case TmoveErrorEnum.ERR_NOT_LINKED
                Return "Votre mot doit etre attaché aux mots deja placé sur la grille"
            Case TmoveErrorEnum.ERR_WORD_TO_LONG
                Return "Impossible de placer ce mot"
            Case TmoveErrorEnum.ERR_LETTER_REPLACE
                Return "Votre mot ne doit pas remplacer les lettres deja sur la grille"
            Case TmoveErrorEnum.ERR_NOT_HAVE_ALL_TILES
                Return "Vous n'avez pas tous les jetons du mot placé"
            Case Else
                Return "Inconnu"
        End Select

    End Function

    ''' <summary>
    ''' Accepts only ASCII letters (checked after lowering), digits, "_" and "|", and rejects an
    ''' empty name. "Bob_1" passes; "bob-1" fails at the hyphen.
    ''' </summary>
    Public Function isValidName(ByVal name As String) As Boolean
        Dim authorized_char As String
        Dim ind As Integer
        authorized_char = "abcdefghijklmnopqrstuvwxyz0123456789_|"
        If name = "" Then
            Return False
        Else
            For ind = 0 To name.Length - 1
                If authorized_char.IndexOf(Char.ToLower(name(ind))) = -1 Then
                    Return False
                End If
            Next
            Return True
        End If

    End Function

    ''' <summary>
    ''' Replaces every smiley key in text with an img tag pointing into smileysDir. Each key is
    ''' first escaped with strip_html_tags, so it matches text that has gone through the same
    ''' escaping. Keys are replaced one at a time in the dictionary's enumeration order, so when one
    ''' key contains another, the one that comes first wins.
    ''' </summary>
    Public Function text_to_htmlSmileys(ByVal text As String) As String
        Dim ind As Integer
        Dim str As String
        Dim replacement As String
        Dim result As String
        result = text
        For ind = 0 To hashSmileys.Count - 1
            str = strip_html_tags(hashSmileys.Keys(ind).ToString)
            replacement = "<img src='" + smileysDir + "\" + hashSmileys.Values(ind).ToString + "'>"
            result = result.Replace(str, replacement)
        Next
        Return result
    End Function

    Public Function htmlSmileys_to_text(ByVal text As String) As String
        Dim ind As Integer
        Dim str As String
        Dim replacement As String
        Dim result As String
        result = text
        For ind = 0 To hashSmileys.Count - 1
            str = hashSmileys.Keys(ind).ToString
            replacement = "<img src='" + smileysDir + "\" + hashSmileys.Values(ind).ToString + "'>"
            result = result.Replace(replacement, str)


            replacement = "<IMG src=""file:///" + smileysDir.Replace("\", "/") + "/" + hashSmileys.Values(ind).ToString + """>"
            result = result.Replace(replacement, str)
        Next
        Return result
    End Function

    ''' <summary>
    ''' Returns the first of slots 0–5 that is empty or inactive, or -1 when all six hold active
    ''' channels. It covers the same slot range as getChannelByName.
    ''' </summary>
    Public Function get_free_channelIndex() As Integer
        Dim i As Integer

        For i = 0 To 5
            If myChannels(i) Is Nothing Then
                Return i
            ElseIf myChannels(i).active = False Then
                Return i
            End If

        Next

        Return -1

    End Function

    ''' <summary>
    ''' A game that is initializing, active or away counts as being played; any other status does
    ''' not.
    ''' </summary>
    Public Function is_playing() As Boolean
        If currentGame.gameStatus = GameStatusEnum.G_INITIALIZE Or currentGame.gameStatus = GameStatusEnum.G_ACTIVE Or currentGame.gameStatus = GameStatusEnum.G_AWAY Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Posts "list=oper" to the operator page without runAsBackgroundWorker. It reads result right
    ''' after StartThread and passes it straight to parseWebData, instead of naming that function as
    ''' postFunction.
    ''' </summary>
    Public Sub OperList_get()
        Dim url As String
        Dim result As String
        Dim http_client As clsHTTP_request
        Dim requestData As String

        url = webConf.serv_url & webConf.operListPage
        requestData = "list=oper"

        http_client = New clsHTTP_request(url)
        http_client.method = "POST"
        http_client.data = requestData
        http_client.StartThread()
        result = http_client.result

        parseWebData(result)

    End Sub

    ''' <summary>
    ''' Case-insensitive search of operList by name; returns the first index or -1.
    ''' </summary>
    Public Function OperList_icase_indexOf(ByVal name As String) As Integer
        Dim i As Integer

        For i = 0 To operList.Count - 1
            If operList.Item(i).name.ToLower = name.ToLower Then
                Return i
            End If
        Next

        Return -1

    End Function

    ''' <summary>
    ''' Reorders a dash-separated year-month-day text into day/month/year: "1-2-3" becomes "3/2/1".
    ''' Input with fewer than three parts comes back unchanged, and parts after the third are
    ''' dropped.
    ''' </summary>
    Public Function Ymd_to_dmY(ByVal s As String) As String
        Dim sa() As String
        Dim res As String

        res = s

        sa = s.Split("-")

        If sa.Length >= 3 Then
            res = sa(2) & "/" & sa(1) & "/" & sa(0)
        End If

        Return res

    End Function

    ''' <summary>
    ''' Case-insensitive search of the current game's players; returns the first index or -1.
    ''' </summary>
    Public Function PlayerList_indexOf(ByVal name As String) As Integer
        Dim res As Integer

        For res = 0 To currentGame.playerList.Count - 1
            If currentGame.playerList(res).name.ToLower = name.ToLower Then
                Return res
            End If
        Next
        Return -1

    End Function

    ''' <summary>
    ''' Selection sort of the current game's players: highest score first, with a higher nbTop
    ''' breaking ties. When two players are equal on both keys, each pass keeps the first one found.
    ''' Example: scores 10, 30, 30 with nbTop 0, 1, 2 — the first pass picks index 2 and swaps it to
    ''' the front, giving 30(2), 30(1), 10.
    ''' </summary>
    Public Sub playerList_sortByScore()
        Dim i As Integer
        Dim j As Integer
        Dim best_index As Integer

        Dim temp_player As Player

        For i = 0 To currentGame.playerList.Count - 1
            best_index = i

            For j = i + 1 To currentGame.playerList.Count - 1
                If currentGame.playerList(j).score > currentGame.playerList(best_index).score Then
                    best_index = j
                ElseIf currentGame.playerList(j).score = currentGame.playerList(best_index).score And currentGame.playerList(j).nbTop > currentGame.playerList(best_index).nbTop Then
                    best_index = j
                End If
            Next

            ' The swap reorders currentGame.playerList in place, and that is the list
            ' ScorePanel_redraw reads by index.
            If best_index <> i Then
                temp_player = currentGame.playerList(i)
                currentGame.playerList(i) = currentGame.playerList(best_index)
                currentGame.playerList(best_index) = temp_player
            End If


        Next

    End Sub

    ''' <summary>
    ''' Escapes rather than strips: only &lt; and &gt; become &amp;lt; and &amp;gt;, so tags show as
    ''' text, and &amp; is left as is.
    ''' </summary>
    Public Function strip_html_tags(ByVal text As String) As String
        text = text.Replace("<", "&lt;")
        text = text.Replace(">", "&gt;")
        Return text

    End Function

    ''' <summary>
    ''' Optionally fills in the nick, then shows the profile confirmation form non-modally, owned by
    ''' frmMain1.
    ''' </summary>
    Public Sub wrap_profileView(Optional ByVal aprofil As String = "")

        If aprofil <> "" Then
            frmProfile_confirm.txtPseudo.Text = aprofil

        End If
        frmProfile_confirm.Show(frmMain1)
    End Sub
    ''' <summary>
    ''' Shows the mini-profile dialog modally over MDIParent1. If the dialog leaves a non-empty
    ''' requested_profil, the profile viewer opens and loads that profile.
    ''' </summary>
    Public Sub profilView()
        Dim query As String

        frmMiniFiche_confirm.ShowDialog(MDIParent1)
        query = frmMiniFiche_confirm.requested_profil

        If Not query = "" Then
            frmviewProfile1.Show()
            frmviewProfile1.request_profile(query)
        End If

    End Sub

    ''' <summary>
    ''' Loads a user picture in one of three ways, chosen by userPicture_url. "" sets the default
    ''' picture at once. The default "GET_URL" requests the picture page in the background, names
    ''' this sub as postFunction and stores the user name in tag. Any other value is treated as an
    ''' image URL and downloaded in the background, with setUser_picture as the follow-up. An
    ''' exception while starting a request also falls back to the default picture.
    ''' </summary>
    Public Sub async_loadUser_Image(ByVal userName As String, Optional ByVal userPicture_url As String = "GET_URL", Optional ByVal postFunction As String = "")
        Dim url As String
        Dim http_client As clsHTTP_request

        Try
            If userPicture_url = "" Then
                setUser_picture(userName, My.Resources.person)

            ElseIf (userPicture_url = "GET_URL") Then
                url = webConf.serv_url & webConf.picturePage & "?login=" & realNick(userName)
                http_client = New clsHTTP_request(url)

                http_client.method = "Get"

                http_client.tag = userName
                http_client.postFunction = "async_loadUser_Image"
                http_client.runAsBackgroundWorker = True
                http_client.StartThread()
            Else
                http_client = New clsHTTP_request(userPicture_url)
                http_client.method = "IMAGE"
                http_client.runAsBackgroundWorker = True
                http_client.tag = userName
                http_client.postFunction = "setUser_picture"
                http_client.StartThread()
            End If
        Catch ex As Exception
            setUser_picture(userName, My.Resources.person)
        End Try

    End Sub
    ''' <summary>
    ''' Uses the same staged scheme as async_loadUser_Image, for the default channel list. "" does
    ''' nothing. "GET_URL" asks the web page for the list URL, with this sub as the follow-up. Any
    ''' other value is fetched directly, with parseWebData as the follow-up. Exceptions are
    ''' discarded.
    ''' </summary>
    Public Sub async_loadDefaultChanList(Optional ByVal chanList_url As String = "GET_URL", Optional ByVal postFunction As String = "")
        Dim url As String
        Dim http_client As clsHTTP_request

        Try
            If chanList_url = "" Then
                Return

            ElseIf (chanList_url = "GET_URL") Then

                ' The parameter is joined with "?" when chanListPage has no query string and with
                ' "&" when it already has one: "page" → "page?query=chanList_url", "page?x=1" →
                ' "page?x=1&query=chanList_url".
                If webConf.chanListPage.IndexOf("?") = -1 Then
                    url = webConf.serv_url & webConf.chanListPage & "?query=chanList_url"
                Else
                    url = webConf.serv_url & webConf.chanListPage & "&query=chanList_url"
                End If

                http_client = New clsHTTP_request(url)
                http_client.method = "Get"
                http_client.postFunction = "async_loadDefaultChanList"
                http_client.runAsBackgroundWorker = True
                http_client.StartThread()
            Else
                ''On a donné l'url du canal par defaut, on y accede sans passer par l'interface web.
                http_client = New clsHTTP_request(chanList_url)
                http_client.method = "Get"
                http_client.postFunction = "parseWebData"
                http_client.runAsBackgroundWorker = True
                http_client.StartThread()
            End If

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Stores a loaded picture for username. It is set on current_user when the names match, on the
    ''' score panel's slot 0 when that user is alone in the game, and on the first matching player;
    ''' the panel is then redrawn. All name tests here ignore case.
    ''' </summary>
    Public Sub setUser_picture(ByVal username As String, ByVal img As Image)
        Dim index As Integer

        If current_user.name = username Then
            current_user.picture = img
        End If
        ' ScorePanel_redraw takes the same lock_pictureChange, so a picture change and a redraw on
        ' another thread cannot interleave over playerList. The redraw below runs after the lock
        ' is released.
        SyncLock lock_pictureChange
            If username.ToLower = current_user.name.ToLower And currentGame.playerList.Count <= 1 Then
                frmMain1.ScorePanel1.setPlayerImage(0, img)
            End If
            For index = 0 To currentGame.playerList.Count - 1
                If currentGame.playerList(index).name.ToLower = username.ToLower Then
                    currentGame.playerList(index).photo = img
                    Exit For
                End If
            Next
        End SyncLock

        ScorePanel_redraw()

    End Sub

    Public Sub currentUser_setStatus(newStatus As UserPlayingstatusEnum)
    End Sub

    ''' <summary>
    ''' Sends every player of the current game to the score panel by index. Duplicate games skip
    ''' this entirely, and the Return inside SyncLock still releases the lock.
    ''' </summary>
    Public Sub ScorePanel_redraw()

        SyncLock lock_pictureChange

            If currentGame.gameType = GameTypeEnum.G_DUPLIC Then
                Return
            Else
                Dim index As Integer

                For index = 0 To currentGame.playerList.Count - 1
                    frmMain1.ScorePanel1.setPlayerInfo(index, currentGame.gameType, currentGame.playerList(index))
                Next
            End If
        End SyncLock

    End Sub

    ''' <summary>
    ''' Decodes only four numeric entities (é, è, à, ê); every other entity is left as written.
    ''' </summary>
    Public Function convert_fromUnicode(ByVal text As String) As String
        text = text.Replace("&#233;", "é")
        text = text.Replace("&#232;", "è")
        text = text.Replace("&#224;", "à")
        text = text.Replace("&#234;", "ê")
        Return text
    End Function

    ''' <summary>
    ''' Returns True only when the foreground window belongs to another process. It first looks for
    ''' the foreground handle among the open forms. It then compares the foreground window's process
    ''' ID with those of this process's main window and of MDIParent1. The IntPtr arguments receive
    ''' process IDs from GetWindowThreadProcessId.
    ''' </summary>
    Public Function application_desactivated() As Boolean
        Dim active_window As IntPtr
        Dim id1 As IntPtr
        Dim id2 As IntPtr

        active_window = GetForegroundWindow
        For Each frm As Form In Application.OpenForms
            If frm.Handle = active_window Then
                Return False
            End If
        Next
        ' A window of this process that is not in OpenForms, such as a message box, still counts
        ' as active through this process-ID check.
        GetWindowThreadProcessId(Process.GetCurrentProcess().MainWindowHandle, id1)
        GetWindowThreadProcessId(active_window, id2)

        If id1 = id2 Then
            Return False
        Else
            GetWindowThreadProcessId(MDIParent1.Handle, id1)
            If id1 = id2 Then
                Return False
            Else
                Return True
            End If
        End If

    End Function
    ''' <summary>
    ''' Adds one empty row by raising RowCount, then fills it through gridList_setUser.
    ''' </summary>
    Public Sub gridList_addUser(ByVal griduserList As DataGridView, ByVal userToAdd As User)
        Dim index As Integer

        griduserList.RowCount = griduserList.RowCount + 1
        index = griduserList.RowCount - 1

        gridList_setUser(griduserList, index, userToAdd)

    End Sub

    ''' <summary>
    ''' Writes a user into row pos using the six-column "userlist" layout from gridList_init. An
    ''' escape_mark below 25 tints column 4. A playing_status of 0 replaces column 5 with a new
    ''' image cell showing person116; any other status leaves column 5 as it was. Column 0 keeps the
    ''' name in both its tooltip and its Tag, so the name can be read back from the cell.
    ''' </summary>
    Public Sub gridList_setUser(ByVal griduserList As DataGridView, ByVal pos As Integer, ByVal userToAdd As User)

        griduserList.Item(0, pos).Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        griduserList.Item(0, pos).Value = userToAdd.name
        griduserList.Item(1, pos).Value = userToAdd.PM
        griduserList.Item(1, pos).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        griduserList.Item(2, pos).Value = userToAdd.note
        griduserList.Item(2, pos).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        griduserList.Item(3, pos).Value = userToAdd.className
        griduserList.Item(3, pos).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        griduserList.Item(4, pos).Value = userToAdd.escape_mark
        griduserList.Item(4, pos).Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        If userToAdd.escape_mark < 25 Then
            griduserList.Item(4, pos).Style.BackColor = Color.AntiqueWhite
        End If

        griduserList.Item(5, pos).Style.Alignment = DataGridViewContentAlignment.MiddleCenter

        If userToAdd.playing_status = 0 Then
            griduserList.Item(5, pos) = New DataGridViewImageCell
            griduserList.Item(5, pos).Value = My.Resources.person116
        End If

        griduserList.Item(0, pos).ToolTipText = userToAdd.name
        griduserList.Item(0, pos).Tag = userToAdd.name
    End Sub

    ''' <summary>
    ''' Comparison for channel lists that orders by user count, largest first, with Nothing entries
    ''' before all others. Its signature fits a Comparison(Of TChannelInfo) for List.Sort.
    ''' </summary>
    Public Function channelCompareByNbUsers(ByVal x As TChannelInfo, ByVal y As TChannelInfo) As Integer
        If x Is Nothing Then
            If y Is Nothing Then
                Return 0
            Else
                Return -1
            End If
        Else
            If y Is Nothing Then
                Return 1
            Else
                If x.nbUser > y.nbUser Then
                    Return -1
                ElseIf x.nbUser = y.nbUser Then
                    Return 0
                Else
                    Return 1
                End If
            End If

        End If

    End Function

    ''' <summary>
    ''' Asks for confirmation before leaving the current game, with wording chosen by game type and
    ''' status; action only changes the text for a game still waiting for players. No is the default
    ''' button. On Yes, it logs the abandon, sends DPART for duplicate games or GPART otherwise, and
    ''' turns the new-game button into a rejoin button. Returns whether the user confirmed.
    ''' </summary>
    Public Function confirm_part(ByVal action As Integer) As Boolean
        Dim ret As DialogResult
        If currentGame.gameType = GameTypeEnum.G_DUPLIC Then
            ret = MessageBox.Show("Voulez vous abandonner la partie en cours ?", "Confirmation", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)

        ElseIf currentGame.gameStatus = GameStatusEnum.G_INITIALIZE Then
            If action = 0 Then
                ret = MessageBox.Show("Cette partie est en attente de joueurs pour debuter, voulez vous abandonner ?", "Confirmation", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
            Else
                ret = MessageBox.Show("Vous avez une partie en attente de joueurs, voulez vous abandonner ?", "Confirmation", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
            End If
        Else

            ret = MessageBox.Show("Voulez vous abandonner la partie en cours et la marquer comme defaite? " & vbCrLf & "Vous prendrez un point d'avertissement et vous risquerez d'etre pénalisé", "Confirmation", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        End If

        If ret = DialogResult.No Then
            Return False
        Else
            GameHistory_addMessage("Vous: Abandon" & vbCrLf, Color.Black, "b")
            If currentGame.gameType = GameTypeEnum.G_DUPLIC Then
                Gsend("DPART" & vbCrLf)
            Else
                Gsend("GPART" & vbCrLf)
            End If
            frmMain1.btnNewGame.Image = My.Resources.loading_2
            frmMain1.btnNewGame.Text = "Revenir dans ..."
            frmMain1.btnNewGame.Tag = "REJOIN_GAME"
            frmMain1.ToolTip1.SetToolTip(frmMain1.btnNewGame, "Revenir dans la partie")
            Return True
        End If


    End Function
    ''' <summary>
    ''' Converts with Encoding.Default, so the bytes depend on the platform's default encoding.
    ''' BytestoString uses the same encoding, which lets the two calls round-trip.
    ''' </summary>
    Public Function StringToBytes(ByVal Data As String) As Byte()
        Return System.Text.Encoding.Default.GetBytes(Data)
    End Function

    Public Function BytestoString(ByVal Data As Byte()) As String
        Return System.Text.Encoding.Default.GetString(Data)
    End Function

    ''' <summary>
    ''' Opens url_new with the system handler unless its path equals url_origin's path, in which
    ''' case nothing opens and False is returned. Only AbsolutePath is compared, not the host or
    ''' query. Both arguments must be absolute URIs, or the Uri constructor throws.
    ''' </summary>
    Public Function open_New_Window(ByVal url_origin As String, ByVal url_new As String) As Boolean
        Dim host_origin As String
        Dim host_new As String
        host_origin = (New Uri(url_origin)).AbsolutePath
        host_new = (New Uri(url_new)).AbsolutePath
        If host_new = host_origin Then Return False

        Try
            Process.Start(url_new)
        Catch ex As System.ComponentModel.Win32Exception
            ' Mono cannot open a URL by itself: xdg-open hands it to the user's browser.
            Process.Start("xdg-open", url_new)
        End Try
        Return True

    End Function

    ''' <summary>
    ''' Returns the MD5 digest of input's Encoding.Default bytes as 32 lowercase hex characters;
    ''' send_identify uses it for the password.
    ''' </summary>
    Public Function getMd5Hash(input As String) As String
        ' Create a new instance of the MD5CryptoServiceProvider object.
        Dim md5Hasher As MD5 = MD5.Create()

        ' Convert the input string to a byte array and compute the hash.
        Dim data As Byte() = md5Hasher.ComputeHash(Encoding.Default.GetBytes(input))

        ' Create a new Stringbuilder to collect the bytes
        ' and create a string.
        Dim sBuilder As New StringBuilder()

        ' Loop through each byte of the hashed data 
        ' and format each one as a hexadecimal string.
        Dim i As Integer
        For i = 0 To data.Length - 1
            sBuilder.Append(data(i).ToString("x2"))
        Next i

        ' Return the hexadecimal string.
        Return sBuilder.ToString()
    End Function

    ''' <summary>
    ''' Builds colorEnum once from every KnownColor value, leaving out system colors. Later calls do
    ''' nothing while the list exists.
    ''' </summary>
    Public Sub load_knownColor()
        Dim c As Color
        If colorEnum Is Nothing Then
            colorEnum = New List(Of Color)
            For Each ac As Integer In System.Enum.GetValues(GetType(KnownColor))
                c = System.Drawing.Color.FromKnownColor(ac)
                If Not c.IsSystemColor Then
                    colorEnum.Add(c)
                End If

            Next
        End If
    End Sub

    ''' <summary>
    ''' Builds fontFamilyEnum once, with the installed families that offer regular, bold and italic
    ''' styles.
    ''' </summary>
    Public Sub load_fontFamily()
        If fontFamilyEnum Is Nothing Then
            fontFamilyEnum = New List(Of FontFamily)
            For Each aFontFamily As FontFamily In FontFamily.Families
                If aFontFamily.IsStyleAvailable(FontStyle.Regular) And aFontFamily.IsStyleAvailable(FontStyle.Bold) And _
                        aFontFamily.IsStyleAvailable(FontStyle.Italic) Then
                    fontFamilyEnum.Add(aFontFamily)
                End If
            Next

        End If

    End Sub

    ''' <summary>
    ''' Busy-waits while pumping window messages until async_enum_loaded becomes True. If
    ''' async_load_enum was never started, nothing here sets the flag and the loop never ends.
    ''' </summary>
    Public Sub check_async_enum_loaded()
        While Not async_enum_loaded
            Application.DoEvents()
        End While
    End Sub

    ''' <summary>
    ''' Starts loading the color and font lists on a BackgroundWorker. Call check_async_enum_loaded
    ''' before reading colorEnum or fontFamilyEnum.
    ''' </summary>
    Public Sub async_load_enum()
        bgEnumWorker = New BackgroundWorker

        bgEnumWorker.WorkerReportsProgress = False
        bgEnumWorker.WorkerSupportsCancellation = True

        AddHandler bgEnumWorker.DoWork, AddressOf bgEnumWorker_DoWork
        bgEnumWorker.RunWorkerAsync()

    End Sub

    ''' <summary>
    ''' The flag is set last, so once it reads True, both lists are complete.
    ''' </summary>
    Private Sub bgEnumWorker_DoWork(sender As Object, e As DoWorkEventArgs)
        load_knownColor()
        load_fontFamily()
        async_enum_loaded = True
    End Sub

    ''' <summary>
    ''' Decides whether to update by comparing clientConf with latestClientConf. Below
    ''' MinAllowedVersion, the update is required, and answering No calls
    ''' applicationEnd("SHOULD_UPDATE"). Otherwise, a newer version, or the same version with a
    ''' higher Revision, offers an optional update.
    ''' </summary>
    Public Sub check_update()
        Dim update_required As Boolean
        Dim vc As Integer

        update_required = False

        vc = version_compare(clientConf.version, latestClientConf.MinAllowedVersion)
        If vc < 0 Then
            If MessageBox.Show("La version " & clientConf.version & " n'est plus autorisée à se connecter." & vbCrLf & vbCrLf & "Voulez vous effectuer la mise à jour maintenant (recommandé) ?", "Mise à jour disponible", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = DialogResult.No Then
                applicationEnd("SHOULD_UPDATE")
            End If
            update_required = True
        Else
            vc = version_compare(clientConf.version, latestClientConf.version)
            If vc < 0 Then
                If MessageBox.Show("Votre version actuelle du logiciel est " & clientConf.version & ", la version " & latestClientConf.version & " de lorriren est disponible." & vbCrLf & vbCrLf & "Voulez vous effectuer une mise à jour maintenant (recommandé) ?" & vbCrLf, "Mise à jour disponible", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    update_required = True
                End If
            ElseIf vc = 0 And clientConf.revision < latestClientConf.Revision Then
                If MessageBox.Show("Votre numero de revision actuel du logiciel est " & clientConf.revision & ", le numero de revision " & latestClientConf.Revision & " est disponible." & vbCrLf & vbCrLf & "Voulez vous effectuer une mise à jour maintenant (recommandé) ?", "Mise à jour disponible", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                    update_required = True
                End If
            End If
        End If

        ' A client older than allowUpdate_from cannot update in place: the download link is opened
        ' and applicationEnd("DOWNLOADING") follows. Otherwise updateVersion.exe is started with
        ' "update" and the update link, and applicationEnd("UPDATING") is called even if the start
        ' failed.
        If update_required Then
            vc = version_compare(clientConf.version, latestClientConf.allowUpdate_from)
            If vc < 0 Then
                If MessageBox.Show("Impossible de faire la mise à jour à partir de cette version." & vbCrLf & vbCrLf & "Voulez vous télécharger et reinstaller la nouvelle version de lorriren maintenant (recommandé)?", "Confirmation", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = DialogResult.No Then
                    applicationEnd("SHOULD_UPDATE")
                End If
                ' With "about:blank" as the origin, the compared path is "blank", so the download
                ' link opens unless its own path is also "blank".
                open_New_Window("about:blank", latestClientConf.download_link)
                applicationEnd("DOWNLOADING")
            Else
                Try
                    Process.Start(IO.Path.Combine(Application.StartupPath, "updateVersion.exe"), "update " & latestClientConf.update_link)
                Catch ex As Exception
                    MsgBox("Impossible d'accèder au fichier de mise à jour, la réinstallation de lorriren peut corriger le problème." & vbCrLf & vbCrLf & "Code erreur: " & ex.Message, MsgBoxStyle.Exclamation)
                End Try
                applicationEnd("UPDATING")
            End If

        End If


    End Sub
    ''' <summary>
    ''' Asks the web query page for update information in the background; the reply goes to
    ''' parseWebData. The parameters begin with "&amp;", so queryPage must already contain a query
    ''' string.
    ''' </summary>
    Public Sub asyn_check_update()
        Dim url As String
        Dim http_client As clsHTTP_request

        url = webConf.serv_url & webConf.queryPage & "&query=check_update&login=" & realNick(current_user.name) & "&is_auth=0"

        http_client = New clsHTTP_request(url)
        http_client.method = "GET"
        http_client.postFunction = "parseWebData"
        http_client.runAsBackgroundWorker = True
        http_client.StartThread()

    End Sub
    ''' <summary>
    ''' Returns True when the official prefix, with # removed and lowered, starts at index 1 of the
    ''' lowered name, right after one leading character. With the prefix "#off", "#official" → True
    ''' and "official" → False.
    ''' </summary>
    Public Function is_official_chan(ByVal chanName As String) As Boolean
        If chanName.ToLower.IndexOf(protoclConf.official_chan_pref.Replace("#", "").ToLower) = 1 Then
            Return True
        Else
            Return False
        End If

    End Function
    ''' <summary>
    ''' Orders users by PM, highest first; equal PM returns 0.
    ''' </summary>
    Public Function UserCompareByPM(ByVal x As User, ByVal y As User) As Integer

        If x Is Nothing Then
            If y Is Nothing Then
                ' If x is null and y is null, they're
                ' equal. 
                Return 0
            Else
                ' If x is null and y is not null, y
                ' is greater. 
                Return -1
            End If
        Else
            ' If x is not null...
            If y Is Nothing Then
                ' ...and y is null, x is greater.
                Return 1
            Else
                If x.PM > y.PM Then
                    Return -1

                ElseIf x.PM = y.PM Then
                    Return 0
                Else
                    Return 1
                End If
            End If
        End If

    End Function

    ''' <summary>
    ''' Orders users by name, alphabetically and ignoring case.
    ''' </summary>
    Public Function UserCompareByName(ByVal x As User, ByVal y As User) As Integer

        If x Is Nothing Then
            If y Is Nothing Then
                ' If x is null and y is null, they're
                ' equal. 
                Return 0
            Else
                ' If x is null and y is not null, y
                ' is greater. 
                Return -1
            End If
        Else
            ' If x is not null...
            If y Is Nothing Then
                ' ...and y is null, x is greater.
                Return 1
            Else
                If x.name.ToLower < y.name.ToLower Then
                    Return -1
                ElseIf x.name.ToLower = y.name.ToLower Then
                    Return 0
                Else
                    Return 1
                End If
            End If

        End If

    End Function

    ''' <summary>
    ''' Orders users by note, highest first.
    ''' </summary>
    Public Function UserCompareByNote(ByVal x As User, ByVal y As User) As Integer

        If x Is Nothing Then
            If y Is Nothing Then
                ' If x is null and y is null, they're
                ' equal. 
                Return 0
            Else
                ' If x is null and y is not null, y
                ' is greater. 
                Return -1
            End If
        Else
            ' If x is not null...
            If y Is Nothing Then
                ' ...and y is null, x is greater.
                Return 1
            Else
                If x.note > y.note Then
                    Return -1
                ElseIf x.note = y.note Then
                    Return 0
                Else
                    Return 1
                End If
            End If

        End If

    End Function

    ''' <summary>
    ''' Orders users by escape_mark, highest first.
    ''' </summary>
    Public Function UserCompareByFairPlay(ByVal x As User, ByVal y As User) As Integer

        If x Is Nothing Then
            If y Is Nothing Then
                ' If x is null and y is null, they're
                ' equal. 
                Return 0
            Else
                ' If x is null and y is not null, y
                ' is greater. 
                Return -1
            End If
        Else
            ' If x is not null...
            If y Is Nothing Then
                ' ...and y is null, x is greater.
                Return 1
            Else
                If x.escape_mark > y.escape_mark Then
                    Return -1
                ElseIf x.escape_mark = y.escape_mark Then
                    Return 0
                Else
                    Return 1
                End If
            End If

        End If

    End Function

    ''' <summary>
    ''' Orders users by playing_status, lowest value first.
    ''' </summary>
    Public Function UserCompareByPlayingStatus(ByVal x As User, ByVal y As User) As Integer

        If x Is Nothing Then
            If y Is Nothing Then
                ' If x is null and y is null, they're
                ' equal. 
                Return 0
            Else
                ' If x is null and y is not null, y
                ' is greater. 
                Return -1
            End If
        Else
            ' If x is not null...
            If y Is Nothing Then
                ' ...and y is null, x is greater.
                Return 1
            Else
                If x.playing_status < y.playing_status Then
                    Return -1
                ElseIf x.playing_status = y.playing_status Then
                    Return 0
                Else
                    Return 1
                End If
            End If

        End If

    End Function

    ''' <summary>
    ''' Orders users by className in descending order; under Option Compare Text the comparison
    ''' ignores case.
    ''' </summary>
    Public Function UserCompareByclassName(ByVal x As User, ByVal y As User) As Integer

        If x Is Nothing Then
            If y Is Nothing Then
                ' If x is null and y is null, they're
                ' equal. 
                Return 0
            Else
                ' If x is null and y is not null, y
                ' is greater. 
                Return -1
            End If
        Else
            ' If x is not null...
            If y Is Nothing Then
                ' ...and y is null, x is greater.
                Return 1
            Else
                If x.className > y.className Then
                    Return -1
                ElseIf x.className = y.className Then
                    Return 0
                Else
                    Return 1
                End If
            End If

        End If

    End Function

    ''' <summary>
    ''' Returns the display value for one cell of the "userlist" layout, taken from auser. It also
    ''' applies the column-4 tint for an escape_mark below 25, and it resets the row's Tag and
    ''' tooltip on every call. Column 5 gives the blank pixel1 image unless playing_status is 0, in
    ''' which case it gives person116. Any column outside 0–5 gives "".
    ''' </summary>
    Public Function gridList_getValue(ByVal griduserList As DataGridView, rowIndex As Integer, columnIndex As Integer, ByVal auser As User) As Object
        Dim ret As Object = Nothing
        Select Case columnIndex
            Case 0
                ret = auser.name
            Case 1
                ret = auser.PM
            Case 2
                ret = auser.note

            Case 3
                ret = auser.className
            Case 4
                ret = auser.escape_mark
                If auser.escape_mark < 25 Then
                    griduserList.Item(4, rowIndex).Style.BackColor = Color.AntiqueWhite
                End If
            Case 5
                ret = My.Resources.pixel1


                If auser.playing_status = 0 Then
                    ret = My.Resources.person116
                End If

            Case Else
                ret = String.Empty
        End Select

        griduserList.Item(0, rowIndex).Tag = auser.name
        griduserList.Item(0, rowIndex).ToolTipText = auser.name
        Return ret

    End Function

    ''' <summary>
    ''' Writes the current game's settings to the history, each as a black label followed by a blue
    ''' value.
    ''' </summary>
    Public Sub print_ginfo()

        GameHistory_addMessage("Type de partie: ", Color.Black)
        If currentGame.gameType = 0 Then
            GameHistory_addMessage("Classique" & vbCrLf, Color.Blue)
        ElseIf currentGame.gameType = GameTypeEnum.G_TOURNAMENT Then
            GameHistory_addMessage("Blitz" & vbCrLf, Color.Blue)
        ElseIf currentGame.gameType = GameTypeEnum.G_BOT Then
            GameHistory_addMessage("Ordinateur" & vbCrLf, Color.Blue)
        ElseIf currentGame.gameType = GameTypeEnum.G_DUPLIC Then
            GameHistory_addMessage("Duplicate" & vbCrLf, Color.Blue)
        End If

        If currentGame.gameType = GameTypeEnum.G_BOT Then
            Dim IndOr As Integer
            ' For computer games, the character after the first "L" in Goptions is the level,
            ' shown plus one, so "L1" prints 2.
            IndOr = currentGame.Goptions.IndexOf("L") 'L:1            
            If IndOr + 1 < currentGame.Goptions.Length Then
                GameHistory_addMessage("Niveau ordinateur: ", Color.Black)
                GameHistory_addMessage((Val(currentGame.Goptions(IndOr + 1)) + 1) & vbCrLf, Color.Blue)
            End If
        End If


        If currentGame.turnTimeLimit <> 0 Then
            GameHistory_addMessage("Temps par coup: ", Color.Black)
            GameHistory_addMessage(currentGame.turnTimeLeft & " s" & vbCrLf, Color.Blue)
        End If

        If currentGame.playerTimeLimit <> 0 Then
            GameHistory_addMessage("Temps par joueur: ", Color.Black)
            ' Limits are stored in seconds and shown as whole minutes through CInt, which rounds
            ' halves to even: 90 s → 2 min, 150 s → 2 min.
            GameHistory_addMessage(CInt(currentGame.playerTimeLimit / 60) & " min" & vbCrLf, Color.Blue)
        End If

        GameHistory_addMessage("Mode de contestation: ", Color.Black)
        ' "A", in any case, means automatic contesting; every other value prints Simple.
        If currentGame.contestMode = "A" Then
            GameHistory_addMessage("Automatique " & vbCrLf, Color.Blue)
        Else
            GameHistory_addMessage("Simple " & vbCrLf, Color.Blue)
        End If

        If currentGame.gameTimeLimit <> 0 Then
            GameHistory_addMessage("Durée maximale: ", Color.Black)
            GameHistory_addMessage(CInt(currentGame.gameTimeLimit / 60) & " min" & vbCrLf, Color.Blue)
        End If

        ' Options are listed unless Goptions is empty or just "+". Only the "w" flag is
        ' translated, as an unrated game.
        If currentGame.Goptions <> "" And currentGame.Goptions <> "+" Then
            GameHistory_addMessage("Options: - " & vbCrLf, Color.Black, "b")
            'recupere les options de jeu.
            If currentGame.Goptions.IndexOf("w") <> -1 Then
                GameHistory_addMessage("Partie non cotée" & vbCrLf, Color.Green, "b")
            End If


        End If

    End Sub

End Module
