Partial Class MainForm
    '
    ' Singleton Form; only one instance of the form should be active at any particular time
    '
    Private Shared _BoardForm As MainForm
    Private Shared IsCalledbyOwnClass As Boolean
    Private dragging As Boolean
    Private DragLeft As Long
    Private DragTop As Long

    Public Sub New()
        MyBase.New()

        ' When the instance routine creates the form, IsCalledbyOwnClass is True and
        ' this newly created object becomes the singleton instance
        If (_BoardForm Is Nothing) Then
            ' Only an instance built through GetInstance, or the startup form, becomes the shared
            ' instance. Other New calls create free-standing forms.
            If (IsCalledbyOwnClass) Then
                _BoardForm = Me
            Else
                Try
                    ' EntryPoint is Nothing when there is no entry assembly method, and the
                    ' resulting error is swallowed.
                    If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType() Then
                        ' if form type is the applications starup form, then set singleton instance
                        _BoardForm = Me
                    End If
                Catch
                    ' an error condition
                End Try
            End If
        End If

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    Public Shared Function GetInstance() As MainForm
        ' A closed and disposed form is replaced with a new one.
        If (_BoardForm Is Nothing OrElse _BoardForm.IsDisposed) Then
            ' IsCalledbyOwnClass tells the constructor that it is called from here
            IsCalledbyOwnClass = True
            _BoardForm = New MainForm
            ' The flag is reset so later direct New calls are not adopted.
            IsCalledbyOwnClass = False
        End If
        Return _BoardForm
    End Function

    Public Shared Sub SetInstance(ByVal Value As MainForm)
        ' Replaces the shared instance outright. GetInstance returns it unless it is Nothing or
        ' disposed.
        _BoardForm = Value
    End Sub

#Region "Board Routines"

    ' Lets the engine play until it is the player's turn again
    Public Sub ProcessTurn()
        Dim BestPiece, BestMove As Byte
        Dim GameAvailable As Boolean

        Do
            Call BoardEngine.FindBestMove(BestPiece, BestMove)
            ' A result outside 1..32 means the engine found no move. Clearing History's flag ends
            ' this loop and blocks further engine turns until a new game.
            If BestPiece < 1 Or BestPiece > 32 Then
                If BoardEngine.IsInCheck(BoardEngine.TurnSign) Then
                    MsgBox(StringDecoder.GetString(1046114152))
                Else
                    MsgBox(StringDecoder.GetString(1046114179))
                End If
                BoardEngine.History.SetDirty(False)           ' Disallow Undoing
                CheckTimer.Enabled = False                  ' Stop Timer
            Else
                Call BoardEngine.PlayMove(BestPiece, BestMove)
                BoardEngine.TurnSign = -BoardEngine.TurnSign
            End If
            ' Shows a message when both flags are off.
            If Not BoardEngine.HumanPlays(0) And Not BoardEngine.HumanPlays(2) Then
                MsgBox(StringDecoder.GetString(1046114205))
            End If
            ' TurnSign is 1 or -1, so the flag index is 2 or 0. For example, TurnSign = -1 reads
            ' HumanPlays(0). The engine keeps playing only while undoing is still allowed and
            ' the side now to move has its flag off.
            GameAvailable = BoardEngine.History.GetDirty() And Not BoardEngine.HumanPlays(1 + BoardEngine.TurnSign)
        Loop While GameAvailable
    End Sub

    ' Draw Chess Board
    Public Sub DrawBoard(ByVal g As Graphics)
        Dim i, j As Byte
        Dim brush As New System.Drawing.SolidBrush(System.Drawing.Color.Gray)

        For i = 1 To 8   ' Clear Board ( Colors Only)
            For j = 1 To 8
                ' Squares whose column plus row is even are drawn light.
                If ((i + j) And 1) = 0 Then
                    brush.Color = Color.LightSlateGray
                    ' BoardHeight is 9 * CellHeight, so row j = 1 is drawn at y = 8 * CellHeight and row 8
                    ' at y = CellHeight. Columns start one cell in from the left edge.
                    g.FillRectangle(brush, i * BoardEngine.CellWidth, BoardEngine.BoardHeight - BoardEngine.CellHeight * j, BoardEngine.CellWidth, BoardEngine.CellHeight)
                Else
                    brush.Color = Color.DarkGray
                    g.FillRectangle(brush, i * BoardEngine.CellWidth, BoardEngine.BoardHeight - BoardEngine.CellHeight * j, BoardEngine.CellWidth, BoardEngine.CellHeight)   ' Dark Grey
                End If
            Next j
        Next i
        brush.Dispose()
    End Sub

