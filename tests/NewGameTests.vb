''' <summary>
''' Checks that New Game, clicked after a capture, puts every piece back on its start square with
''' White to move.
''' </summary>
Public Class NewGameTests

    <Fact>
    Public Sub NewGameStandsAll32PiecesOnTheirStartSquaresWhiteToMove()
        ' After a capture that hid the Black knight.
        Dim form As MainForm = Game.Position(5, 5, 1, 1, 5, 2, 29, 1, 8, 31, 5, 6)
        Game.Drag(1, 5, 6)
        form.CheckTimer.Enabled = False

        form.NewGameItem.PerformClick()

        Dim occupied As Integer = 0
        For file As Byte = 1 To 8
            For rank As Byte = 1 To 8
                ' GetCount gives the index of the piece on a square, or 0 when it is empty, so 32
                ' occupied squares means no piece stayed hidden.
                If BoardEngine.Board.GetCount(file, rank) > 0 Then occupied += 1
            Next
        Next
        Assert.Equal(32, occupied)
        Game.AssertStartSquares()
        Assert.Equal(1, BoardEngine.TurnSign)
    End Sub

End Class
