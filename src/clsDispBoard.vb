''' <summary>
''' Shows a clsReversiBoard scaled to the control's size and reports clicks on its cells.
''' </summary>
Public Class clsDispBoard
    Inherits System.Windows.Forms.Control

    ''' <summary>
    ''' Stays Nothing until Board is set; painting and clicks do nothing until then, and CellWidth
    ''' and CellHeight divide by its size, so they are read only after that check.
    ''' </summary>
    Private m_oBoard As clsReversiBoard

    ''' <summary>
    ''' Raised when a mouse button is released over a cell; columns and rows count from 1.
    ''' </summary>
    Public Event ClickCell(ByVal iCellX As Integer, ByVal iCellY As Integer, ByVal oButton As MouseButtons)

    Public Sub New()
        ' ResizeRedraw repaints everything on resize because every cell's size follows ClientSize;
        ' double buffering keeps those repaints from flickering.
        Me.DoubleBuffered = True
        Me.ResizeRedraw = True
        Me.BackColor = Color.Green
    End Sub

    Public Property Board() As clsReversiBoard
        Get
            Return m_oBoard
        End Get
        Set(ByVal value As clsReversiBoard)
            m_oBoard = value
        End Set
    End Property

    Public Sub Draw()
        Me.Refresh()
    End Sub

    Private ReadOnly Property CellWidth() As Single
        Get
            ' With 80 pixels across and 8 columns, each cell is 10 pixels wide.
            Return Me.ClientSize.Width / m_oBoard.Width
        End Get
    End Property

    Private ReadOnly Property CellHeight() As Single
        Get
            Return Me.ClientSize.Height / m_oBoard.Height
        End Get
    End Property

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        If m_oBoard Is Nothing Then Exit Sub
        Dim oCell As RectangleF
        For x As Integer = 1 To m_oBoard.Width
            For y As Integer = 1 To m_oBoard.Height
                ' Column x, counted from 1, starts at (x - 1) cell widths, so with 10-pixel cells,
                ' cell 3, 4 spans 20 to 30 across and 30 to 40 down.
                oCell = New RectangleF((x - 1) * CellWidth, (y - 1) * CellHeight, CellWidth, CellHeight)
                Select Case m_oBoard.Cell(x, y)
                    Case clsReversiBoard.et_CellContent.Player1
                        ' Shrinking each side by a tenth leaves a disc 80 percent of the cell, 8
                        ' pixels in a 10-pixel cell.
                        e.Graphics.FillEllipse(Brushes.Black, RectangleF.Inflate(oCell, -CellWidth / 10, -CellHeight / 10))
                    Case clsReversiBoard.et_CellContent.Player2
                        e.Graphics.FillEllipse(Brushes.White, RectangleF.Inflate(oCell, -CellWidth / 10, -CellHeight / 10))
                    Case clsReversiBoard.et_CellContent.Wall
                        e.Graphics.FillRectangle(Brushes.SaddleBrown, oCell)
                    Case clsReversiBoard.et_CellContent.PossibleMoves
                        ' Shrinking each side by 40 percent leaves a marker a fifth of the cell.
                        e.Graphics.FillEllipse(Brushes.Yellow, RectangleF.Inflate(oCell, -CellWidth * 0.4, -CellHeight * 0.4))
                End Select
                e.Graphics.DrawRectangle(Pens.DarkGreen, oCell.X, oCell.Y, oCell.Width, oCell.Height)
            Next
        Next
    End Sub

    Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
        MyBase.OnMouseUp(e)
        If m_oBoard Is Nothing Then Exit Sub
        ' Int rounds toward minus infinity, so a point left of the board maps to 0: x = -5 with
        ' 10-pixel cells gives Int(-0.5) + 1 = 0.
        Dim iCellX As Integer = Int(e.X / CellWidth) + 1
        Dim iCellY As Integer = Int(e.Y / CellHeight) + 1
        ' Points beyond the board are dropped here; for example, x = 85 gives column 9 of 8.
        If iCellX < 1 Or iCellY < 1 Or iCellX > m_oBoard.Width Or iCellY > m_oBoard.Height Then Exit Sub
        RaiseEvent ClickCell(iCellX, iCellY, e.Button)
    End Sub
End Class
