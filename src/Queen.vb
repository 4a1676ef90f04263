''' <summary>
''' Represents a queen: the rook's four lines and the bishop's four diagonals.
''' </summary>
<System.Runtime.InteropServices.ProgId("Queen_NET.Queen")>
Public NotInheritable Class Queen
    Inherits ChessPiece

    ' Steps along Row and Column: the rook's four lines, then the bishop's four diagonals.
    Private Shared ReadOnly RowStep() As Short = {1, 0, -1, 0, 1, 1, -1, -1}
    Private Shared ReadOnly ColumnStep() As Short = {0, -1, 0, 1, 1, -1, -1, 1}

    Public Sub New()
        MyBase.New("Queen", 9)
    End Sub

    ''' <summary>
    ''' Each line runs until the board edge or the first piece. An empty cell is added with flag 1,
    ''' an enemy piece (GetCell returns minus Counter) with flag 2. A queen has at most 27 moves.
    ''' </summary>
    Public Overrides Function GenerateMoves() As Byte
        NumberOfMoves = WalkLines(False)
        Return NumberOfMoves
    End Function

    ''' <summary>
    ''' Records, on each of the eight lines, the first piece when it is of the own side (GetCell
    ''' returns Counter), the pieces this queen guards. At most one per line, so at most 8.
    ''' </summary>
    Public Overrides Function GenerateCaptures() As Byte
        Return WalkLines(True)
    End Function

    ''' <summary>
    ''' Walks the eight lines from the queen's square, each up to the edge or the first piece, and
    ''' fills the capture slots (guarded own pieces) or the move slots. Returns the count.
    ''' </summary>
    Private Function WalkLines(ByVal captures As Boolean) As Byte
        Dim count As Byte = 0
        Dim line As Integer
        Dim x, y, returned As Short

        If IsActive Then
            For line = 0 To 7
                x = Row
                y = Column
                Do
                    x += RowStep(line)
                    y += ColumnStep(line)
                    If x < 1 Or x > 8 Or y < 1 Or y > 8 Then Exit Do
                    returned = BoardState.GetCell(x, y, Counter)
                    If captures And returned = Counter Then
                        count += 1
                        SetCaptureRow(count, CByte(x))
                        SetCaptureColumn(count, CByte(y))
                    ElseIf Not captures And returned <> Counter Then
                        count += 1
                        SetMoveRow(count, CByte(x))
                        SetMoveColumn(count, CByte(y))
                        SetMoveFlag(count, If(returned = 0, CByte(1), CByte(2)))
                    End If
                Loop Until returned <> 0
            Next
        End If

        Return count
    End Function
End Class
