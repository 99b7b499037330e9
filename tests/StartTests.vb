Imports System.IO

''' <summary>
''' Each test calls Program.Start, which does its work only on the first call, so all tests here
''' share the same windows and whatever state an earlier test left in them.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub Start_shows_the_main_windows_and_the_login_dialog_over_them()
        Program.Start()
        ' Start's timer sets this flag when it hides the modal login dialog; the assertion needs
        ' that to have happened before Start returned.
        Assert.True(loginShownOverMain)
        Assert.True(File.Exists(Path.Combine(Application.StartupPath, "update")))
    End Sub

    <Fact>
    Public Sub Start_sizes_the_board_from_the_main_window()
        Program.Start()
        Dim boardWidth As Integer = frmMain1.wbBoard.Width
        ' a resize there and back: the board keeps the size that the start gave it
        frmMain1.Width += 1
        frmMain1.Width -= 1
        Assert.Equal(boardWidth, frmMain1.wbBoard.Width)
        ' Each control's bounds are moved into frmMain1's client coordinates and must lie wholly
        ' within its client area.
        For Each c As Control In {frmMain1.ScorePanel1, frmMain1.lblMoveInfo, frmMain1.btnContest}
            Dim r As Rectangle = c.Bounds
            Dim p As Control = c.Parent
            ' Adds the Location of each parent up to frmMain1, e.g. bounds at (5,5) in a panel at
            ' (100,40) become (105,45).
            While p IsNot frmMain1
                r.Offset(p.Location)
                p = p.Parent
            End While
            Assert.True(frmMain1.ClientRectangle.Contains(r), c.Name & " " & r.ToString)
        Next
    End Sub

    <Fact>
    Public Sub Tray_menu_opens_on_a_left_click_after_a_restore_by_double_click()
        Program.Start()
        Dim icon As NotifyIcon = MDIParent1.NotifyIcon1
        ' what the tray window hands its NotifyIcon for a press, a release and a double click
        Dim raise = Sub(name As String, args As EventArgs)
                        ' NotifyIcon's On* methods are not public, so reflection calls them to
                        ' raise the events the tray would.
                        GetType(NotifyIcon).GetMethod(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(icon, {args})
                    End Sub
        Dim click As New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)
        ' The second cycle checks that a left click still opens the menu after the first cycle's
        ' restore by double click.
        For cycle As Integer = 1 To 2
            MDIParent1.TSMNotifyIcon.PerformClick()
            Assert.True(icon.Visible)
            raise("OnMouseDown", click)
            raise("OnMouseUp", click)
            Assert.True(MDIParent1.CTMNotifyIcon.Visible, "cycle " & cycle)
            ' the double click: the menu of its first click is closed and the window comes back
            raise("OnMouseDown", click)
            raise("OnDoubleClick", EventArgs.Empty)
            raise("OnMouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0))
            raise("OnMouseUp", click)
            Assert.False(MDIParent1.CTMNotifyIcon.Visible)
            Assert.True(MDIParent1.Visible)
        Next
    End Sub

    <Fact>
    Public Sub Without_drt_ini_the_start_shows_its_error_and_ends()
        ' The fixed folder is deleted first so that no file from an earlier run remains in it.
        Dim folder As String = Path.Combine(Path.GetTempPath(), "lorriren_ec1260")
        If Directory.Exists(folder) Then Directory.Delete(folder, True)
        Directory.CreateDirectory(folder)
        ' Only the files at the top of the startup folder are copied, without drt.ini.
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
            ' Polls up to 30 seconds for a window titled exactly OK; the program must still be
            ' running while it shows.
            Assert.True(WaitFor(Function()
                                    okButton = Run("xdotool", "search --name ^OK$").Trim()
                                    Return okButton <> ""
                                End Function, 30))
            Assert.False(p.HasExited)
            ' xdotool prints one window id per line; only the first is clicked.
            Run("xdotool", "mousemove --window " & okButton.Split(ChrW(10))(0) & " 10 10 click 1")
            Assert.True(p.WaitForExit(15000))
        Finally
            ' Runs even when an assertion fails, so neither the program nor the display outlives
            ' the test.
            If Not p.HasExited Then p.Kill()
            display.Kill()
        End Try
    End Sub

    ''' <summary>
    ''' The whole output is read before waiting for the exit, so a full output pipe cannot stall the
    ''' command.
    ''' </summary>
    Private Function Run(ByVal command As String, ByVal args As String) As String
        Dim info As New ProcessStartInfo(command, args) With {.UseShellExecute = False, .RedirectStandardOutput = True}
        info.EnvironmentVariables("DISPLAY") = ":93"
        Dim p As Process = Process.Start(info)
        Dim output As String = p.StandardOutput.ReadToEnd()
        p.WaitForExit()
        Return output
    End Function

End Class
