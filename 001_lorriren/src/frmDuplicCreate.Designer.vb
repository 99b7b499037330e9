<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDuplicCreate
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDuplicCreate))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lblTimeLimit = New System.Windows.Forms.Label()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.txtMaxPM = New System.Windows.Forms.TextBox()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cbxTimeLimit = New System.Windows.Forms.ComboBox()
        Me.lblEtPM = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txtMinUser = New System.Windows.Forms.TextBox()
        Me.txtSubject = New System.Windows.Forms.TextBox()
        Me.lblLevel = New System.Windows.Forms.Label()
        Me.txtMinPM = New System.Windows.Forms.TextBox()
        Me.lblDuplicSubject = New System.Windows.Forms.Label()
        Me.lblInviteDesc = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblOptions = New System.Windows.Forms.Label()
        Me.btnOptions = New System.Windows.Forms.Button()
        Me.lblOptionsReserved = New System.Windows.Forms.Label()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = Global.lorriren.My.Resources.Resources.home
        Me.PictureBox1.Location = New System.Drawing.Point(-1, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(36, 24)
        Me.PictureBox1.TabIndex = 34
        Me.PictureBox1.TabStop = False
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
        'btnOK
        '
        Me.btnOK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnOK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Image = Global.lorriren.My.Resources.Resources.apply__2_
        Me.btnOK.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOK.Location = New System.Drawing.Point(22, 321)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(97, 29)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'txtMaxPM
        '
        Me.txtMaxPM.Location = New System.Drawing.Point(277, 95)
        Me.txtMaxPM.MaxLength = 4
        Me.txtMaxPM.Name = "txtMaxPM"
        Me.txtMaxPM.Size = New System.Drawing.Size(62, 20)
        Me.txtMaxPM.TabIndex = 3
        Me.txtMaxPM.Text = "9999"
        Me.txtMaxPM.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnCancel
        '
        Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCancel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Image = CType(resources.GetObject("btnCancel.Image"), System.Drawing.Image)
        Me.btnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancel.Location = New System.Drawing.Point(318, 321)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(106, 29)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Annuler"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.Label4.Location = New System.Drawing.Point(18, 59)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(134, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Joueurs pour commencer: "
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbxTimeLimit
        '
        Me.cbxTimeLimit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxTimeLimit.FormattingEnabled = True
        Me.cbxTimeLimit.Location = New System.Drawing.Point(172, 27)
        Me.cbxTimeLimit.Name = "cbxTimeLimit"
        Me.cbxTimeLimit.Size = New System.Drawing.Size(106, 21)
        Me.cbxTimeLimit.TabIndex = 0
        '
        'lblEtPM
        '
        Me.lblEtPM.AutoSize = True
        Me.lblEtPM.Location = New System.Drawing.Point(248, 98)
        Me.lblEtPM.Name = "lblEtPM"
        Me.lblEtPM.Size = New System.Drawing.Size(16, 13)
        Me.lblEtPM.TabIndex = 10
        Me.lblEtPM.Text = "et"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.txtMinUser)
        Me.GroupBox2.Controls.Add(Me.txtSubject)
        Me.GroupBox2.Controls.Add(Me.txtMaxPM)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.lblEtPM)
        Me.GroupBox2.Controls.Add(Me.lblLevel)
        Me.GroupBox2.Controls.Add(Me.txtMinPM)
        Me.GroupBox2.Controls.Add(Me.lblDuplicSubject)
        Me.GroupBox2.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBox2.Location = New System.Drawing.Point(22, 43)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(402, 130)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        '
        'txtMinUser
        '
        Me.txtMinUser.Location = New System.Drawing.Point(172, 56)
        Me.txtMinUser.MaxLength = 3
        Me.txtMinUser.Name = "txtMinUser"
        Me.txtMinUser.Size = New System.Drawing.Size(60, 20)
        Me.txtMinUser.TabIndex = 1
        Me.txtMinUser.Text = "1"
        Me.txtMinUser.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtSubject
        '
        Me.txtSubject.Location = New System.Drawing.Point(172, 22)
        Me.txtSubject.MaxLength = 30
        Me.txtSubject.Name = "txtSubject"
        Me.txtSubject.Size = New System.Drawing.Size(213, 20)
        Me.txtSubject.TabIndex = 0
        Me.txtSubject.Text = "Rejoignez nous et respectez les regles"
        '
        'lblLevel
        '
        Me.lblLevel.AutoSize = True
        Me.lblLevel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLevel.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblLevel.Location = New System.Drawing.Point(18, 95)
        Me.lblLevel.Name = "lblLevel"
        Me.lblLevel.Size = New System.Drawing.Size(134, 13)
        Me.lblLevel.TabIndex = 8
        Me.lblLevel.Text = "Niveau des joueurs entre  "
        '
        'txtMinPM
        '
        Me.txtMinPM.Location = New System.Drawing.Point(172, 92)
        Me.txtMinPM.MaxLength = 4
        Me.txtMinPM.Name = "txtMinPM"
        Me.txtMinPM.Size = New System.Drawing.Size(62, 20)
        Me.txtMinPM.TabIndex = 2
        Me.txtMinPM.Text = "0"
        Me.txtMinPM.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblDuplicSubject
        '
        Me.lblDuplicSubject.AutoSize = True
        Me.lblDuplicSubject.BackColor = System.Drawing.Color.Transparent
        Me.lblDuplicSubject.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDuplicSubject.Location = New System.Drawing.Point(18, 22)
        Me.lblDuplicSubject.Name = "lblDuplicSubject"
        Me.lblDuplicSubject.Size = New System.Drawing.Size(67, 14)
        Me.lblDuplicSubject.TabIndex = 2
        Me.lblDuplicSubject.Text = "Description"
        '
        'lblInviteDesc
        '
        Me.lblInviteDesc.BackColor = System.Drawing.Color.Transparent
        Me.lblInviteDesc.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInviteDesc.ForeColor = System.Drawing.Color.Chocolate
        Me.lblInviteDesc.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblInviteDesc.Location = New System.Drawing.Point(41, 3)
        Me.lblInviteDesc.Name = "lblInviteDesc"
        Me.lblInviteDesc.Size = New System.Drawing.Size(357, 34)
        Me.lblInviteDesc.TabIndex = 35
        Me.lblInviteDesc.Text = "Créer une partie duplicate"
        Me.lblInviteDesc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.lblOptions)
        Me.GroupBox1.Controls.Add(Me.btnOptions)
        Me.GroupBox1.Controls.Add(Me.cbxTimeLimit)
        Me.GroupBox1.Controls.Add(Me.lblTimeLimit)
        Me.GroupBox1.Location = New System.Drawing.Point(22, 179)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(402, 120)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'lblOptions
        '
        Me.lblOptions.AutoSize = True
        Me.lblOptions.ForeColor = System.Drawing.Color.Maroon
        Me.lblOptions.Location = New System.Drawing.Point(20, 88)
        Me.lblOptions.Name = "lblOptions"
        Me.lblOptions.Size = New System.Drawing.Size(43, 13)
        Me.lblOptions.TabIndex = 19
        Me.lblOptions.Text = "Options"
        '
        'btnOptions
        '
        Me.btnOptions.AutoEllipsis = True
        Me.btnOptions.Location = New System.Drawing.Point(297, 88)
        Me.btnOptions.Name = "btnOptions"
        Me.btnOptions.Size = New System.Drawing.Size(99, 23)
        Me.btnOptions.TabIndex = 1
        Me.btnOptions.Text = "Plus d'options..."
        Me.btnOptions.UseVisualStyleBackColor = True
        '
        'lblOptionsReserved
        '
        Me.lblOptionsReserved.BackColor = System.Drawing.Color.Transparent
        Me.lblOptionsReserved.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblOptionsReserved.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOptionsReserved.ForeColor = System.Drawing.Color.Crimson
        Me.lblOptionsReserved.Location = New System.Drawing.Point(71, 354)
        Me.lblOptionsReserved.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.lblOptionsReserved.Name = "lblOptionsReserved"
        Me.lblOptionsReserved.Size = New System.Drawing.Size(253, 27)
        Me.lblOptionsReserved.TabIndex = 39
        Me.lblOptionsReserved.Text = "! Options reservées aux membres"
        Me.lblOptionsReserved.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmDuplicCreate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Global.lorriren.My.Resources.Resources.back2
        Me.ClientSize = New System.Drawing.Size(436, 380)
        Me.Controls.Add(Me.lblOptionsReserved)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.lblInviteDesc)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmDuplicCreate"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Créer une partie duplicate"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblTimeLimit As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents txtMaxPM As System.Windows.Forms.TextBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cbxTimeLimit As System.Windows.Forms.ComboBox
    Friend WithEvents lblEtPM As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lblLevel As System.Windows.Forms.Label
    Friend WithEvents txtMinPM As System.Windows.Forms.TextBox
    Friend WithEvents lblDuplicSubject As System.Windows.Forms.Label
    Friend WithEvents lblInviteDesc As System.Windows.Forms.Label
    Friend WithEvents txtSubject As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblOptions As System.Windows.Forms.Label
    Friend WithEvents btnOptions As System.Windows.Forms.Button
    Friend WithEvents txtMinUser As System.Windows.Forms.TextBox
    Friend WithEvents lblOptionsReserved As System.Windows.Forms.Label
End Class
