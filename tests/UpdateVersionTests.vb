Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

' The updater (002_updateVersion): download and install of an update, and the hardware file.
' The runner sits in the install folder, so Application.StartupPath is where Form1 unpacks.
Public Class UpdateVersionTests

    ' Closes every message box as it opens and keeps its title.
    Private Function CloseMessageBoxes(ByVal titles As List(Of String)) As System.Windows.Forms.Timer
        ' The timer ticks on the UI thread, so it only runs while a message loop is pumping,
        ' either in Pump or inside a modal box.
        Dim t As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               ' ToArray takes a snapshot, so closing a form does not change the
                               ' collection being enumerated.
                               For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                                   If f.GetType().Name = "MessageBoxForm" Then
                                       titles.Add(f.Text)
                                       f.Close()
                                   End If
                               Next
                           End Sub
        t.Start()
        Return t
    End Function

    ' Form1 shown as "updateVersion.exe update <url>"
    Private Function ShowUpdater(ByVal url As String) As updateVersion.Form1
        Dim f As New updateVersion.Form1()
        f.Show()
        ' The URL is set after Show, so it replaces whatever the form held once loading finished.
        GetType(updateVersion.Form1).GetField("urlFile", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(f, url)
        Return f
    End Function

    ''' <summary>
    ''' Pump keeps processing window messages until done returns True or 20 seconds pass. It never
    ''' fails by itself.
    ''' </summary>
    Private Sub Pump(ByVal done As Func(Of Boolean))
        Dim limit As Date = Now.AddSeconds(20)
        While Not done() AndAlso Now < limit
            Application.DoEvents()
            Thread.Sleep(20)
        End While
    End Sub

    <Fact>
    Public Sub Update_unpacks_the_served_zip_over_the_install_folder()
        ' The folder starts with a probe file holding the old text, so the first assertion can
        ' only pass if unpacking overwrote it.
        Dim folder As String = Path.Combine(Application.StartupPath, "maj_test")
        Directory.CreateDirectory(folder)
        File.WriteAllText(Path.Combine(folder, "probe.txt"), "ancienne version")
        Dim zip As New MemoryStream()
        Using z As New Ionic.Zip.ZipFile()
            ' The entry path is relative to the archive root, so unpacking into StartupPath lands
            ' exactly on the probe file created above.
            z.AddEntry("maj_test/probe.txt", "nouvelle version")
            z.Save(zip)
        End Using
        ' a one-shot web server answering with the zip
        Dim server As New TcpListener(IPAddress.Loopback, 0)
        server.Start()
        Dim serve As New Thread(Sub()
                                    Using c As TcpClient = server.AcceptTcpClient(), s As NetworkStream = c.GetStream()
                                        Dim r As New StreamReader(s)
                                        ' This skips the request headers up to the blank line. At
                                        ' end of stream ReadLine returns Nothing, which Visual
                                        ' Basic compares equal to "", so a dropped connection also
                                        ' ends the loop.
                                        While r.ReadLine() <> ""
                                        End While
                                        ' An HTTP/1.0 reply with Content-Length lets the client
                                        ' know the body size. Leaving the Using block closes the
                                        ' connection after the body.
                                        Dim head As Byte() = Text.Encoding.ASCII.GetBytes("HTTP/1.0 200 OK" & vbCrLf & "Content-Length: " & zip.Length & vbCrLf & vbCrLf)
                                        s.Write(head, 0, head.Length)
                                        s.Write(zip.ToArray(), 0, CInt(zip.Length))
                                    End Using
                                End Sub)
        ' A background thread cannot keep the test process alive if the updater never connects and
        ' AcceptTcpClient blocks forever.
        serve.IsBackground = True
        serve.Start()
        Dim titles As New List(Of String)
        Dim timer = CloseMessageBoxes(titles)
        Dim f = ShowUpdater("http://127.0.0.1:" & CType(server.LocalEndpoint, IPEndPoint).Port & "/x.zip")
        Try
            f.btnStart.PerformClick()
            ' The first message box is the signal that the download and unpacking have finished.
            ' If none appears, Pump gives up after 20 seconds and the assertions report the
            ' failure.
            Pump(Function() titles.Count > 0)

            Assert.Equal("nouvelle version", File.ReadAllText(Path.Combine(folder, "probe.txt")))
            Assert.False(File.Exists(Path.Combine(Application.StartupPath, "lorriren.tmp")))
            Assert.Equal("Lancer Lorriren", f.btnStart.Text)
            Assert.Equal("LAUNCH_PROGRAM", f.btnStart.Tag)
            Assert.Equal({"Lorriren"}, titles)
        Finally
            timer.Stop()
            f.Dispose()
            server.Stop()
            ' Cleanup sits in Finally so a failed assertion still removes the test folder.
            Directory.Delete(folder, True)
        End Try
    End Sub

    <Fact>
    Public Sub Update_from_an_unreachable_server_shows_the_error_box()
        ' Binding and then stopping a listener yields a port with nothing behind it, so the
        ' connection is refused rather than timing out.
        Dim closed As New TcpListener(IPAddress.Loopback, 0)
        closed.Start()
        Dim port As Integer = CType(closed.LocalEndpoint, IPEndPoint).Port
        closed.Stop()
        Dim titles As New List(Of String)
        Dim timer = CloseMessageBoxes(titles)
        Dim f = ShowUpdater("http://127.0.0.1:" & port & "/x.zip")
        Try
            ' No Pump follows the click, so the error box must be shown and closed by the timer
            ' before PerformClick returns.
            f.btnStart.PerformClick()

            Assert.Equal({"Erreur de mise à jour"}, titles)
            Assert.True(f.btnStart.Enabled)
            Assert.NotEqual("LAUNCH_PROGRAM", f.btnStart.Tag)
        Finally
            timer.Stop()
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub SaveInfo_writes_six_lines_that_getHardInfo_reads_back_and_a_tampered_file_is_refused()
        Program.Start()   ' sets webConf.strkey, the reader's key
        Dim infoPath As String = Application.StartupPath & "\update"
        File.Delete(infoPath)
        Dim mac As String = "", vsn As String = "", hsn As String = ""

        Assert.True(saveHInfo())    ' runs StartupPath\updateVersion.exe saveInfo

        Dim lines() As String = File.ReadAllLines(infoPath)
        Assert.Equal(6, lines.Length)
        Assert.True(getHardInfo(infoPath, webConf.strkey, mac, vsn, hsn))
        Assert.Equal(modComputerInfo.MC_V3(), mac)
        Assert.Equal(modComputerInfo.VSN("C:"), vsn)
        Assert.Equal(modComputerInfo.HSN(), hsn)

        ' Swapping the first two characters of the third line between "00" and "11" guarantees the
        ' content really changes, whatever it was.
        lines(2) = If(lines(2).StartsWith("00"), "11", "00") & lines(2).Substring(2)
        File.WriteAllLines(infoPath, lines)
        Assert.False(getHardInfo(infoPath, webConf.strkey, mac, vsn, hsn))
        ' This rewrites a valid hardware file so the tampered copy is not left behind.
        saveHInfo()
    End Sub

End Class
