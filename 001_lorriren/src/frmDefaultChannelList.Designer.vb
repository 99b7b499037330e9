<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDefaultChannelList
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
        Me.gridchannelList = New System.Windows.Forms.DataGridView()
        Me.btnJoin = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkdefchan = New System.Windows.Forms.CheckBox()
        Me.lblNbusers = New System.Windows.Forms.Label()
        Me.btnHelp = New System.Windows.Forms.Button()
        CType(Me.gridchannelList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gridchannelList
        '
        Me.gridchannelList.AllowUserToAddRows = False
        Me.gridchannelList.AllowUserToDeleteRows = False
        Me.gridchannelList.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.gridchannelList.BackgroundColor = System.Drawing.Color.AliceBlue
        Me.gridchannelList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridchannelList.Cursor = System.Windows.Forms.Cursors.Default
        Me.gridchannelList.Location = New System.Drawing.Point(16, 68)
        Me.gridchannelList.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.gridchannelList.MaximumSize = New System.Drawing.Size(667, 450)
        Me.gridchannelList.Name = "gridchannelList"
        Me.gridchannelList.ReadOnly = True
        Me.gridchannelList.RowTemplate.Height = 24
        Me.gridchannelList.Size = New System.Drawing.Size(667, 308)
        Me.gridchannelList.TabIndex = 5
        '
        'btnJoin
        '
        Me.btnJoin.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnJoin.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnJoin.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnJoin.Image = My.Resources.apply__2_
        Me.btnJoin.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnJoin.Location = New System.Drawing.Point(14, 384)
        Me.btnJoin.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.btnJoin.Name = "btnJoin"
        Me.btnJoin.Size = New System.Drawing.Size(171, 45)
        Me.btnJoin.TabIndex = 2
        Me.btnJoin.Text = "Continuer"
        Me.ToolTip1.SetToolTip(Me.btnJoin, "Rejoindre le salon selectionné")
        Me.btnJoin.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClose.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Image = My.Resources.close
        Me.btnClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnClose.Location = New System.Drawing.Point(472, 384)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Padding = New System.Windows.Forms.Padding(0, 0, 7, 0)
        Me.btnClose.Size = New System.Drawing.Size(112, 45)
        Me.btnClose.TabIndex = 3
        Me.btnClose.Text = "Non merci"
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnClose.UseVisualStyleBackColor = True
        Me.btnClose.Visible = False
        '
        'lblStatus
        '
        Me.lblStatus.AutoEllipsis = True
        Me.lblStatus.BackColor = System.Drawing.Color.Transparent
        Me.lblStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.ForeColor = System.Drawing.Color.Chocolate
        Me.lblStatus.Location = New System.Drawing.Point(11, 33)
        Me.lblStatus.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(683, 31)
        Me.lblStatus.TabIndex = 1
        Me.lblStatus.Text = "Veuillez selectionner un salon de discussion"
        '
        'chkdefchan
        '
        Me.chkdefchan.AutoSize = True
        Me.chkdefchan.BackColor = System.Drawing.Color.Transparent
        Me.chkdefchan.Location = New System.Drawing.Point(16, 437)
        Me.chkdefchan.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.chkdefchan.Name = "chkdefchan"
        Me.chkdefchan.Size = New System.Drawing.Size(296, 21)
        Me.chkdefchan.TabIndex = 6
        Me.chkdefchan.Text = "Toujours rejoindre ce salon au démarrage"
        Me.chkdefchan.UseVisualStyleBackColor = False
        Me.chkdefchan.Visible = False
        '
        'lblNbusers
        '
        Me.lblNbusers.AutoEllipsis = True
        Me.lblNbusers.BackColor = System.Drawing.Color.Transparent
        Me.lblNbusers.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNbusers.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lblNbusers.Location = New System.Drawing.Point(-7, 2)
        Me.lblNbusers.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.lblNbusers.Name = "lblNbusers"
        Me.lblNbusers.Size = New System.Drawing.Size(701, 31)
        Me.lblNbusers.TabIndex = 0
        Me.lblNbusers.Text = "Pas de connecté"
        Me.lblNbusers.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnHelp
        '
        Me.btnHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnHelp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHelp.Image = My.Resources.help__2_
        Me.btnHelp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnHelp.Location = New System.Drawing.Point(594, 384)
        Me.btnHelp.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Padding = New System.Windows.Forms.Padding(0, 0, 7, 0)
        Me.btnHelp.Size = New System.Drawing.Size(91, 45)
        Me.btnHelp.TabIndex = 4
        Me.btnHelp.Text = "Aide"
        Me.btnHelp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnHelp.UseVisualStyleBackColor = True
        '
        'frmDefaultChannelList
        '
        Me.AcceptButton = Me.btnJoin
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.back2
        Me.ClientSize = New System.Drawing.Size(699, 474)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.lblNbusers)
        Me.Controls.Add(Me.chkdefchan)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnJoin)
        Me.Controls.Add(Me.gridchannelList)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDefaultChannelList"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Rejoindre un salon de chat"
        CType(Me.gridchannelList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents gridchannelList As System.Windows.Forms.DataGridView
    Friend WithEvents btnJoin As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents chkdefchan As System.Windows.Forms.CheckBox
    Friend WithEvents lblNbusers As Label
    Friend WithEvents btnHelp As Button
End Class
