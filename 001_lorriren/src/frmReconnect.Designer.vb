<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReconnect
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
        Me.lblDesc = New System.Windows.Forms.Label()
        Me.btnRetry = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblDesc
        '
        Me.lblDesc.BackColor = System.Drawing.Color.Transparent
        Me.lblDesc.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDesc.ForeColor = System.Drawing.Color.Chocolate
        Me.lblDesc.Location = New System.Drawing.Point(12, 9)
        Me.lblDesc.Name = "lblDesc"
        Me.lblDesc.Size = New System.Drawing.Size(260, 63)
        Me.lblDesc.TabIndex = 0
        Me.lblDesc.Text = "Reconnexion en cours ..."
        '
        'btnRetry
        '
        Me.btnRetry.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRetry.Location = New System.Drawing.Point(99, 84)
        Me.btnRetry.Name = "btnRetry"
        Me.btnRetry.Size = New System.Drawing.Size(99, 27)
        Me.btnRetry.TabIndex = 1
        Me.btnRetry.Text = "Réessayer"
        Me.btnRetry.UseVisualStyleBackColor = True
        '
        'frmReconnect
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Global.lorriren.My.Resources.Resources.back2
        Me.ClientSize = New System.Drawing.Size(284, 123)
        Me.Controls.Add(Me.btnRetry)
        Me.Controls.Add(Me.lblDesc)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmReconnect"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Reconnexion"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblDesc As System.Windows.Forms.Label
    Friend WithEvents btnRetry As System.Windows.Forms.Button
End Class
