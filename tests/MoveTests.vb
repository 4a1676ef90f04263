Public Class MoveTests

    <Fact>
    Public Sub DragAndDropMovesThePawnAndPassesTheTurn()
        Dim form As MainForm = Game.NewGame()
        Dim before As Integer = BoardEngine.History.GetCount()

        Game.Drag(13, 5, 4)

        Game.AssertTileOn(13, 5, 4)
        Assert.Equal(13, BoardEngine.Board.GetCount(5, 4))
        Assert.Equal(0, BoardEngine.Board.GetCount(5, 2))
        Assert.Equal(before + 1, BoardEngine.History.GetCount())
        Assert.Equal(13, CInt(BoardEngine.History.Peek().Piece))
        Assert.Equal(-1, BoardEngine.TurnSign)
        Assert.Contains("e4", form.StatusLabelTwo.Text)
        form.CheckTimer.Enabled = False
    End Sub

    <Fact>
    Public Sub RefusedDropsLeaveTheBoardAsItWas()
        Game.NewGame()
        Dim before As Integer = BoardEngine.History.GetCount()

        Game.Drag(21, 5, 5)     ' Black's e7 pawn on White's turn
        Game.Drag(13, 0, 4)     ' off the board, left of file a
        Game.Drag(13, 9, 4)     ' right of file h
        Game.Drag(13, 5, -1)    ' below the board's margin
        Game.Drag(1, 2, 1)      ' the a1 rook onto its own knight

        Game.AssertTileOn(21, 5, 7)
        Game.AssertTileOn(13, 5, 2)
        Game.AssertTileOn(1, 1, 1)
        Game.AssertTileOn(2, 2, 1)
        Assert.Equal(before, BoardEngine.History.GetCount())
        Assert.Equal(1, BoardEngine.TurnSign)
    End Sub

    <Fact>
    Public Sub AMoveIntoCheckIsTakenBackWithAMessage()
        ' White king e1, White rook e2 pinned by the Black rook e8, Black king a8.
        Game.Position(5, 5, 1, 1, 5, 2, 32, 5, 8, 29, 1, 8)
        Dim before As Integer = BoardEngine.History.GetCount()

        Assert.True(Game.ClosingMessageBox(Sub() Game.Drag(1, 1, 2)))

        Game.AssertTileOn(1, 5, 2)
        Assert.Equal(1, BoardEngine.Board.GetCount(5, 2))
        Assert.Equal(0, BoardEngine.Board.GetCount(1, 2))
        Assert.Equal(before, BoardEngine.History.GetCount())
        Assert.Equal(1, BoardEngine.TurnSign)
    End Sub

    <Fact>
    Public Sub ACaptureHidesTheTakenPiece()
        ' White king e1, White rook e2, Black king a8, Black knight e6.
        Game.Position(5, 5, 1, 1, 5, 2, 29, 1, 8, 31, 5, 6)

        Game.Drag(1, 5, 6)

        Game.AssertTileOn(1, 5, 6)
        Assert.False(BoardEngine.Cells(31).IsActive)
        Assert.False(BoardEngine.Pictures(31).Visible)
        Assert.Equal(31, CInt(BoardEngine.History.Peek().Captured))
        Assert.Equal(-1, BoardEngine.TurnSign)
    End Sub

End Class
