<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGameCreate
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGameCreate))
        Me.lblInviteDesc = New System.Windows.Forms.Label()
        Me.btnOptions = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.lblChooseOrdi = New System.Windows.Forms.LinkLabel()
        Me.HSBPMMax = New System.Windows.Forms.HScrollBar()
        Me.HSBPMMin = New System.Windows.Forms.HScrollBar()
        Me.txtMaxPM = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cbxNbUser = New System.Windows.Forms.ComboBox()
        Me.lblEtPM = New System.Windows.Forms.Label()
        Me.lblLevel = New System.Windows.Forms.Label()
        Me.txtMinPM = New System.Windows.Forms.TextBox()
        Me.cmbGameType = New System.Windows.Forms.ComboBox()
        Me.lblGameType = New System.Windows.Forms.Label()
        Me.chkOptContestMode = New System.Windows.Forms.CheckBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lblTimeLimit = New System.Windows.Forms.Label()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblOptions = New System.Windows.Forms.Label()
        Me.cbxTimeLimit = New System.Windows.Forms.ComboBox()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblInviteDesc
        '
        Me.lblInviteDesc.BackColor = System.Drawing.Color.Transparent
        Me.lblInviteDesc.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInviteDesc.ForeColor = System.Drawing.Color.Chocolate
        Me.lblInviteDesc.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblInviteDesc.Location = New System.Drawing.Point(38, 4)
        Me.lblInviteDesc.Name = "lblInviteDesc"
        Me.lblInviteDesc.Size = New System.Drawing.Size(357, 34)
        Me.lblInviteDesc.TabIndex = 29
        Me.lblInviteDesc.Text = "Nouvelle partie"
        Me.lblInviteDesc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnOptions
        '
        Me.btnOptions.AutoEllipsis = True
        Me.btnOptions.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOptions.Location = New System.Drawing.Point(270, 84)
        Me.btnOptions.Name = "btnOptions"
        Me.btnOptions.Size = New System.Drawing.Size(95, 23)
        Me.btnOptions.TabIndex = 2
        Me.btnOptions.Text = "Plus d'options..."
        Me.btnOptions.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.lblChooseOrdi)
        Me.GroupBox2.Controls.Add(Me.HSBPMMax)
        Me.GroupBox2.Controls.Add(Me.HSBPMMin)
        Me.GroupBox2.Controls.Add(Me.txtMaxPM)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.cbxNbUser)
        Me.GroupBox2.Controls.Add(Me.lblEtPM)
        Me.GroupBox2.Controls.Add(Me.lblLevel)
        Me.GroupBox2.Controls.Add(Me.txtMinPM)
        Me.GroupBox2.Controls.Add(Me.cmbGameType)
        Me.GroupBox2.Controls.Add(Me.lblGameType)
        Me.GroupBox2.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBox2.Location = New System.Drawing.Point(30, 35)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(375, 141)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        '
        'lblChooseOrdi
        '
        Me.lblChooseOrdi.AutoSize = True
        Me.lblChooseOrdi.LinkColor = System.Drawing.Color.Blue
        Me.lblChooseOrdi.Location = New System.Drawing.Point(276, 23)
        Me.lblChooseOrdi.Name = "lblChooseOrdi"
        Me.lblChooseOrdi.Size = New System.Drawing.Size(99, 13)
        Me.lblChooseOrdi.TabIndex = 20
        Me.lblChooseOrdi.TabStop = True
        Me.lblChooseOrdi.Text = "Jouer contre l'ordi ?"
        '
        'HSBPMMax
        '
        Me.HSBPMMax.Location = New System.Drawing.Point(270, 112)
        Me.HSBPMMax.Maximum = 10010
        Me.HSBPMMax.Name = "HSBPMMax"
        Me.HSBPMMax.Size = New System.Drawing.Size(85, 15)
        Me.HSBPMMax.TabIndex = 12
        Me.HSBPMMax.Value = 9999
        '
        'HSBPMMin
        '
        Me.HSBPMMin.Location = New System.Drawing.Point(158, 112)
        Me.HSBPMMin.Maximum = 10010
        Me.HSBPMMin.Name = "HSBPMMin"
        Me.HSBPMMin.Size = New System.Drawing.Size(85, 15)
        Me.HSBPMMin.TabIndex = 11
        '
        'txtMaxPM
        '
        Me.txtMaxPM.Location = New System.Drawing.Point(270, 91)
        Me.txtMaxPM.MaxLength = 4
        Me.txtMaxPM.Name = "txtMaxPM"
        Me.txtMaxPM.Size = New System.Drawing.Size(85, 20)
        Me.txtMaxPM.TabIndex = 3
        Me.txtMaxPM.Text = "0"
        Me.txtMaxPM.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label4.Location = New System.Drawing.Point(9, 57)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(119, 15)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Nombre de joueurs: "
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbxNbUser
        '
        Me.cbxNbUser.FormattingEnabled = True
        Me.cbxNbUser.Items.AddRange(New Object() {"1", "2", "3", "4"})
        Me.cbxNbUser.Location = New System.Drawing.Point(158, 56)
        Me.cbxNbUser.Name = "cbxNbUser"
        Me.cbxNbUser.Size = New System.Drawing.Size(106, 21)
        Me.cbxNbUser.TabIndex = 1
        '
        'lblEtPM
        '
        Me.lblEtPM.AutoSize = True
        Me.lblEtPM.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEtPM.Location = New System.Drawing.Point(248, 98)
        Me.lblEtPM.Name = "lblEtPM"
        Me.lblEtPM.Size = New System.Drawing.Size(17, 15)
        Me.lblEtPM.TabIndex = 10
        Me.lblEtPM.Text = "et"
        '
        'lblLevel
        '
        Me.lblLevel.AutoSize = True
        Me.lblLevel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLevel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblLevel.Location = New System.Drawing.Point(9, 96)
        Me.lblLevel.Name = "lblLevel"
        Me.lblLevel.Size = New System.Drawing.Size(149, 15)
        Me.lblLevel.TabIndex = 8
        Me.lblLevel.Text = "Niveau des joueurs entre  "
        '
        'txtMinPM
        '
        Me.txtMinPM.Location = New System.Drawing.Point(158, 92)
        Me.txtMinPM.MaxLength = 4
        Me.txtMinPM.Name = "txtMinPM"
        Me.txtMinPM.Size = New System.Drawing.Size(85, 20)
        Me.txtMinPM.TabIndex = 2
        Me.txtMinPM.Text = "0"
        Me.txtMinPM.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmbGameType
        '
        Me.cmbGameType.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me.cmbGameType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbGameType.ForeColor = System.Drawing.Color.Maroon
        Me.cmbGameType.FormattingEnabled = True
        Me.cmbGameType.Items.AddRange(New Object() {"Classique", "Blitz", "Ordinateur"})
        Me.cmbGameType.Location = New System.Drawing.Point(158, 20)
        Me.cmbGameType.Name = "cmbGameType"
        Me.cmbGameType.Size = New System.Drawing.Size(106, 22)
        Me.cmbGameType.TabIndex = 0
        '
        'lblGameType
        '
        Me.lblGameType.AutoSize = True
        Me.lblGameType.BackColor = System.Drawing.Color.Transparent
        Me.lblGameType.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGameType.Location = New System.Drawing.Point(9, 22)
        Me.lblGameType.Name = "lblGameType"
        Me.lblGameType.Size = New System.Drawing.Size(96, 14)
        Me.lblGameType.TabIndex = 2
        Me.lblGameType.Text = "Type de partie: "
        '
        'chkOptContestMode
        '
        Me.chkOptContestMode.AutoSize = True
        Me.chkOptContestMode.BackColor = System.Drawing.Color.Transparent
        Me.chkOptContestMode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOptContestMode.ForeColor = System.Drawing.Color.Green
        Me.chkOptContestMode.Location = New System.Drawing.Point(12, 57)
        Me.chkOptContestMode.Name = "chkOptContestMode"
        Me.chkOptContestMode.Size = New System.Drawing.Size(245, 17)
        Me.chkOptContestMode.TabIndex = 1
        Me.chkOptContestMode.Text = "Contestation automatique des mots invalides."
        Me.chkOptContestMode.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = My.Resources.Resources.Soif11
        Me.PictureBox1.Location = New System.Drawing.Point(-4, 1)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(36, 37)
        Me.PictureBox1.TabIndex = 28
        Me.PictureBox1.TabStop = False
        '
        'lblTimeLimit
        '
        Me.lblTimeLimit.AutoSize = True
        Me.lblTimeLimit.BackColor = System.Drawing.Color.Transparent
        Me.lblTimeLimit.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimeLimit.ForeColor = System.Drawing.Color.Green
        Me.lblTimeLimit.Location = New System.Drawing.Point(9, 16)
        Me.lblTimeLimit.Name = "lblTimeLimit"
        Me.lblTimeLimit.Size = New System.Drawing.Size(104, 14)
        Me.lblTimeLimit.TabIndex = 16
        Me.lblTimeLimit.Text = "Temps par coup: "
        '
        'btnOK
        '
        Me.btnOK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnOK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Image = My.Resources.Resources.apply__2_
        Me.btnOK.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOK.Location = New System.Drawing.Point(30, 313)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(97, 32)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCancel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Image = CType(resources.GetObject("btnCancel.Image"), System.Drawing.Image)
        Me.btnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancel.Location = New System.Drawing.Point(300, 312)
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
        Me.GroupBox1.Location = New System.Drawing.Point(30, 182)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(375, 125)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'lblOptions
        '
        Me.lblOptions.AutoSize = True
        Me.lblOptions.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOptions.ForeColor = System.Drawing.Color.Maroon
        Me.lblOptions.Location = New System.Drawing.Point(9, 92)
        Me.lblOptions.Name = "lblOptions"
        Me.lblOptions.Size = New System.Drawing.Size(49, 15)
        Me.lblOptions.TabIndex = 19
        Me.lblOptions.Text = "Options"
        '
        'cbxTimeLimit
        '
        Me.cbxTimeLimit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxTimeLimit.FormattingEnabled = True
        Me.cbxTimeLimit.Items.AddRange(New Object() {"5 minutes", "10 minutes", "15 minutes", "20 minutes", "25 minutes"})
        Me.cbxTimeLimit.Location = New System.Drawing.Point(158, 14)
        Me.cbxTimeLimit.Name = "cbxTimeLimit"
        Me.cbxTimeLimit.Size = New System.Drawing.Size(106, 21)
        Me.cbxTimeLimit.TabIndex = 0
        '
        'frmGameCreate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.back2
        Me.ClientSize = New System.Drawing.Size(414, 356)
        Me.Controls.Add(Me.lblInviteDesc)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGameCreate"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Creer une partie"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblInviteDesc As System.Windows.Forms.Label
    Friend WithEvents btnOptions As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbGameType As System.Windows.Forms.ComboBox
    Friend WithEvents lblGameType As System.Windows.Forms.Label
    Friend WithEvents chkOptContestMode As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblTimeLimit As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cbxTimeLimit As System.Windows.Forms.ComboBox
    Friend WithEvents txtMaxPM As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cbxNbUser As System.Windows.Forms.ComboBox
    Friend WithEvents lblEtPM As System.Windows.Forms.Label
    Friend WithEvents lblLevel As System.Windows.Forms.Label
    Friend WithEvents txtMinPM As System.Windows.Forms.TextBox
    Friend WithEvents lblOptions As System.Windows.Forms.Label
    Friend WithEvents HSBPMMin As System.Windows.Forms.HScrollBar
    Friend WithEvents HSBPMMax As System.Windows.Forms.HScrollBar
    Friend WithEvents lblChooseOrdi As System.Windows.Forms.LinkLabel
End Class
