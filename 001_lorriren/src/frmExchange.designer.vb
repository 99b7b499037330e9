<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmExchange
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
        Me.WbBoard = New System.Windows.Forms.WebBrowser()
        Me.TLPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnRappel = New System.Windows.Forms.Button()
        Me.btnChange = New System.Windows.Forms.Button()
        Me.TLPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'WbBoard
        '
        Me.WbBoard.AllowWebBrowserDrop = False
        Me.WbBoard.Location = New System.Drawing.Point(16, 26)
        Me.WbBoard.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.WbBoard.MinimumSize = New System.Drawing.Size(27, 25)
        Me.WbBoard.Name = "WbBoard"
        Me.WbBoard.Size = New System.Drawing.Size(525, 250)
        Me.WbBoard.TabIndex = 0
        '
        'TLPanel1
        '
        Me.TLPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TLPanel1.BackColor = System.Drawing.Color.Transparent
        Me.TLPanel1.ColumnCount = 3
        Me.TLPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 120.0!))
        Me.TLPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TLPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 107.0!))
        Me.TLPanel1.Controls.Add(Me.btnCancel, 2, 0)
        Me.TLPanel1.Controls.Add(Me.btnRappel, 1, 0)
        Me.TLPanel1.Controls.Add(Me.btnChange, 0, 0)
        Me.TLPanel1.Location = New System.Drawing.Point(16, 401)
        Me.TLPanel1.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.TLPanel1.Name = "TLPanel1"
        Me.TLPanel1.RowCount = 1
        Me.TLPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TLPanel1.Size = New System.Drawing.Size(523, 46)
        Me.TLPanel1.TabIndex = 3
        '
        'btnCancel
        '
        Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCancel.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnCancel.Image = Global.lorriren.My.Resources.Resources.close
        Me.btnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancel.Location = New System.Drawing.Point(423, 4)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.btnCancel.MinimumSize = New System.Drawing.Size(80, 0)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(95, 38)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Annuler"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnRappel
        '
        Me.btnRappel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnRappel.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnRappel.Image = Global.lorriren.My.Resources.Resources.event_next
        Me.btnRappel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRappel.Location = New System.Drawing.Point(125, 4)
        Me.btnRappel.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.btnRappel.MinimumSize = New System.Drawing.Size(80, 0)
        Me.btnRappel.Name = "btnRappel"
        Me.btnRappel.Size = New System.Drawing.Size(176, 38)
        Me.btnRappel.TabIndex = 2
        Me.btnRappel.Text = "Reprendre mes lettres"
        Me.btnRappel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRappel.UseVisualStyleBackColor = True
        '
        'btnChange
        '
        Me.btnChange.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnChange.Image = Global.lorriren.My.Resources.Resources.aide2
        Me.btnChange.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnChange.Location = New System.Drawing.Point(5, 4)
        Me.btnChange.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.btnChange.MinimumSize = New System.Drawing.Size(80, 0)
        Me.btnChange.Name = "btnChange"
        Me.btnChange.Size = New System.Drawing.Size(110, 38)
        Me.btnChange.TabIndex = 1
        Me.btnChange.Text = "Changer"
        Me.btnChange.UseVisualStyleBackColor = True
        '
        'frmExchange
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = Global.lorriren.My.Resources.Resources.back2
        Me.ClientSize = New System.Drawing.Size(556, 454)
        Me.ControlBox = False
        Me.Controls.Add(Me.TLPanel1)
        Me.Controls.Add(Me.WbBoard)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.Name = "frmExchange"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Changement de lettres"
        Me.TopMost = True
        Me.TLPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents WbBoard As WebBrowser
    Friend WithEvents TLPanel1 As TableLayoutPanel
    Friend WithEvents btnCancel As Button
    Friend WithEvents btnRappel As Button
    Friend WithEvents btnChange As Button
End Class