#End Region

    Private Sub NewForm(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        BoardEngine.History.SetDirty(True)        ' allow Undoing
        BoardEngine.HumanPlays(0) = False
        ' With TurnSign = 1, HumanPlays(2) is the flag checked, and it starts True, so the
        ' engine does not open the game.
        BoardEngine.HumanPlays(2) = True
        BlackPlayerItem.Checked = BoardEngine.HumanPlays(0)
        WhitePlayerItem.Checked = BoardEngine.HumanPlays(2)
        BoardEngine.TurnSign = 1
        StatusBar.Items(StringDecoder.GetString(1046112740)).Text = String.Empty
        StatusBar.Items(StringDecoder.GetString(1046112766)).Text = String.Empty
        Dim moveVoice As String = StringDecoder.GetString(1046114217)
        TextEntry.AppendInput(moveVoice)
        BoardEngine.Board = New Board      ' Empty the Board
        ' Cells start square. The derived sizes below must be kept in step with the copies in
        ' Board_ResizeEnd.
        BoardEngine.CellHeight = BoardEngine.CellWidth ' Forcing Square Cells
        BoardEngine.CellWidthTwips = BoardEngine.CellWidth * 15
        BoardEngine.CellHeightTwips = BoardEngine.CellHeight * 15
        BoardEngine.BoardHeightTwips = 9 * BoardEngine.CellHeightTwips
        BoardEngine.BoardHeight = 9 * BoardEngine.CellHeight
        ' Room for 10 cells across and 13 down: the 8 board squares plus margins, menu and status
        ' bar.
        Me.Width = 10 * BoardEngine.CellWidth
        Me.Height = 13 * BoardEngine.CellHeight
        Call BoardEngine.CreatePieces()
    End Sub 'NewForm

    Private Sub Exit_Board(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        End     ' Exit Program
    End Sub

    ' Try to move the dropped piece to the cell under the mouse
    Private Sub MoveCell(ByRef sCell As Control, ByRef offsetX As Single, ByRef offsetY As Single)
        Dim move As New BoardPosition
        move.Reset()
        move.Piece = Array.IndexOf(BoardEngine.Pictures, sCell)
        move.FromRow = BoardEngine.Cells(move.Piece).Row
        move.FromColumn = BoardEngine.Cells(move.Piece).Column
        ' offsetX and offsetY are the mouse position inside the dragged tile. Adding them to the
        ' tile's position gives the drop point in form coordinates.
        ' A drop off the board fails here; the square stays as far as it got, off the board or
        ' unset, so IsMoveValid refuses it.
        Try
            move.ToRow = ColumnFromX(sCell.Left + offsetX)
            move.ToColumn = RowFromY(sCell.Top + offsetY)
            move.Captured = BoardEngine.Board.GetCount(move.ToRow, move.ToColumn)
            If move.Captured > 0 Then
                move.CapturedRow = move.ToRow
                move.CapturedColumn = move.ToColumn
            End If
        Catch
        End Try
        If BoardEngine.IsMoveValid(move) Then
            ' The target piece is hidden before the mover lands on its cell.
            BoardEngine.CapturePiece(move.CapturedRow, move.CapturedColumn)
            BoardEngine.Cells(move.Piece).TryMoveTo(move.ToRow, move.ToColumn)
            If BoardEngine.IsPromotion(move.Piece, move.ToColumn) Then
                BoardEngine.PromoteToQueen(move.Piece)
                move.Promotion = "q"c
            End If
            ' If the move leaves IsInCheck true for the mover, every step is reversed:
            ' promotion first, then the mover, then any captured piece.
            If BoardEngine.IsInCheck(BoardEngine.TurnSign) Then
                MsgBox(StringDecoder.GetString(1046114227))
                If move.Promotion = StringDecoder.GetString(1046110209) Then
                    BoardEngine.DemoteToPawn(move.Piece)
                End If
                BoardEngine.Cells(move.Piece).TryMoveTo(move.FromRow, move.FromColumn)
                If move.Captured > 0 Then
                    BoardEngine.Cells(move.Captured).TryMoveTo(move.CapturedRow, move.CapturedColumn)
                    RefreshTile(move.Captured)
                End If
            Else
                ' Only an accepted move that is not reversed is recorded and passes the turn.
                BoardEngine.History.Push(move)
                BoardEngine.TurnSign = -BoardEngine.TurnSign
            End If
        End If
        ' Chr(96 + x) turns a column number into a letter. For example, 1 gives "a" and 8 gives
        ' "h".
        StatusBar.Items(StringDecoder.GetString(1046112740)).Text = StringDecoder.GetString(1046110217) & BoardEngine.Cells(move.Piece).Name & Chr(96 + move.FromRow) & move.FromColumn
        StatusBar.Items(StringDecoder.GetString(1046112766)).Text = StringDecoder.GetString(1046110230) & BoardEngine.Cells(move.Piece).Name & Chr(96 + move.ToRow) & move.ToColumn
        BoardEngine.ShowStatus(BoardEngine.Cells(move.Piece).Name & Chr(96 + move.ToRow) & move.ToColumn, BoardEngine.Cells(move.Piece).Counter)
        ' This runs whether or not the move was accepted, so the picture is placed from the
        ' engine's cell position rather than the drop point.
        RefreshTile(move.Piece)
        ' Starts the engine's reply about one second later, since the Interval is 1000.
        CheckTimer.Enabled = True
    End Sub

#Region " Drag Cell to be Moved Events "

    Private Sub MouseOn(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles _
            TileC1R1.MouseDown, TileC8R1.MouseDown, TileC7R1.MouseDown, TileC6R1.MouseDown, _
            TileC5R1.MouseDown, TileC4R1.MouseDown, TileC3R1.MouseDown, TileC2R1.MouseDown, _
            TileC8R2.MouseDown, TileC7R2.MouseDown, TileC6R2.MouseDown, TileC5R2.MouseDown, _
            TileC4R2.MouseDown, TileC3R2.MouseDown, TileC2R2.MouseDown, TileC1R2.MouseDown, _
            TileC8R7.MouseDown, TileC7R7.MouseDown, TileC6R7.MouseDown, TileC5R7.MouseDown, _
            TileC4R7.MouseDown, TileC3R7.MouseDown, TileC2R7.MouseDown, TileC1R7.MouseDown, _
            TileC8R8.MouseDown, TileC1R8.MouseDown, TileC5R8.MouseDown, TileC4R8.MouseDown, _
            TileC6R8.MouseDown, TileC3R8.MouseDown, TileC7R8.MouseDown, TileC2R8.MouseDown

        ' A second button press during a drag is ignored.
        If Not dragging Then    ' Start moving a Cell only if the dragging mode is off
            dragging = True       ' dragging mode on , a cell is being moved
            ' This rebinds DragImage to the pressed tile, so the tile itself follows the mouse and
            ' is the one hidden on release.
            DragImage = sender
            DragImage.Visible = True
            DragImage.BringToFront()
            DragLeft = e.X          ' keep track of the initial mouse down X
            DragTop = e.Y           '    and Y positions
        End If

    End Sub

    ' Drop Cell
    Private Sub MouseRelease(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles _
            TileC1R1.MouseUp, TileC8R1.MouseUp, TileC7R1.MouseUp, TileC6R1.MouseUp, _
            TileC5R1.MouseUp, TileC4R1.MouseUp, TileC3R1.MouseUp, TileC2R1.MouseUp, _
            TileC8R2.MouseUp, TileC7R2.MouseUp, TileC6R2.MouseUp, TileC5R2.MouseUp, _
            TileC4R2.MouseUp, TileC3R2.MouseUp, TileC2R2.MouseUp, TileC1R2.MouseUp, _
            TileC8R7.MouseUp, TileC7R7.MouseUp, TileC6R7.MouseUp, TileC5R7.MouseUp, _
            TileC4R7.MouseUp, TileC3R7.MouseUp, TileC2R7.MouseUp, TileC1R7.MouseUp, _
            TileC8R8.MouseUp, TileC1R8.MouseUp, TileC5R8.MouseUp, TileC4R8.MouseUp, _
            TileC6R8.MouseUp, TileC3R8.MouseUp, TileC7R8.MouseUp, TileC2R8.MouseUp

        If dragging Then     ' Execute MoveCell Routine only if we are in the dragging mode (mouse is down)
            dragging = False    ' mouse must be released, disable drag mode
            DragImage.Visible = False
            MoveCell(sender, e.X, e.Y)  ' try to move it
        End If
    End Sub

    ' While mouse button is down
    Private Sub DragCell(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles _
            TileC1R1.MouseMove, TileC8R1.MouseMove, TileC7R1.MouseMove, TileC6R1.MouseMove, _
            TileC5R1.MouseMove, TileC4R1.MouseMove, TileC3R1.MouseMove, TileC2R1.MouseMove, _
            TileC8R2.MouseMove, TileC7R2.MouseMove, TileC6R2.MouseMove, TileC5R2.MouseMove, _
            TileC4R2.MouseMove, TileC3R2.MouseMove, TileC2R2.MouseMove, TileC1R2.MouseMove, _
            TileC8R7.MouseMove, TileC7R7.MouseMove, TileC6R7.MouseMove, TileC5R7.MouseMove, _
            TileC4R7.MouseMove, TileC3R7.MouseMove, TileC2R7.MouseMove, TileC1R7.MouseMove, _
            TileC8R8.MouseMove, TileC1R8.MouseMove, TileC5R8.MouseMove, TileC4R8.MouseMove, _
            TileC6R8.MouseMove, TileC3R8.MouseMove, TileC7R8.MouseMove, TileC2R8.MouseMove

        If dragging Then     ' Move Cell only if we are in the dragging mode (mouse is down)
            ' Subtracting the grab offset keeps the point under the mouse fixed, so the tile does
            ' not jump to the cursor.
            DragImage.Left = sender.Left + e.X - DragLeft   ' Move the drag cell over the board grid
            DragImage.Top = sender.Top + e.Y - DragTop
        End If
    End Sub

    'Return Screen Coordinate to 1 .. 8 horizontal cell number
    Public Function ColumnFromX(ByVal CurrentX As Single) As Byte
        ' Example: x = 100 with CellWidth 32 gives column 3.
        ColumnFromX = Int(CurrentX / BoardEngine.CellWidth)
    End Function

    ' Return Screen Coordinate to 1 .. 8 vertical cell number
    Public Function RowFromY(ByVal CurrentY As Single) As Byte
        ' Rows count up from the bottom. Example: y = 260 with CellHeight 32 gives 9 - 8 = 1.
        RowFromY = 9 - Int(CurrentY / BoardEngine.CellHeight)
    End Function

#End Region

#Region "Draw Board"
    ' Request to Redraw the whole board
    Private Sub PaintBoard(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        DrawBoard(e.Graphics)
    End Sub

    ' Place the picture of a piece on its cell, or hide it
    Public Sub RefreshTile(ByRef index As Short)
        Dim exists As Boolean = True
        ' A lookup that throws leaves exists True.
        Try
            If BoardEngine.Cells(index) Is Nothing Then
                exists = False
            End If
        Catch
        End Try
        If exists Then
            If BoardEngine.Cells(index).IsActive Then
                BoardEngine.Pictures(index).Visible = True
                BoardEngine.Pictures(index).Width = BoardEngine.CellWidth
                BoardEngine.Pictures(index).Height = BoardEngine.CellHeight
                ' CellWidthTwips is CellWidth * 15 and ScaleX divides by 15, so Left is Row * CellWidth.
                ' Example: Row 3 with CellWidth 32 gives 1440 / 15 = 96.
                BoardEngine.Pictures(index).Left = ScaleX(BoardEngine.Cells(index).Row * BoardEngine.CellWidthTwips)
                ' Example: Column 1 with CellHeight 32 gives Top = 8 * 32 = 256.
                BoardEngine.Pictures(index).Top = ScaleY((9 - BoardEngine.Cells(index).Column) * BoardEngine.CellHeightTwips)
            Else
                BoardEngine.Pictures(index).Visible = False
            End If
        End If
    End Sub

    Private Sub Board_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ResizeEnd
        ' CInt rounds, and nothing here forces square cells. Example: Width 330 gives CellWidth
        ' 33, while Height 420 gives CellHeight 32.
        BoardEngine.CellWidth = CInt(Me.Width / 10)
        BoardEngine.CellHeight = CInt(Me.Height / 13)
        BoardEngine.CellWidthTwips = BoardEngine.CellWidth * 15
        BoardEngine.CellHeightTwips = BoardEngine.CellHeight * 15
        BoardEngine.BoardHeightTwips = 9 * BoardEngine.CellHeightTwips
        BoardEngine.BoardHeight = 9 * BoardEngine.CellHeight
        Me.Invalidate()
        Dim i As Byte
        ' All 32 pieces are repositioned with the new sizes.
        For i = 1 To 32
            RefreshTile(i)
        Next i
    End Sub
#End Region

    Private Sub CheckTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckTimer.Tick
        ' Turning the timer off first makes each enable give a single tick.
        CheckTimer.Enabled = False
        If BoardEngine.History.GetDirty() And Not BoardEngine.HumanPlays(1 + BoardEngine.TurnSign) Then
            ProcessTurn()
        End If
    End Sub

    Private Sub CastlingItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CastlingItem.Click
        Dim move As New BoardPosition
        move.Reset()
        move.Piece = Array.IndexOf(BoardEngine.Pictures, TileMenu.SourceControl)
        move.FromColumn = BoardEngine.Cells(move.Piece).Column
        move.FromRow = BoardEngine.Cells(move.Piece).Row
        ' The checks apply only when the piece is on row 1 or 8, with the piece named by the
        ' second string on column 5 of the same row.
        If BoardEngine.Cells(move.Piece).Name = StringDecoder.GetString(1046112651) And (move.FromColumn = 1 Or move.FromColumn = 8) Then
            move.Captured = BoardEngine.Board.GetCount(5, move.FromColumn)
            If move.Captured > 0 Then
                If BoardEngine.Cells(move.Captured).Name = StringDecoder.GetString(1046112485) Then
                    If move.FromRow = 1 Then
                        ' From column 1, columns 2 to 4 must be empty. From column 8, columns 7
                        ' and 6 must be empty.
                        If BoardEngine.Board.GetCount(2, move.FromColumn) = 0 And BoardEngine.Board.GetCount(3, move.FromColumn) = 0 And BoardEngine.Board.GetCount(4, move.FromColumn) = 0 Then
                            BoardEngine.Castle(move)
                            BoardEngine.ShowStatus(StringDecoder.GetString(1046110262), BoardEngine.Cells(move.Piece).Counter)
                            StatusBar.Items(StringDecoder.GetString(1046112740)).Text = StringDecoder.GetString(1046110262)
                        End If
                    ElseIf move.FromRow = 8 Then
                        If BoardEngine.Board.GetCount(7, move.FromColumn) = 0 And BoardEngine.Board.GetCount(6, move.FromColumn) = 0 Then
                            BoardEngine.Castle(move)
                            BoardEngine.ShowStatus(StringDecoder.GetString(1046110274), BoardEngine.Cells(move.Piece).Counter)
                            StatusBar.Items(StringDecoder.GetString(1046112740)).Text = StringDecoder.GetString(1046110274)
                        End If
                    End If
                End If
            End If
        End If
        RefreshTile(move.Piece)
        ' Captured stays 0 when no piece was found on column 5.
        RefreshTile(move.Captured)
        ' The timer is restarted even when nothing was played.
        CheckTimer.Enabled = True
    End Sub

    Private Sub NewGameItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NewGameItem.Click
        BoardEngine.History.SetDirty(True)
        BoardEngine.Board.ClearCounts()
        BoardEngine.TurnSign = 1
        BoardEngine.CreatePieces()
        StatusBar.Items(StringDecoder.GetString(1046112740)).Text = String.Empty
        StatusBar.Items(StringDecoder.GetString(1046112766)).Text = String.Empty
        Dim moveVoice As String = StringDecoder.GetString(1046114217)
        TextEntry.AppendInput(moveVoice)
    End Sub

    Private Sub ExitItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExitItem.Click
        End
    End Sub

    Private Sub UndoItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UndoItem.Click
        ' Errors, including an empty history, are swallowed, and the board is left as far as the
        ' undo got.
        Try
            Dim move As BoardPosition = BoardEngine.History.Peek()
            If move.Promotion = StringDecoder.GetString(1046110209) Then
                BoardEngine.DemoteToPawn(move.Piece)
            End If
            BoardEngine.Cells(move.Piece).TryMoveTo(move.FromRow, move.FromColumn)
            RefreshTile(move.Piece)
            BoardEngine.ShowStatus(StringDecoder.GetString(1046110284) & BoardEngine.Cells(move.Piece).Name & Chr(96 + move.ToRow) & move.ToColumn, BoardEngine.Cells(move.Piece).Counter)
            If move.Captured > 0 Then
                BoardEngine.Cells(move.Captured).TryMoveTo(move.CapturedRow, move.CapturedColumn)
                RefreshTile(move.Captured)
            End If
            ' Each click removes one recorded move and hands the turn back.
            BoardEngine.History.Pop()
            BoardEngine.TurnSign = -BoardEngine.TurnSign
        Catch
        End Try
    End Sub

    Private Sub LogItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LogItem.Click
        TextViewForm.GetInstance().Show()
    End Sub

    Private Sub HintItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles HintItem.Click
        If BoardEngine.History.GetDirty() Then
            ' The engine moves for the side to move and goes on while the next side's flag is off.
            ProcessTurn()
        Else
            MsgBox(StringDecoder.GetString(1046110298))
        End If
    End Sub

    Private Sub BlackPlayerItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BlackPlayerItem.Click
        BoardEngine.HumanPlays(0) = Not BoardEngine.HumanPlays(0)
        BlackPlayerItem.Checked = BoardEngine.HumanPlays(0)
        ' After a toggle, the engine starts at once if the side to move is no longer flagged.
        If BoardEngine.History.GetDirty() And Not BoardEngine.HumanPlays(1 + BoardEngine.TurnSign) Then
            ProcessTurn()
        End If
    End Sub

    Private Sub WhitePlayerItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles WhitePlayerItem.Click
        BoardEngine.HumanPlays(2) = Not BoardEngine.HumanPlays(2)
        WhitePlayerItem.Checked = BoardEngine.HumanPlays(2)
        If BoardEngine.History.GetDirty() And Not BoardEngine.HumanPlays(1 + BoardEngine.TurnSign) Then
            ProcessTurn()
        End If
    End Sub

    Private Sub OpenManualItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OpenManualItem.Click
        Dim folder As String = AppDomain.CurrentDomain.BaseDirectory
        ' The path is relative to the program folder. Process.Start throws if the file cannot be
        ' opened.
        Process.Start(folder & StringDecoder.GetString(1046110367))
    End Sub

    Private Function ScaleX(ByVal value As Integer) As Integer
        Return CInt(value / 15)
    End Function

    Private Function ScaleY(ByVal value As Integer) As Integer
        Return CInt(value / 15)
    End Function

End Class
