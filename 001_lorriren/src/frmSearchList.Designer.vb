<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSearchList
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
        Me.gridSearchList = New System.Windows.Forms.DataGridView()
        Me.pictDesc = New System.Windows.Forms.PictureBox()
        Me.lblDesc = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        CType(Me.gridSearchList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictDesc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gridSearchList
        '
        Me.gridSearchList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridSearchList.Location = New System.Drawing.Point(12, 48)
        Me.gridSearchList.Name = "gridSearchList"
        Me.gridSearchList.Size = New System.Drawing.Size(586, 325)
        Me.gridSearchList.TabIndex = 0
        Me.gridSearchList.VirtualMode = True
        '
        'pictDesc
        '
        Me.pictDesc.BackColor = System.Drawing.Color.Transparent
        Me.pictDesc.Image = My.Resources.Resources.user_media
        Me.pictDesc.Location = New System.Drawing.Point(8, 4)
        Me.pictDesc.Name = "pictDesc"
        Me.pictDesc.Size = New System.Drawing.Size(36, 37)
        Me.pictDesc.TabIndex = 33
        Me.pictDesc.TabStop = False
        '
        'lblDesc
        '
        Me.lblDesc.BackColor = System.Drawing.Color.Transparent
        Me.lblDesc.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDesc.ForeColor = System.Drawing.Color.Chocolate
        Me.lblDesc.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblDesc.Location = New System.Drawing.Point(50, 6)
        Me.lblDesc.Name = "lblDesc"
        Me.lblDesc.Size = New System.Drawing.Size(548, 34)
        Me.lblDesc.TabIndex = 26
        Me.lblDesc.Text = "Liste des utilisateurs"
        Me.lblDesc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnCancel
        '
        Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCancel.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.btnCancel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCancel.Image = My.Resources.Resources.close
        Me.btnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancel.Location = New System.Drawing.Point(511, 381)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(87, 32)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Fermer"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'frmSearchList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.back2
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(609, 424)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lblDesc)
        Me.Controls.Add(Me.pictDesc)
        Me.Controls.Add(Me.gridSearchList)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frmSearchList"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Recherche"
        CType(Me.gridSearchList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictDesc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gridSearchList As System.Windows.Forms.DataGridView
    Friend WithEvents pictDesc As System.Windows.Forms.PictureBox
    Friend WithEvents lblDesc As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
