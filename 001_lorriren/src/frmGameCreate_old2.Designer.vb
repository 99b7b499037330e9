<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGameCreate_old2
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGameCreate_old2))
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.lblOptions = New System.Windows.Forms.Label()
        Me.btnOptions = New System.Windows.Forms.Button()
        Me.txtMaxPM = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cbxNbUser = New System.Windows.Forms.ComboBox()
        Me.lblEtPM = New System.Windows.Forms.Label()
        Me.lblLevel = New System.Windows.Forms.Label()
        Me.txtMinPM = New System.Windows.Forms.TextBox()
        Me.cbxTimeLimit = New System.Windows.Forms.ComboBox()
        Me.lblTimeLimit = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.chkOptContestMode = New System.Windows.Forms.CheckBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.btnBOT = New System.Windows.Forms.Button()
        Me.btnClassic = New System.Windows.Forms.Button()
        Me.btnCompetition = New System.Windows.Forms.Button()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.lblOptions)
        Me.GroupBox2.Controls.Add(Me.btnOptions)
        Me.GroupBox2.Controls.Add(Me.txtMaxPM)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.cbxNbUser)
        Me.GroupBox2.Controls.Add(Me.lblEtPM)
        Me.GroupBox2.Controls.Add(Me.lblLevel)
        Me.GroupBox2.Controls.Add(Me.txtMinPM)
        Me.GroupBox2.ForeColor = System.Drawing.Color.Black
        Me.GroupBox2.Location = New System.Drawing.Point(25, 194)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(409, 144)
        Me.GroupBox2.TabIndex = 11
        Me.GroupBox2.TabStop = False
        '
        'lblOptions
        '
        Me.lblOptions.AutoSize = True
        Me.lblOptions.ForeColor = System.Drawing.Color.Maroon
        Me.lblOptions.Location = New System.Drawing.Point(12, 110)
        Me.lblOptions.Name = "lblOptions"
        Me.lblOptions.Size = New System.Drawing.Size(43, 13)
        Me.lblOptions.TabIndex = 8
        Me.lblOptions.Text = "Options"
        '
        'btnOptions
        '
        Me.btnOptions.AutoEllipsis = True
        Me.btnOptions.Location = New System.Drawing.Point(279, 105)
        Me.btnOptions.Name = "btnOptions"
        Me.btnOptions.Size = New System.Drawing.Size(73, 23)
        Me.btnOptions.TabIndex = 7
        Me.btnOptions.Text = "Plus d'options..."
        Me.btnOptions.UseVisualStyleBackColor = True
        '
        'txtMaxPM
        '
        Me.txtMaxPM.Location = New System.Drawing.Point(279, 68)
        Me.txtMaxPM.Name = "txtMaxPM"
        Me.txtMaxPM.Size = New System.Drawing.Size(62, 20)
        Me.txtMaxPM.TabIndex = 5
        Me.txtMaxPM.Text = "9999"
        Me.txtMaxPM.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label4.Location = New System.Drawing.Point(12, 30)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(105, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Nombre de joueurs: "
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbxNbUser
        '
        Me.cbxNbUser.FormattingEnabled = True
        Me.cbxNbUser.Items.AddRange(New Object() {"1", "2", "3", "4"})
        Me.cbxNbUser.Location = New System.Drawing.Point(152, 27)
        Me.cbxNbUser.Name = "cbxNbUser"
        Me.cbxNbUser.Size = New System.Drawing.Size(100, 21)
        Me.cbxNbUser.TabIndex = 1
        '
        'lblEtPM
        '
        Me.lblEtPM.AutoSize = True
        Me.lblEtPM.Location = New System.Drawing.Point(233, 71)
        Me.lblEtPM.Name = "lblEtPM"
        Me.lblEtPM.Size = New System.Drawing.Size(16, 13)
        Me.lblEtPM.TabIndex = 4
        Me.lblEtPM.Text = "et"
        '
        'lblLevel
        '
        Me.lblLevel.AutoSize = True
        Me.lblLevel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLevel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblLevel.Location = New System.Drawing.Point(12, 71)
        Me.lblLevel.Name = "lblLevel"
        Me.lblLevel.Size = New System.Drawing.Size(134, 13)
        Me.lblLevel.TabIndex = 2
        Me.lblLevel.Text = "Niveau des joueurs entre  "
        '
        'txtMinPM
        '
        Me.txtMinPM.Location = New System.Drawing.Point(152, 68)
        Me.txtMinPM.Name = "txtMinPM"
        Me.txtMinPM.Size = New System.Drawing.Size(62, 20)
        Me.txtMinPM.TabIndex = 3
        Me.txtMinPM.Text = "0"
        Me.txtMinPM.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cbxTimeLimit
        '
        Me.cbxTimeLimit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxTimeLimit.FormattingEnabled = True
        Me.cbxTimeLimit.Items.AddRange(New Object() {"5 minutes", "10 minutes", "15 minutes", "20 minutes", "25 minutes"})
        Me.cbxTimeLimit.Location = New System.Drawing.Point(148, 13)
        Me.cbxTimeLimit.Name = "cbxTimeLimit"
        Me.cbxTimeLimit.Size = New System.Drawing.Size(102, 21)
        Me.cbxTimeLimit.TabIndex = 15
        '
        'lblTimeLimit
        '
        Me.lblTimeLimit.AutoSize = True
        Me.lblTimeLimit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimeLimit.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblTimeLimit.Location = New System.Drawing.Point(13, 16)
        Me.lblTimeLimit.Name = "lblTimeLimit"
        Me.lblTimeLimit.Size = New System.Drawing.Size(90, 13)
        Me.lblTimeLimit.TabIndex = 14
        Me.lblTimeLimit.Text = "Temps par coup: "
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox3.Controls.Add(Me.cbxTimeLimit)
        Me.GroupBox3.Controls.Add(Me.chkOptContestMode)
        Me.GroupBox3.Controls.Add(Me.lblTimeLimit)
        Me.GroupBox3.Location = New System.Drawing.Point(24, 102)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(410, 86)
        Me.GroupBox3.TabIndex = 12
        Me.GroupBox3.TabStop = False
        '
        'chkOptContestMode
        '
        Me.chkOptContestMode.AutoSize = True
        Me.chkOptContestMode.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOptContestMode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.chkOptContestMode.Location = New System.Drawing.Point(15, 62)
        Me.chkOptContestMode.Name = "chkOptContestMode"
        Me.chkOptContestMode.Size = New System.Drawing.Size(241, 17)
        Me.chkOptContestMode.TabIndex = 6
        Me.chkOptContestMode.Text = "Contestation automatique des mots invalides"
        Me.chkOptContestMode.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Image = My.Resources.Resources.apply__2_
        Me.btnOK.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOK.Location = New System.Drawing.Point(25, 358)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(97, 29)
        Me.btnOK.TabIndex = 14
        Me.btnOK.Text = "Créer"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Image = CType(resources.GetObject("btnCancel.Image"), System.Drawing.Image)
        Me.btnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancel.Location = New System.Drawing.Point(342, 358)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(92, 29)
        Me.btnCancel.TabIndex = 13
        Me.btnCancel.Text = "Annuler"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox4.Controls.Add(Me.btnBOT)
        Me.GroupBox4.Controls.Add(Me.btnClassic)
        Me.GroupBox4.Controls.Add(Me.btnCompetition)
        Me.GroupBox4.ForeColor = System.Drawing.Color.Brown
        Me.GroupBox4.Location = New System.Drawing.Point(24, 12)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(410, 84)
        Me.GroupBox4.TabIndex = 15
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Type de partie"
        '
        'btnBOT
        '
        Me.btnBOT.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnBOT.Image = My.Resources.Resources.monitor_view
        Me.btnBOT.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnBOT.Location = New System.Drawing.Point(280, 19)
        Me.btnBOT.Name = "btnBOT"
        Me.btnBOT.Size = New System.Drawing.Size(98, 35)
        Me.btnBOT.TabIndex = 19
        Me.btnBOT.Text = "Ordinateur"
        Me.btnBOT.UseVisualStyleBackColor = True
        '
        'btnClassic
        '
        Me.btnClassic.BackColor = System.Drawing.Color.Transparent
        Me.btnClassic.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClassic.Image = My.Resources.Resources.icon_book
        Me.btnClassic.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnClassic.Location = New System.Drawing.Point(16, 19)
        Me.btnClassic.Name = "btnClassic"
        Me.btnClassic.Size = New System.Drawing.Size(96, 35)
        Me.btnClassic.TabIndex = 18
        Me.btnClassic.Text = "Classique"
        Me.btnClassic.UseVisualStyleBackColor = False
        '
        'btnCompetition
        '
        Me.btnCompetition.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCompetition.Image = My.Resources.Resources.Wait_16
        Me.btnCompetition.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCompetition.Location = New System.Drawing.Point(153, 19)
        Me.btnCompetition.Name = "btnCompetition"
        Me.btnCompetition.Size = New System.Drawing.Size(102, 35)
        Me.btnCompetition.TabIndex = 17
        Me.btnCompetition.Text = "Competition"
        Me.btnCompetition.UseVisualStyleBackColor = True
        '
        'frmGameCreate_old2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.back2
        Me.ClientSize = New System.Drawing.Size(452, 397)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmGameCreate_old2"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Creer une partie"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cbxTimeLimit As System.Windows.Forms.ComboBox
    Friend WithEvents lblTimeLimit As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents btnOptions As System.Windows.Forms.Button
    Friend WithEvents chkOptContestMode As System.Windows.Forms.CheckBox
    Friend WithEvents txtMaxPM As System.Windows.Forms.TextBox
    Friend WithEvents lblEtPM As System.Windows.Forms.Label
    Friend WithEvents txtMinPM As System.Windows.Forms.TextBox
    Friend WithEvents lblLevel As System.Windows.Forms.Label
    Friend WithEvents cbxNbUser As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents btnBOT As System.Windows.Forms.Button
    Friend WithEvents btnClassic As System.Windows.Forms.Button
    Friend WithEvents btnCompetition As System.Windows.Forms.Button
    Friend WithEvents lblOptions As System.Windows.Forms.Label
End Class
