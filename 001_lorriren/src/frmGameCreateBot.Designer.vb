<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGameCreateBot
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGameCreateBot))
        Me.cbxNiveauOrdi = New System.Windows.Forms.ComboBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.cbxTimeLimit = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.lblTimeLimit = New System.Windows.Forms.Label
        Me.lblOptionsReserved = New System.Windows.Forms.Label
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'cbxNiveauOrdi
        '
        Me.cbxNiveauOrdi.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxNiveauOrdi.FormattingEnabled = True
        Me.cbxNiveauOrdi.Items.AddRange(New Object() {"1 (Faible)", "2", "3", "4", "5 (Moyen)", "6", "7", "8", "9", "10 (Max)"})
        Me.cbxNiveauOrdi.Location = New System.Drawing.Point(171, 29)
        Me.cbxNiveauOrdi.Name = "cbxNiveauOrdi"
        Me.cbxNiveauOrdi.Size = New System.Drawing.Size(102, 21)
        Me.cbxNiveauOrdi.TabIndex = 0
        '
        'btnOK
        '
        Me.btnOK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnOK.Image = My.Resources.Resources.apply__2_
        Me.btnOK.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOK.Location = New System.Drawing.Point(13, 135)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(97, 29)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "Démarrer"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCancel.Image = CType(resources.GetObject("btnCancel.Image"), System.Drawing.Image)
        Me.btnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancel.Location = New System.Drawing.Point(184, 135)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(106, 29)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Annuler"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.cbxTimeLimit)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.lblTimeLimit)
        Me.GroupBox2.Controls.Add(Me.cbxNiveauOrdi)
        Me.GroupBox2.ForeColor = System.Drawing.Color.Black
        Me.GroupBox2.Location = New System.Drawing.Point(13, 21)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(303, 108)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        '
        'cbxTimeLimit
        '
        Me.cbxTimeLimit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbxTimeLimit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxTimeLimit.FormattingEnabled = True
        Me.cbxTimeLimit.Items.AddRange(New Object() {"5 minutes"})
        Me.cbxTimeLimit.Location = New System.Drawing.Point(171, 66)
        Me.cbxTimeLimit.Name = "cbxTimeLimit"
        Me.cbxTimeLimit.Size = New System.Drawing.Size(102, 21)
        Me.cbxTimeLimit.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(13, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(45, 15)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Niveau"
        '
        'lblTimeLimit
        '
        Me.lblTimeLimit.AutoSize = True
        Me.lblTimeLimit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimeLimit.ForeColor = System.Drawing.Color.Black
        Me.lblTimeLimit.Location = New System.Drawing.Point(13, 69)
        Me.lblTimeLimit.Name = "lblTimeLimit"
        Me.lblTimeLimit.Size = New System.Drawing.Size(102, 15)
        Me.lblTimeLimit.TabIndex = 14
        Me.lblTimeLimit.Text = "Temps/coup max"
        '
        'lblOptionsReserved
        '
        Me.lblOptionsReserved.BackColor = System.Drawing.Color.Transparent
        Me.lblOptionsReserved.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblOptionsReserved.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblOptionsReserved.ForeColor = System.Drawing.Color.Crimson
        Me.lblOptionsReserved.Location = New System.Drawing.Point(26, 180)
        Me.lblOptionsReserved.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.lblOptionsReserved.Name = "lblOptionsReserved"
        Me.lblOptionsReserved.Size = New System.Drawing.Size(253, 27)
        Me.lblOptionsReserved.TabIndex = 38
        Me.lblOptionsReserved.Text = "! Options prochainement reservées aux membres"
        Me.lblOptionsReserved.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmGameCreateBot
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.back2
        Me.ClientSize = New System.Drawing.Size(327, 208)
        Me.Controls.Add(Me.lblOptionsReserved)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGameCreateBot"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Creer une partie contre l'ordinateur"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cbxNiveauOrdi As System.Windows.Forms.ComboBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cbxTimeLimit As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblTimeLimit As System.Windows.Forms.Label
    Friend WithEvents lblOptionsReserved As System.Windows.Forms.Label
End Class
