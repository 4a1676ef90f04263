''' <summary>
''' Reaches the program's main form as the program makes it: the first call shows it, and its Load
''' event (NewForm) sets up the game.
''' </summary>
Friend Module Game

    Function Form() As MainForm
        Dim main As MainForm = My.MyProject.Forms.MainForm
        If Not main.Visible Then main.Show()
        Return main
    End Function

    ''' <summary>A fresh game through GameMenu -> NewGameItem, White to move.</summary>
    Function NewGame() As MainForm
        Dim main As MainForm = Form()
        main.CheckTimer.Enabled = False
        main.NewGameItem.PerformClick()
        Return main
    End Function

    ''' <summary>Piece i stands on the square (file, rank) and its tile is drawn there.</summary>
    Sub AssertTileOn(ByVal i As Integer, ByVal file As Integer, ByVal rank As Integer)
        Assert.True(BoardEngine.Cells(i).IsActive)
        Assert.Equal(file, CInt(BoardEngine.Cells(i).Row))
        Assert.Equal(rank, CInt(BoardEngine.Cells(i).Column))
        Assert.True(BoardEngine.Pictures(i).Visible)
        Assert.Equal(file * BoardEngine.CellCount, BoardEngine.Pictures(i).Left)
        Assert.Equal((9 - rank) * BoardEngine.MineCount, BoardEngine.Pictures(i).Top)
    End Sub

End Module
