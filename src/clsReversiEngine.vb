Imports System.Xml
Public Class clsReversiEngine
Public Event GameStateChanged()
Public Event CurrentObjectChanged()
Public Event InvalidMoveAttempt()
Public Event PlayerMustPass()
Public Event RedrawNeeded()
    Private WithEvents m_oDispBoard As clsDispBoard
    Private m_oReversiBoard As clsReversiBoard
    Private m_oStartingBoard As clsReversiBoard
    Private m_CurrentPlayer As clsPlayer
    Private m_iStartingPlayerNumber As Integer
    Private m_GameState As eGameState = eGameState.Pregame
    Private m_iCurrentObject As clsReversiBoard.et_CellContent
    Private m_oScore As t_Score
    Private m_bUnsavedChanges As Boolean = False
    Private m_bFinalizing As Boolean = False


    Public Enum eGameState
        Pregame
        Play
        GameOver
        Customize
    End Enum

    Public Structure t_Score
        Dim Player1 As Integer
        Dim Player2 As Integer
        Dim Remaining As Integer
        Dim TurnNumber As Integer
    End Structure

    Public Property DispBoard() As clsDispBoard
        Get
            Return m_oDispBoard
        End Get
        Set(ByVal value As clsDispBoard)
            m_oDispBoard = value
        End Set
    End Property
    Public Property CurrentPlayer() As clsPlayer
        Get
            Return m_CurrentPlayer
        End Get
        Set(ByVal value As clsPlayer)
            m_CurrentPlayer = value
            RaiseEvent RedrawNeeded()
        End Set
    End Property
    Public Property StartingPlayerNumber() As Integer
        Get
            Return m_iStartingPlayerNumber
        End Get
        Set(ByVal value As Integer)
            m_iStartingPlayerNumber = value
        End Set
    End Property
    Public Property GameState() As eGameState
        Get
            Return m_GameState
        End Get
        Set(ByVal value As eGameState)
            ' Setting the same state again raises no event and takes no new snapshot of the
            ' starting board.
            If value = m_GameState Then Exit Property
            m_GameState = value
            RaiseEvent GameStateChanged()

            'We are starting a game
            If m_GameState = eGameState.Play Then
                'Store away the starting board position so that we can later reset it
                m_oStartingBoard = m_oReversiBoard.Copy
                ' If the first player has no move, the game can pass or end at once.
                Me.RecalcScore()
                m_oScore.TurnNumber = 1
                CheckPlayerStatus()
          
                'We are ending a game or doing something which interupts play
            Else
                'Clear all transitory cell contents (PossibleMoves, LastMove etc)
                m_oReversiBoard.CleanBoard()
            End If
            ' And evaluates both sides, so CurrentPlayer must already be set whenever GameState
            ' changes, even to a state other than Play.
            If m_GameState = eGameState.Play And Me.CurrentPlayer.AIType <> clsPlayer.et_AIType.None Then
                RaiseEvent RedrawNeeded()
                Me.AIMove(Me.CurrentPlayer)
            End If
        End Set
    End Property
    Public Property CurrentObject() As clsReversiBoard.et_CellContent
        Get
            Return m_iCurrentObject
        End Get
        Set(ByVal value As clsReversiBoard.et_CellContent)
            m_iCurrentObject = value
            RaiseEvent CurrentObjectChanged()
        End Set
    End Property
    Public ReadOnly Property Score() As t_Score
        Get
            Return m_oScore
        End Get
    End Property
    ''' <summary>
    ''' This is the default property, so engine(1) returns player 1.
    ''' </summary>
    Default Public ReadOnly Property Player(ByVal Index As Integer) As clsPlayer
        Get
            Return m_oReversiBoard.Player(Index)
        End Get
    End Property
    Public ReadOnly Property UnsavedChanges() As Boolean
        Get
            Return m_bUnsavedChanges
        End Get
    End Property
    Public Sub New()
        ' The display board must exist before Initialize, because StandardGame draws on it.
        Me.DispBoard = New clsDispBoard()
        Me.Initialize()
    End Sub
    Public Sub New(ByVal DisplayBoard As clsDispBoard)
        Me.DispBoard = DisplayBoard
        Me.Initialize()
        Me.DispBoard.Board = Me.m_oReversiBoard
    End Sub
    Private Sub Initialize()
        'Common initialization 

        'Set up a board ready for a standard game start
        StandardGame()
        ' Left clicks in Customize place player 1 discs until another object is chosen.
        Me.CurrentObject = Me.m_oReversiBoard.Player(1).CellContent

    End Sub
    Private Sub m_oDispBoard_ClickCell(ByVal iCellX As Integer, ByVal iCellY As Integer, ByVal oButton As System.Windows.Forms.MouseButtons) Handles m_oDispBoard.ClickCell

        'The user has clicked a board cell
        'Respond depending on the current game state
        Select Case Me.GameState
            Case eGameState.Customize
                'The user is customizing the board
                'Add an object
                Select Case oButton
                    Case MouseButtons.Left
                        m_oReversiBoard.SetCell(iCellX, iCellY, Me.m_iCurrentObject)
                    Case MouseButtons.Middle
                        m_oReversiBoard.SetCell(iCellX, iCellY, clsReversiBoard.et_CellContent.Wall)
                    Case MouseButtons.Right
                        m_oReversiBoard.SetCell(iCellX, iCellY, clsReversiBoard.et_CellContent.Empty)
                End Select
                m_bUnsavedChanges = True
            Case eGameState.Play
                'We are playing, attempt a move
                If oButton = MouseButtons.Left And Me.CurrentPlayer.AIType = clsPlayer.et_AIType.None Then
                    Me.DoMove(iCellX, iCellY)
                End If
        End Select
        'Redraw here rather than in DoMove or AI move so that this procedure handles all board clicks
        RaiseEvent RedrawNeeded()
    End Sub

    Public Sub ClearBoard()
        'Clears all pieces from board, preparatory to setting up the starting position
        m_oReversiBoard.Clear(0)
        Me.m_bUnsavedChanges = False
    End Sub
    Public Sub PlayerPass()
        'Force the current player to pass, for use in debugging
        Me.CurrentPlayer = m_oReversiBoard.OtherPlayer(Me.CurrentPlayer)
        ' Only the turn changes here; the score is left as it is.
        m_oScore.TurnNumber += 1
    End Sub

    Public Sub SetBoardSize(ByVal p_iWidth As Integer, ByVal p_iHeight As Integer)
        m_oReversiBoard.InitBoard(p_iWidth, p_iHeight)
        m_bUnsavedChanges = True
        DispBoard.Draw()
    End Sub
    Public Sub InsertRandomizedWalls(ByVal Amount As Integer, Optional ByVal AmountIsPercent As Boolean = False)
        'Insert walls in to the board randomly
        'If amountisPercent is true, amount represents the percentage of blank cells to be filled with walls
        'Otherwise it is the actual number of blank cells to be filled

        Dim iEmptyCellCount As Integer
        Dim oEmptyCells As Collection

        oEmptyCells = m_oReversiBoard.CellCollection(clsReversiBoard.et_CellContent.Empty)
        ' Leave with no empty cells, otherwise the percentage rule would still try to place one
        ' wall.
        If oEmptyCells.Count = 0 Then Exit Sub

        If AmountIsPercent Then
            ' Math.Round rounds halves to even. For example, 25 empty cells at 10% gives 2.5,
            ' which rounds to 2; 3 cells at 10% gives 0, which the next line raises to 1.
            iEmptyCellCount = Math.Round(oEmptyCells.Count * (Amount / 100))
            'Ensure that at least 1 cell is filled by the percentage rule
            If iEmptyCellCount = 0 Then iEmptyCellCount = 1
        Else
            ' Cap the wall count at the number of empty cells so the loop never runs out of cells.
            iEmptyCellCount = IIf(oEmptyCells.Count < Amount, oEmptyCells.Count, Amount)
        End If
        For LoopCount As Integer = 1 To iEmptyCellCount
            Dim iCellCollectionIndex As Integer
            Dim oCellPosition As clsBoard.t_Position
            iCellCollectionIndex = Int(Rnd() * oEmptyCells.Count) + 1
            oCellPosition = oEmptyCells(iCellCollectionIndex)
            m_oReversiBoard.SetCell(oCellPosition.X, oCellPosition.Y, clsReversiBoard.et_CellContent.Wall)

            'Remove the cell from the collection of empty cells so that the same cell is not chosen twice
            oEmptyCells.Remove(iCellCollectionIndex)
        Next
        m_bUnsavedChanges = True
    End Sub
    Public Sub ShowPossibleMoves()
        'Shows the possible moves on the board
        For Each oPosition As clsBoard.t_Position In m_oReversiBoard.PossibleMoves(Me.CurrentPlayer)
            ' These markers are cleared by CleanBoard before the next move and when play stops.
            m_oReversiBoard.SetCell(oPosition.X, oPosition.Y, clsReversiBoard.et_CellContent.PossibleMoves)
        Next
        Me.DispBoard.Draw()

    End Sub
    Public Sub ResetGame()
        If Not m_oStartingBoard Is Nothing Then
            'Get the original player objects and copy them back to this board
            'so that player settings changed mid-game are kept
            Dim oPlayer1 As clsPlayer
            Dim oPlayer2 As clsPlayer
            oPlayer1 = m_oReversiBoard.Player(1)
            oPlayer2 = m_oReversiBoard.Player(2)
            m_oReversiBoard = m_oStartingBoard.Copy
            ' The board copy brings back the starting players, so copy in the live settings to
            ' keep names and AI types changed during the game.
            m_oReversiBoard.Player(1).CopyValues(oPlayer1)
            m_oReversiBoard.Player(2).CopyValues(oPlayer2)
            Me.DispBoard.Board = m_oReversiBoard
            Me.RecalcScore()
            ' RecalcScore does not touch TurnNumber, so it is reset here.
            m_oScore.TurnNumber = 1
            Me.CurrentPlayer = m_oReversiBoard.Player(StartingPlayerNumber)
        Else
            Me.StandardGame()
        End If
        ' Leave Play first, as the setter does nothing when the state is already Play; entering
        ' it then starts a computer player's move.
        Me.GameState = eGameState.Pregame
        Me.GameState = eGameState.Play
        m_bUnsavedChanges = False
    End Sub
    Public Sub StandardGame()
        'Sets up the standard game start
        Me.m_oReversiBoard = New clsReversiBoard(8, 8)
        ' The coordinates start at 1, so on an 8 by 8 board cells 4 and 5 are the middle four
        ' squares.
        m_oReversiBoard.SetCell(4, 5, clsReversiBoard.et_CellContent.Player1)
        m_oReversiBoard.SetCell(5, 4, clsReversiBoard.et_CellContent.Player1)
        m_oReversiBoard.SetCell(4, 4, clsReversiBoard.et_CellContent.Player2)
        m_oReversiBoard.SetCell(5, 5, clsReversiBoard.et_CellContent.Player2)
        Me.StartingPlayerNumber = 1
        Me.CurrentPlayer = m_oReversiBoard.Player(StartingPlayerNumber)
        m_oScore.TurnNumber = 1
        Me.RecalcScore()
        ' Take a snapshot now so that ResetGame works even before a game has been started.
        Me.m_oStartingBoard = m_oReversiBoard.Copy

        Me.DispBoard.Board = m_oReversiBoard
        Me.DispBoard.Draw()
        Me.m_bUnsavedChanges = False
    End Sub
    Public Function LoadGame(ByVal FileName As String, _
                                  Optional ByVal UseAsStartingBoard As Boolean = True) As Integer
        'Loads a reversiflex xml board file from FileName
        'If UseAsStartingBoard is true then only the "starting" board
        'and the starting player are loaded. The "current" board is ignored
        'otherwise the current board, the turn data and the players are loaded too
        Dim oXmlDoc As XmlDocument
        Dim oXmlNode As XmlNode
        Dim iTurnNumber As Integer
        Dim iTurnPlayer As Integer
        oXmlDoc = New XmlDocument
        ' No resolver, so DTDs or entities referenced by the file are not fetched.
        oXmlDoc.XmlResolver = Nothing
        Try
            oXmlDoc.Load(FileName)
            'Get game board
            If UseAsStartingBoard Then
                oXmlNode = oXmlDoc.SelectSingleNode("//game/board[@type='starting']")
                ' Loading only a starting board leaves the turn data unchanged, and the players
                ' come back with their default settings.
                m_oReversiBoard = LoadBoard(oXmlNode)
                m_oStartingBoard = m_oReversiBoard.Copy
            Else
                oXmlNode = oXmlDoc.SelectSingleNode("//game/board[@type='current']")
                m_oReversiBoard = LoadBoard(oXmlNode)
            End If
            If Not UseAsStartingBoard Then

                'Get turn player
                iTurnPlayer = oXmlDoc.SelectSingleNode("//game/turn_player").InnerText
                Me.CurrentPlayer = m_oReversiBoard.Player(iTurnPlayer)

                'Get turn number
                iTurnNumber = oXmlDoc.SelectSingleNode("//game/turn_number").InnerText
                m_oScore.TurnNumber = iTurnNumber
            End If
            

            'Get starting player
            Me.StartingPlayerNumber = oXmlDoc.SelectSingleNode("//game/starting_player").InnerText

            If Not UseAsStartingBoard Then

                'Get player name and AI type for each player
                Me.LoadPlayer(1, Me.Player(1), oXmlDoc)
                Me.LoadPlayer(2, Me.Player(2), oXmlDoc)

            End If

            Me.RecalcScore()
            Me.DispBoard.Board = m_oReversiBoard
            If UseAsStartingBoard Then
                Me.CurrentPlayer = m_oReversiBoard.Player(StartingPlayerNumber)
                'The user is not editing so set game to pregame
                If GameState <> eGameState.Customize Then 'Ensure that we stay in Customize state if we were already in it
                    Me.GameState = eGameState.Pregame
                End If
            Else
                ' Enter Play only now that the turn player and the players are loaded, leaving it
                ' first, as the setter does nothing when the state is already Play. Entering Play
                ' snapshots the current board and counts turns from 1, and a computer player to
                ' move plays at once, so the file's starting board is loaded after it and its
                ' moves are counted on from the file's turn number.
                Me.GameState = eGameState.Pregame
                Me.GameState = eGameState.Play
                'Get starting board
                oXmlNode = oXmlDoc.SelectSingleNode("//game/board[@type='starting']")
                m_oStartingBoard = LoadBoard(oXmlNode)
                m_oScore.TurnNumber += iTurnNumber - 1
                RaiseEvent RedrawNeeded()
            End If
            Me.m_bUnsavedChanges = False
        Catch oException As Exception
            MsgBox("Error loading board from file", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly)
            Return 0
        End Try
        ' -1 signals success and 0 failure, matching the numeric values of True and False.
        Return -1
    End Function

    Public Function SaveGame(ByVal FileName As String, _
                              Optional ByVal UseStartingBoard As Boolean = True) As Boolean
        'Saves the current board, either as the starting board
        'or as the current board using current game settings
        'If UseStartingBoard is true then only the "starting" board
        'and the starting player are saved
        'otherwise the turn data, the current board and the players are saved too

        Dim oXmlDoc As New XmlDocument
        Dim oRootNode As XmlNode
        Dim oBoardNode As XmlNode
        Dim oGamePlayNode As XmlNode
        
        Try
            oXmlDoc.LoadXml("<reversiflex/>")

            'Add game node
            oRootNode = oXmlDoc.DocumentElement
            oGamePlayNode = oXmlDoc.CreateNode(XmlNodeType.Element, "game", "")
            oRootNode.AppendChild(oGamePlayNode)
            Common.AddNode(oXmlDoc, oGamePlayNode, "starting_player", StartingPlayerNumber)
            'Add turn data
            If Not UseStartingBoard Then
                Common.AddNode(oXmlDoc, oGamePlayNode, "turn_number", m_oScore.TurnNumber)

                Common.AddNode(oXmlDoc, oGamePlayNode, "turn_player", CurrentPlayer.Number)

            End If

            'Add starting board
            If GameState = eGameState.GameOver Or GameState = eGameState.Play Then
                oBoardNode = m_oStartingBoard.ToXML(oXmlDoc)
            Else
                oBoardNode = m_oReversiBoard.ToXML(oXmlDoc)

            End If
            Common.AddAttribute(oXmlDoc, oBoardNode, "type", "starting")
            oGamePlayNode.AppendChild(oBoardNode)

            'Add current board
            If Not UseStartingBoard Then
                oBoardNode = m_oReversiBoard.ToXML(oXmlDoc)
                Common.AddAttribute(oXmlDoc, oBoardNode, "type", "current")
                oGamePlayNode.AppendChild(oBoardNode)

                'Add player information
                oBoardNode = m_oReversiBoard.PlayersToXML(oXmlDoc)
                oGamePlayNode.AppendChild(oBoardNode)

            End If

            Dim xWriter As XmlWriter
            xWriter = XmlWriter.Create(FileName)
            oXmlDoc.WriteTo(xWriter)
            xWriter.Close()

            Me.m_bUnsavedChanges = False

        Catch oException As Exception
            MsgBox("Error saving board to file", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly)
            Return False
        End Try

        Return True


    End Function
    Private Sub UpdateScore(ByVal Flips As Integer, ByVal Player As clsPlayer)
        'Adds to turn number and player score for the move
        'Subtract from score of the other player
        'Flips contains the number of pieces of the other player
        'flipped to this player by this move
        If Player.Number = 1 Then
            ' The placed disc counts as well as the flipped ones. For example, a move flipping 3
            ' discs gives the mover +4, the other player -3 and Remaining -1.
            m_oScore.Player1 += Flips + 1
            'Flips represents the number of pieces which changed
            'ownership from the other player to this player
            'So we need to take these away from the other player score too
            m_oScore.Player2 -= Flips
        Else
            m_oScore.Player2 += Flips + 1
            'Flips represents the number of pieces which changed
            'ownership from the other player to this player
            'So we need to take these away from the other player score too
            m_oScore.Player1 -= Flips
        End If
        m_oScore.TurnNumber += 1
        ' Remaining counts empty cells, and a move fills exactly one of them.
        m_oScore.Remaining -= 1
    End Sub
    Private Sub RecalcScore()
        'Recalculates the score directly from the board cell contents
        m_oScore.Player1 = m_oReversiBoard.ValueCount(m_oReversiBoard.Player(1).CellContent)
        m_oScore.Player2 = m_oReversiBoard.ValueCount(m_oReversiBoard.Player(2).CellContent)
        m_oScore.Remaining = m_oReversiBoard.ValueCount(clsReversiBoard.et_CellContent.Empty)
    End Sub
    Private Sub AIMove(ByVal CurrentPlayer As clsPlayer)


        Dim oMoveOptions As Collection
        Dim oMoveOption As clsBoard.t_Position
        Dim oBestMoveOption As New clsBoard.t_Position
        Dim dLastTimer As Double = DateAndTime.Timer

        'Always choose the largest move.  If two cells have the same number of flips then the game
        'will choose the first
        oBestMoveOption.Value = 0
        oMoveOptions = m_oReversiBoard.PossibleMoves(CurrentPlayer)
        ' With no moves the computer does nothing; passing is handled by CheckPlayerStatus.
        If oMoveOptions.Count = 0 Then Exit Sub
        For Each oMoveOption In oMoveOptions
            ' Strict greater-than keeps the earliest of several moves with equal flips, in the
            ' order PossibleMoves returns them.
            If oMoveOption.Value > oBestMoveOption.Value Then
                oBestMoveOption = oMoveOption
            End If
        Next
        'Keep the computer player thinking for 1 second
        'This has dual purpose in that it allows the user to see what the computer has done
        'and it stops the computer moving without the user having made a move
        Do Until DateAndTime.Timer >= (dLastTimer + 1) Or DateAndTime.Timer < dLastTimer
            System.Threading.Thread.Sleep(1) 'Prevent AI taking the whole processor
            Application.DoEvents()
            'and cancel immediately if the game has finished
            If Me.GameState <> eGameState.Play Then Exit Sub
        Loop
        Me.DoMove(oBestMoveOption.X, oBestMoveOption.Y)
    End Sub
    Private Sub DoMove(ByVal iCellX As Integer, ByVal iCellY As Integer)
        'Get rid of the existing indicator of last move, possible moves etc
        'Note that this must be done before we call makemove below in order for
        'makemove to redraw the board correctly
        m_oReversiBoard.CleanBoard()

        If m_oReversiBoard.MoveProfit(iCellX, iCellY, Me.CurrentPlayer) > 0 Then
            ' MoveProfit reads the board before the discs are flipped, so the score must be
            ' updated before MakeMove runs.
            Me.UpdateScore(Me.m_oReversiBoard.MoveProfit(iCellX, iCellY, Me.CurrentPlayer), Me.CurrentPlayer)
            m_oReversiBoard.MakeMove(iCellX, iCellY, Me.CurrentPlayer)
            Me.CurrentPlayer = m_oReversiBoard.OtherPlayer(Me.CurrentPlayer)
            m_bUnsavedChanges = True
            RaiseEvent RedrawNeeded()
            ' Check the player who is now to move. This may hand the turn straight back or end the
            ' game.
            Me.CheckPlayerStatus()
        Else
            RaiseEvent InvalidMoveAttempt()
        End If
        If Me.CurrentPlayer.AIType <> clsPlayer.et_AIType.None And Me.GameState <> eGameState.GameOver Then
            ' Let the redraw appear before the computer starts its one second wait.
            Application.DoEvents()
            ' When both players are computer players, AIMove and DoMove call each other, so each
            ' computer turn runs inside the previous one until a human turn or game over.
            Me.AIMove(Me.CurrentPlayer)
        End If

    End Sub

    Private Sub CheckPlayerStatus()
        If Me.m_oReversiBoard.PossibleMoves(Me.CurrentPlayer).Count = 0 Then
            'Current player has no moves, check if the other player has
            If Me.m_oReversiBoard.PossibleMoves(m_oReversiBoard.OtherPlayer(Me.CurrentPlayer)).Count = 0 Then
                'Neither player has moves, so the game is over
                Me.GameState = eGameState.GameOver
            Else
                'Current player must pass
                RaiseEvent PlayerMustPass()
                ' A forced pass here does not advance TurnNumber, unlike PlayerPass. If the new
                ' current player is a computer player, the caller starts its move.
                Me.CurrentPlayer = Me.m_oReversiBoard.OtherPlayer(Me.CurrentPlayer)

            End If

        End If
    End Sub
    Private Function LoadBoard(ByVal XMLBoard As XmlNode) As clsReversiBoard
        Dim iColumnCount As Integer
        Dim iWidth, iHeight As Integer
        Dim iY As Integer
        Dim oCellNode As XmlNode
        Dim oReversiBoard As clsReversiBoard
        Dim oColumnNode As XmlNode

        'Get height and width of board
        iWidth = XMLBoard.SelectSingleNode("width").InnerText
        iHeight = XMLBoard.SelectSingleNode("height").InnerText

        'Now we have board width and height, create board
        oReversiBoard = New clsReversiBoard(iWidth, iHeight)

        'Now we can load the board contents
        'Need to loop for each column as we cannot as easily
        'loop for each cell
        'Loop via each column
        For iColumnCount = 1 To iWidth
            'For each column loop for each cell
            oColumnNode = XMLBoard.SelectSingleNode("columns").ChildNodes(iColumnCount - 1)
            oColumnNode = oColumnNode.SelectSingleNode("cells")
            ' A column with no cells node stays as the new board left it.
            If Not IsNothing(oColumnNode) Then
                For iY = 1 To oColumnNode.ChildNodes.Count
                    oCellNode = oColumnNode.ChildNodes(iY - 1)
                    oReversiBoard.SetCell(iColumnCount, CInt(oCellNode.Attributes("y").Value), CInt(oCellNode.InnerText))

                Next
            End If
        Next
        Return oReversiBoard
    End Function
    Private Sub LoadPlayer(ByVal PlayerNumber As Integer, ByRef Player As clsPlayer, ByRef XmlDoc As XmlDocument)
        Dim iAIType As clsPlayer.et_AIType
        Dim sName As String
        Dim oPlayerNode As XmlNode
        Dim oXmlNode As XmlNode
        iAIType = clsPlayer.et_AIType.None
        sName = Player.DefaultName
        ' A missing player node throws on the next line and fails the whole load. A missing name
        ' or ai_type keeps the default.
        oPlayerNode = XmlDoc.SelectSingleNode("//game/players/player[@number='" & PlayerNumber & "']")
        oXmlNode = oPlayerNode.SelectSingleNode("name")
        If Not IsNothing(oXmlNode) Then sName = oXmlNode.InnerText
        oXmlNode = oPlayerNode.SelectSingleNode("ai_type")
        ' The text must be numeric; it is converted to Integer and then to the enum.
        If Not IsNothing(oXmlNode) Then iAIType = oXmlNode.InnerText
        Player.Name = sName
        Player.AIType = iAIType
    End Sub

End Class
