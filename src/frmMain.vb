''' <summary>
''' The main window owns a clsReversiEngine built around dspBoard and mirrors its state on screen.
''' Engine events set menu check marks, status labels and message boxes, and menu handlers call the
''' engine's methods. Several handlers then call m_oEngine_RedrawNeeded or UpdateStatus themselves
''' so the labels match the board. Status counts come from the displayed board, while names, turn
''' and state come from the engine. DiscardChanges guards closing the window and opening a file
''' against losing unsaved changes.
''' </summary>
Public Class frmMain

    Friend WithEvents m_oEngine As clsReversiEngine

    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Seed the random generator once, so that random walls differ from one run to the next.
        Randomize()
        ' The engine is given dspBoard, so both share one displayed board, which starts as the 8x8
        ' opening.
        m_oEngine = New clsReversiEngine(dspBoard)
        ' A WithEvents field is wired to its handlers only once it is assigned, so anything raised
        ' inside the constructor went unheard; these calls set the menu checks and labels from the
        ' engine's starting state.
        m_oEngine_CurrentObjectChanged()
        m_oEngine_GameStateChanged()
    End Sub

    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Cancelling keeps the window open whenever the user declines to lose changes.
        If Not DiscardChanges() Then e.Cancel = True
    End Sub

    ''' <summary>
    ''' True when there are no unsaved changes or the user agrees to lose them.
    ''' </summary>
    Private Function DiscardChanges() As Boolean
        If Not m_oEngine.UnsavedChanges Then Return True
        ' Only Yes discards; No returns False, so the caller stops.
        Return MsgBox("Discard the unsaved changes?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes
    End Function

    Private Sub UpdateStatus()
        ' The engine counts its score only in play, so the counts come from the board on screen,
        ' where a possible move marker stands on an empty cell.
        lblPlayer1.Text = m_oEngine(1).Name & ": " & dspBoard.Board.ValueCount(clsReversiBoard.et_CellContent.Player1)
        lblPlayer2.Text = m_oEngine(2).Name & ": " & dspBoard.Board.ValueCount(clsReversiBoard.et_CellContent.Player2)
        ' In VB, + binds tighter than &, so the two counts are summed before being joined to the
        ' text; for example, 56 empty cells plus 4 markers show as 60.
        lblEmpty.Text = "Empty: " & dspBoard.Board.ValueCount(clsReversiBoard.et_CellContent.Empty) + dspBoard.Board.ValueCount(clsReversiBoard.et_CellContent.PossibleMoves)
        lblTurn.Text = "Turn " & m_oEngine.Score.TurnNumber
        lblToMove.Text = "To move: " & m_oEngine.CurrentPlayer.Name
        ' The enum's ToString shows the member name, such as Play or GameOver.
        lblState.Text = m_oEngine.GameState.ToString
    End Sub

    Private Sub m_oEngine_RedrawNeeded() Handles m_oEngine.RedrawNeeded
        ' The board is repainted first, then the labels are updated from the same board.
        dspBoard.Draw()
        UpdateStatus()
    End Sub

    Private Sub m_oEngine_GameStateChanged() Handles m_oEngine.GameStateChanged
        ' The check follows the state even when code other than this menu changes it.
        mnuBoardCustomize.Checked = (m_oEngine.GameState = clsReversiEngine.eGameState.Customize)
        UpdateStatus()
        If m_oEngine.GameState = clsReversiEngine.eGameState.GameOver Then
            Dim sResult As String = "Game over. " & m_oEngine(1).Name & ": " & m_oEngine.Score.Player1 & ", " & m_oEngine(2).Name & ": " & m_oEngine.Score.Player2 & ". "
            If m_oEngine.Score.Player1 = m_oEngine.Score.Player2 Then
                sResult &= "The game is a draw."
            Else
                ' IIf picks player 1 only for a strictly higher score; a tie was handled above.
                sResult &= m_oEngine(IIf(m_oEngine.Score.Player1 > m_oEngine.Score.Player2, 1, 2)).Name & " wins."
            End If
            MsgBox(sResult, MsgBoxStyle.Information)
        End If
    End Sub

    Private Sub m_oEngine_CurrentObjectChanged() Handles m_oEngine.CurrentObjectChanged
        mnuBoardPlacePlayer1.Checked = (m_oEngine.CurrentObject = clsReversiBoard.et_CellContent.Player1)
        mnuBoardPlacePlayer2.Checked = (m_oEngine.CurrentObject = clsReversiBoard.et_CellContent.Player2)
        mnuBoardPlaceWall.Checked = (m_oEngine.CurrentObject = clsReversiBoard.et_CellContent.Wall)
        mnuBoardPlaceEmpty.Checked = (m_oEngine.CurrentObject = clsReversiBoard.et_CellContent.Empty)
    End Sub

    Private Sub m_oEngine_InvalidMoveAttempt() Handles m_oEngine.InvalidMoveAttempt
        ' Cleared again by the next mouse press on the board, so it lasts only until another
        ' click.
        lblMessage.Text = "Invalid move"
    End Sub

    Private Sub m_oEngine_PlayerMustPass() Handles m_oEngine.PlayerMustPass
        ' Names whoever is CurrentPlayer at the moment the engine raises the event.
        MsgBox(m_oEngine.CurrentPlayer.Name & " has no move and must pass.", MsgBoxStyle.Information)
    End Sub

    Private Sub dspBoard_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dspBoard.MouseDown
        ' MouseDown comes before MouseUp, and OnMouseUp raises ClickCell, so a new refusal during
        ' this click sets the message again.
        lblMessage.Text = ""
    End Sub

    Private Sub mnuGameNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGameNew.Click
        Dim oNewGame As New frmNewGame
        If oNewGame.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
        ' Without a standard board, the current board and its discs are kept for the new game.
        If oNewGame.rabStandardBoard.Checked Then m_oEngine.StandardGame()
        ' Leave any game in play, so that entering Play below starts the new one.
        m_oEngine.GameState = clsReversiEngine.eGameState.Pregame
        m_oEngine(1).Name = oNewGame.txtPlayer1Name.Text
        m_oEngine(1).AIType = IIf(oNewGame.rabPlayer1SimpleAI.Checked, clsPlayer.et_AIType.SimpleAI, clsPlayer.et_AIType.None)
        m_oEngine(2).Name = oNewGame.txtPlayer2Name.Text
        m_oEngine(2).AIType = IIf(oNewGame.rabPlayer2SimpleAI.Checked, clsPlayer.et_AIType.SimpleAI, clsPlayer.et_AIType.None)
        ' The starting player is set before entering Play, so a computer player can move first.
        m_oEngine.CurrentPlayer = m_oEngine(m_oEngine.StartingPlayerNumber)
        m_oEngine.GameState = clsReversiEngine.eGameState.Play
        ' GameStateChanged came before the engine counted the score for the new game.
        m_oEngine_RedrawNeeded()
    End Sub

    Private Sub mnuGameRestart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGameRestart.Click
        ' Returns to the starting board while staying in play.
        m_oEngine.ResetGame()
    End Sub

    Private Sub mnuGameOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGameOpen.Click, mnuBoardOpen.Click
        If Not DiscardChanges() Then Exit Sub
        If dlgOpen.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
        ' True when the board menu was used, which loads only a board.
        m_oEngine.LoadGame(dlgOpen.FileName, sender Is mnuBoardOpen)
        m_oEngine_RedrawNeeded()
    End Sub

    Private Sub mnuGameSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGameSave.Click, mnuBoardSave.Click
        If dlgSave.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
        ' Saving asks nothing first; True when the board menu was used.
        m_oEngine.SaveGame(dlgSave.FileName, sender Is mnuBoardSave)
    End Sub

    Private Sub mnuGameExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGameExit.Click
        ' Closing goes through FormClosing, which asks about unsaved changes.
        Me.Close()
    End Sub

    Private Sub mnuBoardCustomize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBoardCustomize.Click
        If m_oEngine.GameState = clsReversiEngine.eGameState.Customize Then
            ' Leaving Customize always goes to Pregame, whatever state came before.
            m_oEngine.GameState = clsReversiEngine.eGameState.Pregame
        Else
            m_oEngine.GameState = clsReversiEngine.eGameState.Customize
        End If
    End Sub

    Private Sub mnuBoardPlace_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBoardPlacePlayer1.Click, mnuBoardPlacePlayer2.Click, mnuBoardPlaceWall.Click, mnuBoardPlaceEmpty.Click
        If sender Is mnuBoardPlacePlayer1 Then
            m_oEngine.CurrentObject = clsReversiBoard.et_CellContent.Player1
        ElseIf sender Is mnuBoardPlacePlayer2 Then
            m_oEngine.CurrentObject = clsReversiBoard.et_CellContent.Player2
        ElseIf sender Is mnuBoardPlaceWall Then
            m_oEngine.CurrentObject = clsReversiBoard.et_CellContent.Wall
        Else
            ' Any other sender is the Empty item.
            m_oEngine.CurrentObject = clsReversiBoard.et_CellContent.Empty
        End If
    End Sub

    Private Sub mnuBoardClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBoardClear.Click
        m_oEngine.ClearBoard()
        m_oEngine_RedrawNeeded()
    End Sub

    Private Sub mnuBoardSize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBoardSize.Click
        Dim oSetBoardSize As New frmSetBoardSize
        If oSetBoardSize.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
        m_oEngine.SetBoardSize(oSetBoardSize.nudBoardWidth.Value, oSetBoardSize.nudBoardHeight.Value)
        ' Only the labels are refreshed here; a 10 by 8 board then shows Empty: 80.
        UpdateStatus()
    End Sub

    Private Sub mnuBoardRandomWalls_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBoardRandomWalls.Click
        Dim oInsertRandomWalls As New frmInsertRandomWalls
        ' The dialog's percent of empty space is taken of this maximum.
        oInsertRandomWalls.nudQuantity.Maximum = dspBoard.Board.ValueCount(clsReversiBoard.et_CellContent.Empty)
        If oInsertRandomWalls.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
        ' With 60 empty cells and 50 percent chosen, 30 walls go in.
        m_oEngine.InsertRandomizedWalls(oInsertRandomWalls.WallCount)
        m_oEngine_RedrawNeeded()
    End Sub

    Private Sub mnuPlayShowMoves_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPlayShowMoves.Click
        m_oEngine.ShowPossibleMoves()
    End Sub

    Private Sub mnuPlayPass_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPlayPass.Click
        ' The labels then show the next player and the following turn.
        m_oEngine.PlayerPass()
        UpdateStatus()
    End Sub

    Private Sub mnuHelpAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpAbout.Click
        AboutBox1.ShowDialog(Me)
    End Sub
End Class
