''' <summary>
''' Resizes the main form and raises its protected OnResizeEnd by reflection. It then checks that
''' cells and tiles take the new size and that every tile stands on its start square.
''' </summary>
Public Class ResizeTests

    <Fact>
    Public Sub AfterAResizeTheTilesStandOnTheirSquaresAtTheNewSize()
        Dim form As MainForm = Game.NewGame()
        form.Size = New Drawing.Size(400, 416)

        GetType(Form).GetMethod("OnResizeEnd", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(form, New Object() {EventArgs.Empty})

        ' If the form takes 400 by 416, cells become 40 by 32.
        Assert.Equal(CInt(form.Width / 10), BoardEngine.CellWidth)
        Assert.Equal(CInt(form.Height / 13), BoardEngine.CellHeight)
        Assert.Equal(BoardEngine.CellWidth, BoardEngine.Pictures(1).Width)
        Assert.Equal(BoardEngine.CellHeight, BoardEngine.Pictures(1).Height)
        Game.AssertStartSquares()
    End Sub

End Class
