''' <summary>
''' Checks Undo. After a rook takes a knight, it puts both pieces back and returns the turn to
''' White. On an empty history it changes nothing; any message box is closed, but whether one
''' appears is not checked.
''' </summary>
Public Class UndoTests

    <Fact>
    Public Sub UndoAfterACapturePutsBothPiecesBackAndReturnsTheTurn()
        ' White king e1, White rook e2, Black king a8, Black knight e6.
        Dim form As MainForm = Game.Position(5, 5, 1, 1, 5, 2, 29, 1, 8, 31, 5, 6)
        Dim before As Integer = BoardEngine.History.GetCount()
        Game.Drag(1, 5, 6)
        form.CheckTimer.Enabled = False

        form.UndoItem.PerformClick()

        Game.AssertTileOn(1, 5, 2)
        Game.AssertTileOn(31, 5, 6)
        Assert.Equal(31, BoardEngine.Board.GetCount(5, 6))
        ' The capture added one entry and Undo removed it, so the count is back at its base.
        Assert.Equal(before, BoardEngine.History.GetCount())
        Assert.Equal(1, BoardEngine.TurnSign)
    End Sub

    <Fact>
    Public Sub UndoOnAnEmptyHistoryChangesNothing()
        Dim form As MainForm = Game.NewGame()
        BoardEngine.History = New MoveHistory
        BoardEngine.History.SetDirty(True)

        Game.ClosingMessageBox(Sub() form.UndoItem.PerformClick())

        Assert.Equal(0, BoardEngine.History.GetCount())
        Assert.Equal(1, BoardEngine.TurnSign)
        Game.AssertTileOn(13, 5, 2)
    End Sub

End Class
