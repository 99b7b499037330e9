<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmParamListes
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmParamListes))
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnAddLine = New System.Windows.Forms.Button()
        Me.gridParamListes = New System.Windows.Forms.DataGridView()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.btnApply = New System.Windows.Forms.Button()
        Me.cmbRowsBackColor = New System.Windows.Forms.ComboBox()
        Me.cmbTextColor = New System.Windows.Forms.ComboBox()
        Me.cmbTextFamily = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        CType(Me.gridParamListes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnClose
        '
        Me.btnClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClose.Image = CType(resources.GetObject("btnClose.Image"), System.Drawing.Image)
        Me.btnClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnClose.Location = New System.Drawing.Point(468, 360)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(101, 29)
        Me.btnClose.TabIndex = 5
        Me.btnClose.Text = "Annuler"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnAddLine
        '
        Me.btnAddLine.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAddLine.Image = CType(resources.GetObject("btnAddLine.Image"), System.Drawing.Image)
        Me.btnAddLine.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAddLine.Location = New System.Drawing.Point(8, 360)
        Me.btnAddLine.Name = "btnAddLine"
        Me.btnAddLine.Size = New System.Drawing.Size(131, 29)
        Me.btnAddLine.TabIndex = 3
        Me.btnAddLine.Text = "Ajouter une ligne"
        Me.btnAddLine.UseVisualStyleBackColor = True
        '
        'gridParamListes
        '
        Me.gridParamListes.AllowUserToOrderColumns = True
        Me.gridParamListes.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.gridParamListes.Location = New System.Drawing.Point(8, 106)
        Me.gridParamListes.Name = "gridParamListes"
        Me.gridParamListes.Size = New System.Drawing.Size(561, 236)
        Me.gridParamListes.TabIndex = 10
        '
        'lblStatus
        '
        Me.lblStatus.BackColor = System.Drawing.Color.Transparent
        Me.lblStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.ForeColor = System.Drawing.Color.Brown
        Me.lblStatus.Location = New System.Drawing.Point(12, 78)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(390, 25)
        Me.lblStatus.TabIndex = 19
        Me.lblStatus.Text = "Apercu"
        '
        'btnApply
        '
        Me.btnApply.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnApply.Image = CType(resources.GetObject("btnApply.Image"), System.Drawing.Image)
        Me.btnApply.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnApply.Location = New System.Drawing.Point(256, 360)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(190, 29)
        Me.btnApply.TabIndex = 4
        Me.btnApply.Text = "Sauvegarder les modifications"
        Me.btnApply.UseVisualStyleBackColor = True
        '
        'cmbRowsBackColor
        '
        Me.cmbRowsBackColor.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me.cmbRowsBackColor.DropDownHeight = 100
        Me.cmbRowsBackColor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRowsBackColor.FormattingEnabled = True
        Me.cmbRowsBackColor.IntegralHeight = False
        Me.cmbRowsBackColor.Location = New System.Drawing.Point(15, 42)
        Me.cmbRowsBackColor.Name = "cmbRowsBackColor"
        Me.cmbRowsBackColor.Size = New System.Drawing.Size(145, 21)
        Me.cmbRowsBackColor.TabIndex = 0
        '
        'cmbTextColor
        '
        Me.cmbTextColor.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me.cmbTextColor.DropDownHeight = 100
        Me.cmbTextColor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTextColor.FormattingEnabled = True
        Me.cmbTextColor.IntegralHeight = False
        Me.cmbTextColor.Location = New System.Drawing.Point(187, 42)
        Me.cmbTextColor.Name = "cmbTextColor"
        Me.cmbTextColor.Size = New System.Drawing.Size(156, 21)
        Me.cmbTextColor.TabIndex = 1
        '
        'cmbTextFamily
        '
        Me.cmbTextFamily.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me.cmbTextFamily.DropDownHeight = 100
        Me.cmbTextFamily.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTextFamily.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTextFamily.FormattingEnabled = True
        Me.cmbTextFamily.IntegralHeight = False
        Me.cmbTextFamily.Location = New System.Drawing.Point(388, 42)
        Me.cmbTextFamily.Name = "cmbTextFamily"
        Me.cmbTextFamily.Size = New System.Drawing.Size(181, 23)
        Me.cmbTextFamily.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(12, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 13)
        Me.Label1.TabIndex = 28
        Me.Label1.Text = "Arriere plan"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(184, 26)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(34, 13)
        Me.Label2.TabIndex = 29
        Me.Label2.Text = "Texte"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(385, 26)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(36, 13)
        Me.Label3.TabIndex = 30
        Me.Label3.Text = "Police"
        '
        'frmParamListes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(589, 397)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmbTextFamily)
        Me.Controls.Add(Me.cmbTextColor)
        Me.Controls.Add(Me.cmbRowsBackColor)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnAddLine)
        Me.Controls.Add(Me.gridParamListes)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmParamListes"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Personnaliser l'affichage des listes"
        CType(Me.gridParamListes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnAddLine As System.Windows.Forms.Button
    Friend WithEvents gridParamListes As System.Windows.Forms.DataGridView
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents cmbRowsBackColor As System.Windows.Forms.ComboBox
    Friend WithEvents cmbTextColor As System.Windows.Forms.ComboBox
    Friend WithEvents cmbTextFamily As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
