''' <summary>
''' Checks the board as the form's Load left it: White to move, the types and tiles of pieces 5 and
''' 28, every piece on its start square and counted there, and a text from StringDecoder in the log
''' window.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub StartStandsThe32PiecesOnTheirSquares()
        Dim form As MainForm = Game.Form()

        Assert.Equal(1, BoardEngine.TurnSign)
        Assert.IsType(Of KingPiece)(BoardEngine.Cells(5))
        Assert.IsType(Of Queen)(BoardEngine.Cells(28))
        Assert.Same(form.TileC5R8, BoardEngine.Pictures(5))
        Assert.Same(form.TileC4R1, BoardEngine.Pictures(28))
        Game.AssertStartSquares()
        For i As Integer = 1 To 32
            Assert.Equal(i, BoardEngine.Board.GetCount(BoardEngine.Cells(i).Row, BoardEngine.Cells(i).Column))
        Next
        Assert.Contains(StringDecoder.GetString(1046114217), TextViewForm.GetInstance().Display.Text)
    End Sub

End Class
