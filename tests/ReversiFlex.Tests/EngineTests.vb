Imports System.IO
Imports ReversiFlex

''' <summary>
''' The game's rules through clsReversiEngine, with moves made by clicks on its display board.
''' </summary>
Public Class EngineTests
    ''' <summary>
    ''' xUnit builds a new instance for every test, so each test starts with its own engine and an
    ''' 80 by 80 display, where each of the 8 by 8 cells is 10 pixels.
    ''' </summary>
    Private ReadOnly m_oDisplay As New clsDispBoard With {.Size = New Size(80, 80)}
    Private ReadOnly m_oEngine As New clsReversiEngine(m_oDisplay)

    ''' <summary>
    ''' Width, height and every cell value column by column; a 3 by 1 board holding Player2, Player1
    ''' and Empty gives "3x1:210".
    ''' </summary>
    Private Shared Function Cells(ByVal Board As clsBoard) As String
        Dim sCells As String = Board.Width & "x" & Board.Height & ":"
        For x As Integer = 1 To Board.Width
            For y As Integer = 1 To Board.Height
                sCells &= Board(x, y)
            Next
        Next
        Return sCells
    End Function

    <Fact>
    Public Sub OpeningOffersPlayerOneFourMoves()
        m_oEngine.ShowPossibleMoves()
        ' CellCollection yields positions by column and then by row, so the four opening moves
        ' come out ordered by X.
        Dim oMarked = m_oDisplay.Board.CellCollection(clsReversiBoard.et_CellContent.PossibleMoves).Cast(Of clsBoard.t_Position)
        Assert.Equal({"3,4", "4,3", "5,6", "6,5"}, oMarked.Select(Function(p) p.X & "," & p.Y))
    End Sub

    <Fact>
    Public Sub LeftClickOnLegalCellFlipsAndHandsTurnOver()
        m_oEngine.GameState = clsReversiEngine.eGameState.Play
        ' From 3, 4 eastward, 4, 4 is the other player's disc and 5, 4 is player 1's, so one disc
        ' flips: 4 against 1, and turn 2 goes to player 2.
        ClickCell(m_oDisplay, 3, 4)
        Assert.Equal(clsReversiBoard.et_CellContent.Player1, CType(m_oDisplay.Board(4, 4), clsReversiBoard.et_CellContent))
        Assert.Equal(4, m_oEngine.Score.Player1)
        Assert.Equal(1, m_oEngine.Score.Player2)
        Assert.Equal(2, m_oEngine.Score.TurnNumber)
        Assert.Equal(2, m_oEngine.CurrentPlayer.Number)
    End Sub

    <Theory>
    <InlineData(3, 4)>
    <InlineData(1, 1)>
    Public Sub OccupiedCellOrCellThatFlipsNothingIsRefused(ByVal X As Integer, ByVal Y As Integer)
        Dim iRefusals As Integer = 0
        ' Counts refusals so the test can check exactly one was raised.
        AddHandler m_oEngine.InvalidMoveAttempt, Sub() iRefusals += 1
        ' A wall occupies 3, 4, where a disc would otherwise flip 4, 4.
        m_oEngine.GameState = clsReversiEngine.eGameState.Customize
        m_oEngine.CurrentObject = clsReversiBoard.et_CellContent.Wall
        ClickCell(m_oDisplay, 3, 4)
        m_oEngine.GameState = clsReversiEngine.eGameState.Play
        Dim sBefore As String = Cells(m_oDisplay.Board)
        ' The case 3, 4 is refused because the cell is not empty; 1, 1 is empty, but every
        ' direction from it reaches the edge or an empty cell without any flips.
        ClickCell(m_oDisplay, X, Y)
        Assert.Equal(1, iRefusals)
        Assert.Equal(sBefore, Cells(m_oDisplay.Board))
        Assert.Equal(1, m_oEngine.Score.TurnNumber)
        Assert.Equal(1, m_oEngine.CurrentPlayer.Number)
    End Sub

    <Fact>
    Public Sub WallClosesNoLine()
        m_oEngine.GameState = clsReversiEngine.eGameState.Customize
        m_oEngine.CurrentObject = clsReversiBoard.et_CellContent.Wall
        ' The wall replaces the player 1 disc that closed the eastward line from 3, 4, and no
        ' other direction from 3, 4 has a closed run, so the move is refused.
        ClickCell(m_oDisplay, 5, 4)
        m_oEngine.GameState = clsReversiEngine.eGameState.Play
        ClickCell(m_oDisplay, 3, 4)
        Assert.Equal(0, m_oDisplay.Board(3, 4))
        Assert.Equal(clsReversiBoard.et_CellContent.Player2, CType(m_oDisplay.Board(4, 4), clsReversiBoard.et_CellContent))
    End Sub

    <Fact>
    Public Sub PlayerWithNoMovePassesAndFullBoardEndsGame()
        ' On the 3 by 1 row, player 1 at 3, 1 finds its own disc next to it westward, so it has no
        ' move; player 2 there closes 2, 1 against 1, 1 and fills the board.
        m_oEngine.SetBoardSize(3, 1)
        m_oEngine.GameState = clsReversiEngine.eGameState.Customize
        m_oEngine.CurrentObject = clsReversiBoard.et_CellContent.Player2
        ClickCell(m_oDisplay, 1, 1)
        m_oEngine.CurrentObject = clsReversiBoard.et_CellContent.Player1
        ClickCell(m_oDisplay, 2, 1)
        Dim iPasses As Integer = 0
        AddHandler m_oEngine.PlayerMustPass, Sub() iPasses += 1
        m_oEngine.GameState = clsReversiEngine.eGameState.Play
        ' The forced pass is raised as soon as the game enters Play.
        Assert.Equal(1, iPasses)
        Assert.Equal(2, m_oEngine.CurrentPlayer.Number)
        ClickCell(m_oDisplay, 3, 1)
        Assert.Equal(clsReversiEngine.eGameState.GameOver, m_oEngine.GameState)
        Assert.Equal(3, m_oEngine.Score.Player2)
        Assert.Equal(0, m_oEngine.Score.Player1)
    End Sub

    <Fact>
    Public Sub SavedGameLoadsBack()
        m_oEngine.GameState = clsReversiEngine.eGameState.Play
        ClickCell(m_oDisplay, 3, 4)
        ClickCell(m_oDisplay, 3, 3)
        m_oEngine(1).Name = "Ann"
        m_oEngine(2).Name = "Bob"
        m_oEngine(2).AIType = clsPlayer.et_AIType.SimpleAI
        Dim sFile As String = Path.GetTempFileName()
        Assert.True(m_oEngine.SaveGame(sFile, False))

        Dim oDisplay As New clsDispBoard
        Dim oLoaded As New clsReversiEngine(oDisplay)
        ' Success is reported as -1.
        Assert.Equal(-1, oLoaded.LoadGame(sFile, False))
        Assert.Equal(Cells(m_oDisplay.Board), Cells(oDisplay.Board))
        ' Two moves were made, so the loaded game is at turn 3 with player 1 to move.
        Assert.Equal(3, oLoaded.Score.TurnNumber)
        Assert.Equal(1, oLoaded.CurrentPlayer.Number)
        Assert.Equal("Ann", oLoaded(1).Name)
        Assert.Equal("Bob", oLoaded(2).Name)
        Assert.Equal(clsPlayer.et_AIType.None, oLoaded(1).AIType)
        Assert.Equal(clsPlayer.et_AIType.SimpleAI, oLoaded(2).AIType)
        ' The starting board came back too: restarting gives the opening.
        oLoaded.ResetGame()
        ' A freshly built engine supplies the opening board to compare with.
        Assert.Equal(Cells(New clsReversiEngine(New clsDispBoard).DispBoard.Board), Cells(oDisplay.Board))
        File.Delete(sFile)
    End Sub

    <Fact>
    Public Sub LoadedGameWithComputerToMovePlaysOn()
        m_oEngine.GameState = clsReversiEngine.eGameState.Play
        ClickCell(m_oDisplay, 3, 4)
        m_oEngine(2).AIType = clsPlayer.et_AIType.SimpleAI
        Dim sFile As String = Path.GetTempFileName()
        m_oEngine.SaveGame(sFile, False)
        Dim oLoaded As New clsReversiEngine(New clsDispBoard)
        oLoaded.LoadGame(sFile, False)
        Assert.Equal(3, oLoaded.Score.TurnNumber)
        ' The computer, loaded as player 2 and next to move, has already made a move that brings
        ' its count to 3.
        Assert.Equal(3, oLoaded.Score.Player2)
        Assert.Equal(1, oLoaded.CurrentPlayer.Number)
        File.Delete(sFile)
    End Sub

    <Fact>
    Public Sub RestartInPlayWithComputerToStartPlaysAtOnce()
        m_oEngine.GameState = clsReversiEngine.eGameState.Play
        ClickCell(m_oDisplay, 3, 4)
        m_oEngine(1).AIType = clsPlayer.et_AIType.SimpleAI
        m_oEngine.ResetGame()
        ' With the computer as player 1, the restart is followed by its opening move, giving turn
        ' 2 and 4 discs.
        Assert.Equal(2, m_oEngine.Score.TurnNumber)
        Assert.Equal(4, m_oEngine.Score.Player1)
    End Sub

    <Fact>
    Public Sub RightClickInCustomizeEmptiesCell()
        m_oEngine.GameState = clsReversiEngine.eGameState.Customize
        ' A right click empties a cell whatever CurrentObject is.
        ClickCell(m_oDisplay, 4, 4, MouseButtons.Right)
        Assert.Equal(0, m_oDisplay.Board(4, 4))
    End Sub

    <Fact>
    Public Sub ClickOutsideTheCellsReachesNothing()
        m_oEngine.GameState = clsReversiEngine.eGameState.Customize
        Dim sBefore As String = Cells(m_oDisplay.Board)
        ' 85, -5 maps to column 9, row 0, and -5, 35 maps to column 0, row 4; both fall outside
        ' the board and never reach the engine.
        MouseUp(m_oDisplay, 85, -5, MouseButtons.Right)
        MouseUp(m_oDisplay, -5, 35, MouseButtons.Right)
        Assert.Equal(sBefore, Cells(m_oDisplay.Board))
    End Sub

    <Fact>
    Public Sub RandomWallsCanFallOnEveryEmptyCell()
        ' With two cells and 40 tries, a uniform choice misses one cell with odds of 2 in 2 to the
        ' 40th power.
        m_oEngine.SetBoardSize(2, 1)
        Dim oWallCells As New HashSet(Of Integer)
        For i As Integer = 1 To 40
            m_oEngine.ClearBoard()
            m_oEngine.InsertRandomizedWalls(1)
            ' A Collection counts from 1, so (1) is the only wall placed.
            oWallCells.Add(m_oDisplay.Board.CellCollection(clsReversiBoard.et_CellContent.Wall)(1).X)
        Next
        ' A HashSet has no set order, so the values are sorted before comparing.
        Assert.Equal({1, 2}, oWallCells.OrderBy(Function(x) x))
    End Sub
End Class
