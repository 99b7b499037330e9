<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUserList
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUserList))
        Me.gridUserList = New System.Windows.Forms.DataGridView()
        Me.lblDesc = New System.Windows.Forms.Label()
        Me.btnGameInvite = New System.Windows.Forms.Button()
        Me.btnPrivateMsg = New System.Windows.Forms.Button()
        Me.btnAddFriend = New System.Windows.Forms.Button()
        Me.btnIgnore = New System.Windows.Forms.Button()
        Me.btnViewProfile = New System.Windows.Forms.Button()
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.lblUserAvailable = New System.Windows.Forms.Label()
        Me.btnNote = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnInviteInChannel = New System.Windows.Forms.Button()
        Me.btnUserAvailable = New System.Windows.Forms.Button()
        Me.btnBan = New System.Windows.Forms.Button()
        Me.lklUserAvail = New System.Windows.Forms.LinkLabel()
        Me.cmbSort = New System.Windows.Forms.ComboBox()
        Me.txtPseudoSearch = New System.Windows.Forms.TextBox()
        Me.lblPseudoSearch = New System.Windows.Forms.Label()
        CType(Me.gridUserList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gridUserList
        '
        Me.gridUserList.AllowUserToOrderColumns = True
        Me.gridUserList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridUserList.Location = New System.Drawing.Point(12, 76)
        Me.gridUserList.Name = "gridUserList"
        Me.gridUserList.Size = New System.Drawing.Size(586, 297)
        Me.gridUserList.TabIndex = 4
        Me.gridUserList.VirtualMode = True
        '
        'lblDesc
        '
        Me.lblDesc.BackColor = System.Drawing.Color.Transparent
        Me.lblDesc.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDesc.ForeColor = System.Drawing.Color.Chocolate
        Me.lblDesc.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblDesc.Location = New System.Drawing.Point(8, 0)
        Me.lblDesc.Name = "lblDesc"
        Me.lblDesc.Size = New System.Drawing.Size(585, 34)
        Me.lblDesc.TabIndex = 26
        Me.lblDesc.Text = "Liste des connectés"
        Me.lblDesc.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnGameInvite
        '
        Me.btnGameInvite.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnGameInvite.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.btnGameInvite.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGameInvite.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnGameInvite.Image = My.Resources.Resources.Soif11_18
        Me.btnGameInvite.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnGameInvite.Location = New System.Drawing.Point(12, 379)
        Me.btnGameInvite.Name = "btnGameInvite"
        Me.btnGameInvite.Padding = New System.Windows.Forms.Padding(0, 0, 5, 0)
        Me.btnGameInvite.Size = New System.Drawing.Size(79, 32)
        Me.btnGameInvite.TabIndex = 5
        Me.btnGameInvite.Text = "Inviter"
        Me.btnGameInvite.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnGameInvite, "Inviter à faire une partie")
        Me.btnGameInvite.UseVisualStyleBackColor = True
        '
        'btnPrivateMsg
        '
        Me.btnPrivateMsg.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrivateMsg.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.btnPrivateMsg.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrivateMsg.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnPrivateMsg.Image = My.Resources.Resources.tellfrnd
        Me.btnPrivateMsg.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPrivateMsg.Location = New System.Drawing.Point(97, 379)
        Me.btnPrivateMsg.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.btnPrivateMsg.Name = "btnPrivateMsg"
        Me.btnPrivateMsg.Padding = New System.Windows.Forms.Padding(0, 0, 4, 0)
        Me.btnPrivateMsg.Size = New System.Drawing.Size(110, 32)
        Me.btnPrivateMsg.TabIndex = 6
        Me.btnPrivateMsg.Text = "Message privé"
        Me.btnPrivateMsg.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnPrivateMsg, "Envoyer un message privé")
        Me.btnPrivateMsg.UseVisualStyleBackColor = True
        '
        'btnAddFriend
        '
        Me.btnAddFriend.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAddFriend.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.btnAddFriend.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddFriend.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnAddFriend.Image = My.Resources.Resources.profile_sm
        Me.btnAddFriend.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAddFriend.Location = New System.Drawing.Point(398, 379)
        Me.btnAddFriend.Name = "btnAddFriend"
        Me.btnAddFriend.Padding = New System.Windows.Forms.Padding(0, 0, 5, 0)
        Me.btnAddFriend.Size = New System.Drawing.Size(107, 32)
        Me.btnAddFriend.TabIndex = 9
        Me.btnAddFriend.Text = "Ajouter un ami"
        Me.btnAddFriend.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnAddFriend, "Ajouter à votre liste d'amis")
        Me.btnAddFriend.UseVisualStyleBackColor = True
        '
        'btnIgnore
        '
        Me.btnIgnore.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnIgnore.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.btnIgnore.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnIgnore.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnIgnore.Image = My.Resources.Resources.mem_main
        Me.btnIgnore.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnIgnore.Location = New System.Drawing.Point(511, 379)
        Me.btnIgnore.Name = "btnIgnore"
        Me.btnIgnore.Padding = New System.Windows.Forms.Padding(0, 0, 5, 0)
        Me.btnIgnore.Size = New System.Drawing.Size(87, 32)
        Me.btnIgnore.TabIndex = 10
        Me.btnIgnore.Text = "Ignorer"
        Me.btnIgnore.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnIgnore, "Ajouter à votre liste noire")
        Me.btnIgnore.UseVisualStyleBackColor = True
        '
        'btnViewProfile
        '
        Me.btnViewProfile.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnViewProfile.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.btnViewProfile.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnViewProfile.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnViewProfile.Image = My.Resources.Resources.card_16
        Me.btnViewProfile.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnViewProfile.Location = New System.Drawing.Point(213, 379)
        Me.btnViewProfile.Name = "btnViewProfile"
        Me.btnViewProfile.Padding = New System.Windows.Forms.Padding(0, 0, 5, 0)
        Me.btnViewProfile.Size = New System.Drawing.Size(95, 32)
        Me.btnViewProfile.TabIndex = 7
        Me.btnViewProfile.Text = "Voir la fiche"
        Me.btnViewProfile.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnViewProfile, "Voir la fiche")
        Me.btnViewProfile.UseVisualStyleBackColor = True
        '
        'btnRefresh
        '
        Me.btnRefresh.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRefresh.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.btnRefresh.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefresh.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnRefresh.Image = My.Resources.Resources.aide2
        Me.btnRefresh.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRefresh.Location = New System.Drawing.Point(398, 418)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(107, 30)
        Me.btnRefresh.TabIndex = 14
        Me.btnRefresh.Text = "Actualiser la liste"
        Me.btnRefresh.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnRefresh, "Actualiser la liste")
        Me.btnRefresh.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCancel.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.btnCancel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCancel.Image = CType(resources.GetObject("btnCancel.Image"), System.Drawing.Image)
        Me.btnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancel.Location = New System.Drawing.Point(511, 417)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(87, 32)
        Me.btnCancel.TabIndex = 15
        Me.btnCancel.Text = "Fermer"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnCancel, "Fermer")
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'lblUserAvailable
        '
        Me.lblUserAvailable.BackColor = System.Drawing.Color.Transparent
        Me.lblUserAvailable.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblUserAvailable.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblUserAvailable.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblUserAvailable.Image = My.Resources.Resources.person116
        Me.lblUserAvailable.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblUserAvailable.Location = New System.Drawing.Point(511, 0)
        Me.lblUserAvailable.Name = "lblUserAvailable"
        Me.lblUserAvailable.Size = New System.Drawing.Size(94, 18)
        Me.lblUserAvailable.TabIndex = 37
        Me.lblUserAvailable.Text = "Joueurs libres"
        Me.lblUserAvailable.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.lblUserAvailable, "Afficher la liste des joueurs libres")
        Me.lblUserAvailable.Visible = False
        '
        'btnNote
        '
        Me.btnNote.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNote.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.btnNote.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnNote.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnNote.Image = My.Resources.Resources.write_16
        Me.btnNote.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNote.Location = New System.Drawing.Point(313, 379)
        Me.btnNote.Name = "btnNote"
        Me.btnNote.Padding = New System.Windows.Forms.Padding(0, 0, 5, 0)
        Me.btnNote.Size = New System.Drawing.Size(79, 32)
        Me.btnNote.TabIndex = 8
        Me.btnNote.Text = "Noter "
        Me.btnNote.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnNote, "Donner une note")
        Me.btnNote.UseVisualStyleBackColor = True
        '
        'btnInviteInChannel
        '
        Me.btnInviteInChannel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnInviteInChannel.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.btnInviteInChannel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnInviteInChannel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnInviteInChannel.Image = My.Resources.Resources.addusers_22
        Me.btnInviteInChannel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnInviteInChannel.Location = New System.Drawing.Point(97, 421)
        Me.btnInviteInChannel.Name = "btnInviteInChannel"
        Me.btnInviteInChannel.Padding = New System.Windows.Forms.Padding(0, 0, 4, 0)
        Me.btnInviteInChannel.Size = New System.Drawing.Size(110, 28)
        Me.btnInviteInChannel.TabIndex = 11
        Me.btnInviteInChannel.Text = "Inviter salon"
        Me.btnInviteInChannel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnInviteInChannel, "Inviter cet utilisateur dans un salon de discussion")
        Me.btnInviteInChannel.UseVisualStyleBackColor = True
        '
        'btnUserAvailable
        '
        Me.btnUserAvailable.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnUserAvailable.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.btnUserAvailable.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUserAvailable.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnUserAvailable.Image = My.Resources.Resources.person116
        Me.btnUserAvailable.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUserAvailable.Location = New System.Drawing.Point(213, 420)
        Me.btnUserAvailable.Name = "btnUserAvailable"
        Me.btnUserAvailable.Padding = New System.Windows.Forms.Padding(0, 0, 1, 0)
        Me.btnUserAvailable.Size = New System.Drawing.Size(95, 28)
        Me.btnUserAvailable.TabIndex = 12
        Me.btnUserAvailable.Text = "Joueurs libres"
        Me.btnUserAvailable.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnUserAvailable, "Voir uniquement les joueurs libres")
        Me.btnUserAvailable.UseVisualStyleBackColor = True
        '
        'btnBan
        '
        Me.btnBan.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnBan.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.btnBan.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBan.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnBan.Image = My.Resources.Resources.block_contact
        Me.btnBan.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnBan.Location = New System.Drawing.Point(314, 420)
        Me.btnBan.Name = "btnBan"
        Me.btnBan.Size = New System.Drawing.Size(79, 29)
        Me.btnBan.TabIndex = 13
        Me.btnBan.Text = "Bannir"
        Me.ToolTip1.SetToolTip(Me.btnBan, "Fermer")
        Me.btnBan.UseVisualStyleBackColor = True
        Me.btnBan.Visible = False
        '
        'lklUserAvail
        '
        Me.lklUserAvail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lklUserAvail.Image = My.Resources.Resources.person116
        Me.lklUserAvail.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lklUserAvail.Location = New System.Drawing.Point(153, 50)
        Me.lklUserAvail.Name = "lklUserAvail"
        Me.lklUserAvail.Size = New System.Drawing.Size(142, 20)
        Me.lklUserAvail.TabIndex = 1
        Me.lklUserAvail.TabStop = True
        Me.lklUserAvail.Text = "Voir les joueurs libres"
        Me.lklUserAvail.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ToolTip1.SetToolTip(Me.lklUserAvail, "Voir uniquement les joueurs libres")
        '
        'cmbSort
        '
        Me.cmbSort.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSort.FormattingEnabled = True
        Me.cmbSort.Items.AddRange(New Object() {"Trier par", "Pseudo", "PM", "Note", "Privilège", "Fair_Play", "Joueurs libres"})
        Me.cmbSort.Location = New System.Drawing.Point(12, 48)
        Me.cmbSort.Name = "cmbSort"
        Me.cmbSort.Size = New System.Drawing.Size(122, 21)
        Me.cmbSort.TabIndex = 0
        '
        'txtPseudoSearch
        '
        Me.txtPseudoSearch.Location = New System.Drawing.Point(481, 50)
        Me.txtPseudoSearch.Name = "txtPseudoSearch"
        Me.txtPseudoSearch.Size = New System.Drawing.Size(117, 20)
        Me.txtPseudoSearch.TabIndex = 3
        '
        'lblPseudoSearch
        '
        Me.lblPseudoSearch.BackColor = System.Drawing.Color.Transparent
        Me.lblPseudoSearch.Location = New System.Drawing.Point(393, 50)
        Me.lblPseudoSearch.Name = "lblPseudoSearch"
        Me.lblPseudoSearch.Size = New System.Drawing.Size(82, 19)
        Me.lblPseudoSearch.TabIndex = 2
        Me.lblPseudoSearch.Text = "Rechercher"
        Me.lblPseudoSearch.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmUserList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.back2
        Me.ClientSize = New System.Drawing.Size(609, 468)
        Me.Controls.Add(Me.lklUserAvail)
        Me.Controls.Add(Me.lblPseudoSearch)
        Me.Controls.Add(Me.txtPseudoSearch)
        Me.Controls.Add(Me.btnBan)
        Me.Controls.Add(Me.cmbSort)
        Me.Controls.Add(Me.btnUserAvailable)
        Me.Controls.Add(Me.btnInviteInChannel)
        Me.Controls.Add(Me.btnNote)
        Me.Controls.Add(Me.lblUserAvailable)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnRefresh)
        Me.Controls.Add(Me.btnViewProfile)
        Me.Controls.Add(Me.btnIgnore)
        Me.Controls.Add(Me.btnAddFriend)
        Me.Controls.Add(Me.btnGameInvite)
        Me.Controls.Add(Me.btnPrivateMsg)
        Me.Controls.Add(Me.lblDesc)
        Me.Controls.Add(Me.gridUserList)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmUserList"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Liste des connectés"
        CType(Me.gridUserList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents gridUserList As System.Windows.Forms.DataGridView
    Friend WithEvents lblDesc As System.Windows.Forms.Label
    Friend WithEvents btnGameInvite As System.Windows.Forms.Button
    Friend WithEvents btnPrivateMsg As System.Windows.Forms.Button
    Friend WithEvents btnAddFriend As System.Windows.Forms.Button
    Friend WithEvents btnIgnore As System.Windows.Forms.Button
    Friend WithEvents btnViewProfile As System.Windows.Forms.Button
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblUserAvailable As System.Windows.Forms.Label
    Friend WithEvents btnNote As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnInviteInChannel As System.Windows.Forms.Button
    Friend WithEvents btnUserAvailable As System.Windows.Forms.Button
    Friend WithEvents cmbSort As System.Windows.Forms.ComboBox
    Friend WithEvents btnBan As System.Windows.Forms.Button
    Friend WithEvents txtPseudoSearch As System.Windows.Forms.TextBox
    Friend WithEvents lblPseudoSearch As System.Windows.Forms.Label
    Friend WithEvents lklUserAvail As System.Windows.Forms.LinkLabel
End Class
