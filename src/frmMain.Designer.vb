<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.mnuMain = New System.Windows.Forms.MenuStrip()
        Me.mnuGame = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGameNew = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGameRestart = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuGameOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGameSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuGameExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBoard = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBoardCustomize = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuBoardPlacePlayer1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBoardPlacePlayer2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBoardPlaceWall = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBoardPlaceEmpty = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuBoardClear = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBoardSize = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBoardRandomWalls = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuBoardOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBoardSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPlay = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPlayShowMoves = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPlayPass = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.stsStatus = New System.Windows.Forms.StatusStrip()
        Me.lblPlayer1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblPlayer2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblEmpty = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblTurn = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblToMove = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblState = New System.Windows.Forms.ToolStripStatusLabel()
        Me.stsMessage = New System.Windows.Forms.StatusStrip()
        Me.lblMessage = New System.Windows.Forms.ToolStripStatusLabel()
        Me.dspBoard = New ReversiFlex.clsDispBoard()
        Me.dlgOpen = New System.Windows.Forms.OpenFileDialog()
        Me.dlgSave = New System.Windows.Forms.SaveFileDialog()
        Me.mnuMain.SuspendLayout()
        Me.stsStatus.SuspendLayout()
        Me.stsMessage.SuspendLayout()
        Me.SuspendLayout()
        '
        'mnuMain
        '
        Me.mnuMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuGame, Me.mnuBoard, Me.mnuPlay, Me.mnuHelp})
        Me.mnuMain.Location = New System.Drawing.Point(0, 0)
        Me.mnuMain.Name = "mnuMain"
        Me.mnuMain.Size = New System.Drawing.Size(480, 24)
        Me.mnuMain.TabIndex = 0
        '
        'mnuGame
        '
        Me.mnuGame.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuGameNew, Me.mnuGameRestart, Me.ToolStripSeparator1, Me.mnuGameOpen, Me.mnuGameSave, Me.ToolStripSeparator2, Me.mnuGameExit})
        Me.mnuGame.Name = "mnuGame"
        Me.mnuGame.Text = "&Game"
        '
        'mnuGameNew
        '
        Me.mnuGameNew.Name = "mnuGameNew"
        Me.mnuGameNew.Text = "&New Game..."
        '
        'mnuGameRestart
        '
        Me.mnuGameRestart.Name = "mnuGameRestart"
        Me.mnuGameRestart.Text = "&Restart Game"
        '
        'mnuGameOpen
        '
        Me.mnuGameOpen.Name = "mnuGameOpen"
        Me.mnuGameOpen.Text = "&Open Game..."
        '
        'mnuGameSave
        '
        Me.mnuGameSave.Name = "mnuGameSave"
        Me.mnuGameSave.Text = "&Save Game..."
        '
        'mnuGameExit
        '
        Me.mnuGameExit.Name = "mnuGameExit"
        Me.mnuGameExit.Text = "E&xit"
        '
        'mnuBoard
        '
        Me.mnuBoard.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuBoardCustomize, Me.ToolStripSeparator3, Me.mnuBoardPlacePlayer1, Me.mnuBoardPlacePlayer2, Me.mnuBoardPlaceWall, Me.mnuBoardPlaceEmpty, Me.ToolStripSeparator4, Me.mnuBoardClear, Me.mnuBoardSize, Me.mnuBoardRandomWalls, Me.ToolStripSeparator5, Me.mnuBoardOpen, Me.mnuBoardSave})
        Me.mnuBoard.Name = "mnuBoard"
        Me.mnuBoard.Text = "&Board"
        '
        'mnuBoardCustomize
        '
        Me.mnuBoardCustomize.Name = "mnuBoardCustomize"
        Me.mnuBoardCustomize.Text = "&Customize"
        '
        'mnuBoardPlacePlayer1
        '
        Me.mnuBoardPlacePlayer1.Name = "mnuBoardPlacePlayer1"
        Me.mnuBoardPlacePlayer1.Text = "Place Player &1 Disc"
        '
        'mnuBoardPlacePlayer2
        '
        Me.mnuBoardPlacePlayer2.Name = "mnuBoardPlacePlayer2"
        Me.mnuBoardPlacePlayer2.Text = "Place Player &2 Disc"
        '
        'mnuBoardPlaceWall
        '
        Me.mnuBoardPlaceWall.Name = "mnuBoardPlaceWall"
        Me.mnuBoardPlaceWall.Text = "Place &Wall"
        '
        'mnuBoardPlaceEmpty
        '
        Me.mnuBoardPlaceEmpty.Name = "mnuBoardPlaceEmpty"
        Me.mnuBoardPlaceEmpty.Text = "Place &Empty"
        '
        'mnuBoardClear
        '
        Me.mnuBoardClear.Name = "mnuBoardClear"
        Me.mnuBoardClear.Text = "C&lear Board"
        '
        'mnuBoardSize
        '
        Me.mnuBoardSize.Name = "mnuBoardSize"
        Me.mnuBoardSize.Text = "Set Board &Size..."
        '
        'mnuBoardRandomWalls
        '
        Me.mnuBoardRandomWalls.Name = "mnuBoardRandomWalls"
        Me.mnuBoardRandomWalls.Text = "Insert &Random Walls..."
        '
        'mnuBoardOpen
        '
        Me.mnuBoardOpen.Name = "mnuBoardOpen"
        Me.mnuBoardOpen.Text = "&Open Board..."
        '
        'mnuBoardSave
        '
        Me.mnuBoardSave.Name = "mnuBoardSave"
        Me.mnuBoardSave.Text = "S&ave Board..."
        '
        'mnuPlay
        '
        Me.mnuPlay.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuPlayShowMoves, Me.mnuPlayPass})
        Me.mnuPlay.Name = "mnuPlay"
        Me.mnuPlay.Text = "&Play"
        '
        'mnuPlayShowMoves
        '
        Me.mnuPlayShowMoves.Name = "mnuPlayShowMoves"
        Me.mnuPlayShowMoves.Text = "Show &Possible Moves"
        '
        'mnuPlayPass
        '
        Me.mnuPlayPass.Name = "mnuPlayPass"
        Me.mnuPlayPass.Text = "P&ass"
        '
        'mnuHelp
        '
        Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelpAbout})
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Text = "&Help"
        '
        'mnuHelpAbout
        '
        Me.mnuHelpAbout.Name = "mnuHelpAbout"
        Me.mnuHelpAbout.Text = "&About..."
        '
        'lblPlayer1
        '
        Me.lblPlayer1.Name = "lblPlayer1"
        Me.lblPlayer1.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        '
        'lblPlayer2
        '
        Me.lblPlayer2.Name = "lblPlayer2"
        Me.lblPlayer2.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        '
        'lblEmpty
        '
        Me.lblEmpty.Name = "lblEmpty"
        Me.lblEmpty.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        '
        'lblTurn
        '
        Me.lblTurn.Name = "lblTurn"
        Me.lblTurn.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        '
        'lblToMove
        '
        Me.lblToMove.Name = "lblToMove"
        Me.lblToMove.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        '
        'lblState
        '
        Me.lblState.Name = "lblState"
        Me.lblState.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.Right
        '
        'lblMessage
        '
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Spring = True
        Me.lblMessage.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'stsStatus
        '
        Me.stsStatus.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblPlayer1, Me.lblPlayer2, Me.lblEmpty, Me.lblTurn, Me.lblToMove, Me.lblState})
        Me.stsStatus.Location = New System.Drawing.Point(0, 504)
        Me.stsStatus.Name = "stsStatus"
        Me.stsStatus.Size = New System.Drawing.Size(480, 22)
        Me.stsStatus.SizingGrip = False
        Me.stsStatus.TabIndex = 2
        '
        'stsMessage
        '
        Me.stsMessage.AutoSize = False
        Me.stsMessage.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblMessage})
        Me.stsMessage.Location = New System.Drawing.Point(0, 526)
        Me.stsMessage.Name = "stsMessage"
        Me.stsMessage.Size = New System.Drawing.Size(480, 22)
        Me.stsMessage.TabIndex = 3
        '
        'dspBoard
        '
        Me.dspBoard.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dspBoard.Location = New System.Drawing.Point(0, 24)
        Me.dspBoard.Name = "dspBoard"
        Me.dspBoard.Size = New System.Drawing.Size(480, 480)
        Me.dspBoard.TabIndex = 1
        '
        'dlgOpen
        '
        Me.dlgOpen.Filter = "XML files (*.xml)|*.xml"
        '
        'dlgSave
        '
        Me.dlgSave.DefaultExt = "xml"
        Me.dlgSave.Filter = "XML files (*.xml)|*.xml"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(480, 548)
        Me.Controls.Add(Me.dspBoard)
        Me.Controls.Add(Me.stsStatus)
        Me.Controls.Add(Me.stsMessage)
        Me.Controls.Add(Me.mnuMain)
        Me.MainMenuStrip = Me.mnuMain
        Me.Name = "frmMain"
        Me.Text = "ReversiFlex"
        Me.mnuMain.ResumeLayout(False)
        Me.mnuMain.PerformLayout()
        Me.stsStatus.ResumeLayout(False)
        Me.stsStatus.PerformLayout()
        Me.stsMessage.ResumeLayout(False)
        Me.stsMessage.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents mnuMain As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuGame As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGameNew As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGameRestart As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuGameOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuGameSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuGameExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBoard As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBoardCustomize As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuBoardPlacePlayer1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBoardPlacePlayer2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBoardPlaceWall As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBoardPlaceEmpty As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuBoardClear As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBoardSize As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBoardRandomWalls As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuBoardOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBoardSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPlay As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPlayShowMoves As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPlayPass As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents stsStatus As System.Windows.Forms.StatusStrip
    Friend WithEvents lblPlayer1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblPlayer2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblEmpty As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblTurn As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblToMove As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblState As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents stsMessage As System.Windows.Forms.StatusStrip
    Friend WithEvents lblMessage As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents dspBoard As ReversiFlex.clsDispBoard
    Friend WithEvents dlgOpen As System.Windows.Forms.OpenFileDialog
    Friend WithEvents dlgSave As System.Windows.Forms.SaveFileDialog
End Class
