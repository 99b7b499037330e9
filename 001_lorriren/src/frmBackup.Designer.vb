<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBackup
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBackup))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FichierToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSMConnexion = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMenuQuitter = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PartieEnCoursToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RecommencerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AbandonnerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnregistrerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.NouvellePartieToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContreLordinateurToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMGGameClassicCreate = New System.Windows.Forms.ToolStripMenuItem()
        Me.RejoindreUnePartieDuplicateToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem12 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator9 = New System.Windows.Forms.ToolStripSeparator()
        Me.RestaurerUnePartieSauvegardéToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListeDesConnectésToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ListeDesConnectésToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.JoueursLibresToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator10 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripMenuItem()
        Me.NoterUnJoueurToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VoirUneFicheToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SignalerUnAbusToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ParametresToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GrilleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArrierePlanToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.QuadrillageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LettresToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SonToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MasquerLaFenetreToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMenuAide = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSMenuForum = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMenuFAQ = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMenuContact = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMRecommandation = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMenuDonation = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSMenuApropos = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton9 = New System.Windows.Forms.ToolStripButton()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton8 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton10 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton11 = New System.Windows.Forms.ToolStripButton()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.TLPanelCommand = New System.Windows.Forms.TableLayoutPanel()
        Me.btnChat = New System.Windows.Forms.Button()
        Me.btnConnectes = New System.Windows.Forms.Button()
        Me.lblSeparator1 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnGSList = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnNewGame = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.lblGameDesc = New System.Windows.Forms.Label()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem13 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem14 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.lblSeparator3 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.PanelTurnProgBar = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.lblTurnProgbar = New System.Windows.Forms.Label()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.WebBrowser2 = New System.Windows.Forms.WebBrowser()
        Me.TabChat = New System.Windows.Forms.TabControl()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel6 = New System.Windows.Forms.TableLayoutPanel()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.tlpGameInfo = New System.Windows.Forms.TableLayoutPanel()
        Me.imgEcart = New System.Windows.Forms.PictureBox()
        Me.lblEcart = New System.Windows.Forms.Label()
        Me.lblNbLettres = New System.Windows.Forms.Label()
        Me.lblGlobalTime = New System.Windows.Forms.Label()
        Me.TableLayoutPanel7 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel8 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ScorePanel2 = New lorriren.scorePanel()
        Me.FlowLayoutPanel2 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TLPanelCommand.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.PanelTurnProgBar.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.TableLayoutPanel6.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tlpGameInfo.SuspendLayout()
        CType(Me.imgEcart, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel7.SuspendLayout()
        Me.TableLayoutPanel8.SuspendLayout()
        Me.FlowLayoutPanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackgroundImage = My.Resources.Resources.cellpic_ciel
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(576, 24)
        Me.MenuStrip1.TabIndex = 3
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FichierToolStripMenuItem
        '
        Me.FichierToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem8, Me.ToolStripMenuItem9, Me.ToolStripSeparator7, Me.TSMConnexion, Me.TSMenuQuitter})
        Me.FichierToolStripMenuItem.Name = "FichierToolStripMenuItem"
        Me.FichierToolStripMenuItem.Size = New System.Drawing.Size(54, 20)
        Me.FichierToolStripMenuItem.Text = "Fichier"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(187, 22)
        Me.ToolStripMenuItem8.Text = "Mon compte (online)"
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Image = My.Resources.Resources.statss
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(187, 22)
        Me.ToolStripMenuItem9.Text = "Classement (online)"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(184, 6)
        '
        'TSMConnexion
        '
        Me.TSMConnexion.Image = My.Resources.Resources.PC_Security_2
        Me.TSMConnexion.Name = "TSMConnexion"
        Me.TSMConnexion.Size = New System.Drawing.Size(187, 22)
        Me.TSMConnexion.Text = "Connexion"
        '
        'TSMenuQuitter
        '
        Me.TSMenuQuitter.Image = My.Resources.Resources.cancel
        Me.TSMenuQuitter.Name = "TSMenuQuitter"
        Me.TSMenuQuitter.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Q), System.Windows.Forms.Keys)
        Me.TSMenuQuitter.Size = New System.Drawing.Size(187, 22)
        Me.TSMenuQuitter.Text = "&Quitter"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PartieEnCoursToolStripMenuItem, Me.ToolStripSeparator8, Me.NouvellePartieToolStripMenuItem, Me.ToolStripMenuItem12, Me.ToolStripMenuItem10, Me.ToolStripSeparator9, Me.RestaurerUnePartieSauvegardéToolStripMenuItem})
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(36, 20)
        Me.ToolStripMenuItem2.Text = "Jeu"
        '
        'PartieEnCoursToolStripMenuItem
        '
        Me.PartieEnCoursToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RecommencerToolStripMenuItem, Me.AbandonnerToolStripMenuItem, Me.EnregistrerToolStripMenuItem})
        Me.PartieEnCoursToolStripMenuItem.Image = My.Resources.Resources.games
        Me.PartieEnCoursToolStripMenuItem.Name = "PartieEnCoursToolStripMenuItem"
        Me.PartieEnCoursToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.PartieEnCoursToolStripMenuItem.Text = "Partie actuelle"
        '
        'RecommencerToolStripMenuItem
        '
        Me.RecommencerToolStripMenuItem.Image = My.Resources.Resources.aide2
        Me.RecommencerToolStripMenuItem.Name = "RecommencerToolStripMenuItem"
        Me.RecommencerToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.RecommencerToolStripMenuItem.Text = "Recommencer"
        '
        'AbandonnerToolStripMenuItem
        '
        Me.AbandonnerToolStripMenuItem.Image = My.Resources.Resources.close
        Me.AbandonnerToolStripMenuItem.Name = "AbandonnerToolStripMenuItem"
        Me.AbandonnerToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.AbandonnerToolStripMenuItem.Text = "Abandonner"
        '
        'EnregistrerToolStripMenuItem
        '
        Me.EnregistrerToolStripMenuItem.Image = My.Resources.Resources.page_save
        Me.EnregistrerToolStripMenuItem.Name = "EnregistrerToolStripMenuItem"
        Me.EnregistrerToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.EnregistrerToolStripMenuItem.Text = "Enregistrer"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(194, 6)
        '
        'NouvellePartieToolStripMenuItem
        '
        Me.NouvellePartieToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContreLordinateurToolStripMenuItem, Me.TSMGGameClassicCreate, Me.RejoindreUnePartieDuplicateToolStripMenuItem1})
        Me.NouvellePartieToolStripMenuItem.Image = My.Resources.Resources.happy
        Me.NouvellePartieToolStripMenuItem.Name = "NouvellePartieToolStripMenuItem"
        Me.NouvellePartieToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.NouvellePartieToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.NouvellePartieToolStripMenuItem.Text = "Nouvelle partie"
        '
        'ContreLordinateurToolStripMenuItem
        '
        Me.ContreLordinateurToolStripMenuItem.Image = My.Resources.Resources.monitor_view
        Me.ContreLordinateurToolStripMenuItem.Name = "ContreLordinateurToolStripMenuItem"
        Me.ContreLordinateurToolStripMenuItem.Size = New System.Drawing.Size(232, 22)
        Me.ContreLordinateurToolStripMenuItem.Text = "Demarrer contre l'ordinateur"
        '
        'TSMGGameClassicCreate
        '
        Me.TSMGGameClassicCreate.Image = My.Resources.Resources.Soif11
        Me.TSMGGameClassicCreate.Name = "TSMGGameClassicCreate"
        Me.TSMGGameClassicCreate.Size = New System.Drawing.Size(232, 22)
        Me.TSMGGameClassicCreate.Text = "Inviter des joueurs"
        '
        'RejoindreUnePartieDuplicateToolStripMenuItem1
        '
        Me.RejoindreUnePartieDuplicateToolStripMenuItem1.Image = My.Resources.Resources.faq
        Me.RejoindreUnePartieDuplicateToolStripMenuItem1.Name = "RejoindreUnePartieDuplicateToolStripMenuItem1"
        Me.RejoindreUnePartieDuplicateToolStripMenuItem1.Size = New System.Drawing.Size(232, 22)
        Me.RejoindreUnePartieDuplicateToolStripMenuItem1.Text = "Rejoindre une partie duplicate"
        '
        'ToolStripMenuItem12
        '
        Me.ToolStripMenuItem12.Image = My.Resources.Resources.icon_book
        Me.ToolStripMenuItem12.Name = "ToolStripMenuItem12"
        Me.ToolStripMenuItem12.Size = New System.Drawing.Size(197, 22)
        Me.ToolStripMenuItem12.Text = "Parties proposées"
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.Image = My.Resources.Resources.Home1
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(197, 22)
        Me.ToolStripMenuItem10.Text = "Observer une partie"
        Me.ToolStripMenuItem10.ToolTipText = "Liste des parties"
        '
        'ToolStripSeparator9
        '
        Me.ToolStripSeparator9.Name = "ToolStripSeparator9"
        Me.ToolStripSeparator9.Size = New System.Drawing.Size(194, 6)
        '
        'RestaurerUnePartieSauvegardéToolStripMenuItem
        '
        Me.RestaurerUnePartieSauvegardéToolStripMenuItem.Image = My.Resources.Resources.page_save
        Me.RestaurerUnePartieSauvegardéToolStripMenuItem.Name = "RestaurerUnePartieSauvegardéToolStripMenuItem"
        Me.RestaurerUnePartieSauvegardéToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.RestaurerUnePartieSauvegardéToolStripMenuItem.Text = "Restaurer une partie"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ListeDesConnectésToolStripMenuItem, Me.ToolStripSeparator5, Me.ListeDesConnectésToolStripMenuItem1, Me.JoueursLibresToolStripMenuItem, Me.ToolStripMenuItem7, Me.ToolStripSeparator10, Me.ToolStripMenuItem11, Me.ToolStripSeparator3, Me.ToolStripMenuItem4, Me.ToolStripMenuItem5})
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(75, 20)
        Me.ToolStripMenuItem3.Text = "Connectés"
        '
        'ListeDesConnectésToolStripMenuItem
        '
        Me.ListeDesConnectésToolStripMenuItem.Image = My.Resources.Resources.user_media
        Me.ListeDesConnectésToolStripMenuItem.Name = "ListeDesConnectésToolStripMenuItem"
        Me.ListeDesConnectésToolStripMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.ListeDesConnectésToolStripMenuItem.Text = "Rechercher un joueur"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(184, 6)
        '
        'ListeDesConnectésToolStripMenuItem1
        '
        Me.ListeDesConnectésToolStripMenuItem1.Image = My.Resources.Resources.profil
        Me.ListeDesConnectésToolStripMenuItem1.Name = "ListeDesConnectésToolStripMenuItem1"
        Me.ListeDesConnectésToolStripMenuItem1.Size = New System.Drawing.Size(187, 22)
        Me.ListeDesConnectésToolStripMenuItem1.Text = "Liste des connectés"
        '
        'JoueursLibresToolStripMenuItem
        '
        Me.JoueursLibresToolStripMenuItem.Image = My.Resources.Resources.person116
        Me.JoueursLibresToolStripMenuItem.Name = "JoueursLibresToolStripMenuItem"
        Me.JoueursLibresToolStripMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.JoueursLibresToolStripMenuItem.Text = "Joueurs libres"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Image = My.Resources.Resources.irc_online
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(187, 22)
        Me.ToolStripMenuItem7.Text = "Chat"
        '
        'ToolStripSeparator10
        '
        Me.ToolStripSeparator10.Name = "ToolStripSeparator10"
        Me.ToolStripSeparator10.Size = New System.Drawing.Size(184, 6)
        '
        'ToolStripMenuItem11
        '
        Me.ToolStripMenuItem11.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NoterUnJoueurToolStripMenuItem, Me.VoirUneFicheToolStripMenuItem, Me.SignalerUnAbusToolStripMenuItem})
        Me.ToolStripMenuItem11.Name = "ToolStripMenuItem11"
        Me.ToolStripMenuItem11.Size = New System.Drawing.Size(187, 22)
        Me.ToolStripMenuItem11.Text = "Action"
        '
        'NoterUnJoueurToolStripMenuItem
        '
        Me.NoterUnJoueurToolStripMenuItem.Name = "NoterUnJoueurToolStripMenuItem"
        Me.NoterUnJoueurToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.NoterUnJoueurToolStripMenuItem.Text = "Noter un joueur"
        '
        'VoirUneFicheToolStripMenuItem
        '
        Me.VoirUneFicheToolStripMenuItem.Name = "VoirUneFicheToolStripMenuItem"
        Me.VoirUneFicheToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.VoirUneFicheToolStripMenuItem.Text = "Voir une fiche"
        '
        'SignalerUnAbusToolStripMenuItem
        '
        Me.SignalerUnAbusToolStripMenuItem.Name = "SignalerUnAbusToolStripMenuItem"
        Me.SignalerUnAbusToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.SignalerUnAbusToolStripMenuItem.Text = "Signaler un abus"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(184, 6)
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Image = My.Resources.Resources.profile_sm
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(187, 22)
        Me.ToolStripMenuItem4.Text = "Mes amis"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Image = My.Resources.Resources.mem_main
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(187, 22)
        Me.ToolStripMenuItem5.Text = "Ma liste noire"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ParametresToolStripMenuItem, Me.SonToolStripMenuItem, Me.MasquerLaFenetreToolStripMenuItem})
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(61, 20)
        Me.ToolStripMenuItem6.Text = "Options"
        '
        'ParametresToolStripMenuItem
        '
        Me.ParametresToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GrilleToolStripMenuItem, Me.ArrierePlanToolStripMenuItem, Me.QuadrillageToolStripMenuItem, Me.LettresToolStripMenuItem})
        Me.ParametresToolStripMenuItem.Image = My.Resources.Resources.mini_pers
        Me.ParametresToolStripMenuItem.Name = "ParametresToolStripMenuItem"
        Me.ParametresToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.ParametresToolStripMenuItem.Text = "Parametres"
        '
        'GrilleToolStripMenuItem
        '
        Me.GrilleToolStripMenuItem.Image = My.Resources.Resources.colors
        Me.GrilleToolStripMenuItem.Name = "GrilleToolStripMenuItem"
        Me.GrilleToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.GrilleToolStripMenuItem.Text = "Grille"
        '
        'ArrierePlanToolStripMenuItem
        '
        Me.ArrierePlanToolStripMenuItem.Name = "ArrierePlanToolStripMenuItem"
        Me.ArrierePlanToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.ArrierePlanToolStripMenuItem.Text = "Arriere plan"
        '
        'QuadrillageToolStripMenuItem
        '
        Me.QuadrillageToolStripMenuItem.Name = "QuadrillageToolStripMenuItem"
        Me.QuadrillageToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.QuadrillageToolStripMenuItem.Text = "Quadrillage"
        '
        'LettresToolStripMenuItem
        '
        Me.LettresToolStripMenuItem.Name = "LettresToolStripMenuItem"
        Me.LettresToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.LettresToolStripMenuItem.Text = "Lettres"
        '
        'SonToolStripMenuItem
        '
        Me.SonToolStripMenuItem.Checked = True
        Me.SonToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.SonToolStripMenuItem.Image = My.Resources.Resources.keskidi
        Me.SonToolStripMenuItem.Name = "SonToolStripMenuItem"
        Me.SonToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.SonToolStripMenuItem.Text = "Son"
        '
        'MasquerLaFenetreToolStripMenuItem
        '
        Me.MasquerLaFenetreToolStripMenuItem.Name = "MasquerLaFenetreToolStripMenuItem"
        Me.MasquerLaFenetreToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.MasquerLaFenetreToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.MasquerLaFenetreToolStripMenuItem.Text = "Minimiser la fenetre"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSMenuAide, Me.ToolStripSeparator1, Me.TSMenuForum, Me.TSMenuFAQ, Me.TSMenuContact, Me.TSMRecommandation, Me.TSMenuDonation, Me.ToolStripSeparator2, Me.TSMenuApropos})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(24, 20)
        Me.ToolStripMenuItem1.Text = "?"
        '
        'TSMenuAide
        '
        Me.TSMenuAide.Image = My.Resources.Resources.help__2_
        Me.TSMenuAide.Name = "TSMenuAide"
        Me.TSMenuAide.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.TSMenuAide.Size = New System.Drawing.Size(245, 22)
        Me.TSMenuAide.Text = "Aide sur lorriren"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(242, 6)
        '
        'TSMenuForum
        '
        Me.TSMenuForum.Image = My.Resources.Resources.af_forum_mini
        Me.TSMenuForum.Name = "TSMenuForum"
        Me.TSMenuForum.Size = New System.Drawing.Size(245, 22)
        Me.TSMenuForum.Text = "Forum (online)"
        '
        'TSMenuFAQ
        '
        Me.TSMenuFAQ.Image = My.Resources.Resources.faq
        Me.TSMenuFAQ.Name = "TSMenuFAQ"
        Me.TSMenuFAQ.Size = New System.Drawing.Size(245, 22)
        Me.TSMenuFAQ.Text = "Foire aux questions (online)"
        '
        'TSMenuContact
        '
        Me.TSMenuContact.Image = My.Resources.Resources.help_f2
        Me.TSMenuContact.Name = "TSMenuContact"
        Me.TSMenuContact.Size = New System.Drawing.Size(245, 22)
        Me.TSMenuContact.Text = "Nous contacter (online)"
        '
        'TSMRecommandation
        '
        Me.TSMRecommandation.Image = My.Resources.Resources.tellfrnd
        Me.TSMRecommandation.Name = "TSMRecommandation"
        Me.TSMRecommandation.Size = New System.Drawing.Size(245, 22)
        Me.TSMRecommandation.Text = "Recommander à un ami (online)"
        '
        'TSMenuDonation
        '
        Me.TSMenuDonation.Name = "TSMenuDonation"
        Me.TSMenuDonation.Size = New System.Drawing.Size(245, 22)
        Me.TSMenuDonation.Text = "Faire un don (online)"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(242, 6)
        '
        'TSMenuApropos
        '
        Me.TSMenuApropos.Image = My.Resources.Resources.ico2
        Me.TSMenuApropos.Name = "TSMenuApropos"
        Me.TSMenuApropos.Size = New System.Drawing.Size(245, 22)
        Me.TSMenuApropos.Text = "A propos"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStrip1.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.ToolStrip1.Size = New System.Drawing.Size(576, 25)
        Me.ToolStrip1.TabIndex = 8
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = My.Resources.Resources.happy
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Margin = New System.Windows.Forms.Padding(30, 1, 10, 2)
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Padding = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ToolStripButton1.Size = New System.Drawing.Size(40, 36)
        Me.ToolStripButton1.Text = "Nouvelle partie"
        Me.ToolStripButton1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.ToolStripButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton2.Image = My.Resources.Resources.kaddressbook
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Margin = New System.Windows.Forms.Padding(0, 1, 5, 2)
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Padding = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ToolStripButton2.Size = New System.Drawing.Size(40, 36)
        Me.ToolStripButton2.Text = "Parties proposées"
        Me.ToolStripButton2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton3.Image = My.Resources.Resources.user_146
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Margin = New System.Windows.Forms.Padding(0, 1, 5, 2)
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Padding = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ToolStripButton3.Size = New System.Drawing.Size(40, 36)
        Me.ToolStripButton3.Text = "Connectés"
        Me.ToolStripButton3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton4.Image = My.Resources.Resources.chat1
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Margin = New System.Windows.Forms.Padding(0, 1, 5, 2)
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Padding = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ToolStripButton4.Size = New System.Drawing.Size(40, 36)
        Me.ToolStripButton4.Text = "Chat"
        Me.ToolStripButton4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton5.Image = My.Resources.Resources.Home1
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton5.Margin = New System.Windows.Forms.Padding(0, 1, 5, 2)
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Padding = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.ToolStripButton5.Size = New System.Drawing.Size(40, 36)
        Me.ToolStripButton5.Text = "ToolStripButton5"
        '
        'ToolStripButton7
        '
        Me.ToolStripButton7.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton7.Image = My.Resources.Resources.appearance
        Me.ToolStripButton7.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton7.Margin = New System.Windows.Forms.Padding(0, 1, 5, 2)
        Me.ToolStripButton7.Name = "ToolStripButton7"
        Me.ToolStripButton7.Size = New System.Drawing.Size(36, 36)
        Me.ToolStripButton7.Text = "ToolStripButton7"
        '
        'ToolStripButton9
        '
        Me.ToolStripButton9.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton9.Image = My.Resources.Resources.message_f2
        Me.ToolStripButton9.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton9.Margin = New System.Windows.Forms.Padding(0, 1, 5, 2)
        Me.ToolStripButton9.Name = "ToolStripButton9"
        Me.ToolStripButton9.Padding = New System.Windows.Forms.Padding(1, 0, 1, 0)
        Me.ToolStripButton9.Size = New System.Drawing.Size(38, 36)
        Me.ToolStripButton9.Text = "ToolStripButton9"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(27, 66)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(314, 130)
        Me.TabControl1.TabIndex = 9
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.LightGray
        Me.TabPage1.Controls.Add(Me.ToolStrip2)
        Me.TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage1.ForeColor = System.Drawing.Color.Maroon
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(306, 104)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "TabPage1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'ToolStrip2
        '
        Me.ToolStrip2.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip2.Location = New System.Drawing.Point(3, 3)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(300, 25)
        Me.ToolStrip2.TabIndex = 0
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'TabPage2
        '
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(306, 104)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "TabPage2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(89, 26)
        Me.ToolStripLabel1.Text = "ToolStripLabel1"
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.Image = My.Resources.Resources._001_01
        Me.ToolStripButton6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Size = New System.Drawing.Size(49, 26)
        Me.ToolStripButton6.Text = "Add"
        '
        'ToolStripButton8
        '
        Me.ToolStripButton8.Image = My.Resources.Resources.addusers_22
        Me.ToolStripButton8.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripButton8.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton8.Name = "ToolStripButton8"
        Me.ToolStripButton8.Size = New System.Drawing.Size(47, 26)
        Me.ToolStripButton8.Text = "(2)"
        '
        'ToolStripButton10
        '
        Me.ToolStripButton10.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton10.Image = My.Resources.Resources.cancel
        Me.ToolStripButton10.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton10.Name = "ToolStripButton10"
        Me.ToolStripButton10.Size = New System.Drawing.Size(23, 26)
        Me.ToolStripButton10.Text = "ToolStripButton10"
        '
        'ToolStripButton11
        '
        Me.ToolStripButton11.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton11.Image = My.Resources.Resources.close
        Me.ToolStripButton11.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton11.Name = "ToolStripButton11"
        Me.ToolStripButton11.Size = New System.Drawing.Size(23, 26)
        Me.ToolStripButton11.Text = "ToolStripButton11"
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Location = New System.Drawing.Point(366, 66)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(59, 56)
        Me.WebBrowser1.TabIndex = 10
        '
        'TLPanelCommand
        '
        Me.TLPanelCommand.BackColor = System.Drawing.Color.Transparent
        Me.TLPanelCommand.ColumnCount = 9
        Me.TLPanelCommand.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TLPanelCommand.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TLPanelCommand.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TLPanelCommand.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TLPanelCommand.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TLPanelCommand.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 80.0!))
        Me.TLPanelCommand.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 140.0!))
        Me.TLPanelCommand.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.TLPanelCommand.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 54.0!))
        Me.TLPanelCommand.Controls.Add(Me.btnChat, 3, 0)
        Me.TLPanelCommand.Controls.Add(Me.btnConnectes, 2, 0)
        Me.TLPanelCommand.Controls.Add(Me.lblSeparator1, 0, 0)
        Me.TLPanelCommand.Controls.Add(Me.Panel1, 5, 0)
        Me.TLPanelCommand.Controls.Add(Me.btnGSList, 6, 0)
        Me.TLPanelCommand.Controls.Add(Me.Button1, 8, 0)
        Me.TLPanelCommand.Controls.Add(Me.Label1, 7, 0)
        Me.TLPanelCommand.Controls.Add(Me.btnNewGame, 1, 0)
        Me.TLPanelCommand.Location = New System.Drawing.Point(27, 207)
        Me.TLPanelCommand.Name = "TLPanelCommand"
        Me.TLPanelCommand.RowCount = 1
        Me.TLPanelCommand.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TLPanelCommand.Size = New System.Drawing.Size(585, 45)
        Me.TLPanelCommand.TabIndex = 18
        '
        'btnChat
        '
        Me.btnChat.AutoSize = True
        Me.btnChat.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnChat.Image = My.Resources.Resources.irc_online
        Me.btnChat.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnChat.Location = New System.Drawing.Point(216, 3)
        Me.btnChat.Margin = New System.Windows.Forms.Padding(3, 3, 8, 3)
        Me.btnChat.Name = "btnChat"
        Me.btnChat.Size = New System.Drawing.Size(89, 33)
        Me.btnChat.TabIndex = 1
        Me.btnChat.Text = "Salons"
        Me.btnChat.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnChat.UseVisualStyleBackColor = True
        '
        'btnConnectes
        '
        Me.btnConnectes.AutoSize = True
        Me.btnConnectes.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnConnectes.Image = My.Resources.Resources.profil
        Me.btnConnectes.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnConnectes.Location = New System.Drawing.Point(104, 3)
        Me.btnConnectes.Margin = New System.Windows.Forms.Padding(3, 3, 8, 3)
        Me.btnConnectes.Name = "btnConnectes"
        Me.btnConnectes.Size = New System.Drawing.Size(101, 33)
        Me.btnConnectes.TabIndex = 3
        Me.btnConnectes.Text = "Connectés"
        Me.btnConnectes.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnConnectes.UseVisualStyleBackColor = True
        '
        'lblSeparator1
        '
        Me.lblSeparator1.AutoSize = True
        Me.lblSeparator1.Location = New System.Drawing.Point(3, 0)
        Me.lblSeparator1.Name = "lblSeparator1"
        Me.lblSeparator1.Size = New System.Drawing.Size(1, 13)
        Me.lblSeparator1.TabIndex = 4
        Me.lblSeparator1.Text = "   "
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Maroon
        Me.Panel1.Location = New System.Drawing.Point(316, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(2, 24)
        Me.Panel1.TabIndex = 6
        '
        'btnGSList
        '
        Me.btnGSList.AutoSize = True
        Me.btnGSList.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.btnGSList.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnGSList.ForeColor = System.Drawing.Color.Firebrick
        Me.btnGSList.Image = My.Resources.Resources.icon_book
        Me.btnGSList.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnGSList.Location = New System.Drawing.Point(324, 3)
        Me.btnGSList.Margin = New System.Windows.Forms.Padding(3, 3, 8, 3)
        Me.btnGSList.Name = "btnGSList"
        Me.btnGSList.Size = New System.Drawing.Size(122, 33)
        Me.btnGSList.TabIndex = 7
        Me.btnGSList.Text = "Parties proposées (00)"
        Me.btnGSList.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnGSList.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(534, 3)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(47, 24)
        Me.Button1.TabIndex = 9
        Me.Button1.Text = "Test"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Image = My.Resources.Resources.profile_sm
        Me.Label1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label1.Location = New System.Drawing.Point(464, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(64, 45)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "0 Ami connecté"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnNewGame
        '
        Me.btnNewGame.AutoSize = True
        Me.btnNewGame.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNewGame.Image = My.Resources.Resources.happy
        Me.btnNewGame.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnNewGame.Location = New System.Drawing.Point(5, 3)
        Me.btnNewGame.Margin = New System.Windows.Forms.Padding(3, 3, 8, 3)
        Me.btnNewGame.Name = "btnNewGame"
        Me.btnNewGame.Size = New System.Drawing.Size(88, 33)
        Me.btnNewGame.TabIndex = 0
        Me.btnNewGame.Text = "Nouvelle partie"
        Me.btnNewGame.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnNewGame.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.lblGameDesc)
        Me.GroupBox2.Location = New System.Drawing.Point(459, 66)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(244, 56)
        Me.GroupBox2.TabIndex = 19
        Me.GroupBox2.TabStop = False
        '
        'lblGameDesc
        '
        Me.lblGameDesc.BackColor = System.Drawing.Color.Transparent
        Me.lblGameDesc.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblGameDesc.Location = New System.Drawing.Point(3, 16)
        Me.lblGameDesc.Name = "lblGameDesc"
        Me.lblGameDesc.Size = New System.Drawing.Size(238, 37)
        Me.lblGameDesc.TabIndex = 1
        Me.lblGameDesc.Text = "Options "
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem13, Me.ToolStripMenuItem14})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(190, 48)
        '
        'ToolStripMenuItem13
        '
        Me.ToolStripMenuItem13.Image = My.Resources.Resources._001_11
        Me.ToolStripMenuItem13.Name = "ToolStripMenuItem13"
        Me.ToolStripMenuItem13.Size = New System.Drawing.Size(189, 22)
        Me.ToolStripMenuItem13.Text = "ToolStripMenuItem13"
        '
        'ToolStripMenuItem14
        '
        Me.ToolStripMenuItem14.Image = My.Resources.Resources.block_contact
        Me.ToolStripMenuItem14.Name = "ToolStripMenuItem14"
        Me.ToolStripMenuItem14.Size = New System.Drawing.Size(189, 22)
        Me.ToolStripMenuItem14.Text = "ToolStripMenuItem14"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(426, 150)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 13)
        Me.Label2.TabIndex = 21
        Me.Label2.Text = "clic droit ici"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(425, 177)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(75, 13)
        Me.Label3.TabIndex = 22
        Me.Label3.Text = "clic gauche ici"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = My.Resources.Resources.user_146
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Location = New System.Drawing.Point(614, 149)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(45, 40)
        Me.PictureBox1.TabIndex = 23
        Me.PictureBox1.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(490, 52)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(62, 15)
        Me.Label4.TabIndex = 24
        Me.Label4.Text = "Ecart: 000"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel1.ColumnCount = 7
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.Controls.Add(Me.Button3, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lblSeparator3, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Button2, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Button4, 4, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Button5, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.PanelTurnProgBar, 5, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(27, 258)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(612, 44)
        Me.TableLayoutPanel1.TabIndex = 25
        '
        'Button3
        '
        Me.Button3.AutoSize = True
        Me.Button3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Image = My.Resources.Resources.happy
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button3.Location = New System.Drawing.Point(111, 3)
        Me.Button3.Margin = New System.Windows.Forms.Padding(3, 3, 8, 3)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(96, 38)
        Me.Button3.TabIndex = 0
        Me.Button3.Tag = "NEW_GAME"
        Me.Button3.Text = "&Nouvelle partie"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button3.UseVisualStyleBackColor = True
        '
        'lblSeparator3
        '
        Me.lblSeparator3.Location = New System.Drawing.Point(3, 0)
        Me.lblSeparator3.Name = "lblSeparator3"
        Me.lblSeparator3.Size = New System.Drawing.Size(18, 41)
        Me.lblSeparator3.TabIndex = 0
        Me.lblSeparator3.Text = "   "
        '
        'Button2
        '
        Me.Button2.AutoSize = True
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button2.Location = New System.Drawing.Point(218, 3)
        Me.Button2.Margin = New System.Windows.Forms.Padding(3, 3, 8, 3)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(83, 38)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "Connectés"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.AutoSize = True
        Me.Button4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Button4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.ForeColor = System.Drawing.Color.Brown
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button4.Location = New System.Drawing.Point(409, 3)
        Me.Button4.Margin = New System.Windows.Forms.Padding(3, 3, 8, 3)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(87, 38)
        Me.Button4.TabIndex = 3
        Me.Button4.Text = "Parties prop..."
        Me.Button4.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.AutoSize = True
        Me.Button5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.Image = CType(resources.GetObject("Button5.Image"), System.Drawing.Image)
        Me.Button5.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button5.Location = New System.Drawing.Point(312, 3)
        Me.Button5.Margin = New System.Windows.Forms.Padding(3, 3, 8, 3)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(86, 38)
        Me.Button5.TabIndex = 2
        Me.Button5.Text = "Salons"
        Me.Button5.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button5.UseVisualStyleBackColor = True
        '
        'PanelTurnProgBar
        '
        Me.PanelTurnProgBar.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelTurnProgBar.Controls.Add(Me.Panel3)
        Me.PanelTurnProgBar.Location = New System.Drawing.Point(507, 3)
        Me.PanelTurnProgBar.Name = "PanelTurnProgBar"
        Me.PanelTurnProgBar.Size = New System.Drawing.Size(102, 25)
        Me.PanelTurnProgBar.TabIndex = 20
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Location = New System.Drawing.Point(-1, -1)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(36, 21)
        Me.Panel3.TabIndex = 0
        '
        'lblTurnProgbar
        '
        Me.lblTurnProgbar.BackColor = System.Drawing.Color.Blue
        Me.lblTurnProgbar.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTurnProgbar.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblTurnProgbar.ForeColor = System.Drawing.Color.Crimson
        Me.lblTurnProgbar.Location = New System.Drawing.Point(674, 171)
        Me.lblTurnProgbar.Name = "lblTurnProgbar"
        Me.lblTurnProgbar.Size = New System.Drawing.Size(45, 25)
        Me.lblTurnProgbar.TabIndex = 0
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.PictureBox2, 0, 0)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(652, 220)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(67, 31)
        Me.TableLayoutPanel2.TabIndex = 26
        '
        'PictureBox2
        '
        Me.PictureBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox2.Location = New System.Drawing.Point(4, 4)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(23, 15)
        Me.PictureBox2.TabIndex = 1
        Me.PictureBox2.TabStop = False
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Location = New System.Drawing.Point(465, 122)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(264, 25)
        Me.Panel2.TabIndex = 27
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Blue
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label5.ForeColor = System.Drawing.Color.Crimson
        Me.Label5.Location = New System.Drawing.Point(-1, -2)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(45, 25)
        Me.Label5.TabIndex = 0
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(659, 277)
        Me.ProgressBar1.MarqueeAnimationSpeed = 1000
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(60, 21)
        Me.ProgressBar1.TabIndex = 28
        Me.ProgressBar1.Value = 50
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(528, 173)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(62, 18)
        Me.FlowLayoutPanel1.TabIndex = 29
        '
        'Panel4
        '
        Me.Panel4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel4.BackColor = System.Drawing.Color.Transparent
        Me.Panel4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel4.Controls.Add(Me.WebBrowser2)
        Me.Panel4.Controls.Add(Me.TabChat)
        Me.Panel4.Controls.Add(Me.TableLayoutPanel3)
        Me.Panel4.Controls.Add(Me.Label6)
        Me.Panel4.Controls.Add(Me.TableLayoutPanel4)
        Me.Panel4.Controls.Add(Me.TableLayoutPanel5)
        Me.Panel4.Controls.Add(Me.Panel5)
        Me.Panel4.Location = New System.Drawing.Point(237, 125)
        Me.Panel4.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Padding = New System.Windows.Forms.Padding(0, 0, 1, 1)
        Me.Panel4.Size = New System.Drawing.Size(264, 425)
        Me.Panel4.TabIndex = 30
        '
        'WebBrowser2
        '
        Me.WebBrowser2.AllowWebBrowserDrop = False
        Me.WebBrowser2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.WebBrowser2.Location = New System.Drawing.Point(0, 338)
        Me.WebBrowser2.Margin = New System.Windows.Forms.Padding(0, 3, 3, 3)
        Me.WebBrowser2.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser2.Name = "WebBrowser2"
        Me.WebBrowser2.Size = New System.Drawing.Size(263, 59)
        Me.WebBrowser2.TabIndex = 18
        '
        'TabChat
        '
        Me.TabChat.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TabChat.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TabChat.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabChat.Location = New System.Drawing.Point(0, 253)
        Me.TabChat.Multiline = True
        Me.TabChat.Name = "TabChat"
        Me.TabChat.Padding = New System.Drawing.Point(5, 3)
        Me.TabChat.SelectedIndex = 0
        Me.TabChat.ShowToolTips = True
        Me.TabChat.Size = New System.Drawing.Size(260, 82)
        Me.TabChat.TabIndex = 17
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.TableLayoutPanel3.ColumnCount = 3
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 32.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 35.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.Button6, 1, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Button7, 2, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Button8, 0, 0)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(0, 208)
        Me.TableLayoutPanel3.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.TableLayoutPanel3.RowCount = 1
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(263, 42)
        Me.TableLayoutPanel3.TabIndex = 16
        '
        'Button6
        '
        Me.Button6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button6.Enabled = False
        Me.Button6.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.Image = CType(resources.GetObject("Button6.Image"), System.Drawing.Image)
        Me.Button6.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button6.Location = New System.Drawing.Point(89, 5)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(78, 34)
        Me.Button6.TabIndex = 5
        Me.Button6.Text = "&Passer"
        Me.Button6.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.Image = CType(resources.GetObject("Button7.Image"), System.Drawing.Image)
        Me.Button7.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button7.Location = New System.Drawing.Point(173, 5)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(87, 34)
        Me.Button7.TabIndex = 6
        Me.Button7.Text = "&Echanger"
        Me.Button7.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.Button8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button8.Enabled = False
        Me.Button8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button8.Image = CType(resources.GetObject("Button8.Image"), System.Drawing.Image)
        Me.Button8.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button8.Location = New System.Drawing.Point(3, 5)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(80, 34)
        Me.Button8.TabIndex = 4
        Me.Button8.Text = "&Valider"
        Me.Button8.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.Label6.ForeColor = System.Drawing.Color.Crimson
        Me.Label6.Location = New System.Drawing.Point(0, 397)
        Me.Label6.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(263, 27)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "Aucune partie proposée"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.ColumnCount = 2
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 55.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 45.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.Label7, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.Label8, 1, 0)
        Me.TableLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(0, 170)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 1
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(263, 38)
        Me.TableLayoutPanel4.TabIndex = 8
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Label7.ForeColor = System.Drawing.Color.Crimson
        Me.Label7.Location = New System.Drawing.Point(0, 0)
        Me.Label7.Margin = New System.Windows.Forms.Padding(0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(144, 38)
        Me.Label7.TabIndex = 9
        Me.Label7.Text = "Aucune partie"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Crimson
        Me.Label8.Location = New System.Drawing.Point(145, 0)
        Me.Label8.Margin = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(118, 38)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "(99) UVWXYZABC"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.BackColor = System.Drawing.Color.Silver
        Me.TableLayoutPanel5.ColumnCount = 1
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(0, 152)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 1
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(263, 18)
        Me.TableLayoutPanel5.TabIndex = 7
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.Transparent
        Me.Panel5.Controls.Add(Me.TableLayoutPanel6)
        Me.Panel5.Controls.Add(Me.ScorePanel2)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(263, 152)
        Me.Panel5.TabIndex = 2
        '
        'TableLayoutPanel6
        '
        Me.TableLayoutPanel6.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel6.ColumnCount = 4
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 67.0!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 68.0!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel6.Controls.Add(Me.PictureBox3, 0, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.Label9, 1, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.Label10, 2, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.Label11, 3, 0)
        Me.TableLayoutPanel6.Dock = System.Windows.Forms.DockStyle.Top
        Me.TableLayoutPanel6.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
        Me.TableLayoutPanel6.Padding = New System.Windows.Forms.Padding(0, 1, 0, 0)
        Me.TableLayoutPanel6.RowCount = 1
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel6.Size = New System.Drawing.Size(263, 41)
        Me.TableLayoutPanel6.TabIndex = 4
        '
        'PictureBox3
        '
        Me.PictureBox3.BackgroundImage = My.Resources.Resources.happy1
        Me.PictureBox3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox3.Location = New System.Drawing.Point(3, 8)
        Me.PictureBox3.Margin = New System.Windows.Forms.Padding(3, 7, 1, 0)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Padding = New System.Windows.Forms.Padding(0, 4, 0, 0)
        Me.PictureBox3.Size = New System.Drawing.Size(16, 33)
        Me.PictureBox3.TabIndex = 19
        Me.PictureBox3.TabStop = False
        '
        'Label9
        '
        Me.Label9.AutoEllipsis = True
        Me.Label9.AutoSize = True
        Me.Label9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label9.Location = New System.Drawing.Point(22, 8)
        Me.Label9.Margin = New System.Windows.Forms.Padding(2, 7, 3, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(62, 33)
        Me.Label9.TabIndex = 4
        Me.Label9.Text = "Ecart: 000"
        '
        'Label10
        '
        Me.Label10.AutoEllipsis = True
        Me.Label10.AutoSize = True
        Me.Label10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(90, 8)
        Me.Label10.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(102, 33)
        Me.Label10.TabIndex = 33
        Me.Label10.Text = "Lettres: 000"
        '
        'Label11
        '
        Me.Label11.AutoEllipsis = True
        Me.Label11.AutoSize = True
        Me.Label11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.DimGray
        Me.Label11.Image = My.Resources.Resources.waiting
        Me.Label11.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label11.Location = New System.Drawing.Point(198, 8)
        Me.Label11.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(62, 33)
        Me.Label11.TabIndex = 36
        Me.Label11.Text = "00:00"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tlpGameInfo
        '
        Me.tlpGameInfo.BackColor = System.Drawing.Color.Transparent
        Me.tlpGameInfo.ColumnCount = 4
        Me.tlpGameInfo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpGameInfo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 67.0!))
        Me.tlpGameInfo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpGameInfo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 68.0!))
        Me.tlpGameInfo.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpGameInfo.Controls.Add(Me.imgEcart, 0, 0)
        Me.tlpGameInfo.Controls.Add(Me.lblEcart, 1, 0)
        Me.tlpGameInfo.Controls.Add(Me.lblNbLettres, 2, 0)
        Me.tlpGameInfo.Controls.Add(Me.lblGlobalTime, 3, 0)
        Me.tlpGameInfo.Location = New System.Drawing.Point(3, 385)
        Me.tlpGameInfo.Name = "tlpGameInfo"
        Me.tlpGameInfo.Padding = New System.Windows.Forms.Padding(0, 1, 0, 0)
        Me.tlpGameInfo.RowCount = 1
        Me.tlpGameInfo.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpGameInfo.Size = New System.Drawing.Size(253, 67)
        Me.tlpGameInfo.TabIndex = 31
        '
        'imgEcart
        '
        Me.imgEcart.BackgroundImage = My.Resources.Resources.happy1
        Me.imgEcart.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.imgEcart.Dock = System.Windows.Forms.DockStyle.Fill
        Me.imgEcart.Location = New System.Drawing.Point(3, 8)
        Me.imgEcart.Margin = New System.Windows.Forms.Padding(3, 7, 1, 0)
        Me.imgEcart.Name = "imgEcart"
        Me.imgEcart.Padding = New System.Windows.Forms.Padding(0, 4, 0, 0)
        Me.imgEcart.Size = New System.Drawing.Size(16, 59)
        Me.imgEcart.TabIndex = 19
        Me.imgEcart.TabStop = False
        '
        'lblEcart
        '
        Me.lblEcart.AutoEllipsis = True
        Me.lblEcart.AutoSize = True
        Me.lblEcart.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblEcart.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEcart.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEcart.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblEcart.Location = New System.Drawing.Point(22, 8)
        Me.lblEcart.Margin = New System.Windows.Forms.Padding(2, 7, 3, 0)
        Me.lblEcart.Name = "lblEcart"
        Me.lblEcart.Size = New System.Drawing.Size(62, 59)
        Me.lblEcart.TabIndex = 4
        Me.lblEcart.Text = "Ecart: 000"
        '
        'lblNbLettres
        '
        Me.lblNbLettres.AutoEllipsis = True
        Me.lblNbLettres.AutoSize = True
        Me.lblNbLettres.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblNbLettres.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNbLettres.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNbLettres.Location = New System.Drawing.Point(90, 8)
        Me.lblNbLettres.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.lblNbLettres.Name = "lblNbLettres"
        Me.lblNbLettres.Size = New System.Drawing.Size(92, 59)
        Me.lblNbLettres.TabIndex = 33
        Me.lblNbLettres.Text = "Lettres: 000"
        '
        'lblGlobalTime
        '
        Me.lblGlobalTime.AutoEllipsis = True
        Me.lblGlobalTime.AutoSize = True
        Me.lblGlobalTime.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblGlobalTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGlobalTime.ForeColor = System.Drawing.Color.DimGray
        Me.lblGlobalTime.Image = My.Resources.Resources.waiting
        Me.lblGlobalTime.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblGlobalTime.Location = New System.Drawing.Point(188, 8)
        Me.lblGlobalTime.Margin = New System.Windows.Forms.Padding(3, 7, 3, 0)
        Me.lblGlobalTime.Name = "lblGlobalTime"
        Me.lblGlobalTime.Size = New System.Drawing.Size(62, 59)
        Me.lblGlobalTime.TabIndex = 36
        Me.lblGlobalTime.Text = "00:00"
        Me.lblGlobalTime.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TableLayoutPanel7
        '
        Me.TableLayoutPanel7.ColumnCount = 1
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel7.Controls.Add(Me.Label15, 0, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.Label16, 0, 1)
        Me.TableLayoutPanel7.Location = New System.Drawing.Point(31, 324)
        Me.TableLayoutPanel7.Name = "TableLayoutPanel7"
        Me.TableLayoutPanel7.RowCount = 2
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel7.Size = New System.Drawing.Size(89, 48)
        Me.TableLayoutPanel7.TabIndex = 33
        '
        'Label15
        '
        Me.Label15.AutoEllipsis = True
        Me.Label15.AutoSize = True
        Me.Label15.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label15.Location = New System.Drawing.Point(3, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(83, 24)
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "Un label qui peut etre long"
        '
        'Label16
        '
        Me.Label16.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label16.Location = New System.Drawing.Point(3, 24)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(83, 13)
        Me.Label16.TabIndex = 1
        Me.Label16.Text = "Label16"
        '
        'TableLayoutPanel8
        '
        Me.TableLayoutPanel8.ColumnCount = 2
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel8.Controls.Add(Me.Label12, 0, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.Label13, 1, 0)
        Me.TableLayoutPanel8.Location = New System.Drawing.Point(12, 463)
        Me.TableLayoutPanel8.Name = "TableLayoutPanel8"
        Me.TableLayoutPanel8.RowCount = 1
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 48.48485!))
        Me.TableLayoutPanel8.Size = New System.Drawing.Size(179, 40)
        Me.TableLayoutPanel8.TabIndex = 34
        '
        'Label12
        '
        Me.Label12.AutoEllipsis = True
        Me.Label12.Location = New System.Drawing.Point(3, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(84, 13)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "Un label tres long, mais surtout tres tres long"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(93, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(45, 13)
        Me.Label13.TabIndex = 1
        Me.Label13.Text = "Label13"
        '
        'ScorePanel2
        '
        Me.ScorePanel2.AutoScroll = True
        Me.ScorePanel2.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.ScorePanel2.ColumnCount = 4
        Me.ScorePanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.0!))
        Me.ScorePanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 49.0!))
        Me.ScorePanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        Me.ScorePanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.ScorePanel2.Location = New System.Drawing.Point(0, 0)
        Me.ScorePanel2.Margin = New System.Windows.Forms.Padding(1)
        Me.ScorePanel2.Name = "ScorePanel2"
        Me.ScorePanel2.RowCount = 4
        Me.ScorePanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.ScorePanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.ScorePanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.ScorePanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.ScorePanel2.Size = New System.Drawing.Size(263, 102)
        Me.ScorePanel2.TabIndex = 3
        '
        'FlowLayoutPanel2
        '
        Me.FlowLayoutPanel2.Controls.Add(Me.Label14)
        Me.FlowLayoutPanel2.Controls.Add(Me.Label17)
        Me.FlowLayoutPanel2.Location = New System.Drawing.Point(12, 538)
        Me.FlowLayoutPanel2.Name = "FlowLayoutPanel2"
        Me.FlowLayoutPanel2.Size = New System.Drawing.Size(157, 26)
        Me.FlowLayoutPanel2.TabIndex = 35
        '
        'Label14
        '
        Me.Label14.AutoEllipsis = True
        Me.Label14.Location = New System.Drawing.Point(3, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(44, 11)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "Un label tres long, mais surtout tres long"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(53, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(45, 13)
        Me.Label17.TabIndex = 1
        Me.Label17.Text = "Label17"
        '
        'frmBackup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(576, 576)
        Me.Controls.Add(Me.FlowLayoutPanel2)
        Me.Controls.Add(Me.TableLayoutPanel7)
        Me.Controls.Add(Me.TableLayoutPanel8)
        Me.Controls.Add(Me.tlpGameInfo)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.FlowLayoutPanel1)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.lblTurnProgbar)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.TableLayoutPanel2)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TLPanelCommand)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.WebBrowser1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Name = "frmBackup"
        Me.Text = "Sauvegarde des elements"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TLPanelCommand.ResumeLayout(False)
        Me.TLPanelCommand.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.PanelTurnProgBar.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.TableLayoutPanel6.ResumeLayout(False)
        Me.TableLayoutPanel6.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tlpGameInfo.ResumeLayout(False)
        Me.tlpGameInfo.PerformLayout()
        CType(Me.imgEcart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel7.ResumeLayout(False)
        Me.TableLayoutPanel7.PerformLayout()
        Me.TableLayoutPanel8.ResumeLayout(False)
        Me.TableLayoutPanel8.PerformLayout()
        Me.FlowLayoutPanel2.ResumeLayout(False)
        Me.FlowLayoutPanel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FichierToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSMConnexion As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMenuQuitter As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PartieEnCoursToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RecommencerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AbandonnerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EnregistrerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NouvellePartieToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContreLordinateurToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMGGameClassicCreate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RejoindreUnePartieDuplicateToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem12 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RestaurerUnePartieSauvegardéToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListeDesConnectésToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ListeDesConnectésToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents JoueursLibresToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NoterUnJoueurToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VoirUneFicheToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SignalerUnAbusToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ParametresToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GrilleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ArrierePlanToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QuadrillageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LettresToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SonToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MasquerLaFenetreToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMenuAide As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSMenuForum As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMenuFAQ As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMenuContact As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMRecommandation As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMenuDonation As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSMenuApropos As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton9 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents ToolStripButton8 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton10 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton11 As System.Windows.Forms.ToolStripButton

    Friend WithEvents TLPanelCommand As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnChat As System.Windows.Forms.Button
    Friend WithEvents btnConnectes As System.Windows.Forms.Button
    Friend WithEvents lblSeparator1 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnGSList As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnNewGame As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lblGameDesc As System.Windows.Forms.Label
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem13 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem14 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents lblSeparator3 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents PanelTurnProgBar As System.Windows.Forms.Panel
    Friend WithEvents lblTurnProgbar As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents WebBrowser2 As System.Windows.Forms.WebBrowser
    Friend WithEvents TabChat As System.Windows.Forms.TabControl
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel5 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents TableLayoutPanel6 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ScorePanel2 As scorePanel
    Friend WithEvents tlpGameInfo As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents imgEcart As System.Windows.Forms.PictureBox
    Friend WithEvents lblEcart As System.Windows.Forms.Label
    Friend WithEvents lblNbLettres As System.Windows.Forms.Label
    Friend WithEvents lblGlobalTime As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel7 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel8 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents FlowLayoutPanel2 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
End Class
