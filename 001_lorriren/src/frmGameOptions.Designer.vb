<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGameOptions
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGameOptions))
        Me.lblDesc = New System.Windows.Forms.Label()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.cbxGameTimeLimit = New System.Windows.Forms.ComboBox()
        Me.chkGameTimeLimit = New System.Windows.Forms.CheckBox()
        Me.chkGameRated = New System.Windows.Forms.CheckBox()
        Me.chkEventDetect = New System.Windows.Forms.CheckBox()
        Me.lblEventDetectHelp = New System.Windows.Forms.Label()
        Me.lblOptionsReserved = New System.Windows.Forms.Label()
        Me.chkInvitedOnly = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'lblDesc
        '
        Me.lblDesc.AutoSize = True
        Me.lblDesc.BackColor = System.Drawing.Color.Transparent
        Me.lblDesc.Font = New System.Drawing.Font("Tahoma", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDesc.ForeColor = System.Drawing.Color.Chocolate
        Me.lblDesc.Location = New System.Drawing.Point(55, 9)
        Me.lblDesc.Name = "lblDesc"
        Me.lblDesc.Size = New System.Drawing.Size(203, 18)
        Me.lblDesc.TabIndex = 20
        Me.lblDesc.Text = "Ajouter des options à la partie"
        '
        'btnOK
        '
        Me.btnOK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnOK.Image = Global.lorriren.My.Resources.Resources.apply__2_
        Me.btnOK.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOK.Location = New System.Drawing.Point(12, 181)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(97, 29)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCancel.Image = CType(resources.GetObject("btnCancel.Image"), System.Drawing.Image)
        Me.btnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancel.Location = New System.Drawing.Point(181, 181)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(106, 29)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Annuler"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'cbxGameTimeLimit
        '
        Me.cbxGameTimeLimit.Enabled = False
        Me.cbxGameTimeLimit.FormattingEnabled = True
        Me.cbxGameTimeLimit.Items.AddRange(New Object() {"10 minutes", "15 minutes", "20 minutes", "25 minutes", "30 minutes", "45 minutes", "60 minutes"})
        Me.cbxGameTimeLimit.Location = New System.Drawing.Point(181, 49)
        Me.cbxGameTimeLimit.Name = "cbxGameTimeLimit"
        Me.cbxGameTimeLimit.Size = New System.Drawing.Size(106, 21)
        Me.cbxGameTimeLimit.TabIndex = 0
        '
        'chkGameTimeLimit
        '
        Me.chkGameTimeLimit.AutoSize = True
        Me.chkGameTimeLimit.BackColor = System.Drawing.Color.Transparent
        Me.chkGameTimeLimit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkGameTimeLimit.ForeColor = System.Drawing.SystemColors.WindowText
        Me.chkGameTimeLimit.Location = New System.Drawing.Point(12, 49)
        Me.chkGameTimeLimit.Name = "chkGameTimeLimit"
        Me.chkGameTimeLimit.Size = New System.Drawing.Size(163, 17)
        Me.chkGameTimeLimit.TabIndex = 24
        Me.chkGameTimeLimit.Text = "Durée maximale de la partie:"
        Me.chkGameTimeLimit.UseVisualStyleBackColor = False
        '
        'chkGameRated
        '
        Me.chkGameRated.AutoSize = True
        Me.chkGameRated.BackColor = System.Drawing.Color.Transparent
        Me.chkGameRated.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkGameRated.ForeColor = System.Drawing.SystemColors.WindowText
        Me.chkGameRated.Location = New System.Drawing.Point(12, 88)
        Me.chkGameRated.Name = "chkGameRated"
        Me.chkGameRated.Size = New System.Drawing.Size(242, 17)
        Me.chkGameRated.TabIndex = 1
        Me.chkGameRated.Text = "Partie non cotée (pas de changement de PM)"
        Me.chkGameRated.UseVisualStyleBackColor = False
        '
        'chkEventDetect
        '
        Me.chkEventDetect.AutoSize = True
        Me.chkEventDetect.BackColor = System.Drawing.Color.Transparent
        Me.chkEventDetect.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEventDetect.ForeColor = System.Drawing.SystemColors.WindowText
        Me.chkEventDetect.Location = New System.Drawing.Point(12, 120)
        Me.chkEventDetect.Name = "chkEventDetect"
        Me.chkEventDetect.Size = New System.Drawing.Size(172, 17)
        Me.chkEventDetect.TabIndex = 30
        Me.chkEventDetect.Text = "Activer le contrôle de fenêtres"
        Me.chkEventDetect.UseVisualStyleBackColor = False
        '
        'lblEventDetectHelp
        '
        Me.lblEventDetectHelp.AutoSize = True
        Me.lblEventDetectHelp.BackColor = System.Drawing.Color.Transparent
        Me.lblEventDetectHelp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblEventDetectHelp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEventDetectHelp.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lblEventDetectHelp.Location = New System.Drawing.Point(196, 120)
        Me.lblEventDetectHelp.Name = "lblEventDetectHelp"
        Me.lblEventDetectHelp.Size = New System.Drawing.Size(62, 13)
        Me.lblEventDetectHelp.TabIndex = 31
        Me.lblEventDetectHelp.Text = "C'est quoi ?"
        '
        'lblOptionsReserved
        '
        Me.lblOptionsReserved.BackColor = System.Drawing.Color.Transparent
        Me.lblOptionsReserved.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblOptionsReserved.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblOptionsReserved.ForeColor = System.Drawing.Color.Crimson
        Me.lblOptionsReserved.Location = New System.Drawing.Point(2, 214)
        Me.lblOptionsReserved.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.lblOptionsReserved.Name = "lblOptionsReserved"
        Me.lblOptionsReserved.Size = New System.Drawing.Size(317, 27)
        Me.lblOptionsReserved.TabIndex = 39
        Me.lblOptionsReserved.Text = "! Options reservées"
        Me.lblOptionsReserved.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkInvitedOnly
        '
        Me.chkInvitedOnly.AutoSize = True
        Me.chkInvitedOnly.BackColor = System.Drawing.Color.Transparent
        Me.chkInvitedOnly.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkInvitedOnly.ForeColor = System.Drawing.SystemColors.WindowText
        Me.chkInvitedOnly.Location = New System.Drawing.Point(12, 150)
        Me.chkInvitedOnly.Name = "chkInvitedOnly"
        Me.chkInvitedOnly.Size = New System.Drawing.Size(315, 17)
        Me.chkInvitedOnly.TabIndex = 40
        Me.chkInvitedOnly.Text = "Partie privé (seuls les joueurs que j'invite peuvent rejoindre)"
        Me.chkInvitedOnly.UseVisualStyleBackColor = False
        '
        'frmGameOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Global.lorriren.My.Resources.Resources.back2
        Me.ClientSize = New System.Drawing.Size(331, 245)
        Me.Controls.Add(Me.chkInvitedOnly)
        Me.Controls.Add(Me.lblOptionsReserved)
        Me.Controls.Add(Me.lblEventDetectHelp)
        Me.Controls.Add(Me.chkEventDetect)
        Me.Controls.Add(Me.chkGameRated)
        Me.Controls.Add(Me.cbxGameTimeLimit)
        Me.Controls.Add(Me.chkGameTimeLimit)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lblDesc)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGameOptions"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Options de la partie"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblDesc As Label
    Friend WithEvents btnOK As Button
    Friend WithEvents btnCancel As Button
    Friend WithEvents cbxGameTimeLimit As ComboBox
    Friend WithEvents chkGameTimeLimit As CheckBox
    Friend WithEvents chkGameRated As CheckBox
    Friend WithEvents chkEventDetect As CheckBox
    Friend WithEvents lblEventDetectHelp As Label
    Friend WithEvents lblOptionsReserved As Label
    Friend WithEvents chkInvitedOnly As CheckBox
End Class
