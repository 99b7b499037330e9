Imports System.IO

Public Class StartTests

    <Fact>
    Public Sub Start_shows_the_main_windows_and_the_login_dialog_over_them()
        Program.Start()
        Assert.True(loginShownOverMain)
        Assert.True(File.Exists(Path.Combine(Application.StartupPath, "update")))
    End Sub

    <Fact>
    Public Sub Without_drt_ini_the_start_shows_its_error_and_ends()
        Dim folder As String = Path.Combine(Path.GetTempPath(), "lorriren_ec1260")
        If Directory.Exists(folder) Then Directory.Delete(folder, True)
        Directory.CreateDirectory(folder)
        For Each f As String In Directory.GetFiles(Application.StartupPath)
            If Path.GetFileName(f) <> "drt.ini" Then File.Copy(f, Path.Combine(folder, Path.GetFileName(f)))
        Next
        ' a display of its own, so that only this program's windows are looked at
        Dim display As Process = Process.Start(New ProcessStartInfo("Xvfb", ":93 -screen 0 1024x768x24") With {.UseShellExecute = False})
        Dim start As New ProcessStartInfo("mono", "lorriren.exe") With {.WorkingDirectory = folder, .UseShellExecute = False}
        start.EnvironmentVariables("DISPLAY") = ":93"
        Dim p As Process = Process.Start(start)
        Try
            Dim okButton As String = ""
            Assert.True(WaitFor(Function()
                                    okButton = Run("xdotool", "search --name ^OK$").Trim()
                                    Return okButton <> ""
                                End Function, 30))
            Assert.False(p.HasExited)
            Run("xdotool", "mousemove --window " & okButton.Split(ChrW(10))(0) & " 10 10 click 1")
            Assert.True(p.WaitForExit(15000))
        Finally
            If Not p.HasExited Then p.Kill()
            display.Kill()
        End Try
    End Sub

    Private Function Run(ByVal command As String, ByVal args As String) As String
        Dim info As New ProcessStartInfo(command, args) With {.UseShellExecute = False, .RedirectStandardOutput = True}
        info.EnvironmentVariables("DISPLAY") = ":93"
        Dim p As Process = Process.Start(info)
        Dim output As String = p.StandardOutput.ReadToEnd()
        p.WaitForExit()
        Return output
    End Function

End Class
