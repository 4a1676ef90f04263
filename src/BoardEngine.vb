' Runs the game over Cells(1 to 32), where pieces 1 to 16 have Counter 1 and 17 to 32 have Counter
' -1, and Board layer 0 maps each square to a piece index. CreatePieces builds the pieces and
' their tiles. PlayMove carries out a chosen move, records it in History and updates the form.
' FindBestMove plays each candidate move on the live board, scores it with ScoreMove and the Tally
' routines, then restores the board snapshot and rebuilds the piece table with InitializePieces.
Option Strict Off
Option Explicit On

Partial Module BoardEngine

	Public CellHeight As Integer
	Public CellWidthTwips As Short
	Public CellHeightTwips As Short
	Public BoardHeightTwips As Integer
	Public BoardHeight As Integer
	Public Board As Board
	''' <summary>
	''' Side to move, 1 or -1 as in a piece's Counter. FindBestMove takes pieces 17 to 32 when it is
	''' -1 and 1 to 16 otherwise, and Castle flips it after a castle that is kept.
	''' </summary>
	Public TurnSign As Short
	'width of a board square, in pixels
	Public CellWidth As Integer = 32
	''' <summary>
	''' Indexed 1 to 32 by the same piece number that Board layer 0 stores on a square; CreatePieces
	''' never fills slot 0.
	''' </summary>
	Public Cells(32) As ChessPiece
	Public Pictures(32) As System.Windows.Forms.PictureBox
	Public History As New MoveHistory
	Public HumanPlays(2) As Boolean

	''' <summary>
	''' Move is a piece index and MoveNumber a 1-based position in that piece's move list.
	''' GenerateMoves rebuilds that list first, so the target read below matches the current
	''' position.
	''' </summary>
	Public Sub PlayMove(ByVal Move As Byte, ByVal MoveNumber As Byte)
		Dim MovedFigure As New BoardPosition

		'move initialization
		Cells(Move).GenerateMoves()
		MovedFigure.Piece = Move
		MovedFigure.FromRow = Cells(Move).Row
		MovedFigure.FromColumn = Cells(Move).Column
		MovedFigure.ToRow = Cells(Move).GetMoveRow(MoveNumber)
		MovedFigure.ToColumn = Cells(Move).GetMoveColumn(MoveNumber)

		MovedFigure.Captured = Board.GetCount(MovedFigure.ToRow, MovedFigure.ToColumn)

		If MovedFigure.Captured > 0 Then
			MovedFigure.CapturedRow = MovedFigure.ToRow
			MovedFigure.CapturedColumn = MovedFigure.ToColumn
		End If

		'make move
		If CapturePiece(MovedFigure.ToRow, MovedFigure.ToColumn) Then
			Beep()
		End If

		Cells(MovedFigure.Piece).TryMoveTo(MovedFigure.ToRow, MovedFigure.ToColumn)

		' Promotion is tested on the destination column after the move. A pawn reaching column 1
		' or 8 becomes a Queen, and the record gets 'q'.
		If IsPromotion(MovedFigure.Piece, MovedFigure.ToColumn) Then
			PromoteToQueen(MovedFigure.Piece)
			MovedFigure.Promotion = "q"c
		End If

		History.Push(MovedFigure)

		My.Forms.MainForm.RefreshTile(MovedFigure.Piece)

		' Chr(96 + row) turns rows 1 to 8 into the letters a to h, so row 5, column 2 reads e2.
		My.Forms.MainForm.StatusLabelOne.Text = "Zug von: " & Cells(MovedFigure.Piece).Name & Chr(96 + MovedFigure.FromRow) & MovedFigure.FromColumn
		My.Forms.MainForm.StatusLabelTwo.Text = "Nach: " & Cells(MovedFigure.Piece).Name & Chr(96 + MovedFigure.ToRow) & MovedFigure.ToColumn
		ShowStatus(Cells(MovedFigure.Piece).Name & Chr(96 + MovedFigure.ToRow) & MovedFigure.ToColumn, Cells(MovedFigure.Piece).Counter)

		IsInCheck(-TurnSign)
	End Sub

	''' <summary>
	''' Moves two pieces at once: Piece from its From square, and Captured, which starts at row 5 of
	''' the same column. From row 1 they land on rows 4 and 3, otherwise on rows 6 and 7. If the
	''' mover's side is then in check, both return to their start squares and nothing is recorded.
	''' </summary>
	Public Sub Castle(ByVal MovedFigure As BoardPosition)
		MovedFigure.CapturedRow = 5
		MovedFigure.CapturedColumn = MovedFigure.FromColumn
		MovedFigure.ToColumn = MovedFigure.FromColumn
		MovedFigure.SecondColumn = MovedFigure.FromColumn

		If MovedFigure.FromRow = 1 Then
			MovedFigure.ToRow = 4
			MovedFigure.SecondRow = 3
		Else
			MovedFigure.ToRow = 6
			MovedFigure.SecondRow = 7
		End If

		Cells(MovedFigure.Piece).TryMoveTo(MovedFigure.ToRow, MovedFigure.ToColumn)
		Cells(MovedFigure.Captured).TryMoveTo(MovedFigure.SecondRow, MovedFigure.SecondColumn)

		If IsInCheck(TurnSign) Then
			MsgBox("Keine gültige Zugentscheidung", MsgBoxStyle.OkOnly, Nothing)
			Cells(MovedFigure.Piece).TryMoveTo(MovedFigure.FromRow, MovedFigure.FromColumn)
			Cells(MovedFigure.Captured).TryMoveTo(MovedFigure.CapturedRow, MovedFigure.CapturedColumn)
		Else
			History.Push(MovedFigure)
			TurnSign = -TurnSign
		End If
	End Sub

	''' <summary>
	''' Adds the piece's move count from GenerateMoves to Value1 when its Counter equals Color,
	''' otherwise to Value2. The caller owns the totals and starts them at 0.
	''' </summary>
	Public Sub TallyMobility(ByRef move As ChessPiece, ByVal Color As Short, ByRef Value1 As Short, ByRef Value2 As Short)
		Dim FigValue As Short

		FigValue = move.GenerateMoves()

		If move.Counter = Color Then
			Value1 = Value1 + FigValue
		Else
			Value2 = Value2 + FigValue
		End If

	End Sub

	''' <summary>
	''' Each capture target gets its TargetRow raised by one. TallyUnguarded later treats a piece with
	''' TargetRow 0 as not attacked.
	''' </summary>
	Public Sub TallyGuarded(ByRef move As ChessPiece, ByVal Color As Short, ByRef Value1 As Integer, ByRef Value2 As Integer)
		Dim Fig As Byte
		Dim FigValue As Byte
		Dim c As Byte
		Dim Count As Byte

		Count = move.GenerateCaptures()

		For c = 1 To Count
			' Only TallyAttacks run on the target itself raises the target's TargetColumn, and
			' ScoreMove calls both routines piece by piece in index order. So a target whose index
			' is above the capturing piece's still reads 0 here.
			Fig = Board.GetCount(move.GetCaptureRow(c), move.GetCaptureColumn(c))
			FigValue = Cells(Fig).Side
			Cells(Fig).TargetRow = Cells(Fig).TargetRow + 1

			' A target only adds its value once its TargetColumn is nonzero, which TallyAttacks
			' raises.
			If Cells(Fig).TargetColumn = 0 Then
				FigValue = 0
			End If

			If Cells(Fig).Name = vbNullString Then
				FigValue = 0
			End If

			If move.Counter = Color Then
				Value1 = Value1 + FigValue
			Else
				Value2 = Value2 + FigValue
			End If
		Next
	End Sub

	''' <summary>
	''' Counts only moves with flag 2 and values each by the Side of the piece on the target square.
	''' For Color's pieces the value counts once when the mover's Side is lower, otherwise four
	''' times: Side 3 against Side 5 adds 5, and Side 9 against Side 5 adds 20. For the other side,
	''' each such move adds the value once and raises the mover's own TargetColumn.
	''' </summary>
	Public Sub TallyAttacks(ByRef move As ChessPiece, ByVal Color As Short, ByRef Value1 As Integer, ByRef Value2 As Integer)
		Dim PiecePos As Byte
		Dim FigValue As Byte
		Dim attackingpieces As Byte
		Dim Count As Byte

		Try
			Count = move.GenerateMoves()
			For PiecePos = 1 To Count
				If move.GetMoveFlag(PiecePos) = 2 Then
					attackingpieces = Board.GetCount(move.GetMoveRow(PiecePos), move.GetMoveColumn(PiecePos))
					FigValue = Cells(attackingpieces).Side

					If move.Counter = Color Then
						If move.Side < Cells(attackingpieces).Side Then
							Value1 = Value1 + FigValue
						Else
							Value1 = Value1 + FigValue * 4
						End If
					Else
						move.TargetColumn = move.TargetColumn + 1
						Value2 = Value2 + FigValue
					End If
				End If
			Next
		Catch ex As Exception
			MsgBox("Game corrupt: resulting error: #" & ex.Message, MsgBoxStyle.OkOnly, Nothing)
		End Try
	End Sub

	''' <summary>
	''' Counts pieces with TargetRow 0 at twice their Side. TargetRow is only reset by
	''' InitializePieces, so TallyGuarded must have run for this position first.
	''' </summary>
	Public Sub TallyUnguarded(ByVal color As Short, ByRef Value1 As Integer, ByRef Value2 As Integer)
		Dim i As Byte

		' Inactive pieces are skipped, and among active ones a piece with an empty Name never
		' counts for either side.
		For i = 1 To 32
			If Cells(i).IsActive Then
				If Cells(i).Counter = color Then
					If Cells(i).TargetRow = 0 Then
						If Cells(i).Name <> vbNullString Then
							Value1 = Value1 + (Cells(i).Side * 2)
						End If
					End If
				Else
					If Cells(i).Name <> vbNullString Then
						If Cells(i).TargetRow = 0 Then
							Value2 = Value2 + (Cells(i).Side * 2)
						End If
					End If
				End If
			End If
		Next
	End Sub

	Public Sub TallyMaterial(ByRef move As ChessPiece, ByVal Color As Short, ByRef Value1 As Integer, ByRef Value2 As Integer)
		If move.Counter = Color Then
			Value1 = Value1 + (move.Side * 2)
		Else
			Value2 = Value2 + (move.Side * 2)
		End If
	End Sub

	Public Sub ShowStatus(ByVal Txt As String, ByVal Color As Short)
		Dim ActionText As String

		TextEntry.AppendInput(Txt)

		If Color = -1 Then
			ActionText = "Black "
			TextEntry.AppendInput(ActionText)
		Else
			ActionText = "White "
			TextEntry.AppendInput(ActionText)
		End If
	End Sub

	''' <summary>
	''' Keeps the highest-scoring move that does not leave the side to move in check. BestPiece and
	''' BestMove stay 0 when no move qualifies.
	''' </summary>
	Public Sub FindBestMove(ByRef BestPiece As Byte, ByRef BestMove As Byte)
		Dim i As Byte
		Dim Value As Long
		Dim j As Byte
		Dim FirstPiece As Byte
		Dim LastPiece As Byte
		Dim Count As Byte
		Dim Best As Long
		Dim InCheck As Boolean

		' Best starts at the lowest Integer value, so a move that ScoreMove scores Long.MinValue,
		' which is lower still, can never be chosen.
		Best = -2147483648
		BestPiece = 0
		BestMove = 0

		If TurnSign = -1 Then
			FirstPiece = 17
			LastPiece = 32
		Else
			FirstPiece = 1
			LastPiece = 16
		End If

		For i = FirstPiece To LastPiece
			If Cells(i).IsActive Then
				Count = Cells(i).GenerateMoves()
				If Count > 0 Then
					For j = 1 To Count
						Board.SaveSnapshot()
						CapturePieceInSearch(Cells(i).GetMoveRow(j), Cells(i).GetMoveColumn(j))
						Cells(i).SelectMove(j)
						Value = ScoreMove(TurnSign)
						' Giving check adds 1. A move that leaves the own side in check is
						' remembered here and later barred outright.
						If IsInCheck(-TurnSign) Then
							Value = Value + 1
						End If
						InCheck = IsInCheck(TurnSign)
						' Restoring the board does not restore the pieces touched by
						' CapturePieceInSearch, so InitializePieces rebuilds them from the board and
						' GenerateMoves rebuilds move j.
						Board.RestoreSnapshot()
						InitializePieces()
						Cells(i).GenerateMoves()
						' The capture bonus is read after the restore, while the target still
						' stands on its square, so capturing a Side 5 piece adds 25. A pawn
						' reaching column 1 or 8 adds 10 more.
						If Cells(i).GetMoveFlag(j) = 2 Then
							Value = Value + Cells(Board.GetCount(Cells(i).GetMoveRow(j), Cells(i).GetMoveColumn(j))).Side ^ 2
						End If
						If IsPromotion(i, Cells(i).GetMoveColumn(j)) Then
							Value = Value + 10
						End If
						If Value > Best And Not InCheck Then
							Best = Value
							BestPiece = i
							BestMove = j
						End If
					Next j
				End If
			End If
		Next i
	End Sub

	''' <summary>
	''' Color -1 scans pieces 1 to 16, and any other value scans 17 to 32. The result is True when
	''' any of those pieces has a move with flag above 1 landing on a piece whose Name is empty. The
	''' loop never stops early, and after an error the result is whatever was found so far.
	''' </summary>
	Public Function IsInCheck(ByVal Color As Short) As Boolean
		Dim id As Byte
		Dim pie As Byte
		Dim i As Byte
		Dim j As Byte
		Dim CountMovableFigures As Byte
		Dim b As Byte

		IsInCheck = False

		Try
			If Color = -1 Then
				i = 1
				j = 16
			Else
				i = 17
				j = 32
			End If

			For id = i To j
				CountMovableFigures = Cells(id).GenerateMoves()

				If CountMovableFigures > 0 Then
					For pie = 1 To CountMovableFigures
						If Cells(id).GetMoveFlag(pie) > 1 Then
							b = Board.GetCount(Cells(id).GetMoveRow(pie), Cells(id).GetMoveColumn(pie))
							If Cells(b).Name = vbNullString Then
								IsInCheck = True
							End If
						End If
					Next pie
				End If
			Next id
		Catch ex As Exception
			MsgBox("Game corrupt: resulting error: #" & ex.Message, MsgBoxStyle.OkOnly, Nothing)
		End Try
	End Function

	''' <summary>
	''' The first failing check returns False. History.GetDirty must be True, the piece must belong
	''' to TurnSign, the target must lie within 1 to 8 on both axes, and a captured piece must not
	''' share the mover's Counter.
	''' </summary>
	Public Function IsMoveValid(ByVal move As BoardPosition) As Boolean
		'liefert TRUE zurück wenn der Zug gültig ist
		IsMoveValid = True

		If Not History.GetDirty() Then
			IsMoveValid = False
			Exit Function
		End If

		If TurnSign <> Cells(move.Piece).Counter Then
			IsMoveValid = False
			Exit Function
		End If

		If move.ToRow > 8 Or move.ToColumn > 8 Or move.ToRow < 1 Or move.ToColumn < 1 Then
			IsMoveValid = False
			Exit Function
		End If

		If move.Captured > 0 Then
			If Cells(move.Piece).Counter = Cells(move.Captured).Counter Then
				IsMoveValid = False
				Exit Function
			End If
		End If
	End Function

	Public Function IsPromotion(ByVal Piece As Byte, ByVal Y As Byte) As Boolean
		' Pieces other than pawns get the default False. Pawns start in columns 2 and 7, so
		' columns 1 and 8 are the far ends.
		If Cells(Piece).Name = Labels.PrimaryText Then
			If Y = 1 Or Y = 8 Then
				IsPromotion = True
			Else
				IsPromotion = False
			End If
		End If
	End Function

	''' <summary>
	''' Rebuilds each piece's square, IsActive and Counter from Board layer 0, and zeroes the
	''' TargetRow and TargetColumn counts. Pieces absent from the board stay inactive at (0, 0).
	''' Piece 20 found at (4, 7) gets Row 4, Column 7 and Counter -1.
	''' </summary>
	Public Sub InitializePieces()
		Dim x As Byte
		Dim y As Byte
		Dim i As Integer

		For i = 1 To 32
			Cells(i).Row = 0
			Cells(i).Column = 0
			Cells(i).IsActive = False
			Cells(i).Counter = 0
			Cells(i).TargetRow = 0
			Cells(i).TargetColumn = 0
		Next i

		For x = 1 To 8
			For y = 1 To 8
				i = Board.GetCount(x, y)
				If i > 0 Then
					Cells(i).Row = x
					Cells(i).Column = y
					Cells(i).IsActive = True
					If i > 16 Then
						Cells(i).Counter = -1
					Else
						Cells(i).Counter = 1
					End If
				End If
			Next y
		Next x
	End Sub

	''' <summary>
	''' A new Queen takes over slot Piece with the same Counter and square. Phase holds the slot
	''' index, as in CreatePieces, so Pictures(Piece) still matches.
	''' </summary>
	Public Sub PromoteToQueen(ByVal Piece As Byte)
		Dim NewCell As New Queen

		NewCell.Counter = Cells(Piece).Counter
		NewCell.Phase = Piece
		NewCell.TryMoveTo(Cells(Piece).Row, Cells(Piece).Column)

		Cells(Piece) = NewCell
	End Sub

	''' <summary>
	''' Totals with suffix 1 belong to Color and those with suffix 2 to the other side, and each
	''' starts at 0 per call. With Moves1 and Moves2 both 20 and all else 0, the score is 20 * 4 -
	''' 20 = 60. If Color has no moves, the result is Long.MinValue.
	''' </summary>
	Public Function ScoreMove(ByVal Color As Short) As Long
		Dim i As Byte
		Dim Moves1 As Short
		Dim Attacks1 As Integer
		Dim Attacks2 As Integer
		Dim Guarded1 As Integer
		Dim Guarded2 As Integer
		Dim Unguarded1 As Integer
		Dim Unguarded2 As Integer
		Dim Material1 As Integer
		Dim Material2 As Integer
		Dim Moves2 As Short
		Dim Text As String

		Try
			For i = 1 To 32
				If Cells(i).IsActive Then
					TallyMaterial(Cells(i), Color, Material1, Material2)
					TallyMobility(Cells(i), Color, Moves1, Moves2)
					TallyAttacks(Cells(i), Color, Attacks1, Attacks2)
					TallyGuarded(Cells(i), Color, Guarded1, Guarded2)
				End If
			Next i

			TallyUnguarded(Color, Unguarded1, Unguarded2)

			If History.GetEnabled() Then
				Text = "" & Unguarded1 & "" & Unguarded2 & "Black "
				TextEntry.AppendInput(Text)
				Text = "" & Material1 & "" & Material2 & "" & Moves1 & "" & Moves2 & "" & Attacks1 & "" & Attacks2 & "" & Guarded1 & "" & Guarded2 & ""
				TextEntry.AppendInput(Text)
			End If

			If Moves1 = 0 Then
				ScoreMove = Long.MinValue
			Else
				ScoreMove = Attacks1 * 1 - Attacks2 * 1
				ScoreMove = ScoreMove + Material1 * 2 - Material2 * 1
				ScoreMove = ScoreMove + Guarded1 * 1 - Guarded2 * 1
				ScoreMove = ScoreMove + Moves1 * 4 - Moves2
				ScoreMove = ScoreMove - Unguarded1 * 5 + Unguarded2 * 1
			End If
		Catch ex As Exception
			MsgBox("Game corrupt: resulting error: #" & ex.Message, MsgBoxStyle.OkOnly, Nothing)
		End Try
	End Function

	''' <summary>
	''' Builds the pieces in index order, setting Counter before TryMoveTo, and binds each index to
	''' its tile. Pawns take (Y - 1) Mod 8 + 1 as their row, so Y 11 gives row 3 in column 2 and Y
	''' 20 gives row 4 in column 7.
	''' </summary>
	Public Sub CreatePieces()
		Dim Y As Short
		For Y = 1 To 32
			Select Case Y
				Case 1
					Cells(Y) = New Rook
					Cells(Y).Counter = 1
					Cells(Y).Phase = Y
					Cells(Y).TryMoveTo(1, 1)
					Pictures(1) = My.Forms.MainForm.TileC1R8
				Case 2
					Cells(Y) = New Knight
					Cells(Y).Counter = 1
					Cells(Y).Phase = Y
					Cells(Y).TryMoveTo(2, 1)
					Pictures(2) = My.Forms.MainForm.TileC2R8
				Case 3
					Cells(Y) = New Bishop
					Cells(Y).Counter = 1
					Cells(Y).Phase = Y
					Cells(Y).TryMoveTo(3, 1)
					Pictures(3) = My.Forms.MainForm.TileC3R8
				Case 4
					Cells(Y) = New Queen
					Cells(Y).Counter = 1
					Cells(Y).Phase = Y
					Cells(Y).TryMoveTo(4, 1)
					Pictures(4) = My.Forms.MainForm.TileC4R8
				Case 5
					Cells(Y) = New KingPiece
					Cells(Y).Counter = 1
					Cells(Y).Phase = Y
					Cells(Y).TryMoveTo(5, 1)
					Pictures(5) = My.Forms.MainForm.TileC5R8
				Case 6
					Cells(Y) = New Bishop
					Cells(Y).Counter = 1
					Cells(Y).Phase = Y
					Cells(Y).TryMoveTo(6, 1)
					Pictures(6) = My.Forms.MainForm.TileC6R8
				Case 7
					Cells(Y) = New Knight
					Cells(Y).Counter = 1
					Cells(Y).Phase = Y
					Cells(Y).TryMoveTo(7, 1)
					Pictures(7) = My.Forms.MainForm.TileC7R8
				Case 8
					Cells(Y) = New Rook
					Cells(Y).Counter = 1
					Cells(Y).Phase = Y
					Cells(Y).TryMoveTo(8, 1)
					Pictures(8) = My.Forms.MainForm.TileC8R8
				Case 9 To 16
					Cells(Y) = New Pawn
					Cells(Y).Counter = 1
					Cells(Y).Phase = Y
					Cells(Y).TryMoveTo((Y - 1) Mod 8 + 1, 2)

					Pictures(9) = My.Forms.MainForm.TileC1R7
					Pictures(10) = My.Forms.MainForm.TileC2R7
					Pictures(11) = My.Forms.MainForm.TileC3R7
					Pictures(12) = My.Forms.MainForm.TileC4R7
					Pictures(13) = My.Forms.MainForm.TileC5R7
					Pictures(14) = My.Forms.MainForm.TileC6R7
					Pictures(15) = My.Forms.MainForm.TileC7R7
					Pictures(16) = My.Forms.MainForm.TileC8R7
				Case 17 To 24
					Cells(Y) = New Pawn
					Cells(Y).Counter = -1
					Cells(Y).Phase = Y
					Cells(Y).TryMoveTo((Y - 1) Mod 8 + 1, 7)

					Pictures(17) = My.Forms.MainForm.TileC1R2
					Pictures(18) = My.Forms.MainForm.TileC2R2
					Pictures(19) = My.Forms.MainForm.TileC3R2
					Pictures(20) = My.Forms.MainForm.TileC4R2
					Pictures(21) = My.Forms.MainForm.TileC5R2
					Pictures(22) = My.Forms.MainForm.TileC6R2
					Pictures(23) = My.Forms.MainForm.TileC7R2
					Pictures(24) = My.Forms.MainForm.TileC8R2
				Case 25
					Cells(Y) = New Rook
					Cells(Y).Counter = -1
					Cells(Y).Phase = Y
					Cells(Y).TryMoveTo(1, 8)
					Pictures(25) = My.Forms.MainForm.TileC1R1
				Case 26
					Cells(Y) = New Knight
					Cells(Y).Counter = -1
					Cells(Y).Phase = Y
					Cells(Y).TryMoveTo(2, 8)
					Pictures(26) = My.Forms.MainForm.TileC2R1
				Case 27
					Cells(Y) = New Bishop
					Cells(Y).Counter = -1
					Cells(Y).Phase = Y
					Cells(Y).TryMoveTo(3, 8)
					Pictures(27) = My.Forms.MainForm.TileC3R1
				Case 28
					Cells(Y) = New Queen
					Cells(Y).Counter = -1
					Cells(Y).Phase = Y
					Cells(Y).TryMoveTo(4, 8)
					Pictures(28) = My.Forms.MainForm.TileC4R1
				Case 29
					Cells(Y) = New KingPiece
					Cells(Y).Counter = -1
					Cells(Y).Phase = Y
					Cells(Y).TryMoveTo(5, 8)
					Pictures(29) = My.Forms.MainForm.TileC5R1
				Case 30
					Cells(Y) = New Bishop
					Cells(Y).Counter = -1
					Cells(Y).Phase = Y
					Cells(Y).TryMoveTo(6, 8)
					Pictures(30) = My.Forms.MainForm.TileC6R1
				Case 31
					Cells(Y) = New Knight
					Cells(Y).Counter = -1
					Cells(Y).Phase = Y
					Cells(Y).TryMoveTo(7, 8)
					Pictures(31) = My.Forms.MainForm.TileC7R1
				Case 32
					Cells(Y) = New Rook
					Cells(Y).Counter = -1
					Cells(Y).Phase = Y
					Cells(Y).TryMoveTo(8, 8)
					Pictures(32) = My.Forms.MainForm.TileC8R1
			End Select

			My.Forms.MainForm.RefreshTile(Y)
		Next Y

	End Sub

	''' <summary>
	''' Returns True only when a piece stood on (x, y). An empty square or an error returns the
	''' default False.
	''' </summary>
	Public Function CapturePiece(ByRef x As Byte, ByRef y As Byte) As Boolean
		Dim Fig As Byte

		On Error GoTo L1

		Fig = Board.GetCount(x, y)

		If Fig > 0 Then
			Cells(Fig).ResetPosition()
			Pictures(Fig).Visible = False
			Beep()
			Return True
		End If
L0:
		Exit Function
L1:
		MsgBox("Game corrupt: resulting error: #" & Err.Description, MsgBoxStyle.OkOnly, Nothing)
		Resume L0
	End Function

	''' <summary>
	''' Same capture as CapturePiece but leaves the pictures alone, for use while searching.
	''' </summary>
	Public Sub CapturePieceInSearch(ByRef x As Byte, ByRef y As Byte)
		Dim Fig As Byte

		On Error GoTo L1

		Fig = Board.GetCount(x, y)

		If Fig > 0 Then
			Cells(Fig).ResetPosition()
		End If
L0:
		Exit Sub
L1:
		MsgBox("Game corrupt: resulting error: #" & Err.Description, MsgBoxStyle.OkOnly, Nothing)
		Resume L0
	End Sub

	''' <summary>
	''' Mirror of PromoteToQueen: a new Pawn takes over slot Piece with the same Counter, Phase and
	''' square.
	''' </summary>
	Public Sub DemoteToPawn(ByVal Piece As Byte)
		Dim NewCell As New Pawn

		NewCell.Counter = Cells(Piece).Counter
		NewCell.Phase = Piece
		NewCell.TryMoveTo(Cells(Piece).Row, Cells(Piece).Column)

		Cells(Piece) = NewCell
	End Sub
End Module
