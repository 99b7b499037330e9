Option Strict Off
Option Explicit On


Namespace My

    Partial Friend Class MyApplication

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()>  _
        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.IsSingleInstance = false
            Me.EnableVisualStyles = true
            Me.SaveMySettingsOnExit = true
            Me.ShutDownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
        End Sub

        Protected Overrides Function OnInitialize(ByVal commandLineArgs As System.Collections.ObjectModel.ReadOnlyCollection(Of String)) As Boolean
            Config_init_localization()
            Config_init_version()
            Return MyBase.OnInitialize(commandLineArgs)
        End Function

        Protected Overrides Sub OnCreateSplashScreen()
            Me.SplashScreen = Global.lorriren.My.Forms.frmSplash
        End Sub

        ''' <summary>
        ''' Creates the globals and the windows, reads the configuration, and shows the login dialog
        ''' over the main window once it is shown.
        ''' </summary>
        Protected Overrides Sub OnCreateMainForm()
            board_init_values()
            current_user.infos = New User
            currentGame.playerList = New List(Of Player)
            currentGame.observerList = New List(Of String)
            mainCnx = New TorvenexSocket

            MDIParent1 = New MDIParent
            frmMain1 = New frmMain
            frmChat1 = New frmChat
            frmLogin1 = New frmLogin
            frmExchange1 = New frmExchange
            frmJoker1 = New frmJoker
            frmChannelList1 = New frmChannelList
            frmDefaultChannelList1 = New frmDefaultChannelList
            frmMiniFiche1 = New frmMiniFiche
            frmviewProfile1 = New frmViewProfile
            frmAbuseReport1 = New frmAbuseReport
            frmMotd1 = New frmMotd
            frmMain1.MdiParent = MDIParent1
            frmChat1.MdiParent = MDIParent1
            frmMainWidth = frmMain1.Width
            mainCnx.m_synchr = frmMain1.synchr

            Config_init_default()
            async_load_enum()
            gridList_init(Forms.frmIgnoreList.gridIgnoreList, "blacklist")
            gridList_init(frmChannelList1.gridchannelList, "channellist")
            gridList_init(frmDefaultChannelList1.gridchannelList, "default_channellist")
            gridList_init(Forms.frmUserInChannel.gridUserList, "channel_userlist")
            gridList_init(Forms.frmFriendList.gridFriendList, "friendlist")
            gridList_init(Forms.frmGSList.ListDuplic, "gdlist")
            gridList_init(Forms.frmGSList.ListClassic, "gslist_c")
            gridList_init(Forms.frmGSList.ListCompetition, "gslist_t")
            gridList_init(Forms.frmScoreduplic.gridUserList, "scoreduplic_userlist")
            gridList_init(Forms.frmUserList.gridUserList, "userlist")
            gridList_init(Forms.frmSearchList.gridSearchList, "searchlist")

            MDIParent1.Opacity = 0
            AddHandler MDIParent1.Shown, AddressOf MDIParent1_Shown
            AddHandler System.Windows.Forms.Application.Idle, AddressOf dialogs_giveBack
            Me.MainForm = MDIParent1
        End Sub

        ''' <summary>
        ''' Mono gives the windows that a dialog disabled back only when the dialog is closed; the
        ''' dialogs here end hidden (login, room chooser, reports...): once no shown dialog is
        ''' enabled, the shown dialogs, or else all the windows, are enabled again.
        ''' </summary>
        Private Sub dialogs_giveBack(ByVal sender As Object, ByVal e As EventArgs)
            Dim forms = System.Windows.Forms.Application.OpenForms.Cast(Of Form)().ToList()
            Dim dialogs = forms.Where(Function(f) f.Visible AndAlso f.Modal).ToList()
            If dialogs.Any(Function(f) f.Enabled) Then Return
            For Each f As Form In If(dialogs.Count > 0, dialogs, forms)
                f.Enabled = True
            Next
        End Sub

        Private Sub MDIParent1_Shown(ByVal sender As Object, ByVal e As EventArgs)
            frmMain1.Show()
            frmChat1.Show()
            frmChat1.position()
            frmMain1.Handle_createFormResize()
            ' The board was sized at Load from the screen width; the resize path sizes it from the main window.
            frmMain1.frmMain1_resize(frmMain1, EventArgs.Empty)
            frmMain1.Workspace_reset()
            ' the exchange window makes its board when it loads (frmExchange.init)
            frmExchange1.Show()
            frmExchange1.Hide()
            frmChat1.ExWbAds.Navigate(webConf.serv_url & webConf.small_adsPage)
            frmLogin1.ExWbAds.Navigate(webConf.serv_url & webConf.adsPage)
            frmLogin1.ShowDialog(MDIParent1)
        End Sub
    End Class
End Namespace
