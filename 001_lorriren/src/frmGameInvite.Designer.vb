<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGameInvite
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGameInvite))
        Me.chkOptContestMode = New System.Windows.Forms.CheckBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblOptions = New System.Windows.Forms.Label()
        Me.btnOptions = New System.Windows.Forms.Button()
        Me.cbxTimeLimit = New System.Windows.Forms.ComboBox()
        Me.lblTimeLimit = New System.Windows.Forms.Label()
        Me.cmbGameType = New System.Windows.Forms.ComboBox()
        Me.lblGameType = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txtPseudo = New System.Windows.Forms.TextBox()
        Me.lblPseudo = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lblInviteDesc = New System.Windows.Forms.Label()
        Me.lblSelectedPseudo = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'chkOptContestMode
        '
        Me.chkOptContestMode.AutoSize = True
        Me.chkOptContestMode.BackColor = System.Drawing.Color.Transparent
        Me.chkOptContestMode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOptContestMode.ForeColor = System.Drawing.Color.Green
        Me.chkOptContestMode.Location = New System.Drawing.Point(19, 74)
        Me.chkOptContestMode.Name = "chkOptContestMode"
        Me.chkOptContestMode.Size = New System.Drawing.Size(245, 17)
        Me.chkOptContestMode.TabIndex = 1
        Me.chkOptContestMode.Text = "Contestation automatique des mots invalides."
        Me.chkOptContestMode.UseVisualStyleBackColor = False
        '
        'btnOK
        '
        Me.btnOK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnOK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Image = Global.lorriren.My.Resources.Resources.apply__2_
        Me.btnOK.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOK.Location = New System.Drawing.Point(19, 281)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(97, 32)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "Inviter"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCancel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Image = CType(resources.GetObject("btnCancel.Image"), System.Drawing.Image)
        Me.btnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancel.Location = New System.Drawing.Point(278, 281)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(106, 32)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Annuler"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.lblOptions)
        Me.GroupBox1.Controls.Add(Me.btnOptions)
        Me.GroupBox1.Controls.Add(Me.chkOptContestMode)
        Me.GroupBox1.Controls.Add(Me.cbxTimeLimit)
        Me.GroupBox1.Controls.Add(Me.lblTimeLimit)
        Me.GroupBox1.Location = New System.Drawing.Point(19, 140)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(365, 135)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'lblOptions
        '
        Me.lblOptions.AutoSize = True
        Me.lblOptions.ForeColor = System.Drawing.Color.Maroon
        Me.lblOptions.Location = New System.Drawing.Point(16, 107)
        Me.lblOptions.Name = "lblOptions"
        Me.lblOptions.Size = New System.Drawing.Size(43, 13)
        Me.lblOptions.TabIndex = 20
        Me.lblOptions.Text = "Options"
        '
        'btnOptions
        '
        Me.btnOptions.AutoEllipsis = True
        Me.btnOptions.Location = New System.Drawing.Point(259, 97)
        Me.btnOptions.Name = "btnOptions"
        Me.btnOptions.Size = New System.Drawing.Size(100, 23)
        Me.btnOptions.TabIndex = 2
        Me.btnOptions.Text = "Plus d'options..."
        Me.btnOptions.UseVisualStyleBackColor = True
        '
        'cbxTimeLimit
        '
        Me.cbxTimeLimit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxTimeLimit.FormattingEnabled = True
        Me.cbxTimeLimit.Items.AddRange(New Object() {"5 minutes", "10 minutes", "15 minutes", "20 minutes", "25 minutes"})
        Me.cbxTimeLimit.Location = New System.Drawing.Point(148, 27)
        Me.cbxTimeLimit.Name = "cbxTimeLimit"
        Me.cbxTimeLimit.Size = New System.Drawing.Size(138, 21)
        Me.cbxTimeLimit.TabIndex = 0
        '
        'lblTimeLimit
        '
        Me.lblTimeLimit.AutoSize = True
        Me.lblTimeLimit.BackColor = System.Drawing.Color.Transparent
        Me.lblTimeLimit.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimeLimit.ForeColor = System.Drawing.Color.Green
        Me.lblTimeLimit.Location = New System.Drawing.Point(14, 27)
        Me.lblTimeLimit.Name = "lblTimeLimit"
        Me.lblTimeLimit.Size = New System.Drawing.Size(104, 14)
        Me.lblTimeLimit.TabIndex = 16
        Me.lblTimeLimit.Text = "Temps par coup: "
        '
        'cmbGameType
        '
        Me.cmbGameType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbGameType.ForeColor = System.Drawing.Color.Maroon
        Me.cmbGameType.FormattingEnabled = True
        Me.cmbGameType.Location = New System.Drawing.Point(148, 64)
        Me.cmbGameType.Name = "cmbGameType"
        Me.cmbGameType.Size = New System.Drawing.Size(138, 21)
        Me.cmbGameType.TabIndex = 1
        '
        'lblGameType
        '
        Me.lblGameType.AutoSize = True
        Me.lblGameType.BackColor = System.Drawing.Color.Transparent
        Me.lblGameType.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGameType.Location = New System.Drawing.Point(16, 65)
        Me.lblGameType.Name = "lblGameType"
        Me.lblGameType.Size = New System.Drawing.Size(96, 14)
        Me.lblGameType.TabIndex = 2
        Me.lblGameType.Text = "Type de partie: "
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.txtPseudo)
        Me.GroupBox2.Controls.Add(Me.lblPseudo)
        Me.GroupBox2.Controls.Add(Me.cmbGameType)
        Me.GroupBox2.Controls.Add(Me.lblGameType)
        Me.GroupBox2.Controls.Add(Me.lblSelectedPseudo)
        Me.GroupBox2.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBox2.Location = New System.Drawing.Point(19, 41)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(365, 93)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        '
        'txtPseudo
        '
        Me.txtPseudo.BackColor = System.Drawing.Color.OldLace
        Me.txtPseudo.Location = New System.Drawing.Point(148, 19)
        Me.txtPseudo.Name = "txtPseudo"
        Me.txtPseudo.Size = New System.Drawing.Size(138, 20)
        Me.txtPseudo.TabIndex = 0
        '
        'lblPseudo
        '
        Me.lblPseudo.AutoSize = True
        Me.lblPseudo.BackColor = System.Drawing.Color.Transparent
        Me.lblPseudo.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPseudo.ForeColor = System.Drawing.Color.Maroon
        Me.lblPseudo.Location = New System.Drawing.Point(14, 23)
        Me.lblPseudo.Name = "lblPseudo"
        Me.lblPseudo.Size = New System.Drawing.Size(102, 14)
        Me.lblPseudo.TabIndex = 19
        Me.lblPseudo.Text = "Pseudo à inviter: "
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = Global.lorriren.My.Resources.Resources.Soif11
        Me.PictureBox1.Location = New System.Drawing.Point(2, 2)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(36, 37)
        Me.PictureBox1.TabIndex = 22
        Me.PictureBox1.TabStop = False
        '
        'lblInviteDesc
        '
        Me.lblInviteDesc.BackColor = System.Drawing.Color.Transparent
        Me.lblInviteDesc.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInviteDesc.ForeColor = System.Drawing.Color.Chocolate
        Me.lblInviteDesc.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblInviteDesc.Location = New System.Drawing.Point(15, 5)
        Me.lblInviteDesc.Name = "lblInviteDesc"
        Me.lblInviteDesc.Size = New System.Drawing.Size(369, 34)
        Me.lblInviteDesc.TabIndex = 23
        Me.lblInviteDesc.Text = "Inviter un joueur"
        Me.lblInviteDesc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSelectedPseudo
        '
        Me.lblSelectedPseudo.BackColor = System.Drawing.Color.Transparent
        Me.lblSelectedPseudo.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSelectedPseudo.ForeColor = System.Drawing.Color.Maroon
        Me.lblSelectedPseudo.Location = New System.Drawing.Point(145, 23)
        Me.lblSelectedPseudo.Name = "lblSelectedPseudo"
        Me.lblSelectedPseudo.Size = New System.Drawing.Size(214, 16)
        Me.lblSelectedPseudo.TabIndex = 20
        Me.lblSelectedPseudo.Text = "Pseudo à inviter: "
        Me.lblSelectedPseudo.Visible = False
        '
        'frmGameInvite
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = Global.lorriren.My.Resources.Resources.back2
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(398, 320)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.lblInviteDesc)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGameInvite"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Inviter un joueur"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents chkOptContestMode As System.Windows.Forms.CheckBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblGameType As System.Windows.Forms.Label
    Friend WithEvents cmbGameType As System.Windows.Forms.ComboBox
    Friend WithEvents cbxTimeLimit As System.Windows.Forms.ComboBox
    Friend WithEvents lblTimeLimit As System.Windows.Forms.Label
    Friend WithEvents btnOptions As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lblPseudo As System.Windows.Forms.Label
    Friend WithEvents txtPseudo As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblInviteDesc As System.Windows.Forms.Label
    Friend WithEvents lblOptions As System.Windows.Forms.Label
    Friend WithEvents lblSelectedPseudo As System.Windows.Forms.Label
End Class
