''' <summary>
''' Integer grid whose playable cells run 1..Width by 1..Height inside an array padded by one cell
''' per side, so indices 0 and Width+1/Height+1 form an optional border ring. InitBoard reallocates,
''' raises SizeChanged, fills the interior with DefaultValue and, when bordered, writes the ring, so
''' resizing through Width or Height discards all contents. Cell reads tolerate out-of-range indices
''' while SetCell throws.
''' </summary>
Public Class clsBoard
    ''' <summary>
    ''' Sized (Width+2) by (Height+2) through upper bounds Width+1 and Height+1.
    ''' </summary>
    Private m_Cells(,) As Integer
    Private m_Width As Integer
    Private m_Height As Integer
    Private m_DefaultValue As Integer = 0
    Private m_BorderValue As Integer = 0
    Private m_bHasBorder As Boolean = False

    Public Structure t_Position
        Dim X As Integer
        Dim Y As Integer
        ''' <summary>
        ''' Left at 0 by the two-argument constructor.
        ''' </summary>
        Dim Value As Double
        Public Sub New(ByVal X As Integer, ByVal Y As Integer)
            Me.X = X
            Me.Y = Y
        End Sub
        Public Sub New(ByVal X As Integer, ByVal Y As Integer, ByVal Value As Double)
            Me.X = X
            Me.Y = Y
            Me.Value = Value
        End Sub
    End Structure

    Public Event SizeChanged()
    Public Sub New()
        InitBoard(1, 1)
    End Sub

    Public Sub New(ByVal Width As Integer, ByVal Height As Integer)
        InitBoard(Width, Height)
    End Sub

    ''' <summary>
    ''' Nothing means no border; any supplied value, even 0, turns the border on.
    ''' </summary>
    Public Sub New(ByVal Width As Integer, ByVal Height As Integer, ByVal DefaultValue As Integer, Optional ByVal Border As Integer? = Nothing)
        m_DefaultValue = DefaultValue
        m_BorderValue = Border.GetValueOrDefault()
        m_bHasBorder = Border.HasValue
        InitBoard(Width, Height)
    End Sub

    Public Property Width() As Integer
        Get
            Return m_Width
        End Get
        Set(ByVal value As Integer)
            InitBoard(value, m_Height)
        End Set
    End Property

    Public Property Height() As Integer
        Get
            Return m_Height
        End Get
        Set(ByVal value As Integer)
            InitBoard(m_Width, value)
        End Set
    End Property

    Default Public ReadOnly Property Cell(ByVal X As Integer, ByVal Y As Integer) As Integer
        Get
            ' Row and column 0 are readable only on bordered boards; the far edge Width+1/Height+1
            ' stays readable either way.
            Dim Start As Integer = IIf(m_bHasBorder, 0, 1)
            ' Out of range always yields 0, not DefaultValue: on a 3x3 board Cell(5,1) returns 0.
            If X < Start Or Y < Start Or X > UBound(m_Cells, 1) Or Y > UBound(m_Cells, 2) Then Return 0
            Return m_Cells(X, Y)
        End Get
    End Property

    ''' <summary>
    ''' Changing this does not refill the board; it takes effect on the next InitBoard or Clear.
    ''' </summary>
    Public Property DefaultValue() As Integer
        Get
            Return m_DefaultValue
        End Get
        Set(ByVal value As Integer)
            m_DefaultValue = value
        End Set
    End Property

    Public Property BorderValue() As Integer
        Get
            Return m_BorderValue
        End Get
        Set(ByVal value As Integer)
            m_BorderValue = value
        End Set
    End Property

    Public Sub InitBoard(ByVal rWidth As Integer, ByVal rHeight As Integer)
        ' ReDim without Preserve zeroes every cell before the fill.
        ReDim m_Cells(rWidth + 1, rHeight + 1)
        m_Width = rWidth
        m_Height = rHeight
        ' Raised before the fill, so handlers see an all-zero array.
        RaiseEvent SizeChanged()
        FillBoard(m_DefaultValue)
        If m_bHasBorder Then CreateBorder(m_BorderValue)
    End Sub

    ''' <summary>
    ''' Only interior cells are reset; the border ring keeps its values.
    ''' </summary>
    Public Sub Clear(Optional ByVal rBorder As Integer = 0)
        FillBoard(m_DefaultValue, rBorder)
    End Sub

    Public Sub FillBoard(ByVal rVal As Integer, Optional ByVal rBorder As Integer = 0)
        For x As Integer = 1 To m_Width
            For y As Integer = 1 To m_Height
                m_Cells(x, y) = rVal
            Next
        Next
    End Sub

    Public Sub CreateBorder(ByVal rVal As Integer)
        ' Walks the whole padded array but writes only the outer ring.
        For x As Integer = 0 To m_Width + 1
            For y As Integer = 0 To m_Height + 1
                If x = 0 Or y = 0 Or x = m_Width + 1 Or y = m_Height + 1 Then m_Cells(x, y) = rVal
            Next
        Next
    End Sub

    Public Sub SetCell(ByVal X As Integer, ByVal Y As Integer, ByVal Value As Integer)
        ' Border cells are rejected too, so the ring can only be written by CreateBorder.
        If X < 1 Or Y < 1 Or X > Width Or Y > Height Then
            Throw New Exception("Cell is off the board")
        Else
            m_Cells(X, Y) = Value
        End If
    End Sub

    ''' <summary>
    ''' Counts interior cells only.
    ''' </summary>
    Public Function ValueCount(ByVal rValue As Integer) As Integer
        Dim Cnt As Integer = 0
        For x As Integer = 1 To m_Width
            For y As Integer = 1 To m_Height
                If m_Cells(x, y) = rValue Then Cnt = Cnt + 1
            Next
        Next
        Return Cnt
    End Function

    Public Function CellCollection(ByVal rValue As Integer) As Collection
        Dim col As Collection = New Collection
        For x As Integer = 1 To Width
            For y As Integer = 1 To Height
                ' Positions are added column by column, x outer and y inner, each with Value 0.
                If m_Cells(x, y) = rValue Then col.Add(New t_Position(x, y))
            Next
        Next
        Return col
    End Function

    Public Overridable Function Copy() As clsBoard
        Dim Newboard As clsBoard
        ' The copy's border ring comes from this constructor; SetCopyValues then fills only the
        ' interior.
        Newboard = New clsBoard(Me.Width, Me.Height, Me.DefaultValue, Me.BorderValue)
        SetCopyValues(Newboard)
        Return Newboard
    End Function

    ''' <summary>
    ''' Protected so overrides of Copy can reuse it; NewCopy must be at least this size or SetCell
    ''' throws.
    ''' </summary>
    Protected Sub SetCopyValues(ByVal NewCopy As clsBoard)
        For x As Integer = 1 To Me.Width
            For y As Integer = 1 To Me.Height
                NewCopy.SetCell(x, y, Me.Cell(x, y))
            Next
        Next
    End Sub

End Class
