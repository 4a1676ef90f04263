''' <summary>
''' Opens the log window after a pawn move and checks three things: it names the move, it keeps only
''' its last 2048 characters, and it clears on the input "l".
''' </summary>
Public Class LogTests

    <Fact>
    Public Sub TheLogWindowHoldsTheMovesItsLast2048CharactersAndClearsOnL()
        Dim form As MainForm = Game.NewGame()
        Game.Drag(13, 5, 4)
        form.CheckTimer.Enabled = False

        form.LogItem.PerformClick()

        Dim log As TextViewForm = TextViewForm.GetInstance()
        Assert.True(log.Visible)
        Assert.Contains(BoardEngine.Cells(13).Name & "e4", log.Display.Text)

        Dim text As String = New String("x"c, 3000) & "end"
        TextEntry.AppendInput(text)
        ' More than 2048 characters went in, so only the last 2048 are kept.
        Assert.Equal(2048, log.Display.Text.Length)
        Assert.EndsWith("xend", log.Display.Text)

        Dim clear As String = "l"
        TextEntry.AppendInput(clear)
        Assert.Equal(String.Empty, log.Display.Text)
        log.Hide()
    End Sub

End Class
