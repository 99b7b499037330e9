<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmChat
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmChat))
        Me.PanelChat = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TLPanelSendMessage = New System.Windows.Forms.TableLayoutPanel()
        Me.BtnSend = New System.Windows.Forms.Button()
        Me.btnSmileys = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbDestinataire = New System.Windows.Forms.ComboBox()
        Me.TxtMessage = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TabChat = New System.Windows.Forms.TabControl()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.popupMenu1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TSMSelectedUser = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSMPopInvite = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMPopMessagePrive = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMCopyName = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMPOPChanInvite = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSMNoter = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMPopViewProfile = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMPopMiniFiche = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSMPopFriendAdd = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMPopIgnoreAdd = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSMAbuseReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMPOPBan = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ExWbAds = New lorriren.ExtendedWebBrowser()
        Me.PanelChat.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TLPanelSendMessage.SuspendLayout()
        Me.popupMenu1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelChat
        '
        Me.PanelChat.BackColor = System.Drawing.Color.Transparent
        Me.PanelChat.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PanelChat.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelChat.Controls.Add(Me.ExWbAds)
        Me.PanelChat.Controls.Add(Me.Panel1)
        Me.PanelChat.Controls.Add(Me.TabChat)
        Me.PanelChat.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelChat.Location = New System.Drawing.Point(0, 0)
        Me.PanelChat.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.PanelChat.Name = "PanelChat"
        Me.PanelChat.Size = New System.Drawing.Size(901, 497)
        Me.PanelChat.TabIndex = 17
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.TLPanelSendMessage)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 405)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(899, 90)
        Me.Panel1.TabIndex = 1
        '
        'TLPanelSendMessage
        '
        Me.TLPanelSendMessage.BackColor = System.Drawing.Color.Transparent
        Me.TLPanelSendMessage.ColumnCount = 4
        Me.TLPanelSendMessage.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TLPanelSendMessage.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TLPanelSendMessage.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.TLPanelSendMessage.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TLPanelSendMessage.Controls.Add(Me.BtnSend, 3, 1)
        Me.TLPanelSendMessage.Controls.Add(Me.btnSmileys, 3, 0)
        Me.TLPanelSendMessage.Controls.Add(Me.Label2, 1, 0)
        Me.TLPanelSendMessage.Controls.Add(Me.cmbDestinataire, 2, 0)
        Me.TLPanelSendMessage.Controls.Add(Me.TxtMessage, 0, 1)
        Me.TLPanelSendMessage.Controls.Add(Me.Label1, 0, 0)
        Me.TLPanelSendMessage.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TLPanelSendMessage.Location = New System.Drawing.Point(0, 2)
        Me.TLPanelSendMessage.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.TLPanelSendMessage.Name = "TLPanelSendMessage"
        Me.TLPanelSendMessage.RowCount = 2
        Me.TLPanelSendMessage.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TLPanelSendMessage.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TLPanelSendMessage.Size = New System.Drawing.Size(897, 86)
        Me.TLPanelSendMessage.TabIndex = 18
        '
        'BtnSend
        '
        Me.BtnSend.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnSend.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BtnSend.Enabled = False
        Me.BtnSend.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSend.Location = New System.Drawing.Point(721, 47)
        Me.BtnSend.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.BtnSend.Name = "BtnSend"
        Me.BtnSend.Size = New System.Drawing.Size(171, 35)
        Me.BtnSend.TabIndex = 3
        Me.BtnSend.Text = "OK"
        Me.BtnSend.UseVisualStyleBackColor = True
        '
        'btnSmileys
        '
        Me.btnSmileys.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSmileys.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnSmileys.Image = CType(resources.GetObject("btnSmileys.Image"), System.Drawing.Image)
        Me.btnSmileys.Location = New System.Drawing.Point(721, 4)
        Me.btnSmileys.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.btnSmileys.Name = "btnSmileys"
        Me.btnSmileys.Size = New System.Drawing.Size(171, 35)
        Me.btnSmileys.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.btnSmileys, "Inserer des smileys")
        Me.btnSmileys.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoEllipsis = True
        Me.Label2.AutoSize = True
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label2.Location = New System.Drawing.Point(270, 0)
        Me.Label2.Margin = New System.Windows.Forms.Padding(1, 0, 3, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(85, 43)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "à "
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.Label2, "Destinataire du message")
        '
        'cmbDestinataire
        '
        Me.cmbDestinataire.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbDestinataire.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDestinataire.FormattingEnabled = True
        Me.cmbDestinataire.Location = New System.Drawing.Point(363, 4)
        Me.cmbDestinataire.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.cmbDestinataire.Name = "cmbDestinataire"
        Me.cmbDestinataire.Size = New System.Drawing.Size(348, 28)
        Me.cmbDestinataire.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.cmbDestinataire, "Selectionner ou saisir un destinataire pour le message")
        '
        'TxtMessage
        '
        Me.TLPanelSendMessage.SetColumnSpan(Me.TxtMessage, 3)
        Me.TxtMessage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TxtMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtMessage.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.TxtMessage.Location = New System.Drawing.Point(5, 47)
        Me.TxtMessage.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.TxtMessage.MaxLength = 200
        Me.TxtMessage.Name = "TxtMessage"
        Me.TxtMessage.Size = New System.Drawing.Size(706, 26)
        Me.TxtMessage.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Location = New System.Drawing.Point(5, 0)
        Me.Label1.Margin = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(264, 43)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Message"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabChat
        '
        Me.TabChat.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabChat.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TabChat.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabChat.ImageList = Me.ImageList1
        Me.TabChat.Location = New System.Drawing.Point(0, -1)
        Me.TabChat.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.TabChat.Multiline = True
        Me.TabChat.Name = "TabChat"
        Me.TabChat.Padding = New System.Drawing.Point(5, 3)
        Me.TabChat.SelectedIndex = 0
        Me.TabChat.ShowToolTips = True
        Me.TabChat.Size = New System.Drawing.Size(900, 353)
        Me.TabChat.TabIndex = 0
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "message_f2.png")
        Me.ImageList1.Images.SetKeyName(1, "tellfrnd.gif")
        Me.ImageList1.Images.SetKeyName(2, "help (2).gif")
        Me.ImageList1.Images.SetKeyName(3, "af_forum_mini.gif")
        Me.ImageList1.Images.SetKeyName(4, "b_language.png")
        Me.ImageList1.Images.SetKeyName(5, "help_f2.png")
        Me.ImageList1.Images.SetKeyName(6, "participer.gif")
        Me.ImageList1.Images.SetKeyName(7, "support.gif")
        Me.ImageList1.Images.SetKeyName(8, "chat (2).gif")
        Me.ImageList1.Images.SetKeyName(9, "b_controlpanel.png")
        Me.ImageList1.Images.SetKeyName(10, "star_blue_16.gif")
        Me.ImageList1.Images.SetKeyName(11, "star_orange_16.gif")
        Me.ImageList1.Images.SetKeyName(12, "star_pink.gif")
        Me.ImageList1.Images.SetKeyName(13, "customer_service.png")
        Me.ImageList1.Images.SetKeyName(14, "public_16.png")
        Me.ImageList1.Images.SetKeyName(15, "help3_12.png")
        '
        'popupMenu1
        '
        Me.popupMenu1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.popupMenu1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.popupMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSMSelectedUser, Me.ToolStripSeparator1, Me.TSMPopInvite, Me.TSMPopMessagePrive, Me.TSMCopyName, Me.TSMPOPChanInvite, Me.ToolStripSeparator2, Me.TSMNoter, Me.TSMPopViewProfile, Me.TSMPopMiniFiche, Me.ToolStripSeparator3, Me.TSMPopFriendAdd, Me.TSMPopIgnoreAdd, Me.ToolStripSeparator4, Me.TSMAbuseReport, Me.TSMPOPBan})
        Me.popupMenu1.Name = "popupMenu1"
        Me.popupMenu1.Size = New System.Drawing.Size(240, 337)
        '
        'TSMSelectedUser
        '
        Me.TSMSelectedUser.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSMSelectedUser.Name = "TSMSelectedUser"
        Me.TSMSelectedUser.Size = New System.Drawing.Size(60, 20)
        Me.TSMSelectedUser.Text = "Pseudo"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(236, 6)
        '
        'TSMPopInvite
        '
        Me.TSMPopInvite.Image = My.Resources.Resources.Soif11_18
        Me.TSMPopInvite.Name = "TSMPopInvite"
        Me.TSMPopInvite.Size = New System.Drawing.Size(239, 26)
        Me.TSMPopInvite.Text = "Inviter à rejoindre la partie"
        '
        'TSMPopMessagePrive
        '
        Me.TSMPopMessagePrive.Image = My.Resources.Resources.tellfrnd
        Me.TSMPopMessagePrive.Name = "TSMPopMessagePrive"
        Me.TSMPopMessagePrive.Size = New System.Drawing.Size(239, 26)
        Me.TSMPopMessagePrive.Text = "Message privé"
        '
        'TSMCopyName
        '
        Me.TSMCopyName.Image = My.Resources.Resources.paste_16
        Me.TSMCopyName.Name = "TSMCopyName"
        Me.TSMCopyName.Size = New System.Drawing.Size(239, 26)
        Me.TSMCopyName.Text = "Copier vers message"
        '
        'TSMPOPChanInvite
        '
        Me.TSMPOPChanInvite.Image = My.Resources.Resources.addusers_22
        Me.TSMPOPChanInvite.Name = "TSMPOPChanInvite"
        Me.TSMPOPChanInvite.Size = New System.Drawing.Size(239, 26)
        Me.TSMPOPChanInvite.Text = "Inviter dans un salon"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(236, 6)
        '
        'TSMNoter
        '
        Me.TSMNoter.Image = My.Resources.Resources.write
        Me.TSMNoter.Name = "TSMNoter"
        Me.TSMNoter.Size = New System.Drawing.Size(239, 26)
        Me.TSMNoter.Text = "Noter"
        '
        'TSMPopViewProfile
        '
        Me.TSMPopViewProfile.Image = My.Resources.Resources.card
        Me.TSMPopViewProfile.Name = "TSMPopViewProfile"
        Me.TSMPopViewProfile.Size = New System.Drawing.Size(239, 26)
        Me.TSMPopViewProfile.Text = "Voir la fiche"
        '
        'TSMPopMiniFiche
        '
        Me.TSMPopMiniFiche.Name = "TSMPopMiniFiche"
        Me.TSMPopMiniFiche.Size = New System.Drawing.Size(239, 26)
        Me.TSMPopMiniFiche.Text = "Fiche statistique"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(236, 6)
        '
        'TSMPopFriendAdd
        '
        Me.TSMPopFriendAdd.Image = My.Resources.Resources.profile_sm
        Me.TSMPopFriendAdd.Name = "TSMPopFriendAdd"
        Me.TSMPopFriendAdd.Size = New System.Drawing.Size(239, 26)
        Me.TSMPopFriendAdd.Text = "Ajouter comme ami"
        '
        'TSMPopIgnoreAdd
        '
        Me.TSMPopIgnoreAdd.Image = My.Resources.Resources.mem_main
        Me.TSMPopIgnoreAdd.Name = "TSMPopIgnoreAdd"
        Me.TSMPopIgnoreAdd.Size = New System.Drawing.Size(239, 26)
        Me.TSMPopIgnoreAdd.Text = "Ignorer"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(236, 6)
        '
        'TSMAbuseReport
        '
        Me.TSMAbuseReport.Image = My.Resources.Resources.claim
        Me.TSMAbuseReport.Name = "TSMAbuseReport"
        Me.TSMAbuseReport.Size = New System.Drawing.Size(239, 26)
        Me.TSMAbuseReport.Text = "Signaler un abus"
        '
        'TSMPOPBan
        '
        Me.TSMPOPBan.Image = My.Resources.Resources.block_contact
        Me.TSMPOPBan.Name = "TSMPOPBan"
        Me.TSMPOPBan.Size = New System.Drawing.Size(239, 26)
        Me.TSMPOPBan.Text = "Bannir ce joueur"
        '
        'ExWbAds
        '
        Me.ExWbAds.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ExWbAds.Location = New System.Drawing.Point(0, 339)
        Me.ExWbAds.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.ExWbAds.MinimumSize = New System.Drawing.Size(27, 25)
        Me.ExWbAds.Name = "ExWbAds"
        Me.ExWbAds.ScriptErrorsSuppressed = True
        Me.ExWbAds.ScrollBarsEnabled = False
        Me.ExWbAds.Size = New System.Drawing.Size(899, 66)
        Me.ExWbAds.TabIndex = 2
        '
        'frmChat
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(901, 497)
        Me.Controls.Add(Me.PanelChat)
        Me.DoubleBuffered = True
        Me.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.Name = "frmChat"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.PanelChat.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.TLPanelSendMessage.ResumeLayout(False)
        Me.TLPanelSendMessage.PerformLayout()
        Me.popupMenu1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelChat As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TLPanelSendMessage As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents BtnSend As System.Windows.Forms.Button
    Friend WithEvents btnSmileys As System.Windows.Forms.Button
    Friend WithEvents cmbDestinataire As System.Windows.Forms.ComboBox
    Friend WithEvents TxtMessage As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TabChat As System.Windows.Forms.TabControl
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents popupMenu1 As System.Windows.Forms.ContextMenuStrip
    Friend TSMSelectedUser As ToolStripLabel
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents TSMPopInvite As ToolStripMenuItem
    Friend WithEvents TSMPopMessagePrive As ToolStripMenuItem
    Friend WithEvents TSMPopViewProfile As ToolStripMenuItem
    Friend WithEvents TSMNoter As ToolStripMenuItem
    Friend WithEvents TSMPopFriendAdd As ToolStripMenuItem
    Friend WithEvents TSMPopIgnoreAdd As ToolStripMenuItem
    Friend WithEvents TSMPOPBan As ToolStripMenuItem
    Friend WithEvents TSMAbuseReport As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents TSMCopyName As ToolStripMenuItem
    Friend WithEvents TSMPOPChanInvite As ToolStripMenuItem
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents Label2 As Label
    Friend WithEvents TSMPopMiniFiche As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As ToolStripSeparator
    Friend WithEvents ExWbAds As ExtendedWebBrowser
End Class
