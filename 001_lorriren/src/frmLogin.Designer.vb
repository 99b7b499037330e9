<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLogin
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
    Friend WithEvents UsernameLabel As System.Windows.Forms.Label
    Friend WithEvents PasswordLabel As System.Windows.Forms.Label
    Friend WithEvents txtUsername As System.Windows.Forms.TextBox
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLogin))
        Me.UsernameLabel = New System.Windows.Forms.Label()
        Me.PasswordLabel = New System.Windows.Forms.Label()
        Me.txtUsername = New System.Windows.Forms.TextBox()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblNotifyTranslation = New System.Windows.Forms.Label()
        Me.lnkRegister = New System.Windows.Forms.LinkLabel()
        Me.lnkAbout = New System.Windows.Forms.LinkLabel()
        Me.lnkDonation = New System.Windows.Forms.LinkLabel()
        Me.htScrabble = New System.Windows.Forms.Label()
        Me.lnkLostPass = New System.Windows.Forms.LinkLabel()
        Me.lnkHome = New System.Windows.Forms.LinkLabel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.chkSaveID = New System.Windows.Forms.CheckBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.LblConnexionState = New System.Windows.Forms.Label()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ExWbAds = New lorriren.ExtendedWebBrowser()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'UsernameLabel
        '
        resources.ApplyResources(Me.UsernameLabel, "UsernameLabel")
        Me.UsernameLabel.BackColor = System.Drawing.Color.Transparent
        Me.UsernameLabel.Name = "UsernameLabel"
        '
        'PasswordLabel
        '
        resources.ApplyResources(Me.PasswordLabel, "PasswordLabel")
        Me.PasswordLabel.BackColor = System.Drawing.Color.Transparent
        Me.PasswordLabel.Name = "PasswordLabel"
        '
        'txtUsername
        '
        resources.ApplyResources(Me.txtUsername, "txtUsername")
        Me.txtUsername.Name = "txtUsername"
        '
        'txtPassword
        '
        resources.ApplyResources(Me.txtPassword, "txtPassword")
        Me.txtPassword.Name = "txtPassword"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Gainsboro
        Me.GroupBox1.BackgroundImage = Global.lorriren.My.Resources.Resources.back2
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Controls.Add(Me.lblNotifyTranslation)
        Me.GroupBox1.Controls.Add(Me.lnkRegister)
        Me.GroupBox1.Controls.Add(Me.lnkAbout)
        Me.GroupBox1.Controls.Add(Me.lnkDonation)
        Me.GroupBox1.Controls.Add(Me.htScrabble)
        Me.GroupBox1.Controls.Add(Me.lnkLostPass)
        Me.GroupBox1.Controls.Add(Me.lnkHome)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.Panel1)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'lblNotifyTranslation
        '
        resources.ApplyResources(Me.lblNotifyTranslation, "lblNotifyTranslation")
        Me.lblNotifyTranslation.BackColor = System.Drawing.Color.Transparent
        Me.lblNotifyTranslation.ForeColor = System.Drawing.Color.MediumVioletRed
        Me.lblNotifyTranslation.Name = "lblNotifyTranslation"
        '
        'lnkRegister
        '
        resources.ApplyResources(Me.lnkRegister, "lnkRegister")
        Me.lnkRegister.BackColor = System.Drawing.Color.Transparent
        Me.lnkRegister.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkRegister.Name = "lnkRegister"
        Me.lnkRegister.TabStop = True
        Me.lnkRegister.UseCompatibleTextRendering = True
        '
        'lnkAbout
        '
        resources.ApplyResources(Me.lnkAbout, "lnkAbout")
        Me.lnkAbout.BackColor = System.Drawing.Color.Transparent
        Me.lnkAbout.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkAbout.Name = "lnkAbout"
        Me.lnkAbout.TabStop = True
        Me.lnkAbout.UseCompatibleTextRendering = True
        '
        'lnkDonation
        '
        resources.ApplyResources(Me.lnkDonation, "lnkDonation")
        Me.lnkDonation.BackColor = System.Drawing.Color.Transparent
        Me.lnkDonation.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkDonation.Name = "lnkDonation"
        Me.lnkDonation.TabStop = True
        Me.lnkDonation.UseCompatibleTextRendering = True
        '
        'htScrabble
        '
        resources.ApplyResources(Me.htScrabble, "htScrabble")
        Me.htScrabble.BackColor = System.Drawing.Color.Transparent
        Me.htScrabble.ForeColor = System.Drawing.Color.OrangeRed
        Me.htScrabble.Name = "htScrabble"
        '
        'lnkLostPass
        '
        resources.ApplyResources(Me.lnkLostPass, "lnkLostPass")
        Me.lnkLostPass.BackColor = System.Drawing.Color.Transparent
        Me.lnkLostPass.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkLostPass.Name = "lnkLostPass"
        Me.lnkLostPass.TabStop = True
        Me.lnkLostPass.UseCompatibleTextRendering = True
        '
        'lnkHome
        '
        resources.ApplyResources(Me.lnkHome, "lnkHome")
        Me.lnkHome.BackColor = System.Drawing.Color.Transparent
        Me.lnkHome.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lnkHome.Name = "lnkHome"
        Me.lnkHome.TabStop = True
        Me.lnkHome.UseCompatibleTextRendering = True
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Controls.Add(Me.PictureBox1)
        Me.GroupBox2.Controls.Add(Me.LblConnexionState)
        Me.GroupBox2.Controls.Add(Me.chkSaveID)
        Me.GroupBox2.Controls.Add(Me.btnOK)
        Me.GroupBox2.Controls.Add(Me.UsernameLabel)
        Me.GroupBox2.Controls.Add(Me.PasswordLabel)
        Me.GroupBox2.Controls.Add(Me.txtUsername)
        Me.GroupBox2.Controls.Add(Me.txtPassword)
        Me.GroupBox2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'chkSaveID
        '
        resources.ApplyResources(Me.chkSaveID, "chkSaveID")
        Me.chkSaveID.Checked = True
        Me.chkSaveID.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSaveID.Name = "chkSaveID"
        Me.chkSaveID.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = Global.lorriren.My.Resources.Resources.logo2
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'LblConnexionState
        '
        Me.LblConnexionState.AutoEllipsis = True
        Me.LblConnexionState.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.LblConnexionState, "LblConnexionState")
        Me.LblConnexionState.ForeColor = System.Drawing.Color.Crimson
        Me.LblConnexionState.Name = "LblConnexionState"
        '
        'btnOK
        '
        Me.btnOK.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.btnOK, "btnOK")
        Me.btnOK.Name = "btnOK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.ExWbAds)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'ExWbAds
        '
        resources.ApplyResources(Me.ExWbAds, "ExWbAds")
        Me.ExWbAds.MinimumSize = New System.Drawing.Size(23, 25)
        Me.ExWbAds.Name = "ExWbAds"
        Me.ExWbAds.ScriptErrorsSuppressed = True
        Me.ExWbAds.ScrollBarsEnabled = False
        '
        'frmLogin
        '
        Me.AcceptButton = Me.btnOK
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.Controls.Add(Me.GroupBox1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLogin"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lnkHome As System.Windows.Forms.LinkLabel
    Friend WithEvents LblConnexionState As System.Windows.Forms.Label
    Friend WithEvents lnkLostPass As System.Windows.Forms.LinkLabel
    Friend WithEvents htScrabble As System.Windows.Forms.Label
    Friend WithEvents lnkDonation As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkAbout As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkRegister As System.Windows.Forms.LinkLabel
    Friend WithEvents ExWbAds As ExtendedWebBrowser
    Friend WithEvents lblNotifyTranslation As System.Windows.Forms.Label

    Friend WithEvents chkSaveID As System.Windows.Forms.CheckBox
End Class
