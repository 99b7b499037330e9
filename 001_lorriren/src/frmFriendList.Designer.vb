<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFriendList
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFriendList))
        Me.gridFriendList = New System.Windows.Forms.DataGridView()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lblInviteDesc = New System.Windows.Forms.Label()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.btnRemove = New System.Windows.Forms.Button()
        Me.btnPrivateMsg = New System.Windows.Forms.Button()
        Me.btnGameInvite = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.gridFriendList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gridFriendList
        '
        Me.gridFriendList.AllowUserToOrderColumns = True
        Me.gridFriendList.BackgroundColor = System.Drawing.SystemColors.Control
        Me.gridFriendList.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridFriendList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.gridFriendList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.NullValue = Nothing
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridFriendList.DefaultCellStyle = DataGridViewCellStyle2
        Me.gridFriendList.Location = New System.Drawing.Point(16, 43)
        Me.gridFriendList.Name = "gridFriendList"
        Me.gridFriendList.Size = New System.Drawing.Size(447, 258)
        Me.gridFriendList.TabIndex = 2
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = My.Resources.Resources.profile_sm
        Me.PictureBox1.Location = New System.Drawing.Point(2, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(36, 37)
        Me.PictureBox1.TabIndex = 24
        Me.PictureBox1.TabStop = False
        '
        'lblInviteDesc
        '
        Me.lblInviteDesc.BackColor = System.Drawing.Color.Transparent
        Me.lblInviteDesc.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInviteDesc.ForeColor = System.Drawing.Color.Chocolate
        Me.lblInviteDesc.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblInviteDesc.Location = New System.Drawing.Point(16, 0)
        Me.lblInviteDesc.Name = "lblInviteDesc"
        Me.lblInviteDesc.Size = New System.Drawing.Size(486, 34)
        Me.lblInviteDesc.TabIndex = 25
        Me.lblInviteDesc.Text = "Votre liste d'amis"
        Me.lblInviteDesc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnAdd
        '
        Me.btnAdd.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAdd.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.btnAdd.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAdd.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnAdd.Image = CType(resources.GetObject("btnAdd.Image"), System.Drawing.Image)
        Me.btnAdd.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAdd.Location = New System.Drawing.Point(15, 307)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Padding = New System.Windows.Forms.Padding(2, 0, 5, 0)
        Me.btnAdd.Size = New System.Drawing.Size(77, 35)
        Me.btnAdd.TabIndex = 0
        Me.btnAdd.Text = "Ajouter"
        Me.btnAdd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnAdd, "Ajouter un ami")
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'btnRemove
        '
        Me.btnRemove.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRemove.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.btnRemove.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRemove.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnRemove.Image = My.Resources.Resources.remove_10
        Me.btnRemove.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRemove.Location = New System.Drawing.Point(98, 307)
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Padding = New System.Windows.Forms.Padding(2, 0, 4, 0)
        Me.btnRemove.Size = New System.Drawing.Size(76, 35)
        Me.btnRemove.TabIndex = 1
        Me.btnRemove.Text = "Retirer"
        Me.btnRemove.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnRemove, "Retirer un ami")
        Me.btnRemove.UseVisualStyleBackColor = True
        '
        'btnPrivateMsg
        '
        Me.btnPrivateMsg.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrivateMsg.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.btnPrivateMsg.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrivateMsg.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnPrivateMsg.Image = My.Resources.Resources.tellfrnd
        Me.btnPrivateMsg.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPrivateMsg.Location = New System.Drawing.Point(180, 307)
        Me.btnPrivateMsg.Name = "btnPrivateMsg"
        Me.btnPrivateMsg.Size = New System.Drawing.Size(103, 35)
        Me.btnPrivateMsg.TabIndex = 2
        Me.btnPrivateMsg.Text = "Message privé"
        Me.btnPrivateMsg.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnPrivateMsg, "Envoyer un message privé")
        Me.btnPrivateMsg.UseVisualStyleBackColor = True
        '
        'btnGameInvite
        '
        Me.btnGameInvite.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnGameInvite.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.btnGameInvite.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGameInvite.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnGameInvite.Image = My.Resources.Resources.Soif11_18
        Me.btnGameInvite.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnGameInvite.Location = New System.Drawing.Point(289, 307)
        Me.btnGameInvite.Name = "btnGameInvite"
        Me.btnGameInvite.Padding = New System.Windows.Forms.Padding(0, 0, 4, 0)
        Me.btnGameInvite.Size = New System.Drawing.Size(78, 35)
        Me.btnGameInvite.TabIndex = 3
        Me.btnGameInvite.Text = "Inviter"
        Me.btnGameInvite.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnGameInvite, "Inviter à faire une partie")
        Me.btnGameInvite.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCancel.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.btnCancel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCancel.Image = CType(resources.GetObject("btnCancel.Image"), System.Drawing.Image)
        Me.btnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancel.Location = New System.Drawing.Point(385, 307)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(78, 34)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Fermer"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'frmFriendList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.back2
        Me.ClientSize = New System.Drawing.Size(475, 349)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnGameInvite)
        Me.Controls.Add(Me.btnPrivateMsg)
        Me.Controls.Add(Me.btnRemove)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.lblInviteDesc)
        Me.Controls.Add(Me.gridFriendList)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFriendList"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Votre liste d'amis"
        CType(Me.gridFriendList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gridFriendList As System.Windows.Forms.DataGridView
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblInviteDesc As System.Windows.Forms.Label
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents btnRemove As System.Windows.Forms.Button
    Friend WithEvents btnPrivateMsg As System.Windows.Forms.Button
    Friend WithEvents btnGameInvite As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
