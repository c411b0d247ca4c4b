Imports System.IO
Imports ReversiFlex

''' <summary>
''' Each menu job through the main window, as a user starts it.
''' </summary>
Public Class MainFormTests
    Implements IDisposable

    ''' <summary>
    ''' A new window for each test; Show raises Load, which builds the engine and the opening board.
    ''' </summary>
    Private ReadOnly m_oMain As New frmMain

    Public Sub New()
        m_oMain.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Disposing closes the window after every test, so none of them outlives its test.
        m_oMain.Dispose()
    End Sub

    Private ReadOnly Property Board() As clsReversiBoard
        Get
            Return m_oMain.dspBoard.Board
        End Get
    End Property

    <Fact>
    Public Sub OpensWithStandardBoardAndStatus()
        Assert.Equal(8, Board.Width)
        Assert.Equal(2, Board.ValueCount(clsReversiBoard.et_CellContent.Player1))
        Assert.Equal(2, Board.ValueCount(clsReversiBoard.et_CellContent.Player2))
        Assert.Equal("Player 1: 2", m_oMain.lblPlayer1.Text)
        ' 64 cells minus the four opening discs.
        Assert.Equal("Empty: 60", m_oMain.lblEmpty.Text)
        Assert.Equal("To move: Player 1", m_oMain.lblToMove.Text)
    End Sub

    <Fact>
    Public Sub NewGameWithComputerToMoveStartsAtOnce()
        ' The action fills in and confirms the New Game dialog that the menu click below opens.
        WhenDialogsOpen(
            Sub(oDialog)
                Dim oNewGame As frmNewGame = oDialog
                oNewGame.txtPlayer1Name.Text = "Hal"
                oNewGame.rabPlayer1SimpleAI.Checked = True
                oNewGame.rabStandardBoard.Checked = True
                Press(oNewGame, "OK")
            End Sub)
        m_oMain.mnuGameNew.PerformClick()
        Assert.Equal(clsReversiEngine.eGameState.Play, m_oMain.m_oEngine.GameState)
        ' The computer has already moved as player 1, and the label shows it because the handler
        ' redraws after entering Play.
        Assert.Equal("Hal: 4", m_oMain.lblPlayer1.Text)
        Assert.Equal("Turn 2", m_oMain.lblTurn.Text)
    End Sub

    <Fact>
    Public Sub NewGameOnCurrentBoardStartsAtTurnOne()
        m_oMain.m_oEngine.GameState = clsReversiEngine.eGameState.Play
        ClickCell(m_oMain.dspBoard, 3, 4)
        ' Accepting the dialog's defaults keeps the played board, but the new game restarts at
        ' turn 1 with player 1 to move.
        WhenDialogsOpen(Sub(oDialog) Press(oDialog, "OK"))
        m_oMain.mnuGameNew.PerformClick()
        Assert.Equal(4, Board.ValueCount(clsReversiBoard.et_CellContent.Player1))
        Assert.Equal("Turn 1", m_oMain.lblTurn.Text)
        Assert.Equal("To move: Player 1", m_oMain.lblToMove.Text)
    End Sub

    <Fact>
    Public Sub RestartReturnsToStartingBoard()
        m_oMain.m_oEngine.GameState = clsReversiEngine.eGameState.Play
        ClickCell(m_oMain.dspBoard, 3, 4)
        ' Restarting during Play keeps the state as Play.
        m_oMain.mnuGameRestart.PerformClick()
        Assert.Equal(2, Board.ValueCount(clsReversiBoard.et_CellContent.Player1))
        Assert.Equal("Turn 1", m_oMain.lblTurn.Text)
        Assert.Equal(clsReversiEngine.eGameState.Play, m_oMain.m_oEngine.GameState)
    End Sub

    <Fact>
    Public Sub CustomizePlacesChosenObject()
        m_oMain.mnuBoardCustomize.PerformClick()
        Assert.True(m_oMain.mnuBoardCustomize.Checked)
        m_oMain.mnuBoardPlaceWall.PerformClick()
        Assert.True(m_oMain.mnuBoardPlaceWall.Checked)
        Assert.False(m_oMain.mnuBoardPlacePlayer1.Checked)
        ClickCell(m_oMain.dspBoard, 1, 1)
        Assert.Equal(clsReversiBoard.et_CellContent.Wall, CType(Board(1, 1), clsReversiBoard.et_CellContent))
        ' A right click empties 4, 4, so Empty stays 60: one wall plus three discs on 64 cells.
        ClickCell(m_oMain.dspBoard, 4, 4, MouseButtons.Right)
        Assert.Equal("Player 2: 1", m_oMain.lblPlayer2.Text)
        Assert.Equal("Empty: 60", m_oMain.lblEmpty.Text)
        m_oMain.mnuBoardCustomize.PerformClick()
        Assert.False(m_oMain.mnuBoardCustomize.Checked)
        Assert.Equal(clsReversiEngine.eGameState.Pregame, m_oMain.m_oEngine.GameState)
    End Sub

    <Fact>
    Public Sub ClearBoardEmptiesEveryCell()
        m_oMain.mnuBoardClear.PerformClick()
        ' All 64 cells of the 8 by 8 board are empty.
        Assert.Equal(64, Board.ValueCount(clsReversiBoard.et_CellContent.Empty))
        Assert.Equal("Player 1: 0", m_oMain.lblPlayer1.Text)
        Assert.Equal("Empty: 64", m_oMain.lblEmpty.Text)
    End Sub

    <Fact>
    Public Sub SetBoardSizeTakesDialogSize()
        WhenDialogsOpen(
            Sub(oDialog)
                Dim oSize As frmSetBoardSize = oDialog
                oSize.nudBoardWidth.Value = 10
                oSize.nudBoardHeight.Value = 8
                Press(oSize, "OK")
            End Sub)
        m_oMain.mnuBoardSize.PerformClick()
        Assert.Equal(10, Board.Width)
        Assert.Equal(8, Board.Height)
        Assert.Equal("Player 2: 0", m_oMain.lblPlayer2.Text)
        ' A 10 by 8 board with no discs leaves all 80 cells empty.
        Assert.Equal("Empty: 80", m_oMain.lblEmpty.Text)
    End Sub

    <Fact>
    Public Sub RandomWallsFillPercentOfEmptyCells()
        WhenDialogsOpen(
            Sub(oDialog)
                Dim oWalls As frmInsertRandomWalls = oDialog
                oWalls.nudPercent.Value = 50
                Press(oWalls, "OK")
            End Sub)
        m_oMain.mnuBoardRandomWalls.PerformClick()
        ' Half of the 60 empty cells become walls, leaving 30 empty.
        Assert.Equal(30, Board.ValueCount(clsReversiBoard.et_CellContent.Wall))
        Assert.Equal("Empty: 30", m_oMain.lblEmpty.Text)
    End Sub

    <Fact>
    Public Sub SavedBoardOpensBack()
        m_oMain.mnuBoardCustomize.PerformClick()
        m_oMain.mnuBoardPlaceWall.PerformClick()
        ClickCell(m_oMain.dspBoard, 2, 2)
        Dim sFile As String = Path.GetTempFileName()
        ' True saves the board only.
        Assert.True(m_oMain.m_oEngine.SaveGame(sFile, True))
        m_oMain.mnuBoardClear.PerformClick()
        Assert.Equal(-1, m_oMain.m_oEngine.LoadGame(sFile, True))
        Assert.Equal(clsReversiBoard.et_CellContent.Wall, CType(Board(2, 2), clsReversiBoard.et_CellContent))
        Assert.Equal(2, Board.ValueCount(clsReversiBoard.et_CellContent.Player1))
        ' Opening a board only returns to Customize with player 1 current.
        Assert.Equal(clsReversiEngine.eGameState.Customize, m_oMain.m_oEngine.GameState)
        Assert.Same(Board.Player(1), m_oMain.m_oEngine.CurrentPlayer)
        ' Restart returns to the board that was opened.
        m_oMain.mnuGameRestart.PerformClick()
        Assert.Equal(clsReversiBoard.et_CellContent.Wall, CType(Board(2, 2), clsReversiBoard.et_CellContent))
        File.Delete(sFile)
    End Sub

    <Fact>
    Public Sub ShowPossibleMovesPassAndMoveClearingMarkers()
        m_oMain.m_oEngine.GameState = clsReversiEngine.eGameState.Play
        m_oMain.mnuPlayShowMoves.PerformClick()
        ' The four opening moves are marked.
        Assert.Equal(4, Board.ValueCount(clsReversiBoard.et_CellContent.PossibleMoves))
        m_oMain.mnuPlayPass.PerformClick()
        Assert.Equal("To move: Player 2", m_oMain.lblToMove.Text)
        Assert.Equal("Turn 2", m_oMain.lblTurn.Text)
        ' The markers stay on the board and still count as empty, so the count remains 60.
        Assert.Equal("Empty: 60", m_oMain.lblEmpty.Text)
        ClickCell(m_oMain.dspBoard, 5, 3)
        ' Player 2's move clears every marker and takes its count to 4.
        Assert.Equal(0, Board.ValueCount(clsReversiBoard.et_CellContent.PossibleMoves))
        Assert.Equal("Player 2: 4", m_oMain.lblPlayer2.Text)
    End Sub

    <Fact>
    Public Sub InvalidMoveMessageShowsWholeBesideLongNames()
        m_oMain.m_oEngine(1).Name = "Alexandra"
        m_oMain.m_oEngine(2).Name = "Bartholomew"
        m_oMain.m_oEngine.GameState = clsReversiEngine.eGameState.Play
        ClickCell(m_oMain.dspBoard, 1, 1)
        Assert.Equal("Invalid move", m_oMain.lblMessage.Text)
        ' The message sits on the main strip and is at least as wide as its text, so the names
        ' beside it cannot cut it off.
        Assert.Equal(ToolStripItemPlacement.Main, m_oMain.lblMessage.Placement)
        Assert.True(m_oMain.lblMessage.Width >= m_oMain.lblMessage.GetPreferredSize(Size.Empty).Width)
    End Sub

    <Fact>
    Public Sub AboutBoxShowsProgramAndClosesOnOK()
        ' Set from inside the dialog action and read once the dialog has closed.
        Dim sProduct As String = "", sDescription As String = "", bImage As Boolean
        WhenDialogsOpen(
            Sub(oDialog)
                Dim oAbout As AboutBox1 = oDialog
                sProduct = oAbout.LabelProductName.Text
                sDescription = oAbout.TextBoxDescription.Text
                bImage = oAbout.LogoPictureBox.Image IsNot Nothing
                Press(oAbout, "OK")
            End Sub)
        m_oMain.mnuHelpAbout.PerformClick()
        Assert.Equal("ReversiFlex", sProduct)
        Assert.StartsWith("A Reversi game", sDescription)
        Assert.True(bImage)
    End Sub

    <Fact>
    Public Sub CloseWithUnsavedChangesAnsweredNoKeepsWindow()
        m_oMain.mnuBoardCustomize.PerformClick()
        ' A placement in Customize counts as an unsaved change, so closing asks first.
        ClickCell(m_oMain.dspBoard, 1, 1)
        Dim sQuestion As String = ""
        WhenDialogsOpen(
            Sub(oDialog)
                sQuestion = MessageText(oDialog)
                Press(oDialog, "No")
            End Sub)
        m_oMain.Close()
        Assert.Contains("unsaved", sQuestion)
        ' Answering No cancels the close.
        Assert.True(m_oMain.Visible)
    End Sub

    <Fact>
    Public Sub ForcedPassAndGameOverAreAnnounced()
        m_oMain.m_oEngine.SetBoardSize(3, 1)
        m_oMain.mnuBoardCustomize.PerformClick()
        m_oMain.mnuBoardPlacePlayer2.PerformClick()
        ClickCell(m_oMain.dspBoard, 1, 1)
        m_oMain.mnuBoardPlacePlayer1.PerformClick()
        ClickCell(m_oMain.dspBoard, 2, 1)
        Dim oMessages As New List(Of String)
        ' The first action accepts the New Game dialog with the current board kept; the second
        ' reads the forced-pass message that appears on entering Play.
        WhenDialogsOpen(
            Sub(oDialog) Press(oDialog, "OK"),
            Sub(oDialog)
                oMessages.Add(MessageText(oDialog))
                Press(oDialog, "OK")
            End Sub)
        m_oMain.mnuGameNew.PerformClick()
        WhenDialogsOpen(
            Sub(oDialog)
                oMessages.Add(MessageText(oDialog))
                Press(oDialog, "OK")
            End Sub)
        ' Player 2 fills the row, which ends the game and shows the result message.
        ClickCell(m_oMain.dspBoard, 3, 1)
        Assert.Contains("Player 1 has no move and must pass", oMessages(0))
        Assert.Contains("Player 2 wins", oMessages(1))
        Assert.Contains("Player 2: 3", oMessages(1))
    End Sub
End Class
