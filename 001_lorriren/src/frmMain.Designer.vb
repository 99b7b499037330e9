<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.btnChat = New System.Windows.Forms.Button()
        Me.btnNewGame = New System.Windows.Forms.Button()
        Me.wbBoard = New System.Windows.Forms.WebBrowser()
        Me.PanelGameInfo = New System.Windows.Forms.Panel()
        Me.TLPContest = New System.Windows.Forms.TableLayoutPanel()
        Me.btnNotContest = New System.Windows.Forms.Button()
        Me.btnContest = New System.Windows.Forms.Button()
        Me.TLPanelGameCMD = New System.Windows.Forms.TableLayoutPanel()
        Me.btnPasser = New System.Windows.Forms.Button()
        Me.BtnEchanger = New System.Windows.Forms.Button()
        Me.btnValider = New System.Windows.Forms.Button()
        Me.tlpGameTurn = New System.Windows.Forms.TableLayoutPanel()
        Me.LblPlayerTurnInfo = New System.Windows.Forms.Label()
        Me.lblMoveInfo = New System.Windows.Forms.Label()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.lblNbLettresRelay = New System.Windows.Forms.Label()
        Me.tlpGameInfo = New System.Windows.Forms.TableLayoutPanel()
        Me.imgEcart = New System.Windows.Forms.PictureBox()
        Me.lblEcart = New System.Windows.Forms.Label()
        Me.lblNbLettres = New System.Windows.Forms.Label()
        Me.lblGlobalTime = New System.Windows.Forms.Label()
        Me.imgGlobalTime = New System.Windows.Forms.PictureBox()
        Me.WbGameHistory = New System.Windows.Forms.WebBrowser()
        Me.lblGSCount = New System.Windows.Forms.Label()
        Me.PanelScore = New System.Windows.Forms.Panel()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnConnectes = New System.Windows.Forms.Button()
        Me.btnGSList = New System.Windows.Forms.Button()
        Me.lblSeparator1 = New System.Windows.Forms.Label()
        Me.TLPanelCommand = New System.Windows.Forms.TableLayoutPanel()
        Me.TLPTurnProgBar = New System.Windows.Forms.TableLayoutPanel()
        Me.TLPTurnContentBar = New System.Windows.Forms.TableLayoutPanel()
        Me.tlpTOP = New System.Windows.Forms.TableLayoutPanel()
        Me.TLPTopRight = New System.Windows.Forms.TableLayoutPanel()
        Me.lblShowFriends = New System.Windows.Forms.Label()
        Me.lblSep1 = New System.Windows.Forms.Label()
        Me.TimerGameTurn = New System.Windows.Forms.Timer(Me.components)
        Me.TimerContest = New System.Windows.Forms.Timer(Me.components)
        Me.TimerBlink = New System.Windows.Forms.Timer(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ScorePanel1 = New lorriren.scorePanel()
        Me.PanelGameInfo.SuspendLayout()
        Me.TLPContest.SuspendLayout()
        Me.TLPanelGameCMD.SuspendLayout()
        Me.tlpGameTurn.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.tlpGameInfo.SuspendLayout()
        CType(Me.imgEcart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgGlobalTime, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelScore.SuspendLayout()
        Me.TLPanelCommand.SuspendLayout()
        Me.TLPTurnProgBar.SuspendLayout()
        Me.tlpTOP.SuspendLayout()
        Me.TLPTopRight.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnChat
        '
        resources.ApplyResources(Me.btnChat, "btnChat")
        Me.btnChat.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnChat.Name = "btnChat"
        Me.ToolTip1.SetToolTip(Me.btnChat, resources.GetString("btnChat.ToolTip"))
        Me.btnChat.UseVisualStyleBackColor = True
        '
        'btnNewGame
        '
        resources.ApplyResources(Me.btnNewGame, "btnNewGame")
        Me.btnNewGame.BackColor = System.Drawing.Color.Khaki
        Me.btnNewGame.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnNewGame.Image = My.Resources.Resources.happy
        Me.btnNewGame.Name = "btnNewGame"
        Me.btnNewGame.Tag = "NEW_GAME"
        Me.ToolTip1.SetToolTip(Me.btnNewGame, resources.GetString("btnNewGame.ToolTip"))
        Me.btnNewGame.UseVisualStyleBackColor = True
        '
        'wbBoard
        '
        Me.wbBoard.AllowWebBrowserDrop = False
        resources.ApplyResources(Me.wbBoard, "wbBoard")
        Me.wbBoard.Name = "wbBoard"
        '
        'PanelGameInfo
        '
        Me.PanelGameInfo.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.PanelGameInfo, "PanelGameInfo")
        Me.PanelGameInfo.Controls.Add(Me.TLPContest)
        Me.PanelGameInfo.Controls.Add(Me.TLPanelGameCMD)
        Me.PanelGameInfo.Controls.Add(Me.tlpGameTurn)
        Me.PanelGameInfo.Controls.Add(Me.TableLayoutPanel2)
        Me.PanelGameInfo.Controls.Add(Me.tlpGameInfo)
        Me.PanelGameInfo.Controls.Add(Me.WbGameHistory)
        Me.PanelGameInfo.Controls.Add(Me.lblGSCount)
        Me.PanelGameInfo.Controls.Add(Me.PanelScore)
        Me.PanelGameInfo.Name = "PanelGameInfo"
        '
        'TLPContest
        '
        resources.ApplyResources(Me.TLPContest, "TLPContest")
        Me.TLPContest.Controls.Add(Me.btnNotContest, 0, 0)
        Me.TLPContest.Controls.Add(Me.btnContest, 0, 0)
        Me.TLPContest.Name = "TLPContest"
        '
        'btnNotContest
        '
        Me.btnNotContest.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.btnNotContest, "btnNotContest")
        Me.btnNotContest.Name = "btnNotContest"
        Me.ToolTip1.SetToolTip(Me.btnNotContest, resources.GetString("btnNotContest.ToolTip"))
        Me.btnNotContest.UseVisualStyleBackColor = True
        '
        'btnContest
        '
        Me.btnContest.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.btnContest, "btnContest")
        Me.btnContest.Name = "btnContest"
        Me.ToolTip1.SetToolTip(Me.btnContest, resources.GetString("btnContest.ToolTip"))
        Me.btnContest.UseVisualStyleBackColor = True
        '
        'TLPanelGameCMD
        '
        Me.TLPanelGameCMD.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.TLPanelGameCMD, "TLPanelGameCMD")
        Me.TLPanelGameCMD.Controls.Add(Me.btnPasser, 1, 0)
        Me.TLPanelGameCMD.Controls.Add(Me.BtnEchanger, 2, 0)
        Me.TLPanelGameCMD.Controls.Add(Me.btnValider, 0, 0)
        Me.TLPanelGameCMD.Name = "TLPanelGameCMD"
        '
        'btnPasser
        '
        resources.ApplyResources(Me.btnPasser, "btnPasser")
        Me.btnPasser.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPasser.Name = "btnPasser"
        Me.ToolTip1.SetToolTip(Me.btnPasser, resources.GetString("btnPasser.ToolTip"))
        Me.btnPasser.UseVisualStyleBackColor = True
        '
        'BtnEchanger
        '
        Me.BtnEchanger.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.BtnEchanger, "BtnEchanger")
        Me.BtnEchanger.Name = "BtnEchanger"
        Me.ToolTip1.SetToolTip(Me.BtnEchanger, resources.GetString("BtnEchanger.ToolTip"))
        Me.BtnEchanger.UseVisualStyleBackColor = True
        '
        'btnValider
        '
        resources.ApplyResources(Me.btnValider, "btnValider")
        Me.btnValider.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnValider.Name = "btnValider"
        Me.ToolTip1.SetToolTip(Me.btnValider, resources.GetString("btnValider.ToolTip"))
        Me.btnValider.UseVisualStyleBackColor = True
        '
        'tlpGameTurn
        '
        resources.ApplyResources(Me.tlpGameTurn, "tlpGameTurn")
        Me.tlpGameTurn.Controls.Add(Me.LblPlayerTurnInfo, 0, 0)
        Me.tlpGameTurn.Controls.Add(Me.lblMoveInfo, 1, 0)
        Me.tlpGameTurn.Name = "tlpGameTurn"
        '
        'LblPlayerTurnInfo
        '
        resources.ApplyResources(Me.LblPlayerTurnInfo, "LblPlayerTurnInfo")
        Me.LblPlayerTurnInfo.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblPlayerTurnInfo.ForeColor = System.Drawing.Color.Crimson
        Me.LblPlayerTurnInfo.Name = "LblPlayerTurnInfo"
        '
        'lblMoveInfo
        '
        resources.ApplyResources(Me.lblMoveInfo, "lblMoveInfo")
        Me.lblMoveInfo.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblMoveInfo.ForeColor = System.Drawing.Color.Crimson
        Me.lblMoveInfo.Name = "lblMoveInfo"
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.TableLayoutPanel2, "TableLayoutPanel2")
        Me.TableLayoutPanel2.Controls.Add(Me.lblNbLettresRelay, 0, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        '
        'lblNbLettresRelay
        '
        resources.ApplyResources(Me.lblNbLettresRelay, "lblNbLettresRelay")
        Me.lblNbLettresRelay.Name = "lblNbLettresRelay"
        '
        'tlpGameInfo
        '
        Me.tlpGameInfo.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.tlpGameInfo, "tlpGameInfo")
        Me.tlpGameInfo.Controls.Add(Me.imgEcart, 0, 0)
        Me.tlpGameInfo.Controls.Add(Me.lblEcart, 1, 0)
        Me.tlpGameInfo.Controls.Add(Me.lblNbLettres, 2, 0)
        Me.tlpGameInfo.Controls.Add(Me.lblGlobalTime, 4, 0)
        Me.tlpGameInfo.Controls.Add(Me.imgGlobalTime, 3, 0)
        Me.tlpGameInfo.Name = "tlpGameInfo"
        '
        'imgEcart
        '
        Me.imgEcart.BackgroundImage = My.Resources.Resources.happy1
        resources.ApplyResources(Me.imgEcart, "imgEcart")
        Me.imgEcart.Name = "imgEcart"
        Me.imgEcart.TabStop = False
        '
        'lblEcart
        '
        Me.lblEcart.AutoEllipsis = True
        resources.ApplyResources(Me.lblEcart, "lblEcart")
        Me.lblEcart.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEcart.Name = "lblEcart"
        '
        'lblNbLettres
        '
        Me.lblNbLettres.AutoEllipsis = True
        resources.ApplyResources(Me.lblNbLettres, "lblNbLettres")
        Me.lblNbLettres.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblNbLettres.Name = "lblNbLettres"
        '
        'lblGlobalTime
        '
        Me.lblGlobalTime.AutoEllipsis = True
        resources.ApplyResources(Me.lblGlobalTime, "lblGlobalTime")
        Me.lblGlobalTime.ForeColor = System.Drawing.Color.DimGray
        Me.lblGlobalTime.Name = "lblGlobalTime"
        '
        'imgGlobalTime
        '
        Me.imgGlobalTime.BackgroundImage = My.Resources.Resources.waiting
        resources.ApplyResources(Me.imgGlobalTime, "imgGlobalTime")
        Me.imgGlobalTime.Name = "imgGlobalTime"
        Me.imgGlobalTime.TabStop = False
        '
        'WbGameHistory
        '
        Me.WbGameHistory.AllowWebBrowserDrop = False
        resources.ApplyResources(Me.WbGameHistory, "WbGameHistory")
        Me.WbGameHistory.Name = "WbGameHistory"
        '
        'lblGSCount
        '
        Me.lblGSCount.BackColor = System.Drawing.Color.Transparent
        Me.lblGSCount.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.lblGSCount, "lblGSCount")
        Me.lblGSCount.ForeColor = System.Drawing.Color.Crimson
        Me.lblGSCount.Name = "lblGSCount"
        '
        'PanelScore
        '
        Me.PanelScore.BackColor = System.Drawing.Color.Transparent
        Me.PanelScore.Controls.Add(Me.ScorePanel1)
        resources.ApplyResources(Me.PanelScore, "PanelScore")
        Me.PanelScore.Name = "PanelScore"
        '
        'btnConnectes
        '
        resources.ApplyResources(Me.btnConnectes, "btnConnectes")
        Me.btnConnectes.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnConnectes.Name = "btnConnectes"
        Me.ToolTip1.SetToolTip(Me.btnConnectes, resources.GetString("btnConnectes.ToolTip"))
        Me.btnConnectes.UseVisualStyleBackColor = True
        '
        'btnGSList
        '
        resources.ApplyResources(Me.btnGSList, "btnGSList")
        Me.btnGSList.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnGSList.ForeColor = System.Drawing.Color.Brown
        Me.btnGSList.Name = "btnGSList"
        Me.ToolTip1.SetToolTip(Me.btnGSList, resources.GetString("btnGSList.ToolTip"))
        Me.btnGSList.UseVisualStyleBackColor = True
        '
        'lblSeparator1
        '
        resources.ApplyResources(Me.lblSeparator1, "lblSeparator1")
        Me.lblSeparator1.Name = "lblSeparator1"
        '
        'TLPanelCommand
        '
        Me.TLPanelCommand.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.TLPanelCommand, "TLPanelCommand")
        Me.TLPanelCommand.Controls.Add(Me.TLPTurnProgBar, 5, 0)
        Me.TLPanelCommand.Controls.Add(Me.lblSeparator1, 0, 0)
        Me.TLPanelCommand.Controls.Add(Me.btnGSList, 4, 0)
        Me.TLPanelCommand.Controls.Add(Me.btnNewGame, 1, 0)
        Me.TLPanelCommand.Controls.Add(Me.btnChat, 3, 0)
        Me.TLPanelCommand.Controls.Add(Me.btnConnectes, 2, 0)
        Me.TLPanelCommand.Name = "TLPanelCommand"
        '
        'TLPTurnProgBar
        '
        resources.ApplyResources(Me.TLPTurnProgBar, "TLPTurnProgBar")
        Me.TLPTurnProgBar.Controls.Add(Me.TLPTurnContentBar, 0, 0)
        Me.TLPTurnProgBar.Name = "TLPTurnProgBar"
        '
        'TLPTurnContentBar
        '
        Me.TLPTurnContentBar.BackColor = System.Drawing.Color.CornflowerBlue
        resources.ApplyResources(Me.TLPTurnContentBar, "TLPTurnContentBar")
        Me.TLPTurnContentBar.Name = "TLPTurnContentBar"
        '
        'tlpTOP
        '
        Me.tlpTOP.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.tlpTOP, "tlpTOP")
        Me.tlpTOP.Controls.Add(Me.TLPTopRight, 1, 0)
        Me.tlpTOP.Controls.Add(Me.TLPanelCommand, 0, 0)
        Me.tlpTOP.Name = "tlpTOP"
        '
        'TLPTopRight
        '
        resources.ApplyResources(Me.TLPTopRight, "TLPTopRight")
        Me.TLPTopRight.Controls.Add(Me.lblShowFriends, 1, 0)
        Me.TLPTopRight.Controls.Add(Me.lblSep1, 0, 0)
        Me.TLPTopRight.Name = "TLPTopRight"
        '
        'lblShowFriends
        '
        Me.lblShowFriends.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblShowFriends.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.lblShowFriends, "lblShowFriends")
        Me.lblShowFriends.Name = "lblShowFriends"
        '
        'lblSep1
        '
        resources.ApplyResources(Me.lblSep1, "lblSep1")
        Me.lblSep1.Name = "lblSep1"
        '
        'TimerGameTurn
        '
        Me.TimerGameTurn.Interval = 1000
        '
        'TimerContest
        '
        Me.TimerContest.Interval = 1000
        '
        'TimerBlink
        '
        Me.TimerBlink.Interval = 500
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        resources.ApplyResources(Me.ContextMenuStrip1, "ContextMenuStrip1")
        '
        'AToolStripMenuItem
        '
        Me.AToolStripMenuItem.Name = "AToolStripMenuItem"
        resources.ApplyResources(Me.AToolStripMenuItem, "AToolStripMenuItem")
        '
        'ScorePanel1
        '
        resources.ApplyResources(Me.ScorePanel1, "ScorePanel1")
        Me.ScorePanel1.Name = "ScorePanel1"
        '
        'frmMain
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BackgroundImage = My.Resources.Resources.back2
        Me.ControlBox = False
        Me.Controls.Add(Me.tlpTOP)
        Me.Controls.Add(Me.PanelGameInfo)
        Me.Controls.Add(Me.wbBoard)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmMain"
        Me.ShowIcon = False
        Me.PanelGameInfo.ResumeLayout(False)
        Me.TLPContest.ResumeLayout(False)
        Me.TLPanelGameCMD.ResumeLayout(False)
        Me.tlpGameTurn.ResumeLayout(False)
        Me.tlpGameTurn.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.tlpGameInfo.ResumeLayout(False)
        Me.tlpGameInfo.PerformLayout()
        CType(Me.imgEcart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgGlobalTime, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelScore.ResumeLayout(False)
        Me.TLPanelCommand.ResumeLayout(False)
        Me.TLPanelCommand.PerformLayout()
        Me.TLPTurnProgBar.ResumeLayout(False)
        Me.tlpTOP.ResumeLayout(False)
        Me.TLPTopRight.ResumeLayout(False)
        Me.TLPTopRight.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnChat As System.Windows.Forms.Button
    Friend WithEvents btnNewGame As System.Windows.Forms.Button
    Friend WithEvents wbBoard As System.Windows.Forms.WebBrowser
    Friend WithEvents PanelGameInfo As System.Windows.Forms.Panel
    Friend WithEvents PanelScore As System.Windows.Forms.Panel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents TimerGameTurn As System.Windows.Forms.Timer
    Friend WithEvents lblSeparator1 As System.Windows.Forms.Label
    Friend WithEvents TLPanelCommand As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TimerContest As System.Windows.Forms.Timer
    Friend WithEvents btnConnectes As System.Windows.Forms.Button
    Friend WithEvents tlpTOP As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TLPTopRight As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblShowFriends As System.Windows.Forms.Label
    Friend WithEvents btnGSList As System.Windows.Forms.Button
    Friend WithEvents lblSep1 As System.Windows.Forms.Label
    Friend WithEvents lblGSCount As System.Windows.Forms.Label
    Friend WithEvents WbGameHistory As System.Windows.Forms.WebBrowser
    Friend WithEvents TimerBlink As System.Windows.Forms.Timer
    Friend WithEvents TLPTurnProgBar As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TLPTurnContentBar As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TLPContest As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnNotContest As System.Windows.Forms.Button
    Friend WithEvents btnContest As System.Windows.Forms.Button
    Friend WithEvents TLPanelGameCMD As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnPasser As System.Windows.Forms.Button
    Friend WithEvents BtnEchanger As System.Windows.Forms.Button
    Friend WithEvents btnValider As System.Windows.Forms.Button
    Friend WithEvents tlpGameTurn As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents LblPlayerTurnInfo As System.Windows.Forms.Label
    Friend WithEvents lblMoveInfo As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblNbLettresRelay As System.Windows.Forms.Label
    Friend WithEvents tlpGameInfo As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents imgEcart As System.Windows.Forms.PictureBox
    Friend WithEvents lblEcart As System.Windows.Forms.Label
    Friend WithEvents lblNbLettres As System.Windows.Forms.Label
    Friend WithEvents lblGlobalTime As System.Windows.Forms.Label
    Friend WithEvents imgGlobalTime As System.Windows.Forms.PictureBox
    Friend WithEvents ScorePanel1 As scorePanel
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents AToolStripMenuItem As ToolStripMenuItem
End Class
