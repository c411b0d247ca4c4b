Imports ReversiFlex

''' <summary>
''' The grid of clsBoard and the ring of cells around it.
''' </summary>
Public Class BoardTests
    <Fact>
    Public Sub BorderValueFillsTheWholeRing()
        Dim oBoard As New clsBoard(3, 2, 0, 9)
        Assert.Equal({9, 9, 9, 9, 0}, {oBoard(2, 0), oBoard(0, 1), oBoard(4, 2), oBoard(3, 3), oBoard(2, 1)})
    End Sub
End Class
