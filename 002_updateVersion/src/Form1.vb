Imports System.Management
Imports System.IO
Imports Ionic.Zip
Imports Microsoft.Win32
Imports System.collections

Public Class Form1

    ''' <summary>
    ''' Dl raises Debut_Dl, Progression_Dl and Fin_Dl. WithEvents lets the Handles clauses below
    ''' attach to those events.
    ''' </summary>
    Private WithEvents Dl As New Download_File
    ''' <summary>
    ''' Total size in bytes, set by Debut_Dl. Progression_Dl divides by it, and Fin_Dl resets it to
    ''' 0.
    ''' </summary>
    Private dataCenter As Long
    ''' <summary>
    ''' Tick count taken when the download starts. Progression_Dl measures elapsed time from it.
    ''' </summary>
    Private Tps_finale As Long
    Dim fileZip As String
    Dim urlFile As String

    Public infoPath As String
    Public strKey As String


    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim arg1 As String = "update"


        urlFile = "https://dl.editeur.example/produit/update/package.zip"

        infoPath = Application.StartupPath & "\update"

        Dim appName As String = System.Environment.GetCommandLineArgs(0)

        ' Argument 0 is the executable itself. Argument 1 selects the mode (default "update") and
        ' argument 2 replaces the default URL.
        If System.Environment.GetCommandLineArgs().Length > 1 Then

            If System.Environment.GetCommandLineArgs().Length > 1 Then
                arg1 = System.Environment.GetCommandLineArgs(1)
            End If

            If System.Environment.GetCommandLineArgs().Length > 2 Then
                urlFile = System.Environment.GetCommandLineArgs(2)
            End If

        End If

        ' In saveInfo mode the process writes "0" to the console and ends before the form is
        ' shown. Any other mode leaves the form waiting for btnStart.
        If arg1 = "saveInfo" Then

            strKey = "<KEY_PART_1>"
            strKey = strKey & "<KEY_PART_2>"
            strKey = strKey & "<KEY_PART_3>"
            strKey = strKey & "<KEY_PART_4>"
            strKey = strKey & "<KEY_PART_5>"

            saveHardInfo(infoPath, strKey)

            Console.WriteLine("0")
            End

        End If




    End Sub

   
    Private Sub btnStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStart.Click

        ' Only Dl_Fin_Dl sets this Tag. A click after a finished update therefore starts
        ' lorriren.exe with "updated" and ends the updater.
        If btnStart.Tag = "LAUNCH_PROGRAM" Then

            Process.Start(Path.Combine(Application.StartupPath, "lorriren.exe"), "updated")
            End

        End If


        ' The button stays disabled until the download fails here or Dl_Fin_Dl re-enables it.
        btnStart.Enabled = False
        fileZip = Application.StartupPath & "\lorriren.tmp"

        ' Removes a temp file left by an earlier run.
        If System.IO.File.Exists(fileZip) Then
            System.IO.File.Delete(fileZip)
        End If


        Try

            Dl.Download_File(urlFile, fileZip, False)

        Catch ex As Exception
            MsgBox("Erreur lors de la mise à jour, la réinstallation du logiciel peut corriger le problème." & vbCrLf & vbCrLf & "Code erreur: " & ex.Message, MsgBoxStyle.Exclamation, "Erreur de mise à jour")
            btnStart.Enabled = True
        End Try

    End Sub

    ' Event started

    Private Sub Dl_Debut_Dl(ByVal Taille_totale_octets As Long, ByVal Taille_totale As Long, ByVal val As Long) Handles Dl.Debut_Dl
        dataCenter = Taille_totale_octets
        L_info.Text = "Debut du telechargement : Taille du fichier : " & Taille_totale_octets.ToString

        Tps_finale = DateTime.Now.Ticks
    End Sub


    Private Sub Dl_Progression_Dl(ByVal val As Long) Handles Dl.Progression_Dl

        Try
            ' Gives a percentage, e.g. 512000 of 1024000 bytes gives 50. An OverflowException from
            ' these Double conversions is swallowed, which skips only that update.
            ProgressBar1.Value = val / dataCenter * 100

            Dim Tps_debut As Long
            Dim Tps_restant As Date

            ' Calcul de la vitesse moyenne de transfert
            Tps_debut = val * TimeSpan.TicksPerSecond / (DateTime.Now.Ticks - Tps_finale)
            ' Tps_debut is the average speed in bytes per second, e.g. 2,000,000 bytes over
            ' 20,000,000 ticks (2 s) gives 1,000,000. A zero speed is skipped so the next division
            ' cannot divide by zero.
            If Tps_debut <> 0 Then
                ' Remaining seconds are added to the unassigned Date Tps_restant. Its time of day
                ' then equals the remaining time, e.g. 90 s shows as 00:01:30.
                L_info.Text = " Temps restant estimé: " & CStr(DateAdd(DateInterval.Second, Math.Round((dataCenter - val) / Tps_debut), Tps_restant))

                ' Lets the form repaint while events keep arriving.
                Application.DoEvents()
            End If

        Catch ex As OverflowException
        End Try

    End Sub


    Private Sub Dl_Fin_Dl(ByVal val As Long) Handles Dl.Fin_Dl

        ProgressBar1.Value = 0
        dataCenter = 0
        Tps_finale = 0

        L_info.Text = "Telechargement terminé."


        ' Every entry is written into the startup folder, and existing files are replaced without
        ' prompting.
        Using zip As ZipFile = ZipFile.Read(fileZip)
            ' Ecraser
            For Each E As ZipEntry In zip
                Call E.Extract(Application.StartupPath, ExtractExistingFileAction.OverwriteSilently) 'True to replace
            Next
        End Using

        ' The zip is deleted only after the Using block has released it.
        If System.IO.File.Exists(fileZip) Then
            System.IO.File.Delete(fileZip)
        End If

        btnStart.Enabled = True

        btnStart.Text = "Lancer Lorriren"
        ' Switches the next btnStart click to the launch branch.
        btnStart.Tag = "LAUNCH_PROGRAM"

        btnStart.Image = My.Resources.cheez

        MsgBox("Mise à jour effectuée", MsgBoxStyle.Information, "Lorriren")

    End Sub

    ' Format: A_Compl = format_complet(Len de l'objet FileInfo)...
    Private Function format_complet(ByRef pValeur As Long) As String
        ' Sizes from 1 KB use a 1024 divisor, while Mo and Go use 1024000 and 1024000000, e.g.
        ' 2048000 gives "2 Mo". Exactly 1024 matches no branch and returns "".
        format_complet = ""
        If pValeur < 1024 Then format_complet = pValeur & " octets"
        If pValeur > 1024 Then format_complet = CStr(Math.Round(pValeur / 1024)) & " Ko"
        If pValeur > 1024000 Then format_complet = CStr(Math.Round(pValeur / 1024000, 2)) & " Mo"
        If pValeur > 1024000000 Then format_complet = CStr(Math.Round(pValeur / 1024000000, 2)) & " Go"
    End Function

    ' /////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////
    ' ///////////////////////////////////////////  FERMETURE FORMULAIRE   /////////////////////////////////////////////////////////
    ' /////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////////


    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click

        Me.Close()

    End Sub


End Class
