' Stand-in for the game's server: the lorriren web site and IRC network (with its services botChat and
' gameserv), both on this machine, for the client 001_lorriren and its updater.
'   mono LorrirenServer.exe [--web-port 8088] [--irc-port 6667] [--version 1.1.11] [--revision 4]
'                           [--update-zip <folder or file>] [--verbose]
' Accounts: accounts.txt beside the program.
Imports System.Threading

Module Program

    Sub Main(ByVal args As String())
        Dim webPort As Integer = 8088
        Dim ircPort As Integer = 6667
        Dim versionGiven As Boolean = False
        Dim i As Integer = 0
        Do While i < args.Length
            Dim value As String = If(i + 1 < args.Length, args(i + 1), "")
            Select Case args(i).ToLower()
                Case "--web-port"
                    webPort = CInt(value) : i += 1
                Case "--irc-port"
                    ircPort = CInt(value) : i += 1
                Case "--version"
                    WebServer.SoftVersion = value : versionGiven = True : i += 1
                Case "--revision"
                    WebServer.SoftRevision = CInt(value) : i += 1
                Case "--update-zip"
                    WebServer.SetUpdateFiles(value) : i += 1
                Case "--verbose"
                    IrcServer.Verbose = True
                Case Else
                    Console.WriteLine("Option inconnue: " & args(i))
                    Console.WriteLine("Usage: mono LorrirenServer.exe [--web-port 8088] [--irc-port 6667] [--version 1.1.11] [--revision 4] [--update-zip <dossier ou fichier>] [--verbose]")
                    Environment.Exit(2)
            End Select
            i += 1
        Loop
        ' a newer version announced without a revision starts at revision 0
        If versionGiven AndAlso Not args.Any(Function(a) a.ToLower() = "--revision") Then WebServer.SoftRevision = 0

        Accounts.Load(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "accounts.txt"))
        IrcServer.Start(ircPort)
        WebServer.Start(webPort)
        Console.WriteLine("LorrirenServer: web " & WebServer.BaseUrl & "/  IRC 127.0.0.1:" & ircPort & "  version annoncée " &
                          WebServer.SoftVersion & " rev " & WebServer.SoftRevision & "  comptes: " & String.Join(", ", AllAccounts.Select(Function(a) a.login)))
        Thread.Sleep(Timeout.Infinite)
    End Sub

End Module
