''' <summary>
''' Checks the player items: Black's item hands Black to a person and plays no move. White's item
''' hands White to the engine, which then plays one White move and stops with Black to move.
''' </summary>
Public Class SidesTests

    <Fact>
    Public Sub HandingWhiteToTheEngineMakesItMoveAtOnceAndStopAtBlack()
        Dim form As MainForm = Game.NewGame()
        Dim before As Integer = BoardEngine.History.GetCount()

        form.BlackPlayerItem.PerformClick()
        Assert.True(BoardEngine.HumanPlays(0))
        Assert.True(form.BlackPlayerItem.Checked)
        Assert.Equal(before, BoardEngine.History.GetCount())

        form.WhitePlayerItem.PerformClick()
        Assert.False(BoardEngine.HumanPlays(2))
        Assert.False(form.WhitePlayerItem.Checked)
        Assert.Equal(before + 1, BoardEngine.History.GetCount())
        Assert.InRange(CInt(BoardEngine.History.Peek().Piece), 1, 16)
        Assert.Equal(-1, BoardEngine.TurnSign)
    End Sub

End Class
