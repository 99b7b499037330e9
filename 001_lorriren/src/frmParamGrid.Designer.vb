<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmParamGrid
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmParamGrid))
        Me.cmbGridBackColor = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.HSBGridHeight = New System.Windows.Forms.HScrollBar()
        Me.lhlHeight = New System.Windows.Forms.Label()
        Me.HSBGridWidth = New System.Windows.Forms.HScrollBar()
        Me.lblWidth = New System.Windows.Forms.Label()
        Me.btnReset = New System.Windows.Forms.Button()
        Me.cmbGridBordercolor = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnApply = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmbGridBackColor
        '
        Me.cmbGridBackColor.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me.cmbGridBackColor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGridBackColor.FormattingEnabled = True
        Me.cmbGridBackColor.Location = New System.Drawing.Point(224, 33)
        Me.cmbGridBackColor.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cmbGridBackColor.Name = "cmbGridBackColor"
        Me.cmbGridBackColor.Size = New System.Drawing.Size(219, 23)
        Me.cmbGridBackColor.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(24, 37)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(145, 17)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Couleur d'arriere plan"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.HSBGridHeight)
        Me.GroupBox1.Controls.Add(Me.lhlHeight)
        Me.GroupBox1.Controls.Add(Me.HSBGridWidth)
        Me.GroupBox1.Controls.Add(Me.lblWidth)
        Me.GroupBox1.Controls.Add(Me.btnReset)
        Me.GroupBox1.Controls.Add(Me.cmbGridBordercolor)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.cmbGridBackColor)
        Me.GroupBox1.Location = New System.Drawing.Point(16, 16)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox1.Size = New System.Drawing.Size(472, 254)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'HSBGridHeight
        '
        Me.HSBGridHeight.Location = New System.Drawing.Point(225, 167)
        Me.HSBGridHeight.Name = "HSBGridHeight"
        Me.HSBGridHeight.Size = New System.Drawing.Size(220, 23)
        Me.HSBGridHeight.SmallChange = 5
        Me.HSBGridHeight.TabIndex = 7
        '
        'lhlHeight
        '
        Me.lhlHeight.AutoSize = True
        Me.lhlHeight.Location = New System.Drawing.Point(24, 175)
        Me.lhlHeight.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lhlHeight.Name = "lhlHeight"
        Me.lhlHeight.Size = New System.Drawing.Size(69, 17)
        Me.lhlHeight.TabIndex = 6
        Me.lhlHeight.Text = "Longueur"
        '
        'HSBGridWidth
        '
        Me.HSBGridWidth.Location = New System.Drawing.Point(224, 121)
        Me.HSBGridWidth.Name = "HSBGridWidth"
        Me.HSBGridWidth.Size = New System.Drawing.Size(220, 23)
        Me.HSBGridWidth.SmallChange = 5
        Me.HSBGridWidth.TabIndex = 5
        '
        'lblWidth
        '
        Me.lblWidth.AutoSize = True
        Me.lblWidth.Location = New System.Drawing.Point(23, 128)
        Me.lblWidth.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblWidth.Name = "lblWidth"
        Me.lblWidth.Size = New System.Drawing.Size(58, 17)
        Me.lblWidth.TabIndex = 4
        Me.lblWidth.Text = "Largeur"
        '
        'btnReset
        '
        Me.btnReset.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnReset.Location = New System.Drawing.Point(27, 214)
        Me.btnReset.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Size = New System.Drawing.Size(121, 32)
        Me.btnReset.TabIndex = 8
        Me.btnReset.Text = "Reinitialiser"
        Me.btnReset.UseVisualStyleBackColor = True
        '
        'cmbGridBordercolor
        '
        Me.cmbGridBordercolor.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me.cmbGridBordercolor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGridBordercolor.FormattingEnabled = True
        Me.cmbGridBordercolor.Location = New System.Drawing.Point(224, 75)
        Me.cmbGridBordercolor.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cmbGridBordercolor.Name = "cmbGridBordercolor"
        Me.cmbGridBordercolor.Size = New System.Drawing.Size(219, 23)
        Me.cmbGridBordercolor.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(23, 79)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(81, 17)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Quadrillage"
        '
        'btnApply
        '
        Me.btnApply.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnApply.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnApply.Image = CType(resources.GetObject("btnApply.Image"), System.Drawing.Image)
        Me.btnApply.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnApply.Location = New System.Drawing.Point(16, 277)
        Me.btnApply.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(235, 39)
        Me.btnApply.TabIndex = 1
        Me.btnApply.Text = "Sauvegarder les modifications"
        Me.btnApply.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnApply, "Enregistrer les modifications")
        Me.btnApply.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClose.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Image = CType(resources.GetObject("btnClose.Image"), System.Drawing.Image)
        Me.btnClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnClose.Location = New System.Drawing.Point(353, 277)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(135, 39)
        Me.btnClose.TabIndex = 2
        Me.btnClose.Text = "Annuler"
        Me.ToolTip1.SetToolTip(Me.btnClose, "Annule les modifications et restaure les parametres initiaux")
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'frmParamGrid
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.back2
        Me.ClientSize = New System.Drawing.Size(546, 344)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmParamGrid"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Personnaliser la grille de jeu"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cmbGridBackColor As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents cmbGridBordercolor As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnReset As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lblWidth As System.Windows.Forms.Label
    Friend WithEvents HSBGridWidth As System.Windows.Forms.HScrollBar
    Friend WithEvents HSBGridHeight As System.Windows.Forms.HScrollBar
    Friend WithEvents lhlHeight As System.Windows.Forms.Label
End Class
