''' <summary>
''' One of a board's two players: its number, the content of its discs, its name and how it moves.
''' </summary>
Public Class clsPlayer
    ''' <summary>
    ''' Files store this as its number (ai_type).
    ''' </summary>
    Public Enum et_AIType
        None
        SimpleAI
    End Enum

    Private m_iNumber As Integer
    Private m_CellContent As clsReversiBoard.et_CellContent
    Private m_sName As String
    Private m_AIType As et_AIType = et_AIType.None

    Public Sub New(ByVal Number As Integer, ByVal CellContent As clsReversiBoard.et_CellContent)
        m_iNumber = Number
        m_CellContent = CellContent
        m_sName = Me.DefaultName
    End Sub

    Public ReadOnly Property Number() As Integer
        Get
            Return m_iNumber
        End Get
    End Property

    Public ReadOnly Property CellContent() As clsReversiBoard.et_CellContent
        Get
            Return m_CellContent
        End Get
    End Property

    Public Property Name() As String
        Get
            Return m_sName
        End Get
        Set(ByVal value As String)
            m_sName = value
        End Set
    End Property

    Public ReadOnly Property DefaultName() As String
        Get
            Return "Player " & m_iNumber
        End Get
    End Property

    Public Property AIType() As et_AIType
        Get
            Return m_AIType
        End Get
        Set(ByVal value As et_AIType)
            m_AIType = value
        End Set
    End Property

    ''' <summary>
    ''' Takes the other player's name and AI type; the number and disc content stay.
    ''' </summary>
    Public Sub CopyValues(ByVal Player As clsPlayer)
        Me.Name = Player.Name
        Me.AIType = Player.AIType
    End Sub
End Class
