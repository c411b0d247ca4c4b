''' <summary>
''' Holds an AI type set at construction; otherwise stays default.
''' </summary>
Public Class clsAIEngine
    Dim m_AIType As clsPlayer.et_AIType

    Public Sub New()

    End Sub

    Public Sub New(ByVal AIType As clsPlayer.et_AIType)
        Me.New()
        m_AIType = AIType
    End Sub
End Class
