''' <summary>
''' Checks the Hint item: in a new game it adds White's move and Black's reply to the history, and
''' with the history marked not dirty it shows a message box and records nothing.
''' </summary>
Public Class HintTests

    <Fact>
    Public Sub HintPlaysTheMoveForTheSideToMove()
        Dim form As MainForm = Game.NewGame()
        Dim before As Integer = BoardEngine.History.GetCount()

        form.HintItem.PerformClick()

        ' White's move, then the engine's reply for Black; White is to move again.
        Assert.Equal(before + 2, BoardEngine.History.GetCount())
        ' Pieces 1 to 16 stand on ranks 1 and 2 at the start, so they are White's, and 17 to 32
        ' are Black's.
        Assert.InRange(CInt(BoardEngine.History.GetMove(before).Piece), 1, 16)
        Assert.InRange(CInt(BoardEngine.History.GetMove(before + 1).Piece), 17, 32)
        Assert.Equal(1, BoardEngine.TurnSign)
    End Sub

    <Fact>
    Public Sub AfterTheGameEndedHintSaysSoAndPlaysNothing()
        Dim form As MainForm = Game.NewGame()
        BoardEngine.History.SetDirty(False)
        Dim before As Integer = BoardEngine.History.GetCount()

        Assert.True(Game.ClosingMessageBox(Sub() form.HintItem.PerformClick()))

        Assert.Equal(before, BoardEngine.History.GetCount())
        Assert.Equal(1, BoardEngine.TurnSign)
    End Sub

End Class
