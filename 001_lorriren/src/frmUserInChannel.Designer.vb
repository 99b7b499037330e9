<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUserInChannel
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUserInChannel))
        Me.gridUserList = New System.Windows.Forms.DataGridView()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.lblDesc = New System.Windows.Forms.Label()
        Me.btnKick = New System.Windows.Forms.Button()
        Me.btnPrivateMsg = New System.Windows.Forms.Button()
        Me.btnInviteInChannel = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.gridUserList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gridUserList
        '
        Me.gridUserList.AllowUserToOrderColumns = True
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridUserList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.gridUserList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.gridUserList.DefaultCellStyle = DataGridViewCellStyle2
        Me.gridUserList.Location = New System.Drawing.Point(23, 37)
        Me.gridUserList.Name = "gridUserList"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.gridUserList.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.gridUserList.Size = New System.Drawing.Size(334, 299)
        Me.gridUserList.TabIndex = 0
        '
        'Button4
        '
        Me.Button4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Image = My.Resources.Resources.aide2
        Me.Button4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button4.Location = New System.Drawing.Point(24, 378)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(109, 30)
        Me.Button4.TabIndex = 4
        Me.Button4.Text = "Actualiser la liste"
        Me.Button4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button4.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCancel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Image = My.Resources.Resources.close
        Me.btnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancel.Location = New System.Drawing.Point(282, 378)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 30)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Fermer"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'lblDesc
        '
        Me.lblDesc.BackColor = System.Drawing.Color.Transparent
        Me.lblDesc.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblDesc.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDesc.ForeColor = System.Drawing.Color.Chocolate
        Me.lblDesc.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblDesc.Location = New System.Drawing.Point(0, 0)
        Me.lblDesc.Name = "lblDesc"
        Me.lblDesc.Size = New System.Drawing.Size(369, 34)
        Me.lblDesc.TabIndex = 24
        Me.lblDesc.Text = "Actualisation en cours ..."
        Me.lblDesc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnKick
        '
        Me.btnKick.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnKick.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnKick.Image = My.Resources.Resources.irkickflash2
        Me.btnKick.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnKick.Location = New System.Drawing.Point(282, 342)
        Me.btnKick.Name = "btnKick"
        Me.btnKick.Size = New System.Drawing.Size(75, 30)
        Me.btnKick.TabIndex = 2
        Me.btnKick.Text = "Kick"
        Me.btnKick.UseVisualStyleBackColor = True
        '
        'btnPrivateMsg
        '
        Me.btnPrivateMsg.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrivateMsg.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.btnPrivateMsg.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPrivateMsg.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnPrivateMsg.Image = My.Resources.Resources.tellfrnd
        Me.btnPrivateMsg.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPrivateMsg.Location = New System.Drawing.Point(23, 342)
        Me.btnPrivateMsg.Name = "btnPrivateMsg"
        Me.btnPrivateMsg.Padding = New System.Windows.Forms.Padding(0, 0, 4, 0)
        Me.btnPrivateMsg.Size = New System.Drawing.Size(110, 30)
        Me.btnPrivateMsg.TabIndex = 1
        Me.btnPrivateMsg.Text = "Message privé"
        Me.btnPrivateMsg.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnPrivateMsg, "Envoyer un message privé")
        Me.btnPrivateMsg.UseVisualStyleBackColor = True
        '
        'btnInviteInChannel
        '
        Me.btnInviteInChannel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnInviteInChannel.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.btnInviteInChannel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnInviteInChannel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnInviteInChannel.Image = My.Resources.Resources.addusers_22
        Me.btnInviteInChannel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnInviteInChannel.Location = New System.Drawing.Point(139, 342)
        Me.btnInviteInChannel.Name = "btnInviteInChannel"
        Me.btnInviteInChannel.Padding = New System.Windows.Forms.Padding(0, 0, 4, 0)
        Me.btnInviteInChannel.Size = New System.Drawing.Size(125, 30)
        Me.btnInviteInChannel.TabIndex = 25
        Me.btnInviteInChannel.Text = "Inviter des util..."
        Me.btnInviteInChannel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnInviteInChannel, "Inviter des utilisateurs dans ce salon")
        Me.btnInviteInChannel.UseVisualStyleBackColor = True
        '
        'frmUserInChannel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.back2
        Me.ClientSize = New System.Drawing.Size(369, 414)
        Me.Controls.Add(Me.btnInviteInChannel)
        Me.Controls.Add(Me.btnPrivateMsg)
        Me.Controls.Add(Me.btnKick)
        Me.Controls.Add(Me.lblDesc)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.gridUserList)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmUserInChannel"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Utilisateurs dans le salon"
        CType(Me.gridUserList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gridUserList As System.Windows.Forms.DataGridView
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblDesc As System.Windows.Forms.Label
    Friend WithEvents btnKick As System.Windows.Forms.Button
    Friend WithEvents btnPrivateMsg As System.Windows.Forms.Button
    Friend WithEvents btnInviteInChannel As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
