<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGameCreate_old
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGameCreate_old))
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.radClassic = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cbxNiveauOrdi = New System.Windows.Forms.ComboBox()
        Me.lblNiveauOrdi = New System.Windows.Forms.Label()
        Me.radOrdinateur = New System.Windows.Forms.RadioButton()
        Me.cbxPlayerTimeLimit = New System.Windows.Forms.ComboBox()
        Me.lblPlayerTimeLimit = New System.Windows.Forms.Label()
        Me.cbxTurnTimeLimit = New System.Windows.Forms.ComboBox()
        Me.cbxGameTimeLimit = New System.Windows.Forms.ComboBox()
        Me.chkGameTimeLimit = New System.Windows.Forms.CheckBox()
        Me.lblTurnTimeLimit = New System.Windows.Forms.Label()
        Me.radCompetition = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btnOptions = New System.Windows.Forms.Button()
        Me.chkOptContestMode = New System.Windows.Forms.CheckBox()
        Me.txtMaxPM = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtMinPM = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cbxNbUser = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Image = CType(resources.GetObject("btnCancel.Image"), System.Drawing.Image)
        Me.btnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancel.Location = New System.Drawing.Point(314, 421)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(106, 29)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "Annuler"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'radClassic
        '
        Me.radClassic.AutoSize = True
        Me.radClassic.BackColor = System.Drawing.Color.Transparent
        Me.radClassic.Checked = True
        Me.radClassic.ForeColor = System.Drawing.Color.Black
        Me.radClassic.Location = New System.Drawing.Point(23, 40)
        Me.radClassic.Name = "radClassic"
        Me.radClassic.Size = New System.Drawing.Size(70, 17)
        Me.radClassic.TabIndex = 8
        Me.radClassic.TabStop = True
        Me.radClassic.Text = "Classique"
        Me.radClassic.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.cbxNiveauOrdi)
        Me.GroupBox1.Controls.Add(Me.lblNiveauOrdi)
        Me.GroupBox1.Controls.Add(Me.radOrdinateur)
        Me.GroupBox1.Controls.Add(Me.cbxPlayerTimeLimit)
        Me.GroupBox1.Controls.Add(Me.lblPlayerTimeLimit)
        Me.GroupBox1.Controls.Add(Me.cbxTurnTimeLimit)
        Me.GroupBox1.Controls.Add(Me.cbxGameTimeLimit)
        Me.GroupBox1.Controls.Add(Me.chkGameTimeLimit)
        Me.GroupBox1.Controls.Add(Me.lblTurnTimeLimit)
        Me.GroupBox1.Controls.Add(Me.radCompetition)
        Me.GroupBox1.Controls.Add(Me.radClassic)
        Me.GroupBox1.ForeColor = System.Drawing.Color.Brown
        Me.GroupBox1.Location = New System.Drawing.Point(22, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(399, 240)
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Type de partie"
        '
        'cbxNiveauOrdi
        '
        Me.cbxNiveauOrdi.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxNiveauOrdi.FormattingEnabled = True
        Me.cbxNiveauOrdi.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10"})
        Me.cbxNiveauOrdi.Location = New System.Drawing.Point(224, 210)
        Me.cbxNiveauOrdi.Name = "cbxNiveauOrdi"
        Me.cbxNiveauOrdi.Size = New System.Drawing.Size(128, 21)
        Me.cbxNiveauOrdi.TabIndex = 18
        Me.cbxNiveauOrdi.Visible = False
        '
        'lblNiveauOrdi
        '
        Me.lblNiveauOrdi.AutoSize = True
        Me.lblNiveauOrdi.ForeColor = System.Drawing.Color.Black
        Me.lblNiveauOrdi.Location = New System.Drawing.Point(72, 210)
        Me.lblNiveauOrdi.Name = "lblNiveauOrdi"
        Me.lblNiveauOrdi.Size = New System.Drawing.Size(41, 13)
        Me.lblNiveauOrdi.TabIndex = 17
        Me.lblNiveauOrdi.Text = "Niveau"
        Me.lblNiveauOrdi.Visible = False
        '
        'radOrdinateur
        '
        Me.radOrdinateur.AutoSize = True
        Me.radOrdinateur.ForeColor = System.Drawing.Color.Black
        Me.radOrdinateur.Location = New System.Drawing.Point(23, 179)
        Me.radOrdinateur.Name = "radOrdinateur"
        Me.radOrdinateur.Size = New System.Drawing.Size(74, 17)
        Me.radOrdinateur.TabIndex = 16
        Me.radOrdinateur.Text = "Ordinateur"
        Me.radOrdinateur.UseVisualStyleBackColor = True
        '
        'cbxPlayerTimeLimit
        '
        Me.cbxPlayerTimeLimit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxPlayerTimeLimit.FormattingEnabled = True
        Me.cbxPlayerTimeLimit.Items.AddRange(New Object() {"5 minutes", "10 minutes", "15 minutes", "20 minutes", "25 minutes"})
        Me.cbxPlayerTimeLimit.Location = New System.Drawing.Point(224, 151)
        Me.cbxPlayerTimeLimit.Name = "cbxPlayerTimeLimit"
        Me.cbxPlayerTimeLimit.Size = New System.Drawing.Size(128, 21)
        Me.cbxPlayerTimeLimit.TabIndex = 15
        '
        'lblPlayerTimeLimit
        '
        Me.lblPlayerTimeLimit.AutoSize = True
        Me.lblPlayerTimeLimit.ForeColor = System.Drawing.Color.Black
        Me.lblPlayerTimeLimit.Location = New System.Drawing.Point(72, 154)
        Me.lblPlayerTimeLimit.Name = "lblPlayerTimeLimit"
        Me.lblPlayerTimeLimit.Size = New System.Drawing.Size(76, 13)
        Me.lblPlayerTimeLimit.TabIndex = 14
        Me.lblPlayerTimeLimit.Text = "Temps/ joueur"
        '
        'cbxTurnTimeLimit
        '
        Me.cbxTurnTimeLimit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxTurnTimeLimit.FormattingEnabled = True
        Me.cbxTurnTimeLimit.Items.AddRange(New Object() {"60 secondes", "90 secondes", "120 secondes", "180 secondes"})
        Me.cbxTurnTimeLimit.Location = New System.Drawing.Point(224, 62)
        Me.cbxTurnTimeLimit.Name = "cbxTurnTimeLimit"
        Me.cbxTurnTimeLimit.Size = New System.Drawing.Size(128, 21)
        Me.cbxTurnTimeLimit.TabIndex = 13
        '
        'cbxGameTimeLimit
        '
        Me.cbxGameTimeLimit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxGameTimeLimit.Enabled = False
        Me.cbxGameTimeLimit.FormattingEnabled = True
        Me.cbxGameTimeLimit.Items.AddRange(New Object() {"10 minutes", "15 minutes", "20 minutes", "25 minutes", "30 minutes", "45 minutes"})
        Me.cbxGameTimeLimit.Location = New System.Drawing.Point(225, 100)
        Me.cbxGameTimeLimit.Name = "cbxGameTimeLimit"
        Me.cbxGameTimeLimit.Size = New System.Drawing.Size(127, 21)
        Me.cbxGameTimeLimit.TabIndex = 12
        '
        'chkGameTimeLimit
        '
        Me.chkGameTimeLimit.AutoSize = True
        Me.chkGameTimeLimit.ForeColor = System.Drawing.Color.Black
        Me.chkGameTimeLimit.Location = New System.Drawing.Point(71, 100)
        Me.chkGameTimeLimit.Name = "chkGameTimeLimit"
        Me.chkGameTimeLimit.Size = New System.Drawing.Size(137, 17)
        Me.chkGameTimeLimit.TabIndex = 11
        Me.chkGameTimeLimit.Text = "Activer temps Maximum"
        Me.chkGameTimeLimit.UseVisualStyleBackColor = True
        '
        'lblTurnTimeLimit
        '
        Me.lblTurnTimeLimit.AutoSize = True
        Me.lblTurnTimeLimit.ForeColor = System.Drawing.Color.Black
        Me.lblTurnTimeLimit.Location = New System.Drawing.Point(68, 65)
        Me.lblTurnTimeLimit.Name = "lblTurnTimeLimit"
        Me.lblTurnTimeLimit.Size = New System.Drawing.Size(71, 13)
        Me.lblTurnTimeLimit.TabIndex = 10
        Me.lblTurnTimeLimit.Text = "Temps/ coup"
        '
        'radCompetition
        '
        Me.radCompetition.AutoSize = True
        Me.radCompetition.ForeColor = System.Drawing.Color.Black
        Me.radCompetition.Location = New System.Drawing.Point(23, 123)
        Me.radCompetition.Name = "radCompetition"
        Me.radCompetition.Size = New System.Drawing.Size(80, 17)
        Me.radCompetition.TabIndex = 9
        Me.radCompetition.Text = "Competition"
        Me.radCompetition.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.btnOptions)
        Me.GroupBox2.Controls.Add(Me.chkOptContestMode)
        Me.GroupBox2.Controls.Add(Me.txtMaxPM)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.txtMinPM)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.cbxNbUser)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Location = New System.Drawing.Point(24, 258)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(397, 146)
        Me.GroupBox2.TabIndex = 10
        Me.GroupBox2.TabStop = False
        '
        'btnOptions
        '
        Me.btnOptions.Location = New System.Drawing.Point(223, 110)
        Me.btnOptions.Name = "btnOptions"
        Me.btnOptions.Size = New System.Drawing.Size(127, 23)
        Me.btnOptions.TabIndex = 7
        Me.btnOptions.Text = "Avancé..."
        Me.btnOptions.UseVisualStyleBackColor = True
        '
        'chkOptContestMode
        '
        Me.chkOptContestMode.AutoSize = True
        Me.chkOptContestMode.Checked = True
        Me.chkOptContestMode.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkOptContestMode.Enabled = False
        Me.chkOptContestMode.Location = New System.Drawing.Point(25, 87)
        Me.chkOptContestMode.Name = "chkOptContestMode"
        Me.chkOptContestMode.Size = New System.Drawing.Size(235, 17)
        Me.chkOptContestMode.TabIndex = 6
        Me.chkOptContestMode.Text = "Contestation automatique des mots invalides"
        Me.chkOptContestMode.UseVisualStyleBackColor = True
        '
        'txtMaxPM
        '
        Me.txtMaxPM.Location = New System.Drawing.Point(269, 55)
        Me.txtMaxPM.Name = "txtMaxPM"
        Me.txtMaxPM.Size = New System.Drawing.Size(62, 20)
        Me.txtMaxPM.TabIndex = 5
        Me.txtMaxPM.Text = "9999"
        Me.txtMaxPM.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(237, 55)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(21, 13)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "ET"
        '
        'txtMinPM
        '
        Me.txtMinPM.Location = New System.Drawing.Point(169, 52)
        Me.txtMinPM.Name = "txtMinPM"
        Me.txtMinPM.Size = New System.Drawing.Size(62, 20)
        Me.txtMinPM.TabIndex = 3
        Me.txtMinPM.Text = "0"
        Me.txtMinPM.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(22, 52)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(124, 13)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Niveau des adversaires: "
        '
        'cbxNbUser
        '
        Me.cbxNbUser.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxNbUser.FormattingEnabled = True
        Me.cbxNbUser.Items.AddRange(New Object() {"1", "2", "3", "4"})
        Me.cbxNbUser.Location = New System.Drawing.Point(222, 13)
        Me.cbxNbUser.Name = "cbxNbUser"
        Me.cbxNbUser.Size = New System.Drawing.Size(128, 21)
        Me.cbxNbUser.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(22, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(102, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Nombre de joueurs: "
        '
        'btnOK
        '
        Me.btnOK.Image = Global.lorriren.My.Resources.Resources.apply__2_
        Me.btnOK.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOK.Location = New System.Drawing.Point(22, 421)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(97, 29)
        Me.btnOK.TabIndex = 11
        Me.btnOK.Text = "Créer"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'frmGameCreate1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(439, 462)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmGameCreate1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Créer une partie classique"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents radClassic As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents radCompetition As System.Windows.Forms.RadioButton
    Friend WithEvents cbxTurnTimeLimit As System.Windows.Forms.ComboBox
    Friend WithEvents cbxGameTimeLimit As System.Windows.Forms.ComboBox
    Friend WithEvents chkGameTimeLimit As System.Windows.Forms.CheckBox
    Friend WithEvents lblTurnTimeLimit As System.Windows.Forms.Label
    Friend WithEvents cbxPlayerTimeLimit As System.Windows.Forms.ComboBox
    Friend WithEvents lblPlayerTimeLimit As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtMinPM As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cbxNbUser As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtMaxPM As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnOptions As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents chkOptContestMode As System.Windows.Forms.CheckBox
    Friend WithEvents cbxNiveauOrdi As System.Windows.Forms.ComboBox
    Friend WithEvents lblNiveauOrdi As System.Windows.Forms.Label
    Friend WithEvents radOrdinateur As System.Windows.Forms.RadioButton
End Class
