<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGSList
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGSList))
        Me.tabGSList = New System.Windows.Forms.TabControl()
        Me.tbpClassic = New System.Windows.Forms.TabPage()
        Me.ListClassic = New System.Windows.Forms.DataGridView()
        Me.tbpCompetition = New System.Windows.Forms.TabPage()
        Me.ListCompetition = New System.Windows.Forms.DataGridView()
        Me.tbpDuplic = New System.Windows.Forms.TabPage()
        Me.ListDuplic = New System.Windows.Forms.DataGridView()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnDuplicCreate = New System.Windows.Forms.Button()
        Me.lblGSCount = New System.Windows.Forms.Label()
        Me.lblOptions = New System.Windows.Forms.Label()
        Me.tabGSList.SuspendLayout()
        Me.tbpClassic.SuspendLayout()
        CType(Me.ListClassic, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbpCompetition.SuspendLayout()
        CType(Me.ListCompetition, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbpDuplic.SuspendLayout()
        CType(Me.ListDuplic, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tabGSList
        '
        Me.tabGSList.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tabGSList.Controls.Add(Me.tbpClassic)
        Me.tabGSList.Controls.Add(Me.tbpCompetition)
        Me.tabGSList.Controls.Add(Me.tbpDuplic)
        Me.tabGSList.ImageList = Me.ImageList1
        Me.tabGSList.Location = New System.Drawing.Point(12, 42)
        Me.tabGSList.Name = "tabGSList"
        Me.tabGSList.SelectedIndex = 0
        Me.tabGSList.Size = New System.Drawing.Size(722, 326)
        Me.tabGSList.TabIndex = 0
        '
        'tbpClassic
        '
        Me.tbpClassic.Controls.Add(Me.ListClassic)
        Me.tbpClassic.ImageIndex = 0
        Me.tbpClassic.Location = New System.Drawing.Point(4, 23)
        Me.tbpClassic.Name = "tbpClassic"
        Me.tbpClassic.Padding = New System.Windows.Forms.Padding(3)
        Me.tbpClassic.Size = New System.Drawing.Size(714, 299)
        Me.tbpClassic.TabIndex = 0
        Me.tbpClassic.Text = "Parties classiques"
        Me.tbpClassic.UseVisualStyleBackColor = True
        '
        'ListClassic
        '
        Me.ListClassic.AllowUserToAddRows = False
        Me.ListClassic.AllowUserToDeleteRows = False
        Me.ListClassic.BackgroundColor = System.Drawing.Color.AliceBlue
        Me.ListClassic.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ListClassic.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.ListClassic.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListClassic.Location = New System.Drawing.Point(3, 3)
        Me.ListClassic.Name = "ListClassic"
        Me.ListClassic.ReadOnly = True
        Me.ListClassic.Size = New System.Drawing.Size(708, 293)
        Me.ListClassic.TabIndex = 0
        '
        'tbpCompetition
        '
        Me.tbpCompetition.Controls.Add(Me.ListCompetition)
        Me.tbpCompetition.ImageIndex = 1
        Me.tbpCompetition.Location = New System.Drawing.Point(4, 23)
        Me.tbpCompetition.Name = "tbpCompetition"
        Me.tbpCompetition.Padding = New System.Windows.Forms.Padding(3)
        Me.tbpCompetition.Size = New System.Drawing.Size(714, 299)
        Me.tbpCompetition.TabIndex = 1
        Me.tbpCompetition.Text = "Parties Blitz"
        Me.tbpCompetition.UseVisualStyleBackColor = True
        '
        'ListCompetition
        '
        Me.ListCompetition.AllowUserToAddRows = False
        Me.ListCompetition.AllowUserToDeleteRows = False
        Me.ListCompetition.BackgroundColor = System.Drawing.Color.Honeydew
        Me.ListCompetition.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ListCompetition.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.ListCompetition.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListCompetition.Location = New System.Drawing.Point(3, 3)
        Me.ListCompetition.Name = "ListCompetition"
        Me.ListCompetition.ReadOnly = True
        Me.ListCompetition.Size = New System.Drawing.Size(708, 293)
        Me.ListCompetition.TabIndex = 5
        '
        'tbpDuplic
        '
        Me.tbpDuplic.Controls.Add(Me.ListDuplic)
        Me.tbpDuplic.ImageIndex = 3
        Me.tbpDuplic.Location = New System.Drawing.Point(4, 23)
        Me.tbpDuplic.Name = "tbpDuplic"
        Me.tbpDuplic.Padding = New System.Windows.Forms.Padding(3)
        Me.tbpDuplic.Size = New System.Drawing.Size(714, 299)
        Me.tbpDuplic.TabIndex = 2
        Me.tbpDuplic.Text = "Duplicate en cours"
        Me.tbpDuplic.UseVisualStyleBackColor = True
        '
        'ListDuplic
        '
        Me.ListDuplic.AllowUserToAddRows = False
        Me.ListDuplic.AllowUserToDeleteRows = False
        Me.ListDuplic.BackgroundColor = System.Drawing.Color.White
        Me.ListDuplic.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ListDuplic.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.ListDuplic.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListDuplic.Location = New System.Drawing.Point(3, 3)
        Me.ListDuplic.Name = "ListDuplic"
        Me.ListDuplic.ReadOnly = True
        Me.ListDuplic.Size = New System.Drawing.Size(708, 293)
        Me.ListDuplic.TabIndex = 6
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "icon_book.gif")
        Me.ImageList1.Images.SetKeyName(1, "Wait.png")
        Me.ImageList1.Images.SetKeyName(2, "faq.gif")
        Me.ImageList1.Images.SetKeyName(3, "home.gif")
        '
        'btnCancel
        '
        Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCancel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Image = CType(resources.GetObject("btnCancel.Image"), System.Drawing.Image)
        Me.btnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancel.Location = New System.Drawing.Point(630, 374)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(97, 32)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Fermer"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnOK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Image = CType(resources.GetObject("btnOK.Image"), System.Drawing.Image)
        Me.btnOK.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOK.Location = New System.Drawing.Point(12, 374)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(105, 32)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "Rejoindre"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnDuplicCreate
        '
        Me.btnDuplicCreate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDuplicCreate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDuplicCreate.Image = Global.lorriren.My.Resources.Resources.faq
        Me.btnDuplicCreate.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDuplicCreate.Location = New System.Drawing.Point(229, 374)
        Me.btnDuplicCreate.Name = "btnDuplicCreate"
        Me.btnDuplicCreate.Size = New System.Drawing.Size(161, 32)
        Me.btnDuplicCreate.TabIndex = 2
        Me.btnDuplicCreate.Text = "Créer une partie duplicate"
        Me.btnDuplicCreate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDuplicCreate.UseVisualStyleBackColor = True
        Me.btnDuplicCreate.Visible = False
        '
        'lblGSCount
        '
        Me.lblGSCount.BackColor = System.Drawing.Color.Transparent
        Me.lblGSCount.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblGSCount.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblGSCount.ForeColor = System.Drawing.Color.Crimson
        Me.lblGSCount.Location = New System.Drawing.Point(186, 407)
        Me.lblGSCount.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.lblGSCount.Name = "lblGSCount"
        Me.lblGSCount.Size = New System.Drawing.Size(253, 27)
        Me.lblGSCount.TabIndex = 38
        Me.lblGSCount.Text = "! Options reservées"
        Me.lblGSCount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblOptions
        '
        Me.lblOptions.BackColor = System.Drawing.Color.Transparent
        Me.lblOptions.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOptions.ForeColor = System.Drawing.Color.Green
        Me.lblOptions.Location = New System.Drawing.Point(244, -1)
        Me.lblOptions.Name = "lblOptions"
        Me.lblOptions.Size = New System.Drawing.Size(483, 31)
        Me.lblOptions.TabIndex = 39
        Me.lblOptions.Text = "Options: "
        Me.lblOptions.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmGSList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(746, 434)
        Me.Controls.Add(Me.lblOptions)
        Me.Controls.Add(Me.lblGSCount)
        Me.Controls.Add(Me.btnDuplicCreate)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.tabGSList)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmGSList"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Parties proposées"
        Me.tabGSList.ResumeLayout(False)
        Me.tbpClassic.ResumeLayout(False)
        CType(Me.ListClassic, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbpCompetition.ResumeLayout(False)
        CType(Me.ListCompetition, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbpDuplic.ResumeLayout(False)
        CType(Me.ListDuplic, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents tabGSList As System.Windows.Forms.TabControl
    Friend WithEvents tbpClassic As System.Windows.Forms.TabPage
    Friend WithEvents tbpCompetition As System.Windows.Forms.TabPage
    Friend WithEvents ListClassic As System.Windows.Forms.DataGridView
    Friend WithEvents ListCompetition As System.Windows.Forms.DataGridView
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents tbpDuplic As System.Windows.Forms.TabPage
    Friend WithEvents ListDuplic As System.Windows.Forms.DataGridView
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents btnDuplicCreate As System.Windows.Forms.Button
    Friend WithEvents lblGSCount As System.Windows.Forms.Label
    Friend WithEvents lblOptions As System.Windows.Forms.Label
End Class
