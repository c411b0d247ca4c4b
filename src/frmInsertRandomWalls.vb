''' <summary>
''' Dialog that turns the user's choice of a fixed wall count or a fill percentage into WallCount,
''' then closes with OK. Changing either number selects its matching radio button, but only after
''' Load clears bFormInit.
''' </summary>
Public Class frmInsertRandomWalls

    ''' <summary>
    ''' Assigned only by the OK handler, so callers should read it only after an OK result.
    ''' </summary>
    Public WallCount As Integer

    ''' <summary>
    ''' Stays True until Load runs, so values set while the form is being built don't switch the
    ''' radio buttons.
    ''' </summary>
    Dim bFormInit As Boolean = True

    Private Sub frmInsertRandomWalls_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        bFormInit = False
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        If rabFillPercent.Checked Then
            ' Percent applies to the quantity control's maximum, not its current value: maximum
            ' 400 at 25 percent gives 100.
            WallCount = CInt(nudQuantity.Maximum * (nudPercent.Value / 100))
        Else
            WallCount = CInt(nudQuantity.Value)
        End If
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub nudPercent_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudPercent.ValueChanged
        If bFormInit = False Then
            rabFillPercent.Checked = True
        End If
    End Sub

    Private Sub nudQuantity_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudQuantity.ValueChanged
        If bFormInit = False Then
            rabFixedQty.Checked = True
        End If
    End Sub
End Class
