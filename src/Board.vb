''' <summary>
''' Keeps two numbers for each square of an 8 by 8 grid in BoardState.Cells, layers 0 and 1, plus
''' one saved copy in BoardState.SavedCells. BoardEngine reads layer 0 through GetCount as the index
''' of the piece on a square. It treats 0 as an empty square.
''' </summary>
<System.Runtime.InteropServices.ProgId("Board_NET.Board")>
Public NotInheritable Class Board

	Public Sub ClearCounts()
		Dim x As Byte
		Dim y As Byte
		For x = 1 To 8
			For y = 1 To 8
				BoardState.Cells(x, y, 0) = 0
				BoardState.Cells(x, y, 1) = 0
			Next y
		Next x
	End Sub

	''' <summary>
	''' Only one snapshot is kept, so each call overwrites the last one. FindBestMove saves before
	''' every trial move and restores after it.
	''' </summary>
	Public Sub SaveSnapshot()
		Dim x As Byte
		Dim y As Byte
		For x = 1 To 8
			For y = 1 To 8
				BoardState.SavedCells(x, y, 0) = BoardState.Cells(x, y, 0)
				BoardState.SavedCells(x, y, 1) = BoardState.Cells(x, y, 1)
			Next y
		Next x
	End Sub

	Public Sub RestoreSnapshot()
		Dim x As Byte
		Dim y As Byte
		For x = 1 To 8
			For y = 1 To 8
				BoardState.Cells(x, y, 0) = BoardState.SavedCells(x, y, 0)
				BoardState.Cells(x, y, 1) = BoardState.SavedCells(x, y, 1)
			Next y
		Next x
	End Sub

	Public Function GetCount(ByRef x As Byte, ByRef y As Byte) As Integer
		Return BoardState.Cells(x, y, 0)
	End Function

	Public Function SetCount(ByRef x As Byte, ByRef y As Byte, ByRef value As Byte) As Boolean
		BoardState.Cells(x, y, 0) = value
		Return True
	End Function

	Public Function GetSecondCount(ByRef x As Byte, ByRef y As Byte) As Integer
		Return BoardState.Cells(x, y, 1)
	End Function

	Public Function SetSecondCount(ByRef x As Byte, ByRef y As Byte, ByRef value As Short) As Boolean
		BoardState.Cells(x, y, 1) = value
		Return True
	End Function
End Class
