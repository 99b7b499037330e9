<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmJoinConfirm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmJoinConfirm))
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.lblOptions = New System.Windows.Forms.Label()
        Me.lblContestMode = New System.Windows.Forms.Label()
        Me.lblTimeLimit = New System.Windows.Forms.Label()
        Me.lblInviteDesc = New System.Windows.Forms.Label()
        Me.lblCreator = New System.Windows.Forms.Label()
        Me.lblNbUsers = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnOK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Image = Global.lorriren.My.Resources.Resources.apply__2_
        Me.btnOK.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOK.Location = New System.Drawing.Point(9, 184)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(116, 32)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "Rejoindre"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCancel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Image = CType(resources.GetObject("btnCancel.Image"), System.Drawing.Image)
        Me.btnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancel.Location = New System.Drawing.Point(258, 184)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(109, 32)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Annuler  "
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'lblOptions
        '
        Me.lblOptions.AutoEllipsis = True
        Me.lblOptions.BackColor = System.Drawing.Color.Transparent
        Me.lblOptions.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOptions.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblOptions.Location = New System.Drawing.Point(6, 137)
        Me.lblOptions.Name = "lblOptions"
        Me.lblOptions.Size = New System.Drawing.Size(348, 44)
        Me.lblOptions.TabIndex = 25
        Me.lblOptions.Text = "Options:"
        '
        'lblContestMode
        '
        Me.lblContestMode.BackColor = System.Drawing.Color.Transparent
        Me.lblContestMode.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblContestMode.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblContestMode.Location = New System.Drawing.Point(6, 110)
        Me.lblContestMode.Name = "lblContestMode"
        Me.lblContestMode.Size = New System.Drawing.Size(348, 27)
        Me.lblContestMode.TabIndex = 24
        Me.lblContestMode.Text = "Mode de contestation: "
        '
        'lblTimeLimit
        '
        Me.lblTimeLimit.BackColor = System.Drawing.Color.Transparent
        Me.lblTimeLimit.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimeLimit.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblTimeLimit.Location = New System.Drawing.Point(6, 89)
        Me.lblTimeLimit.Name = "lblTimeLimit"
        Me.lblTimeLimit.Size = New System.Drawing.Size(337, 21)
        Me.lblTimeLimit.TabIndex = 23
        Me.lblTimeLimit.Text = "Temps par coup: "
        '
        'lblInviteDesc
        '
        Me.lblInviteDesc.BackColor = System.Drawing.Color.Transparent
        Me.lblInviteDesc.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInviteDesc.ForeColor = System.Drawing.Color.Chocolate
        Me.lblInviteDesc.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblInviteDesc.Location = New System.Drawing.Point(9, 1)
        Me.lblInviteDesc.Name = "lblInviteDesc"
        Me.lblInviteDesc.Size = New System.Drawing.Size(334, 46)
        Me.lblInviteDesc.TabIndex = 22
        Me.lblInviteDesc.Text = "Rejoindre la partie "
        Me.lblInviteDesc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCreator
        '
        Me.lblCreator.BackColor = System.Drawing.Color.Transparent
        Me.lblCreator.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCreator.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblCreator.Location = New System.Drawing.Point(6, 47)
        Me.lblCreator.Name = "lblCreator"
        Me.lblCreator.Size = New System.Drawing.Size(337, 21)
        Me.lblCreator.TabIndex = 26
        Me.lblCreator.Text = "Créateur:"
        '
        'lblNbUsers
        '
        Me.lblNbUsers.BackColor = System.Drawing.Color.Transparent
        Me.lblNbUsers.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNbUsers.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblNbUsers.Location = New System.Drawing.Point(6, 68)
        Me.lblNbUsers.Name = "lblNbUsers"
        Me.lblNbUsers.Size = New System.Drawing.Size(337, 21)
        Me.lblNbUsers.TabIndex = 27
        Me.lblNbUsers.Text = "Joueurs:"
        '
        'frmJoinConfirm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Global.lorriren.My.Resources.Resources.back2
        Me.ClientSize = New System.Drawing.Size(379, 229)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblNbUsers)
        Me.Controls.Add(Me.lblCreator)
        Me.Controls.Add(Me.lblOptions)
        Me.Controls.Add(Me.lblContestMode)
        Me.Controls.Add(Me.lblTimeLimit)
        Me.Controls.Add(Me.lblInviteDesc)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmJoinConfirm"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Confirmation"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblOptions As System.Windows.Forms.Label
    Friend WithEvents lblContestMode As System.Windows.Forms.Label
    Friend WithEvents lblTimeLimit As System.Windows.Forms.Label
    Friend WithEvents lblInviteDesc As System.Windows.Forms.Label
    Friend WithEvents lblCreator As System.Windows.Forms.Label
    Friend WithEvents lblNbUsers As System.Windows.Forms.Label
End Class
