''' <summary>
''' Checks that Castle, given the h1 rook as Piece and the king's index as Captured, moves both
''' pieces to their new squares, clears their old squares, pushes one history entry and hands the
''' turn on.
''' </summary>
Public Class CastlingTests

    <Fact>
    Public Sub ResolveTurnPutsTheH1RookOnF1AndTheKingOnG1()
        Dim form As MainForm = Game.NewGame()
        BoardEngine.Cells(6).ResetPosition()
        BoardEngine.Cells(7).ResetPosition()
        Dim before As Integer = BoardEngine.History.GetCount()
        Dim move As New BoardPosition
        move.Reset()
        move.Piece = 8
        move.FromRow = 8
        move.FromColumn = 1
        ' Captured holds the king's index 5, the second piece that Castle moves.
        move.Captured = 5

        BoardEngine.Castle(move)

        Assert.Equal(8, BoardEngine.Board.GetCount(6, 1))
        Assert.Equal(5, BoardEngine.Board.GetCount(7, 1))
        Assert.Equal(0, BoardEngine.Board.GetCount(8, 1))
        Assert.Equal(0, BoardEngine.Board.GetCount(5, 1))
        Assert.Equal(before + 1, BoardEngine.History.GetCount())
        Assert.Equal(8, CInt(BoardEngine.History.Peek().Piece))
        ' TurnSign -1 means Black is now to move.
        Assert.Equal(-1, BoardEngine.TurnSign)
    End Sub

End Class
