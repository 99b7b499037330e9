<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAbuseReport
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAbuseReport))
        Me.txtAgainst = New System.Windows.Forms.TextBox()
        Me.lblAgainst = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txtMessage = New System.Windows.Forms.TextBox()
        Me.lblmessage = New System.Windows.Forms.Label()
        Me.cbxRoomInclude = New System.Windows.Forms.ComboBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.lblAbuseReportDesc = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.lblRoomInclude = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.WbLogReport = New System.Windows.Forms.WebBrowser()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtAgainst
        '
        Me.txtAgainst.BackColor = System.Drawing.Color.SandyBrown
        Me.txtAgainst.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAgainst.Location = New System.Drawing.Point(89, 19)
        Me.txtAgainst.Name = "txtAgainst"
        Me.txtAgainst.Size = New System.Drawing.Size(161, 22)
        Me.txtAgainst.TabIndex = 0
        '
        'lblAgainst
        '
        Me.lblAgainst.AutoSize = True
        Me.lblAgainst.BackColor = System.Drawing.Color.Transparent
        Me.lblAgainst.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAgainst.ForeColor = System.Drawing.Color.Maroon
        Me.lblAgainst.Location = New System.Drawing.Point(13, 21)
        Me.lblAgainst.Name = "lblAgainst"
        Me.lblAgainst.Size = New System.Drawing.Size(44, 14)
        Me.lblAgainst.TabIndex = 19
        Me.lblAgainst.Text = "Contre"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = My.Resources.Resources.claim
        Me.PictureBox1.Location = New System.Drawing.Point(2, 4)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(36, 37)
        Me.PictureBox1.TabIndex = 28
        Me.PictureBox1.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.txtMessage)
        Me.GroupBox2.Controls.Add(Me.txtAgainst)
        Me.GroupBox2.Controls.Add(Me.lblAgainst)
        Me.GroupBox2.Controls.Add(Me.lblmessage)
        Me.GroupBox2.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBox2.Location = New System.Drawing.Point(16, 40)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(365, 122)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        '
        'txtMessage
        '
        Me.txtMessage.Location = New System.Drawing.Point(89, 53)
        Me.txtMessage.MaxLength = 250
        Me.txtMessage.Multiline = True
        Me.txtMessage.Name = "txtMessage"
        Me.txtMessage.Size = New System.Drawing.Size(249, 51)
        Me.txtMessage.TabIndex = 1
        '
        'lblmessage
        '
        Me.lblmessage.AutoSize = True
        Me.lblmessage.BackColor = System.Drawing.Color.Transparent
        Me.lblmessage.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblmessage.Location = New System.Drawing.Point(13, 53)
        Me.lblmessage.Name = "lblmessage"
        Me.lblmessage.Size = New System.Drawing.Size(53, 14)
        Me.lblmessage.TabIndex = 2
        Me.lblmessage.Text = "Message"
        '
        'cbxRoomInclude
        '
        Me.cbxRoomInclude.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxRoomInclude.FormattingEnabled = True
        Me.cbxRoomInclude.Items.AddRange(New Object() {"5 minutes", "10 minutes", "15 minutes", "20 minutes", "25 minutes"})
        Me.cbxRoomInclude.Location = New System.Drawing.Point(200, 19)
        Me.cbxRoomInclude.Name = "cbxRoomInclude"
        Me.cbxRoomInclude.Size = New System.Drawing.Size(138, 21)
        Me.cbxRoomInclude.TabIndex = 0
        '
        'btnOK
        '
        Me.btnOK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnOK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Image = My.Resources.Resources.apply__2_
        Me.btnOK.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOK.Location = New System.Drawing.Point(16, 373)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(97, 32)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "Envoyer"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'lblAbuseReportDesc
        '
        Me.lblAbuseReportDesc.BackColor = System.Drawing.Color.Transparent
        Me.lblAbuseReportDesc.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAbuseReportDesc.ForeColor = System.Drawing.Color.Chocolate
        Me.lblAbuseReportDesc.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblAbuseReportDesc.Location = New System.Drawing.Point(12, 4)
        Me.lblAbuseReportDesc.Name = "lblAbuseReportDesc"
        Me.lblAbuseReportDesc.Size = New System.Drawing.Size(369, 33)
        Me.lblAbuseReportDesc.TabIndex = 0
        Me.lblAbuseReportDesc.Text = "Signaler un mauvais comportement"
        Me.lblAbuseReportDesc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnCancel
        '
        Me.btnCancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCancel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Image = CType(resources.GetObject("btnCancel.Image"), System.Drawing.Image)
        Me.btnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancel.Location = New System.Drawing.Point(275, 373)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(106, 32)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Annuler"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'lblRoomInclude
        '
        Me.lblRoomInclude.BackColor = System.Drawing.Color.Transparent
        Me.lblRoomInclude.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRoomInclude.ForeColor = System.Drawing.Color.Maroon
        Me.lblRoomInclude.Location = New System.Drawing.Point(10, 16)
        Me.lblRoomInclude.Name = "lblRoomInclude"
        Me.lblRoomInclude.Size = New System.Drawing.Size(184, 41)
        Me.lblRoomInclude.TabIndex = 16
        Me.lblRoomInclude.Text = "Inclure dans ce rapport les messages: "
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.WbLogReport)
        Me.GroupBox1.Controls.Add(Me.cbxRoomInclude)
        Me.GroupBox1.Controls.Add(Me.lblRoomInclude)
        Me.GroupBox1.Location = New System.Drawing.Point(16, 168)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(365, 199)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        '
        'WbLogReport
        '
        Me.WbLogReport.AllowWebBrowserDrop = False
        Me.WbLogReport.Location = New System.Drawing.Point(16, 46)
        Me.WbLogReport.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WbLogReport.Name = "WbLogReport"
        Me.WbLogReport.Size = New System.Drawing.Size(322, 147)
        Me.WbLogReport.TabIndex = 1
        '
        'frmAbuseReport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = My.Resources.Resources.back2
        Me.ClientSize = New System.Drawing.Size(395, 417)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lblAbuseReportDesc)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAbuseReport"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Signaler un abus"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtAgainst As System.Windows.Forms.TextBox
    Friend WithEvents lblAgainst As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lblmessage As System.Windows.Forms.Label
    Friend WithEvents cbxRoomInclude As System.Windows.Forms.ComboBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lblAbuseReportDesc As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents lblRoomInclude As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtMessage As System.Windows.Forms.TextBox
    Friend WithEvents WbLogReport As System.Windows.Forms.WebBrowser
End Class
