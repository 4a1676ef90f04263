''' <summary>
''' Checks that a pawn reaching the last rank becomes a Queen of its side with promotion 'q' in the
''' history, whether it is dragged there or moved by the engine's PlayMove. It also checks that the
''' new queen generates the right moves.
''' </summary>
Public Class PromotionTests

    <Fact>
    Public Sub APawnDroppedOnTheLastRankBecomesAQueenThatMovesAlongLinesAndDiagonals()
        ' White pawn a7, White rook a3, White king h1, Black king e8.
        Game.Position(9, 1, 7, 1, 1, 3, 5, 8, 1, 29, 5, 8)

        Game.Drag(9, 1, 8)

        Dim queen As ChessPiece = BoardEngine.Cells(9)
        Assert.IsType(Of Queen)(queen)
        Assert.Equal(1, CInt(queen.Counter))
        Game.AssertTileOn(9, 1, 8)
        Assert.Equal("q"c, BoardEngine.History.Peek().Promotion)

        Dim found As New List(Of String)
        For j As Byte = 1 To queen.GenerateMoves()
            found.Add(queen.GetMoveRow(j) & ":" & queen.GetMoveColumn(j) & ":" & queen.GetMoveFlag(j))
        Next
        found.Sort()
        ' From a8 the queen runs along rank 8 to d8 and ends on e8, where the Black king stands,
        ' with flag 2; flag 1 marks empty squares. Down the a-file it stops at a4, before White's
        ' rook on a3, and the diagonal runs to g2.
        Dim expected As New List(Of String) From {
            "2:8:1", "3:8:1", "4:8:1", "5:8:2",
            "1:7:1", "1:6:1", "1:5:1", "1:4:1",
            "2:7:1", "3:6:1", "4:5:1", "5:4:1", "6:3:1", "7:2:1"}
        expected.Sort()
        Assert.Equal(expected, found)
        Assert.Equal(found.Count, CInt(queen.NumberOfMoves))
    End Sub

    <Fact>
    Public Sub TheEnginePromotesItsPawnInPlayCell()
        ' Black pawn b2, Black king e8, White king h8.
        Game.Position(17, 2, 2, 29, 5, 8, 5, 8, 8)
        BoardEngine.TurnSign = -1

        BoardEngine.PlayMove(17, 1)

        Assert.IsType(Of Queen)(BoardEngine.Cells(17))
        Assert.Equal(-1, CInt(BoardEngine.Cells(17).Counter))
        Game.AssertTileOn(17, 2, 1)
        Assert.Equal("q"c, BoardEngine.History.Peek().Promotion)
    End Sub

End Class
