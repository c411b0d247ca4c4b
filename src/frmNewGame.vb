''' <summary>
''' Dialog that collects two player names, with OK and Cancel each setting the dialog result and
''' closing; both name boxes share validation handlers that refuse an empty or whitespace-only name,
''' keep focus there and flag it, then clear the flag once validation passes.
''' </summary>
Public Class frmNewGame

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        DialogResult = System.Windows.Forms.DialogResult.OK
        Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        DialogResult = System.Windows.Forms.DialogResult.Cancel
        Close()
    End Sub

    Private Sub txtPlayerNames_Validating(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtPlayer1Name.Validating, txtPlayer2Name.Validating
        ' Trim makes a name of only spaces count as empty; sender is Object, so Text and Select
        ' are resolved at run time.
        If sender.Text.Trim.Length = 0 Then
            ' Cancelling keeps focus in this box until a name is entered.
            e.Cancel = True
            ' Selecting the existing text lets typing replace it.
            sender.Select(0, sender.Text.Length)
            erpErrorProvider.SetError(DirectCast(sender, Control), "Player must have a name")
        End If
    End Sub

    Private Sub txtPlayerNames_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPlayer1Name.Validated, txtPlayer2Name.Validated
        ' Validated runs only after Validating passed, so this removes the message set above.
        erpErrorProvider.SetError(DirectCast(sender, Control), "")
    End Sub
End Class
