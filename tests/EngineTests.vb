Public Class EngineTests

    ''' <summary>Every (piece, file, rank) that the side's pieces generate in this position.</summary>
    Private Shared Function Moves(ByVal side As Integer) As List(Of String)
        Dim found As New List(Of String)
        For i As Byte = 1 To 32
            If BoardEngine.Cells(i).IsActive And BoardEngine.Cells(i).Counter = side Then
                For j As Byte = 1 To BoardEngine.Cells(i).GenerateMoves()
                    found.Add(i & ":" & BoardEngine.Cells(i).GetMoveRow(j) & ":" & BoardEngine.Cells(i).GetMoveColumn(j))
                Next
            End If
        Next
        Return found
    End Function

    Private Shared Function LastMove() As String
        Dim move As BoardPosition = BoardEngine.History.Peek()
        Return move.Piece & ":" & move.ToRow & ":" & move.ToColumn
    End Function

    <Fact>
    Public Sub TheTimerBringsTheEnginesReplyAfterThePlayersMove()
        Dim form As MainForm = Game.NewGame()
        Game.Drag(13, 5, 4)
        Dim legal As List(Of String) = Moves(-1)
        Dim before As Integer = BoardEngine.History.GetCount()

        Assert.True(form.CheckTimer.Enabled)
        Dim waited As Stopwatch = Stopwatch.StartNew()
        Assert.False(Game.ClosingMessageBox(
            Sub()
                While BoardEngine.TurnSign = -1 And waited.ElapsedMilliseconds < 5000
                    Application.DoEvents()
                    Threading.Thread.Sleep(20)
                End While
            End Sub))

        Assert.Equal(1, BoardEngine.TurnSign)
        Assert.Equal(before + 1, BoardEngine.History.GetCount())
        Assert.Contains(LastMove(), legal)
        Assert.False(BoardEngine.IsInCheck(-1))
    End Sub

    <Fact>
    Public Sub InCheckTheEnginePlaysAMoveThatEndsTheCheck()
        ' Black king e8 checked by the White rook e1; White king a1; Black rook h7.
        Dim form As MainForm = Game.Position(29, 5, 8, 8, 5, 1, 5, 1, 1, 32, 8, 7)
        BoardEngine.TurnSign = -1
        Assert.True(BoardEngine.IsInCheck(-1))
        Dim legal As List(Of String) = Moves(-1)

        Assert.False(Game.ClosingMessageBox(Sub() form.ProcessTurn()))

        Assert.Contains(LastMove(), legal)
        Assert.False(BoardEngine.IsInCheck(-1))
        Assert.Equal(1, BoardEngine.TurnSign)
    End Sub

    <Fact>
    Public Sub MateAndStalemateLeaveTheEngineNoMove()
        Dim piece, move As Byte

        ' Mate: Black king h8, White queen g7 guarded by the White king f6.
        Dim form As MainForm = Game.Position(29, 8, 8, 4, 7, 7, 5, 6, 6)
        BoardEngine.TurnSign = -1
        BoardEngine.FindBestMove(piece, move)
        Assert.Equal(0, CInt(piece))
        Assert.True(BoardEngine.IsInCheck(-1))
        ' ProcessTurn says so and stops the game.
        Assert.True(Game.ClosingMessageBox(Sub() form.ProcessTurn()))
        Assert.False(BoardEngine.History.GetDirty())

        ' Stalemate: Black king h8, White queen f7, White king a1.
        Game.Position(29, 8, 8, 4, 6, 7, 5, 1, 1)
        BoardEngine.TurnSign = -1
        BoardEngine.FindBestMove(piece, move)
        Assert.Equal(0, CInt(piece))
        Assert.False(BoardEngine.IsInCheck(-1))
    End Sub

    <Fact>
    Public Sub ARookChecksTheKingUnlessAPieceStandsBetween()
        ' White king e1, Black king e8, White rook e4.
        Game.Position(5, 5, 1, 29, 5, 8, 1, 5, 4)
        Assert.True(BoardEngine.IsInCheck(-1))

        ' A Black pawn on e6 blocks the line.
        Game.Position(5, 5, 1, 29, 5, 8, 1, 5, 4, 21, 5, 6)
        Assert.False(BoardEngine.IsInCheck(-1))
    End Sub

    <Fact>
    Public Sub SelectMoveRefusesAnIndexPastTheGeneratedMoves()
        ' White rook h1, White king e1, Black king e8.
        Game.Position(8, 8, 1, 5, 5, 1, 29, 5, 8)
        Dim rook As ChessPiece = BoardEngine.Cells(8)
        Dim past As Byte = rook.GenerateMoves() + 1
        Dim selected As Boolean = True

        Assert.True(Game.ClosingMessageBox(Sub() selected = rook.SelectMove(past)))

        Assert.False(selected)
        Assert.Equal(8, BoardEngine.Board.GetCount(8, 1))
        Assert.Equal(8, CInt(rook.Row))
        Assert.Equal(1, CInt(rook.Column))
    End Sub

End Class
