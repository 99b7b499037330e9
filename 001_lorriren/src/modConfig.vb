Option Compare Text
Option Explicit On

Imports System.IO

Module modConfig
    ''' <summary>
    ''' Cultures built once by Config_init_localization; one of them becomes clientConf.langCulture
    ''' and the UI culture of the calling thread.
    ''' </summary>
    Private EnglishCulture As System.Globalization.CultureInfo
    Private FrenchCulture As System.Globalization.CultureInfo
    ''' <summary>
    ''' Reads a language code from the first line of defLang, resolved against the current working
    ''' directory rather than the startup folder. A missing file, a read error or an unknown code
    ''' all end as FR. Config_init_default builds its page paths from clientConf.lang, so it takes
    ''' whatever value this leaves.
    ''' </summary>
    Public Sub Config_init_localization()
        Const FILE_NAME As String = "defLang"
        Dim i As IO.StreamReader
        EnglishCulture = New System.Globalization.CultureInfo("en")
        FrenchCulture = New System.Globalization.CultureInfo("fr")


        ' Cleared first so that a missing or unreadable file leaves a value that the check below
        ' rejects.
        clientConf.lang = ""
        If File.Exists(FILE_NAME) Then
            Try
                i = New StreamReader(FILE_NAME)
                clientConf.lang = i.ReadLine()
                i.Close()
            Catch Ex As Exception

            End Try
        End If
        ' Option Compare Text makes these comparisons case-insensitive, so "en" or "fr" pass and
        ' keep their original case in the URLs. Nothing from an empty file compares as an empty
        ' string and becomes FR.
        If clientConf.lang <> "FR" And clientConf.lang <> "EN" Then clientConf.lang = "FR"
        If clientConf.lang = "EN" Then
            clientConf.langCulture = EnglishCulture
        Else
            clientConf.langCulture = FrenchCulture
        End If


        ' Only the UI culture of the current thread changes, so resource lookups follow the
        ' language while CurrentCulture formatting is left as it was.
        System.Threading.Thread.CurrentThread.CurrentUICulture = clientConf.langCulture

    End Sub


    ''' <summary>
    ''' Version and revision are later sent in the CLIENT line that parseBotData builds after an
    ''' HPING.
    ''' </summary>
    Public Sub Config_init_version()
        clientConf.version = "1.1.10"
        clientConf.revision = 4
    End Sub

    ''' <summary>
    ''' Fills the configuration in a fixed order: built-in web defaults, then server URLs from
    ''' drt.ini, the smiley palette, the OS string, and hardware identifiers checked against the
    ''' stored update file. Chat server and protocol defaults come last. Several failure paths show
    ''' a message and end the process with End.
    ''' </summary>
    Public Sub Config_init_default()

        Const CONFIG_FILE As String = "drt.ini"
        Const UPDATE_HARD_FILE As String = "update"
        Dim osVersion As OperatingSystem
        ' Keeps the drive part of the system directory; for example C:\Windows\system32 gives
        ' "C:", the first volume queried for VSN below.
        Dim sysRootDir As String = System.Environment.SystemDirectory.Split("\"c)(0)
        Dim configFilePath As String
        Dim updateHardFolder As String

        Dim smileysFile As String
        Dim motd1 As String
        configFilePath = System.Windows.Forms.Application.StartupPath + "\" + CONFIG_FILE

        updateHardFolder = System.Windows.Forms.Application.StartupPath + "\" + UPDATE_HARD_FILE

        smileysDir = System.Windows.Forms.Application.StartupPath + "\smileys"
        smileysFile = smileysDir + "\smileys.ini"


        clientConf.name = "qualazo"
        clientConf.pass = "Later"
        webConf.serv_url = "https://www.lorriren.com"
        webConf.serv_auth = "https://www.lorriren.com"
        webConf.serv_selfcert = "https://www.lorriren.com"
        ' These paths embed clientConf.lang as it stands at this moment, so the language must
        ' already be set.
        webConf.authPage = "/jeu/login5.php?lang=" + clientConf.lang
        webConf.viewProfilePage = "/profile.php?lang=" + clientConf.lang
        webConf.motdPage = "/jeu/motd.php?lang=" + clientConf.lang
        webConf.chanListPage = "/jeu/requete.php?lang=" + clientConf.lang
        webConf.adsPage = "/jeu/ads.php?lang=" + clientConf.lang
        webConf.small_adsPage = "/jeu/small_ads.php?lang=" + clientConf.lang
        webConf.miniFichePage = "/jeu/mini_fiche.php?lang=" + clientConf.lang
        webConf.picturePage = "/jeu/picture.php"
        webConf.operListPage = "/jeu/operlist.php"
        webConf.userListPage = "/gamedata/gestlist.php"
        webConf.defaultChanListPage = "/gamedata/gestlist.php"
        webConf.queryPage = "/jeu/requete.php?lang=" + clientConf.lang

        webConf.server2_url = "http://localhost/qualazo"
        webConf.crypt_method = CryptAlgorithmEnum.RC4
        'beurk, temporary fix, please be carefull with security here
        webConf.strkey = "<KEY_PART_1>"
        webConf.strkey = webConf.strkey & "<KEY_PART_2>"
        webConf.strkey = webConf.strkey & "<KEY_PART_3>"
        webConf.strkey = webConf.strkey & "<KEY_PART_4>"
        webConf.strkey = webConf.strkey & "<KEY_PART_5>"

        ' drt.ini is looked up next to the executable, unlike defLang.
        If Not File.Exists(configFilePath) Then
            MessageBox.Show("Erreur(code EC1260): Un fichier nécessaire à la configuration du logiciel est endommagé, corrompu ou inexistant." + vbNewLine + vbNewLine + "La ré-installation du logiciel pour corriger le problème.", "Lorriren", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            applicationEnd("Config_File_not_found")
        End If

        Dim ir As IO.StreamReader
        Try
            ir = New StreamReader(configFilePath)
            webConf.serv_url = ir.ReadLine()
            webConf.serv_auth = ir.ReadLine()
            webConf.serv_selfcert = ir.ReadLine()
            ir.Close()
        Catch Ex As Exception

        End Try

        ' Checks smileys availabilities
        If Not Directory.Exists(smileysDir) Or Not File.Exists(smileysFile) Then
            MessageBox.Show("Erreur(code EC1270): Impossible de charger les smileys" + vbNewLine + vbNewLine + "La ré-installation du logiciel pour corriger le problème.", "Lorriren", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Else
            ir = New StreamReader(smileysFile)
            Dim delim As Char = vbTab
            Dim smileysConf() As String
            While ir.EndOfStream = False
                motd1 = ir.ReadLine()
                ' Each line holds a code, an image file name and a tooltip separated by tabs. A
                ' limit of 3 keeps further tabs inside the tooltip. Lines with fewer than three
                ' fields are skipped without a message.
                smileysConf = Split(motd1, delim, 3)
                If smileysConf.Length >= 3 Then
                    Dim smileyCode, smileyImage, smileyComment As String
                    smileyCode = smileysConf(0).Trim()
                    smileyImage = smileysConf(1).Trim()
                    smileyComment = smileysConf(2).Trim()

                    ' The first line for a code wins. Later duplicates, and codes whose image file
                    ' is missing, only produce the console message.
                    If hashSmileys.ContainsKey(smileyCode) = False And File.Exists(smileysDir + "\" + smileyImage) Then
                        hashSmileys.Add(smileyCode, smileyImage)
                        ' Several codes may share one image. Each of them maps to it in
                        ' hashSmileys, but only the first creates a palette button.
                        If imageSmileys.IndexOf(smileyImage) = -1 Then
                            imageSmileys.Add(smileyImage)

                            ' Each button is 24x24 with the image centred and is tagged with the
                            ' code that first introduced its image.
                            Dim pb As New PictureBox
                            pb.ImageLocation = smileysDir + "\" + smileyImage
                            pb.Tag = smileyCode
                            pb.BackColor = Color.Khaki
                            pb.Size = New Size(24, 24)
                            pb.BorderStyle = BorderStyle.FixedSingle
                            pb.Cursor = Cursors.Hand
                            pb.Margin = New Padding(1, 1, 1, 3)
                            pb.SizeMode = PictureBoxSizeMode.CenterImage
                            frmSmileys.FLPSmileys.Controls.Add(pb)
                            frmSmileys.ToolTip1.SetToolTip(pb, smileyComment)
                            AddHandler pb.MouseClick, AddressOf frmSmileys.imageSmileys_Click
                        End If
                    Else
                        Console.WriteLine("Could not load file:" + smileyImage + " code:" + smileyCode)
                    End If
                End If
            End While
            ir.Close()

        End If

        ' Text and version
        osVersion = System.Environment.OSVersion
        ' For example, version 6.1.7601.65536 with "Service Pack 1" becomes "WIN
        ' 6.1.7601.65536-Service Pack 1", then "WIN_6.1.7601.65536-Service_Pack_1" once spaces are
        ' replaced.
        systConf.os = "WIN " + osVersion.Version.ToString

        If osVersion.ServicePack.Length > 0 Then systConf.os = systConf.os + "-" + osVersion.ServicePack.ToString
        systConf.os = systConf.os.Replace(" ", "_")


        'check VSN and MAC here
        Dim retGetInfo As Boolean
        Dim nickMask As String
        Dim CRCMac As String
        Dim CRCVSN As String
        Dim CRCHSN As String

        ' AND YESSS I KNOW that it is stupid
        nickMask = modComputerInfo.MC_V3()
        ' Current MAC and volume serial values are transformed with cryptB12 and 27. The checks
        ' below transform the stored values the same way before comparing.
        systConf.MAC = cryptB12(nickMask, 27)

        ' The volume serial lookup tries the system drive, then C:, then the drive holding the
        ' executable. Each empty result moves on to the next.
        nickMask = modComputerInfo.VSN(sysRootDir)
        If nickMask = "" Then
            nickMask = modComputerInfo.VSN("C:")
        End If

        If nickMask = "" Then
            nickMask = Application.StartupPath.Split("\"c)(0)
            nickMask = modComputerInfo.VSN(nickMask)
        End If
        systConf.VSN = cryptB12(nickMask, 27)

        CRCMac = "" 'MAC Stored
        CRCVSN = "" 'VSN Stored
        CRCHSN = "" 'HSN Stored


        retGetInfo = False
        ' If the update file is missing, saveHInfo creates it first; getHardInfo then reads it
        ' using webConf.strkey.
        If Not File.Exists(updateHardFolder) Then
            saveHInfo()
        End If

        getHardInfo(updateHardFolder, webConf.strkey, CRCMac, CRCVSN, CRCHSN)

        ' Stored data is accepted when the MAC or the volume serial matches this machine and a
        ' stored HSN exists. With text comparison, an empty HSN equals Nothing and also fails. A
        ' failure triggers one silent rewrite and reread before the user is asked.
        If Not ((cryptB12(CRCMac, 27) = systConf.MAC) Or (cryptB12(CRCVSN, 27) = systConf.VSN)) Or CRCHSN = Nothing Then
            saveHInfo()
            getHardInfo(updateHardFolder, webConf.strkey, CRCMac, CRCVSN, CRCHSN)
        End If

        'condition erreur de lecture du fichier
        If Not ((cryptB12(CRCMac, 27) = systConf.MAC) Or (cryptB12(CRCVSN, 27) = systConf.VSN)) Or CRCHSN = Nothing Then
            Dim userAnswer As DialogResult
            ' Answering No ends the process. Otherwise saveHInfo is tried up to twice, the second
            ' time after asking the user to allow updateVersion.exe. The process ends if both
            ' attempts fail or the reread still does not match.
            userAnswer = MessageBox.Show("Erreur(code EC1280): Un fichier necessaire au lancement de l'application est inaccesible, endommagé ou inexistant." + vbNewLine + vbNewLine + "Voulez vous que lorriren essaye de réparer?", "Lorriren", MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
            If userAnswer = vbNo Then
                MsgBox("Impossible de lancer lorriren, la réinstallation du logiciel peut corriger le problème.", MsgBoxStyle.Exclamation)
                End
            End If

            retGetInfo = saveHInfo()
            If Not retGetInfo Then
                MessageBox.Show("Impossible d'effectuer une réparation, veuillez autoriser l'execution du programme updateVersion.exe", "Lorriren", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                retGetInfo = saveHInfo()
            End If

            If Not retGetInfo Then
                MessageBox.Show("Erreur(code EC1281): Impossible d'effectuer une réparation, essayez de réinstaller le logiciel en mode administrateur", "Lorriren", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End
            End If

            getHardInfo(updateHardFolder, webConf.strkey, CRCMac, CRCVSN, CRCHSN)


            If Not ((cryptB12(CRCMac, 27) = systConf.MAC) Or (cryptB12(CRCVSN, 27) = systConf.VSN)) Or CRCHSN = Nothing Then
                MsgBox("Erreur(code EC1282): Impossible de lancer lorriren, Essayez de reinstaller le logiciel ou executer le programme de reparation en mode administrateur.", MsgBoxStyle.Exclamation)
                End
            End If

        End If


        ' HSN uses 37 rather than 27. This line is reached only once the check above has passed,
        ' because every failing path has ended the process.
        systConf.HSN = cryptB12(CRCHSN, 37)

        ' server stuff here
        scrabConf.server1 = "127.0.0.1"
        scrabConf.serv_port = 6667
        scrabConf.serv2_port = 6667
        scrabConf.serv_pass = "<SERVER_PASSWORD>"
        scrabConf.serverTunnel_port = 80


        scrabConf.botservName = "botChat"
        scrabConf.gameservName = "gameserv"
        scrabConf.botservList = New List(Of String)
        ' botservList starts with only botservName. parseBotData compares senders against that
        ' name without regard to case.
        scrabConf.botservList.Add(scrabConf.botservName)


        ' Protocol limits and prefixes get their defaults here. protocl_load_value can replace
        ' them later, one key at a time.
        protocl_init_default()


        clientConf.channelMessages_capacity = 500
        clientConf.channelMessages_reduce = 100
        clientConf.lusers_frequency = 120


        current_user.lang = "FR"


    End Sub


    ''' <summary>
    ''' Restores per-user board, window, background and font settings through GetSetting. Each key
    ''' is the setting name suffixed with realNick of current_user.name, so current_user.name must
    ''' be set first. Missing or unusable values leave the current appearance unchanged, except the
    ''' font, which falls back to defaults.
    ''' </summary>
    Public Sub config_load_settings()
        Dim backColor As String
        Dim borderColor As String
        Dim gridWidth As String
        Dim gridHeight As String
        Dim tempColor As System.Drawing.Color
        Dim tempInt As Integer

        ' parametres du tableau blanc
        backColor = GetSetting("Lorriren", frmParamGrid.Name, "backColor" & realNick(current_user.name), "")
        borderColor = GetSetting("Lorriren", frmParamGrid.Name, "borderColor" & realNick(current_user.name), "")
        gridWidth = GetSetting("Lorriren", frmParamGrid.Name, "gridWidthV1" & realNick(current_user.name), "")
        gridHeight = GetSetting("Lorriren", frmParamGrid.Name, "gridHeightV1" & realNick(current_user.name), "")


        ' Empty settings are skipped, and any exception is swallowed so that one bad value does
        ' not stop the remaining ones.
        If (backColor IsNot Nothing And backColor <> "") Then
            Try
                tempColor = System.Drawing.Color.FromName(backColor)
                If Not (tempColor = Nothing) Then
                    frmMain1.board.setGridColor(tempColor, bonusEnum.NONE)
                End If
            Catch ex As Exception

            End Try
        End If
        If (borderColor IsNot Nothing And borderColor <> "") Then
            Try
                tempColor = System.Drawing.Color.FromName(borderColor)
                If Not (tempColor = Nothing) Then
                    frmMain1.board.setGridBorderColor(tempColor)
                End If
            Catch ex As Exception

            End Try
        End If
        If (gridWidth IsNot Nothing And gridWidth <> "") Then
            Try
                ' Val reads leading digits: "800px" gives 800 and "abc" gives 0. For Integer, 0
                ' equals Nothing, so a zero or non-numeric size is ignored.
                tempInt = Val(gridWidth)
                If Not (tempInt = Nothing) Then
                    frmMain1.Width = tempInt
                End If
            Catch ex As Exception

            End Try
        End If
        If (gridHeight IsNot Nothing And gridHeight <> "") Then
            Try
                tempInt = Val(gridHeight)
                If Not (tempInt = Nothing) Then
                    frmMain1.Height = tempInt
                End If
            Catch ex As Exception

            End Try
        End If

        ' parametre du background
        Dim backgroundColor As Color
        Dim tempBackgroundColor As String
        tempBackgroundColor = GetSetting("Lorriren", frmParamBackground.Name, "backgroundColor" & realNick(current_user.name), "")

        If (tempBackgroundColor IsNot Nothing And tempBackgroundColor <> "") Then
            Try
                backgroundColor = System.Drawing.Color.FromName(tempBackgroundColor)
                If Not (backgroundColor = Nothing) Then
                    frmMain1.setBackGroundColor(backgroundColor)
                End If
            Catch ex As Exception

            End Try
        End If

        ' parametres du font
        Dim fontFamilyName As String
        Dim fontSize As Integer
        Dim myFontFamily As FontFamily

        fontFamilyName = GetSetting("Lorriren", frmParamTiles.Name, "textFamily" & realNick(current_user.name), "")
        fontSize = Val(GetSetting("Lorriren", frmParamTiles.Name, "textSize" & realNick(current_user.name), ""))

        myFontFamily = Nothing
        ' With no stored name, GenericSerif is tried first. Each named family after it is tried
        ' only while the result is still Nothing. A constructor that throws skips the rest of that
        ' Try.
        If (fontFamilyName = "" Or fontFamilyName = Nothing) Then
            Try
                myFontFamily = System.Drawing.FontFamily.GenericSerif
            Catch ex As Exception

            End Try
            Try
                If (myFontFamily Is Nothing) Then myFontFamily = New FontFamily("Times New Roman")
                If (myFontFamily Is Nothing) Then myFontFamily = New FontFamily("Times")
                If (myFontFamily Is Nothing) Then myFontFamily = New FontFamily("microsoft sans serif")
            Catch ex As Exception

            End Try

        Else
            Try
                ' A stored name that cannot be resolved is swallowed here, and myFontFamily stays
                ' Nothing when passed to the boards below.
                myFontFamily = New FontFamily(fontFamilyName)
            Catch ex As Exception

            End Try
        End If

        ' setting the default font
        frmMain1.board.Tiles_setTextFamily(myFontFamily)
        frmMain1.board.setGridTextFamily(myFontFamily)

        frmExchange1.board.Tiles_setTextFamily(myFontFamily)

        ' Val of an empty or non-numeric setting is 0, so missing sizes fall back to
        ' DEFAULT_TILES_FONT_SIZE. The main board's tiles and grid and the exchange board's tiles
        ' all receive the same size.
        If (fontSize <= 0) Then fontSize = DEFAULT_TILES_FONT_SIZE

        If (fontSize > 0) Then
            frmMain1.board.Tiles_setTextFontSize(fontSize)
            frmMain1.board.setGridTextFontSize(fontSize)
            frmExchange1.board.Tiles_setTextFontSize(fontSize)
        End If
    End Sub

End Module
