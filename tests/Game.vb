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
        ' As the form's Load sets them: Black is played by the engine, White by a person.
        BoardEngine.HumanPlays(0) = False
        BoardEngine.HumanPlays(2) = True
        Return main
    End Function

    ''' <summary>
    ''' A new game, then only the pieces given as (index, file, rank) stay, on those squares.
    ''' </summary>
    Function Position(ByVal ParamArray placements() As Integer) As MainForm
        Dim main As MainForm = NewGame()
        For i As Short = 1 To 32
            BoardEngine.Cells(i).ResetPosition()
        Next
        For k As Integer = 0 To placements.Length - 1 Step 3
            BoardEngine.Cells(placements(k)).TryMoveTo(CByte(placements(k + 1)), CByte(placements(k + 2)))
        Next
        For i As Short = 1 To 32
            main.RefreshTile(i)
        Next
        Return main
    End Function

    ''' <summary>
    ''' Drags piece i's tile with the mouse and drops it on (file, rank): MouseDown, MouseMove and
    ''' MouseUp on the tile, as the program gets them.
    ''' </summary>
    Sub Drag(ByVal i As Integer, ByVal file As Integer, ByVal rank As Integer)
        Dim tile As Control = BoardEngine.Pictures(i)
        Mouse(tile, "OnMouseDown", 5, 5)
        Mouse(tile, "OnMouseMove", 5 + file * BoardEngine.CellWidth - tile.Left, 5 + (9 - rank) * BoardEngine.CellHeight - tile.Top)
        Mouse(tile, "OnMouseUp", 5, 5)
    End Sub

    Private Sub Mouse(ByVal tile As Control, ByVal method As String, ByVal x As Integer, ByVal y As Integer)
        Dim raise As Reflection.MethodInfo = GetType(Control).GetMethod(method, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
        raise.Invoke(tile, New Object() {New MouseEventArgs(MouseButtons.Left, 1, x, y, 0)})
    End Sub

    ''' <summary>
    ''' Runs an action that shows a message box, and closes the box from a timer. True when a box
    ''' was shown.
    ''' </summary>
    Function ClosingMessageBox(ByVal action As Action) As Boolean
        Dim shown As Boolean = False
        Dim closer As New Timer With {.Interval = 100}
        AddHandler closer.Tick, Sub()
                                    For Each open As Form In Application.OpenForms
                                        If open.Modal Then
                                            shown = True
                                            open.Close()
                                            Exit For
                                        End If
                                    Next
                                End Sub
        closer.Start()
        action()
        closer.Dispose()
        Return shown
    End Function

    ''' <summary>Each of the 32 pieces stands on its start square, its tile drawn there.</summary>
    Sub AssertStartSquares()
        For i As Integer = 1 To 32
            AssertTileOn(i, (i - 1) Mod 8 + 1, New Integer() {1, 2, 7, 8}((i - 1) \ 8))
        Next
    End Sub

    ''' <summary>Piece i stands on the square (file, rank) and its tile is drawn there.</summary>
    Sub AssertTileOn(ByVal i As Integer, ByVal file As Integer, ByVal rank As Integer)
        Assert.True(BoardEngine.Cells(i).IsActive)
        Assert.Equal(file, CInt(BoardEngine.Cells(i).Row))
        Assert.Equal(rank, CInt(BoardEngine.Cells(i).Column))
        Assert.True(BoardEngine.Pictures(i).Visible)
        Assert.Equal(file * BoardEngine.CellWidth, BoardEngine.Pictures(i).Left)
        Assert.Equal((9 - rank) * BoardEngine.CellHeight, BoardEngine.Pictures(i).Top)
    End Sub

End Module
