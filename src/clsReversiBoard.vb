Imports System.Xml
''' <summary>
''' A Reversi board with its two players and the rules of placing and flipping discs.
''' </summary>
Public Class clsReversiBoard
    Inherits clsBoard

    Public Enum et_CellContent
        Empty = 0
        Player1
        Player2
        Wall
        PossibleMoves
    End Enum

    Private m_oPlayers(2) As clsPlayer

    Public Sub New(ByVal Width As Integer, ByVal Height As Integer)
        MyBase.New(Width, Height)
        m_oPlayers(1) = New clsPlayer(1, et_CellContent.Player1)
        m_oPlayers(2) = New clsPlayer(2, et_CellContent.Player2)
    End Sub

    Public ReadOnly Property Player(ByVal Index As Integer) As clsPlayer
        Get
            Return m_oPlayers(Index)
        End Get
    End Property

    Public Function OtherPlayer(ByVal Player As clsPlayer) As clsPlayer
        Return m_oPlayers(3 - Player.Number)
    End Function

    ''' <summary>
    ''' How many of the other player's discs a disc of Player's on the empty cell X, Y would flip.
    ''' </summary>
    Public Function MoveProfit(ByVal X As Integer, ByVal Y As Integer, ByVal Player As clsPlayer) As Integer
        Dim iProfit As Integer = 0
        If Me.Cell(X, Y) <> et_CellContent.Empty Then Return 0
        For iDX As Integer = -1 To 1
            For iDY As Integer = -1 To 1
                iProfit += LineProfit(X, Y, iDX, iDY, Player)
            Next
        Next
        Return iProfit
    End Function

    ''' <summary>
    ''' The run of the other player's discs next to X, Y in direction DX, DY, counted only when one
    ''' of Player's own discs closes it; a wall, an empty cell or the edge closes nothing.
    ''' </summary>
    Private Function LineProfit(ByVal X As Integer, ByVal Y As Integer, ByVal DX As Integer, ByVal DY As Integer, ByVal Player As clsPlayer) As Integer
        Dim iCount As Integer = 0
        If DX = 0 And DY = 0 Then Return 0
        X += DX
        Y += DY
        Do While Me.Cell(X, Y) = OtherPlayer(Player).CellContent
            iCount += 1
            X += DX
            Y += DY
        Loop
        If Me.Cell(X, Y) = Player.CellContent Then Return iCount
        Return 0
    End Function

    ''' <summary>
    ''' Positions in column order, as CellCollection gives them, with Value the move's profit.
    ''' </summary>
    Public Function PossibleMoves(ByVal Player As clsPlayer) As Collection
        Dim col As New Collection
        Dim iProfit As Integer
        For Each oPosition As clsBoard.t_Position In Me.CellCollection(et_CellContent.Empty)
            iProfit = MoveProfit(oPosition.X, oPosition.Y, Player)
            If iProfit > 0 Then col.Add(New clsBoard.t_Position(oPosition.X, oPosition.Y, iProfit))
        Next
        Return col
    End Function

    ''' <summary>
    ''' Places Player's disc on X, Y and flips every run that MoveProfit counts.
    ''' </summary>
    Public Sub MakeMove(ByVal X As Integer, ByVal Y As Integer, ByVal Player As clsPlayer)
        Dim iFlips As Integer
        For iDX As Integer = -1 To 1
            For iDY As Integer = -1 To 1
                iFlips = LineProfit(X, Y, iDX, iDY, Player)
                For iStep As Integer = 1 To iFlips
                    Me.SetCell(X + iDX * iStep, Y + iDY * iStep, Player.CellContent)
                Next
            Next
        Next
        Me.SetCell(X, Y, Player.CellContent)
    End Sub

    ''' <summary>
    ''' Clears transitory cell contents: PossibleMoves markers become Empty.
    ''' </summary>
    Public Sub CleanBoard()
        For Each oPosition As clsBoard.t_Position In Me.CellCollection(et_CellContent.PossibleMoves)
            Me.SetCell(oPosition.X, oPosition.Y, et_CellContent.Empty)
        Next
    End Sub

    Public Overrides Function Copy() As clsBoard
        Dim oNewBoard As New clsReversiBoard(Me.Width, Me.Height)
        SetCopyValues(oNewBoard)
        oNewBoard.Player(1).CopyValues(Me.Player(1))
        oNewBoard.Player(2).CopyValues(Me.Player(2))
        Return oNewBoard
    End Function

    ''' <summary>
    ''' A board node with width, height and one column node per column, as
    ''' clsReversiEngine.LoadBoard reads it; the caller appends it.
    ''' </summary>
    Public Function ToXML(ByVal xDoc As XmlDocument) As XmlNode
        Dim xBoardNode As XmlNode
        Dim xColumnsNode As XmlNode
        Dim xCellsNode As XmlNode
        xBoardNode = xDoc.CreateNode(XmlNodeType.Element, "board", "")
        Common.AddNode(xDoc, xBoardNode, "width", Me.Width)
        Common.AddNode(xDoc, xBoardNode, "height", Me.Height)
        xColumnsNode = Common.AddNode(xDoc, xBoardNode, "columns")
        For x As Integer = 1 To Me.Width
            xCellsNode = Common.AddNode(xDoc, Common.AddNode(xDoc, xColumnsNode, "column"), "cells")
            For y As Integer = 1 To Me.Height
                Common.AddAttribute(xDoc, Common.AddNode(xDoc, xCellsNode, "cell", Me.Cell(x, y)), "y", y)
            Next
        Next
        Return xBoardNode
    End Function

    ''' <summary>
    ''' A players node with a player node, numbered, holding name and ai_type for each player.
    ''' </summary>
    Public Function PlayersToXML(ByVal xDoc As XmlDocument) As XmlNode
        Dim xPlayersNode As XmlNode
        Dim xPlayerNode As XmlNode
        xPlayersNode = xDoc.CreateNode(XmlNodeType.Element, "players", "")
        For iNumber As Integer = 1 To 2
            xPlayerNode = Common.AddNode(xDoc, xPlayersNode, "player")
            Common.AddAttribute(xDoc, xPlayerNode, "number", iNumber)
            Common.AddNode(xDoc, xPlayerNode, "name", Me.Player(iNumber).Name)
            Common.AddNode(xDoc, xPlayerNode, "ai_type", CInt(Me.Player(iNumber).AIType))
        Next
        Return xPlayersNode
    End Function
End Class
