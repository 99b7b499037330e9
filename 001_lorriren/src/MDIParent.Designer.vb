<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class MDIParent
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MDIParent))
        Me.StatusStrip = New System.Windows.Forms.StatusStrip()
        Me.TSSbtnStatus = New System.Windows.Forms.ToolStripSplitButton()
        Me.TSSlblStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TSSlblNbusers = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.MnuPrincipal = New System.Windows.Forms.MenuStrip()
        Me.TSMFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMMonCompte = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMClassement = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSMConnexion = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMQuitter = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMGame = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMCurrentGame = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMGameRestart = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMCurrentGameInvite = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMGameAbandon = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMGameSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSMNewGame = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMGameCreate = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSM2GameInvite = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMGameBot = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMGDListSM = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMPartieProp = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMGDList = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMGameObserve = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSMGameRestore = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMUsers = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMUserSearch = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMUserInvite = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMChanInvite = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSMUsersConnected = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMUsersfree = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSMChat = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMClub = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMNoter = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMViewProfile = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMViewMiniFiche = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSMFriendList = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMIgnoreList = New System.Windows.Forms.ToolStripMenuItem()
        Me.Separator6Ban = New System.Windows.Forms.ToolStripSeparator()
        Me.TSMSignalerAbus = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMBan = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMOptions = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMParametres = New System.Windows.Forms.ToolStripMenuItem()
        Me.GrilleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArrierePlanToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMParamTiles = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SonToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMChangeStatut = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMStatusBusy = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMStatusAvailable = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMNotifyIcon = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMenuAide = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSMForum = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMFAQ = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMContact = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMRecommandation = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMBugReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMDonation = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSMApropos = New System.Windows.Forms.ToolStripMenuItem()
        Me.CTMNotifyIcon = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TSMRestoreWindow = New System.Windows.Forms.ToolStripMenuItem()
        Me.QuitterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.timerTask = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStripMenuItemK = New System.Windows.Forms.ToolStripMenuItem()
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.TimerFlashWindow = New System.Windows.Forms.Timer(Me.components)
        Me.TimerWrapWindow = New System.Windows.Forms.Timer(Me.components)
        Me.StatusStrip.SuspendLayout()
        Me.MnuPrincipal.SuspendLayout()
        Me.CTMNotifyIcon.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusStrip
        '
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSSbtnStatus, Me.TSSlblStatus, Me.TSSlblNbusers})
        resources.ApplyResources(Me.StatusStrip, "StatusStrip")
        Me.StatusStrip.Name = "StatusStrip"
        '
        'TSSbtnStatus
        '
        Me.TSSbtnStatus.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSSbtnStatus.DropDownButtonWidth = 0
        Me.TSSbtnStatus.Image = My.Resources.Resources.stat_offline
        resources.ApplyResources(Me.TSSbtnStatus, "TSSbtnStatus")
        Me.TSSbtnStatus.Name = "TSSbtnStatus"
        '
        'TSSlblStatus
        '
        Me.TSSlblStatus.Name = "TSSlblStatus"
        resources.ApplyResources(Me.TSSlblStatus, "TSSlblStatus")
        '
        'TSSlblNbusers
        '
        Me.TSSlblNbusers.AutoToolTip = True
        resources.ApplyResources(Me.TSSlblNbusers, "TSSlblNbusers")
        Me.TSSlblNbusers.ForeColor = System.Drawing.Color.SeaGreen
        Me.TSSlblNbusers.Name = "TSSlblNbusers"
        Me.TSSlblNbusers.Padding = New System.Windows.Forms.Padding(250, 0, 0, 0)
        '
        'MnuPrincipal
        '
        Me.MnuPrincipal.BackgroundImage = My.Resources.Resources.cellpic_ciel
        Me.MnuPrincipal.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSMFile, Me.TSMGame, Me.TSMUsers, Me.TSMClub, Me.TSMOptions, Me.TSMHelp})
        resources.ApplyResources(Me.MnuPrincipal, "MnuPrincipal")
        Me.MnuPrincipal.Name = "MnuPrincipal"
        '
        'TSMFile
        '
        Me.TSMFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSMMonCompte, Me.TSMClassement, Me.ToolStripSeparator7, Me.TSMConnexion, Me.TSMQuitter})
        Me.TSMFile.Name = "TSMFile"
        resources.ApplyResources(Me.TSMFile, "TSMFile")
        '
        'TSMMonCompte
        '
        Me.TSMMonCompte.Name = "TSMMonCompte"
        resources.ApplyResources(Me.TSMMonCompte, "TSMMonCompte")
        '
        'TSMClassement
        '
        Me.TSMClassement.Image = My.Resources.Resources.statss
        Me.TSMClassement.Name = "TSMClassement"
        resources.ApplyResources(Me.TSMClassement, "TSMClassement")
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        resources.ApplyResources(Me.ToolStripSeparator7, "ToolStripSeparator7")
        '
        'TSMConnexion
        '
        Me.TSMConnexion.Image = My.Resources.Resources.PC_Security_2
        Me.TSMConnexion.Name = "TSMConnexion"
        resources.ApplyResources(Me.TSMConnexion, "TSMConnexion")
        Me.TSMConnexion.Tag = "CONNEXION"
        '
        'TSMQuitter
        '
        Me.TSMQuitter.Image = My.Resources.Resources.cancel
        Me.TSMQuitter.Name = "TSMQuitter"
        resources.ApplyResources(Me.TSMQuitter, "TSMQuitter")
        '
        'TSMGame
        '
        Me.TSMGame.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSMCurrentGame, Me.ToolStripSeparator8, Me.TSMNewGame, Me.TSMPartieProp, Me.TSMGDList, Me.TSMGameObserve, Me.ToolStripSeparator9, Me.TSMGameRestore})
        Me.TSMGame.Name = "TSMGame"
        resources.ApplyResources(Me.TSMGame, "TSMGame")
        '
        'TSMCurrentGame
        '
        Me.TSMCurrentGame.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSMGameRestart, Me.TSMCurrentGameInvite, Me.TSMGameAbandon, Me.TSMGameSave})
        Me.TSMCurrentGame.Image = My.Resources.Resources.games
        Me.TSMCurrentGame.Name = "TSMCurrentGame"
        resources.ApplyResources(Me.TSMCurrentGame, "TSMCurrentGame")
        '
        'TSMGameRestart
        '
        resources.ApplyResources(Me.TSMGameRestart, "TSMGameRestart")
        Me.TSMGameRestart.Image = My.Resources.Resources.aide2
        Me.TSMGameRestart.Name = "TSMGameRestart"
        '
        'TSMCurrentGameInvite
        '
        Me.TSMCurrentGameInvite.Image = My.Resources.Resources.Soif11_18
        Me.TSMCurrentGameInvite.Name = "TSMCurrentGameInvite"
        resources.ApplyResources(Me.TSMCurrentGameInvite, "TSMCurrentGameInvite")
        '
        'TSMGameAbandon
        '
        Me.TSMGameAbandon.Image = My.Resources.Resources.close
        Me.TSMGameAbandon.Name = "TSMGameAbandon"
        resources.ApplyResources(Me.TSMGameAbandon, "TSMGameAbandon")
        '
        'TSMGameSave
        '
        resources.ApplyResources(Me.TSMGameSave, "TSMGameSave")
        Me.TSMGameSave.Image = My.Resources.Resources.page_save
        Me.TSMGameSave.Name = "TSMGameSave"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        resources.ApplyResources(Me.ToolStripSeparator8, "ToolStripSeparator8")
        '
        'TSMNewGame
        '
        Me.TSMNewGame.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSMGameCreate, Me.TSM2GameInvite, Me.TSMGameBot, Me.TSMGDListSM})
        Me.TSMNewGame.Image = My.Resources.Resources.happy
        Me.TSMNewGame.Name = "TSMNewGame"
        resources.ApplyResources(Me.TSMNewGame, "TSMNewGame")
        '
        'TSMGameCreate
        '
        Me.TSMGameCreate.Image = My.Resources.Resources.happy
        Me.TSMGameCreate.Name = "TSMGameCreate"
        resources.ApplyResources(Me.TSMGameCreate, "TSMGameCreate")
        '
        'TSM2GameInvite
        '
        Me.TSM2GameInvite.Image = My.Resources.Resources.Soif11
        Me.TSM2GameInvite.Name = "TSM2GameInvite"
        resources.ApplyResources(Me.TSM2GameInvite, "TSM2GameInvite")
        '
        'TSMGameBot
        '
        Me.TSMGameBot.Image = My.Resources.Resources.monitor_view
        Me.TSMGameBot.Name = "TSMGameBot"
        resources.ApplyResources(Me.TSMGameBot, "TSMGameBot")
        '
        'TSMGDListSM
        '
        Me.TSMGDListSM.Image = My.Resources.Resources.home
        Me.TSMGDListSM.Name = "TSMGDListSM"
        resources.ApplyResources(Me.TSMGDListSM, "TSMGDListSM")
        '
        'TSMPartieProp
        '
        Me.TSMPartieProp.Image = My.Resources.Resources.icon_book
        Me.TSMPartieProp.Name = "TSMPartieProp"
        resources.ApplyResources(Me.TSMPartieProp, "TSMPartieProp")
        '
        'TSMGDList
        '
        Me.TSMGDList.Image = My.Resources.Resources.home
        Me.TSMGDList.Name = "TSMGDList"
        resources.ApplyResources(Me.TSMGDList, "TSMGDList")
        '
        'TSMGameObserve
        '
        Me.TSMGameObserve.Image = My.Resources.Resources.Home1
        Me.TSMGameObserve.Name = "TSMGameObserve"
        resources.ApplyResources(Me.TSMGameObserve, "TSMGameObserve")
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        resources.ApplyResources(Me.ToolStripSeparator9, "ToolStripSeparator9")
        '
        'TSMGameRestore
        '
        Me.TSMGameRestore.Image = My.Resources.Resources.page_save
        Me.TSMGameRestore.Name = "TSMGameRestore"
        resources.ApplyResources(Me.TSMGameRestore, "TSMGameRestore")
        '
        'TSMUsers
        '
        Me.TSMUsers.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSMUserSearch, Me.TSMUserInvite, Me.TSMChanInvite, Me.ToolStripSeparator3, Me.TSMUsersConnected, Me.TSMUsersfree, Me.ToolStripSeparator10, Me.TSMChat})
        Me.TSMUsers.Name = "TSMUsers"
        resources.ApplyResources(Me.TSMUsers, "TSMUsers")
        '
        'TSMUserSearch
        '
        Me.TSMUserSearch.Image = My.Resources.Resources.user_media
        Me.TSMUserSearch.Name = "TSMUserSearch"
        resources.ApplyResources(Me.TSMUserSearch, "TSMUserSearch")
        '
        'TSMUserInvite
        '
        Me.TSMUserInvite.Image = My.Resources.Resources.Soif11
        Me.TSMUserInvite.Name = "TSMUserInvite"
        resources.ApplyResources(Me.TSMUserInvite, "TSMUserInvite")
        '
        'TSMChanInvite
        '
        Me.TSMChanInvite.Image = My.Resources.Resources.addusers_22
        Me.TSMChanInvite.Name = "TSMChanInvite"
        resources.ApplyResources(Me.TSMChanInvite, "TSMChanInvite")
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        resources.ApplyResources(Me.ToolStripSeparator3, "ToolStripSeparator3")
        '
        'TSMUsersConnected
        '
        Me.TSMUsersConnected.Image = My.Resources.Resources.profil
        Me.TSMUsersConnected.Name = "TSMUsersConnected"
        resources.ApplyResources(Me.TSMUsersConnected, "TSMUsersConnected")
        '
        'TSMUsersfree
        '
        Me.TSMUsersfree.Image = My.Resources.Resources.person116
        Me.TSMUsersfree.Name = "TSMUsersfree"
        resources.ApplyResources(Me.TSMUsersfree, "TSMUsersfree")
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        resources.ApplyResources(Me.ToolStripSeparator10, "ToolStripSeparator10")
        '
        'TSMChat
        '
        Me.TSMChat.Image = My.Resources.Resources.irc_online
        Me.TSMChat.Name = "TSMChat"
        resources.ApplyResources(Me.TSMChat, "TSMChat")
        '
        'TSMClub
        '
        Me.TSMClub.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSMNoter, Me.TSMViewProfile, Me.TSMViewMiniFiche, Me.ToolStripSeparator5, Me.TSMFriendList, Me.TSMIgnoreList, Me.Separator6Ban, Me.TSMSignalerAbus, Me.TSMBan})
        Me.TSMClub.Name = "TSMClub"
        resources.ApplyResources(Me.TSMClub, "TSMClub")
        '
        'TSMNoter
        '
        Me.TSMNoter.Image = My.Resources.Resources.write
        Me.TSMNoter.Name = "TSMNoter"
        resources.ApplyResources(Me.TSMNoter, "TSMNoter")
        '
        'TSMViewProfile
        '
        Me.TSMViewProfile.Image = My.Resources.Resources.card
        Me.TSMViewProfile.Name = "TSMViewProfile"
        resources.ApplyResources(Me.TSMViewProfile, "TSMViewProfile")
        '
        'TSMViewMiniFiche
        '
        Me.TSMViewMiniFiche.Name = "TSMViewMiniFiche"
        resources.ApplyResources(Me.TSMViewMiniFiche, "TSMViewMiniFiche")
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        resources.ApplyResources(Me.ToolStripSeparator5, "ToolStripSeparator5")
        '
        'TSMFriendList
        '
        Me.TSMFriendList.Image = My.Resources.Resources.user_buddy
        Me.TSMFriendList.Name = "TSMFriendList"
        resources.ApplyResources(Me.TSMFriendList, "TSMFriendList")
        '
        'TSMIgnoreList
        '
        Me.TSMIgnoreList.Image = My.Resources.Resources.user_ignore
        Me.TSMIgnoreList.Name = "TSMIgnoreList"
        resources.ApplyResources(Me.TSMIgnoreList, "TSMIgnoreList")
        '
        'Separator6Ban
        '
        Me.Separator6Ban.Name = "Separator6Ban"
        resources.ApplyResources(Me.Separator6Ban, "Separator6Ban")
        '
        'TSMSignalerAbus
        '
        Me.TSMSignalerAbus.Image = My.Resources.Resources.claim
        Me.TSMSignalerAbus.Name = "TSMSignalerAbus"
        resources.ApplyResources(Me.TSMSignalerAbus, "TSMSignalerAbus")
        '
        'TSMBan
        '
        Me.TSMBan.Image = My.Resources.Resources.block_contact
        Me.TSMBan.Name = "TSMBan"
        resources.ApplyResources(Me.TSMBan, "TSMBan")
        '
        'TSMOptions
        '
        Me.TSMOptions.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSMParametres, Me.SonToolStripMenuItem, Me.TSMChangeStatut, Me.TSMNotifyIcon})
        Me.TSMOptions.Name = "TSMOptions"
        resources.ApplyResources(Me.TSMOptions, "TSMOptions")
        '
        'TSMParametres
        '
        Me.TSMParametres.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GrilleToolStripMenuItem, Me.ArrierePlanToolStripMenuItem, Me.TSMParamTiles, Me.ListesToolStripMenuItem})
        Me.TSMParametres.Image = My.Resources.Resources.mini_pers
        Me.TSMParametres.Name = "TSMParametres"
        resources.ApplyResources(Me.TSMParametres, "TSMParametres")
        '
        'GrilleToolStripMenuItem
        '
        Me.GrilleToolStripMenuItem.Image = My.Resources.Resources.appearance
        Me.GrilleToolStripMenuItem.Name = "GrilleToolStripMenuItem"
        resources.ApplyResources(Me.GrilleToolStripMenuItem, "GrilleToolStripMenuItem")
        '
        'ArrierePlanToolStripMenuItem
        '
        Me.ArrierePlanToolStripMenuItem.Image = My.Resources.Resources.mini_pers
        Me.ArrierePlanToolStripMenuItem.Name = "ArrierePlanToolStripMenuItem"
        resources.ApplyResources(Me.ArrierePlanToolStripMenuItem, "ArrierePlanToolStripMenuItem")
        '
        'TSMParamTiles
        '
        Me.TSMParamTiles.Name = "TSMParamTiles"
        resources.ApplyResources(Me.TSMParamTiles, "TSMParamTiles")
        '
        'ListesToolStripMenuItem
        '
        Me.ListesToolStripMenuItem.Image = My.Resources.Resources.large_icons
        Me.ListesToolStripMenuItem.Name = "ListesToolStripMenuItem"
        resources.ApplyResources(Me.ListesToolStripMenuItem, "ListesToolStripMenuItem")
        '
        'SonToolStripMenuItem
        '
        Me.SonToolStripMenuItem.Checked = True
        Me.SonToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        resources.ApplyResources(Me.SonToolStripMenuItem, "SonToolStripMenuItem")
        Me.SonToolStripMenuItem.Image = My.Resources.Resources.keskidi
        Me.SonToolStripMenuItem.Name = "SonToolStripMenuItem"
        '
        'TSMChangeStatut
        '
        Me.TSMChangeStatut.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSMStatusBusy, Me.TSMStatusAvailable})
        Me.TSMChangeStatut.Name = "TSMChangeStatut"
        resources.ApplyResources(Me.TSMChangeStatut, "TSMChangeStatut")
        '
        'TSMStatusBusy
        '
        Me.TSMStatusBusy.Name = "TSMStatusBusy"
        resources.ApplyResources(Me.TSMStatusBusy, "TSMStatusBusy")
        '
        'TSMStatusAvailable
        '
        Me.TSMStatusAvailable.Checked = True
        Me.TSMStatusAvailable.CheckState = System.Windows.Forms.CheckState.Checked
        Me.TSMStatusAvailable.Name = "TSMStatusAvailable"
        resources.ApplyResources(Me.TSMStatusAvailable, "TSMStatusAvailable")
        '
        'TSMNotifyIcon
        '
        Me.TSMNotifyIcon.Name = "TSMNotifyIcon"
        resources.ApplyResources(Me.TSMNotifyIcon, "TSMNotifyIcon")
        '
        'TSMHelp
        '
        Me.TSMHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSMenuAide, Me.ToolStripSeparator1, Me.TSMForum, Me.TSMFAQ, Me.TSMContact, Me.TSMRecommandation, Me.TSMBugReport, Me.TSMDonation, Me.ToolStripSeparator2, Me.TSMApropos})
        Me.TSMHelp.Name = "TSMHelp"
        resources.ApplyResources(Me.TSMHelp, "TSMHelp")
        '
        'TSMenuAide
        '
        Me.TSMenuAide.Image = My.Resources.Resources.help__2_
        Me.TSMenuAide.Name = "TSMenuAide"
        resources.ApplyResources(Me.TSMenuAide, "TSMenuAide")
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        '
        'TSMForum
        '
        Me.TSMForum.Image = My.Resources.Resources.af_forum_mini
        Me.TSMForum.Name = "TSMForum"
        resources.ApplyResources(Me.TSMForum, "TSMForum")
        '
        'TSMFAQ
        '
        Me.TSMFAQ.Image = My.Resources.Resources.faq
        Me.TSMFAQ.Name = "TSMFAQ"
        resources.ApplyResources(Me.TSMFAQ, "TSMFAQ")
        '
        'TSMContact
        '
        Me.TSMContact.Image = My.Resources.Resources.help_f2
        Me.TSMContact.Name = "TSMContact"
        resources.ApplyResources(Me.TSMContact, "TSMContact")
        '
        'TSMRecommandation
        '
        Me.TSMRecommandation.Image = My.Resources.Resources.tellfrnd
        Me.TSMRecommandation.Name = "TSMRecommandation"
        resources.ApplyResources(Me.TSMRecommandation, "TSMRecommandation")
        '
        'TSMBugReport
        '
        Me.TSMBugReport.Image = My.Resources.Resources.bug
        Me.TSMBugReport.Name = "TSMBugReport"
        resources.ApplyResources(Me.TSMBugReport, "TSMBugReport")
        '
        'TSMDonation
        '
        Me.TSMDonation.Name = "TSMDonation"
        resources.ApplyResources(Me.TSMDonation, "TSMDonation")
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        resources.ApplyResources(Me.ToolStripSeparator2, "ToolStripSeparator2")
        '
        'TSMApropos
        '
        Me.TSMApropos.Image = My.Resources.Resources.ico2
        Me.TSMApropos.Name = "TSMApropos"
        resources.ApplyResources(Me.TSMApropos, "TSMApropos")
        '
        'CTMNotifyIcon
        '
        Me.CTMNotifyIcon.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSMRestoreWindow, Me.QuitterToolStripMenuItem})
        Me.CTMNotifyIcon.Name = "CTMNotifyIcon"
        resources.ApplyResources(Me.CTMNotifyIcon, "CTMNotifyIcon")
        '
        'TSMRestoreWindow
        '
        Me.TSMRestoreWindow.Name = "TSMRestoreWindow"
        resources.ApplyResources(Me.TSMRestoreWindow, "TSMRestoreWindow")
        '
        'QuitterToolStripMenuItem
        '
        Me.QuitterToolStripMenuItem.Name = "QuitterToolStripMenuItem"
        resources.ApplyResources(Me.QuitterToolStripMenuItem, "QuitterToolStripMenuItem")
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        resources.ApplyResources(Me.ToolStripSeparator4, "ToolStripSeparator4")
        '
        'timerTask
        '
        Me.timerTask.Interval = 1000
        '
        'ToolStripMenuItemK
        '
        Me.ToolStripMenuItemK.Name = "ToolStripMenuItemK"
        resources.ApplyResources(Me.ToolStripMenuItemK, "ToolStripMenuItemK")
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.ContextMenuStrip = Me.CTMNotifyIcon
        resources.ApplyResources(Me.NotifyIcon1, "NotifyIcon1")
        '
        'TimerFlashWindow
        '
        Me.TimerFlashWindow.Interval = 1000
        '
        'TimerWrapWindow
        '
        Me.TimerWrapWindow.Interval = 50
        '
        'MDIParent
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.reve_13
        Me.Controls.Add(Me.MnuPrincipal)
        Me.Controls.Add(Me.StatusStrip)
        Me.IsMdiContainer = True
        Me.KeyPreview = True
        Me.Name = "MDIParent"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        Me.MnuPrincipal.ResumeLayout(False)
        Me.MnuPrincipal.PerformLayout()
        Me.CTMNotifyIcon.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents TSSlblStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents StatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents MnuPrincipal As MenuStrip
    Friend WithEvents TSMFile As ToolStripMenuItem
    Friend WithEvents TSMMonCompte As ToolStripMenuItem
    Friend WithEvents TSMClassement As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As ToolStripSeparator
    Friend WithEvents TSMConnexion As ToolStripMenuItem
    Friend WithEvents TSMQuitter As ToolStripMenuItem
    Friend WithEvents TSMGame As ToolStripMenuItem
    Friend WithEvents TSMCurrentGame As ToolStripMenuItem
    Friend WithEvents TSMGameRestart As ToolStripMenuItem
    Friend WithEvents TSMGameAbandon As ToolStripMenuItem
    Friend WithEvents TSMGameSave As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As ToolStripSeparator
    Friend WithEvents TSMNewGame As ToolStripMenuItem
    Friend WithEvents TSMGameBot As ToolStripMenuItem
    Friend WithEvents TSMUserInvite As ToolStripMenuItem
    Friend WithEvents TSMGDListSM As ToolStripMenuItem
    Friend WithEvents TSMPartieProp As ToolStripMenuItem
    Friend WithEvents TSMGameObserve As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As ToolStripSeparator
    Friend WithEvents TSMGameRestore As ToolStripMenuItem
    Friend WithEvents TSMUsers As ToolStripMenuItem
    Friend WithEvents TSMUserSearch As ToolStripMenuItem
    Friend WithEvents TSMUsersConnected As ToolStripMenuItem
    Friend WithEvents TSMUsersfree As ToolStripMenuItem
    Friend WithEvents TSMChat As ToolStripMenuItem
    Friend WithEvents TSMOptions As ToolStripMenuItem
    Friend WithEvents TSMParametres As ToolStripMenuItem
    Friend WithEvents GrilleToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ArrierePlanToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TSMParamTiles As ToolStripMenuItem
    Friend WithEvents SonToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TSMHelp As ToolStripMenuItem
    Friend WithEvents TSMenuAide As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents TSMForum As ToolStripMenuItem
    Friend WithEvents TSMFAQ As ToolStripMenuItem
    Friend WithEvents TSMContact As ToolStripMenuItem
    Friend WithEvents TSMRecommandation As ToolStripMenuItem
    Friend WithEvents TSMDonation As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents TSMApropos As ToolStripMenuItem
    Friend WithEvents TSSbtnStatus As ToolStripSplitButton
    Friend WithEvents ListesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TSSlblNbusers As ToolStripStatusLabel
    Friend WithEvents timerTask As System.Windows.Forms.Timer
    Friend WithEvents TSMGameCreate As ToolStripMenuItem
    Friend WithEvents TSM2GameInvite As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents TSMClub As ToolStripMenuItem
    Friend WithEvents TSMNoter As ToolStripMenuItem
    Friend WithEvents TSMViewProfile As ToolStripMenuItem
    Friend WithEvents TSMSignalerAbus As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As ToolStripSeparator
    Friend WithEvents TSMFriendList As ToolStripMenuItem
    Friend WithEvents TSMIgnoreList As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemK As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents Separator6Ban As ToolStripSeparator
    Friend WithEvents TSMBan As ToolStripMenuItem
    Friend WithEvents NotifyIcon1 As NotifyIcon
    Friend WithEvents CTMNotifyIcon As ContextMenuStrip
    Friend WithEvents TSMRestoreWindow As ToolStripMenuItem
    Friend WithEvents QuitterToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As ToolStripSeparator
    Friend WithEvents TSMBugReport As ToolStripMenuItem
    Friend WithEvents TimerFlashWindow As System.Windows.Forms.Timer
    Friend WithEvents TimerWrapWindow As System.Windows.Forms.Timer
    Friend WithEvents TSMChangeStatut As ToolStripMenuItem
    Friend WithEvents TSMStatusBusy As ToolStripMenuItem
    Friend WithEvents TSMStatusAvailable As ToolStripMenuItem
    Friend WithEvents TSMNotifyIcon As ToolStripMenuItem
    Friend WithEvents TSMChanInvite As ToolStripMenuItem
    Friend WithEvents TSMGDList As ToolStripMenuItem
    Friend WithEvents TSMCurrentGameInvite As ToolStripMenuItem
    Friend WithEvents TSMViewMiniFiche As ToolStripMenuItem
End Class
