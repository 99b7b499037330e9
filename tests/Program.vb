Imports System.Reflection

''' <summary>
''' Runs lorriren's own start (My.MyApplication) in the test process, without its message loop: the
''' globals, the windows and the configuration are made as when the program starts, the main window
''' is shown and the login dialog it opens is hidden once it is up.
''' </summary>
Public Module Program
    Private started As Boolean
    Public loginShownOverMain As Boolean

    Public Sub Start()
        If started Then Return
        started = True
        Config_init_localization()
        Config_init_version()
        Dim app As New lorriren.My.MyApplication()
        app.GetType().GetMethod("OnCreateMainForm", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(app, Nothing)
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   If Not (frmLogin1.Visible AndAlso frmLogin1.Modal) Then Return
                                   timer.Stop()
                                   loginShownOverMain = frmLogin1.Owner Is MDIParent1 AndAlso frmMain1.Visible AndAlso frmChat1.Visible AndAlso frmMain1.MdiParent Is MDIParent1
                                   frmLogin1.Hide()
                               End Sub
        timer.Start()
        MDIParent1.Show()
    End Sub

    ''' <summary>
    ''' Lets the windows work until the condition holds or the time is out.
    ''' </summary>
    Public Function WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Integer = 10) As Boolean
        Dim limit As Date = Date.Now.AddSeconds(seconds)
        While Not condition() AndAlso Date.Now < limit
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
        Return condition()
    End Function
End Module
