<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the program's controls as a user does: mouse clicks on board cells and answers to
''' modal dialogs.
''' </summary>
Friend Module Ui
    ''' <summary>
    ''' Releases Button over the middle of cell X, Y of the display board.
    ''' </summary>
    Sub ClickCell(ByVal Board As ReversiFlex.clsDispBoard, ByVal X As Integer, ByVal Y As Integer, Optional ByVal Button As MouseButtons = MouseButtons.Left)
        Dim iPixelX As Integer = (X - 0.5) * Board.ClientSize.Width / Board.Board.Width
        Dim iPixelY As Integer = (Y - 0.5) * Board.ClientSize.Height / Board.Board.Height
        MouseUp(Board, iPixelX, iPixelY, Button)
    End Sub

    Sub MouseUp(ByVal Board As Control, ByVal PixelX As Integer, ByVal PixelY As Integer, ByVal Button As MouseButtons)
        GetType(Control).GetMethod("OnMouseUp", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) _
            .Invoke(Board, {New MouseEventArgs(Button, 1, PixelX, PixelY, 0)})
    End Sub

    ''' <summary>
    ''' Answers the next modal dialogs in turn, one Answer each, from a timer started before the
    ''' first opens.
    ''' </summary>
    Sub WhenDialogsOpen(ByVal ParamArray Answers() As Action(Of Form))
        Dim oAnswered As New List(Of Form)
        Dim oTimer As New Timer With {.Interval = 100}
        AddHandler oTimer.Tick,
            Sub()
                Dim oDialog As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(f) f.Modal AndAlso f.Visible AndAlso Not oAnswered.Contains(f))
                If oDialog Is Nothing Then Return
                oAnswered.Add(oDialog)
                If oAnswered.Count = Answers.Length Then oTimer.Stop()
                Answers(oAnswered.Count - 1)(oDialog)
            End Sub
        oTimer.Start()
    End Sub

    ''' <summary>
    ''' The text a message box shows, read from its fields, as it draws the text itself.
    ''' </summary>
    Function MessageText(ByVal Dialog As Form) As String
        Return String.Join("|", Dialog.GetType.GetFields(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) _
            .Where(Function(f) f.FieldType Is GetType(String)).Select(Function(f) f.GetValue(Dialog)))
    End Function

    ''' <summary>
    ''' Clicks the button whose text is Text on a dialog, a message box among them.
    ''' </summary>
    Sub Press(ByVal Dialog As Control, ByVal Text As String)
        For Each oControl As Control In Dialog.Controls
            If TypeOf oControl Is Button AndAlso oControl.Text.Replace("&", "") = Text Then
                DirectCast(oControl, Button).PerformClick()
                Return
            End If
            Press(oControl, Text)
        Next
    End Sub
End Module
