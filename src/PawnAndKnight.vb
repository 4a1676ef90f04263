' Builds move lists and protected-square lists for a pawn and a knight on a board whose Row and
' Column run from 1 to 8. Each piece reads its own Row, Column and Counter and asks
' BoardState.GetCell what occupies a target square, passing Counter. GetCell is read as 0 for an
' empty square, Counter for a friendly piece and -Counter for an enemy. Hits go into 1-based slots
' through SetMoveRow, SetMoveColumn and SetMoveFlag, or through SetCaptureRow and
' SetCaptureColumn. Moves onto an enemy get flag 2 and the others flag 1, and an inactive piece
' records nothing and returns 0.
Imports System.Runtime.InteropServices

''' <summary>
''' The COM ProgId is the same string passed to the base constructor and held in Labels.PrimaryText.
''' </summary>
<ProgId("Pawn_NET.Pawn")>
Public NotInheritable Class Pawn
    Inherits ChessPiece

    Public Sub New()
        MyBase.New("Pawn_NET.Pawn", 2)
    End Sub

    ''' <summary>
    ''' A pawn advances along the Column axis in the direction of Counter, so Row is the sideways
    ''' axis; Counter is +1 or -1, as the starting-column test below expects. Slots fill in the
    ''' order single step, double step, Row+1 diagonal, Row-1 diagonal, up to 4, because count is
    ''' incremented before each slot is written.
    ''' </summary>
    Public Overrides Function GenerateMoves() As Byte
        Dim count As Byte = 0
        If IsActive Then
            Dim x As Int16
            Dim y As Int16
            Dim action As Int16

            ' The square one step ahead keeps the same Row. Example: Row 5, Column 2, Counter 1
            ' gives (5, 3).
            x = Me.Row
            y = Me.Column + Me.Counter
            action = BoardState.GetCell(x, y, Me.Counter)

            ' A forward step is recorded only onto an empty square; a friendly or enemy piece
            ' ahead blocks it.
            If action = 0 Then
                count += 1
                SetMoveRow(count, CByte(x))
                SetMoveColumn(count, CByte(y))
                SetMoveFlag(count, 1)

                ' The double step is nested inside the single-step check, so it is offered only
                ' from the starting column for the pawn's direction and only when the square in
                ' between is empty. Example: Column 2 with Counter 1 tries column 4; Column 7 with
                ' Counter -1 tries column 5.
                If (Me.Column = 2 And Me.Counter = 1) Or (Me.Column = 7 And Me.Counter = -1) Then
                    y = Me.Column + 2 * Me.Counter
                    action = BoardState.GetCell(x, y, Me.Counter)

                    ' The landing square must be empty as well, and the double step is flagged 1
                    ' like a single step.
                    If action = 0 Then
                        count += 1
                        SetMoveRow(count, CByte(x))
                        SetMoveColumn(count, CByte(y))
                        SetMoveFlag(count, 1)
                    End If
                End If
            End If

            ' The two diagonal targets are one column ahead and one Row to either side; each is
            ' recorded only when it holds an enemy, with flag 2, so an empty diagonal never
            ' becomes a move.
            x = Me.Row + 1
            y = Me.Column + Me.Counter
            action = BoardState.GetCell(x, y, Me.Counter)

            If action = -Me.Counter Then
                count += 1
                SetMoveRow(count, CByte(x))
                SetMoveColumn(count, CByte(y))
                SetMoveFlag(count, 2)
            End If

            ' Same test on the other side; if both diagonals hold enemies they take the last two
            ' slots after any forward steps.
            x = Me.Row - 1
            y = Me.Column + Me.Counter
            action = BoardState.GetCell(x, y, Me.Counter)

            If action = -Me.Counter Then
                count += 1
                SetMoveRow(count, CByte(x))
                SetMoveColumn(count, CByte(y))
                SetMoveFlag(count, 2)
            End If

        End If
        ' NumberOfMoves is written on every call, so an inactive piece leaves it at 0 rather than
        ' keeping the previous count.
        NumberOfMoves = count
        ' The return value equals the count just stored in NumberOfMoves, from 0 to 4.
        Return count
    End Function

    ''' <summary>
    ''' Lists the diagonal squares that hold a friendly piece (GetCell equals Counter), which are
    ''' the pieces this pawn protects. It does not change NumberOfMoves.
    ''' </summary>
    Public Overrides Function GenerateCaptures() As Byte
        Dim count As Byte = 0
        If IsActive Then
            Dim x As Int16
            Dim y As Int16
            Dim action As Int16

            ' Each diagonal is checked against 1..8 before GetCell is called, so a pawn on an edge
            ' Row probes only one square. Example: Row 8, Column 4, Counter 1 rejects (9, 5) and
            ' checks only (7, 5).
            x = Me.Row + 1
            y = Me.Column + Me.Counter
            If x >= 1 And x <= 8 And y >= 1 And y <= 8 Then
                action = BoardState.GetCell(x, y, Me.Counter)
                ' Only friendly pieces count; enemy and empty diagonals are skipped, and no flag
                ' is written because capture slots hold only a row and a column.
                If action = Me.Counter Then
                    count += 1
                    SetCaptureRow(count, CByte(x))
                    SetCaptureColumn(count, CByte(y))
                End If
            End If

            x = Me.Row - 1
            y = Me.Column + Me.Counter
            If x >= 1 And x <= 8 And y >= 1 And y <= 8 Then
                action = BoardState.GetCell(x, y, Me.Counter)
                If action = Me.Counter Then
                    count += 1
                    SetCaptureRow(count, CByte(x))
                    SetCaptureColumn(count, CByte(y))
                End If
            End If

        End If
        ' Returns 0 to 2 filled capture slots without storing the count anywhere, so the caller
        ' must keep it; slots past the count are not written by this call.
        Return count
    End Function
End Class

''' <summary>
''' The COM ProgId is the same string passed to the base constructor and held in
''' Labels.SecondaryText.
''' </summary>
<ProgId("Knight_NET.Knight")>
Public NotInheritable Class Knight
    Inherits ChessPiece

    Public Sub New()
        MyBase.New("Knight_NET.Knight", 4)
    End Sub

    ''' <summary>
    ''' Tries the eight knight offsets in a fixed circular order, (+1,+2), (+2,+1), (+2,-1),
    ''' (+1,-2), (-1,-2), (-2,-1), (-2,+1), (-1,+2) as (Row, Column). Slot numbers follow that order
    ''' and skip offsets that fail, so at most 8 slots are filled, well within a Byte.
    ''' </summary>
    Public Overrides Function GenerateMoves() As Byte
        Dim count As Byte = 0
        If IsActive Then
            Dim x As Int16
            Dim y As Int16
            Dim action As Int16

            ' Example: a knight at Row 1, Column 1 passes the bounds test only here, at (2, 3),
            ' and at the next offset, at (3, 2), so it can fill at most two slots.
            x = Me.Row + 1
            y = Me.Column + 2
            ' The bounds test runs before GetCell, so GetCell is only asked about squares with Row
            ' and Column in 1..8; And evaluates all four comparisons, which is harmless here.
            If x >= 1 And x <= 8 And y >= 1 And y <= 8 Then
                action = BoardState.GetCell(x, y, Me.Counter)

                ' Any square not holding a friendly piece is a target, unlike the pawn, which
                ' needs an empty square to move forward and an enemy to move diagonally.
                If action <> Me.Counter Then
                    count += 1
                    SetMoveRow(count, CByte(x))
                    SetMoveColumn(count, CByte(y))

                    ' Flag 2 marks an enemy square; every other non-friendly value, including 0,
                    ' gets flag 1.
                    If action = -Me.Counter Then
                        SetMoveFlag(count, 2)
                    Else
                        SetMoveFlag(count, 1)
                    End If
                End If
            End If

            ' The remaining offsets repeat the same bounds, friendly and flag tests, and only the
            ' Row and Column deltas differ.
            x = Me.Row + 2
            y = Me.Column + 1
            If x >= 1 And x <= 8 And y >= 1 And y <= 8 Then
                action = BoardState.GetCell(x, y, Me.Counter)

                If action <> Me.Counter Then
                    count += 1
                    SetMoveRow(count, CByte(x))
                    SetMoveColumn(count, CByte(y))

                    If action = -Me.Counter Then
                        SetMoveFlag(count, 2)
                    Else
                        SetMoveFlag(count, 1)
                    End If
                End If
            End If

            x = Me.Row + 2
            y = Me.Column - 1
            If x >= 1 And x <= 8 And y >= 1 And y <= 8 Then
                action = BoardState.GetCell(x, y, Me.Counter)

                If action <> Me.Counter Then
                    count += 1
                    SetMoveRow(count, CByte(x))
                    SetMoveColumn(count, CByte(y))

                    If action = -Me.Counter Then
                        SetMoveFlag(count, 2)
                    Else
                        SetMoveFlag(count, 1)
                    End If
                End If
            End If

            x = Me.Row + 1
            y = Me.Column - 2
            If x >= 1 And x <= 8 And y >= 1 And y <= 8 Then
                action = BoardState.GetCell(x, y, Me.Counter)

                If action <> Me.Counter Then
                    count += 1
                    SetMoveRow(count, CByte(x))
                    SetMoveColumn(count, CByte(y))

                    If action = -Me.Counter Then
                        SetMoveFlag(count, 2)
                    Else
                        SetMoveFlag(count, 1)
                    End If
                End If
            End If

            x = Me.Row - 1
            y = Me.Column - 2
            If x >= 1 And x <= 8 And y >= 1 And y <= 8 Then
                action = BoardState.GetCell(x, y, Me.Counter)

                If action <> Me.Counter Then
                    count += 1
                    SetMoveRow(count, CByte(x))
                    SetMoveColumn(count, CByte(y))

                    If action = -Me.Counter Then
                        SetMoveFlag(count, 2)
                    Else
                        SetMoveFlag(count, 1)
                    End If
                End If
            End If

            x = Me.Row - 2
            y = Me.Column - 1
            If x >= 1 And x <= 8 And y >= 1 And y <= 8 Then
                action = BoardState.GetCell(x, y, Me.Counter)

                If action <> Me.Counter Then
                    count += 1
                    SetMoveRow(count, CByte(x))
                    SetMoveColumn(count, CByte(y))

                    If action = -Me.Counter Then
                        SetMoveFlag(count, 2)
                    Else
                        SetMoveFlag(count, 1)
                    End If
                End If
            End If

            x = Me.Row - 2
            y = Me.Column + 1
            If x >= 1 And x <= 8 And y >= 1 And y <= 8 Then
                action = BoardState.GetCell(x, y, Me.Counter)

                If action <> Me.Counter Then
                    count += 1
                    SetMoveRow(count, CByte(x))
                    SetMoveColumn(count, CByte(y))

                    If action = -Me.Counter Then
                        SetMoveFlag(count, 2)
                    Else
                        SetMoveFlag(count, 1)
                    End If
                End If
            End If

            x = Me.Row - 1
            y = Me.Column + 2
            If x >= 1 And x <= 8 And y >= 1 And y <= 8 Then
                action = BoardState.GetCell(x, y, Me.Counter)

                If action <> Me.Counter Then
                    count += 1
                    SetMoveRow(count, CByte(x))
                    SetMoveColumn(count, CByte(y))

                    If action = -Me.Counter Then
                        SetMoveFlag(count, 2)
                    Else
                        SetMoveFlag(count, 1)
                    End If
                End If
            End If

        End If
        ' NumberOfMoves is written on every call, so an inactive piece leaves it at 0 rather than
        ' keeping the previous count.
        NumberOfMoves = count
        ' Returns the same count written to NumberOfMoves, from 0 to 8.
        Return count
    End Function

    ''' <summary>
    ''' Uses the same eight offsets as GenerateMoves but keeps only the squares of friendly pieces,
    ''' which are the squares this knight protects. It does not change NumberOfMoves.
    ''' </summary>
    Public Overrides Function GenerateCaptures() As Byte
        Dim count As Byte = 0
        If IsActive Then
            Dim x As Int16
            Dim y As Int16
            Dim action As Int16

            x = Me.Row + 1
            y = Me.Column + 2
            ' Bounds are checked before GetCell exactly as in GenerateMoves, and the offsets come
            ' in the same order, so capture slots follow that order too.
            If x >= 1 And x <= 8 And y >= 1 And y <= 8 Then
                action = BoardState.GetCell(x, y, Me.Counter)

                ' A square is recorded only when it holds a friendly piece, so no square listed
                ' here can also appear in the move list, which excludes friendly squares.
                If action = Me.Counter Then
                    count += 1
                    SetCaptureRow(count, CByte(x))
                    SetCaptureColumn(count, CByte(y))
                End If
            End If

            x = Me.Row + 2
            y = Me.Column + 1
            If x >= 1 And x <= 8 And y >= 1 And y <= 8 Then
                action = BoardState.GetCell(x, y, Me.Counter)

                If action = Me.Counter Then
                    count += 1
                    SetCaptureRow(count, CByte(x))
                    SetCaptureColumn(count, CByte(y))
                End If
            End If

            x = Me.Row + 2
            y = Me.Column - 1
            If x >= 1 And x <= 8 And y >= 1 And y <= 8 Then
                action = BoardState.GetCell(x, y, Me.Counter)

                If action = Me.Counter Then
                    count += 1
                    SetCaptureRow(count, CByte(x))
                    SetCaptureColumn(count, CByte(y))
                End If
            End If

            x = Me.Row + 1
            y = Me.Column - 2
            If x >= 1 And x <= 8 And y >= 1 And y <= 8 Then
                action = BoardState.GetCell(x, y, Me.Counter)

                If action = Me.Counter Then
                    count += 1
                    SetCaptureRow(count, CByte(x))
                    SetCaptureColumn(count, CByte(y))
                End If
            End If

            x = Me.Row - 1
            y = Me.Column - 2
            If x >= 1 And x <= 8 And y >= 1 And y <= 8 Then
                action = BoardState.GetCell(x, y, Me.Counter)

                If action = Me.Counter Then
                    count += 1
                    SetCaptureRow(count, CByte(x))
                    SetCaptureColumn(count, CByte(y))
                End If
            End If

            x = Me.Row - 2
            y = Me.Column - 1
            If x >= 1 And x <= 8 And y >= 1 And y <= 8 Then
                action = BoardState.GetCell(x, y, Me.Counter)

                If action = Me.Counter Then
                    count += 1
                    SetCaptureRow(count, CByte(x))
                    SetCaptureColumn(count, CByte(y))
                End If
            End If

            x = Me.Row - 2
            y = Me.Column + 1
            If x >= 1 And x <= 8 And y >= 1 And y <= 8 Then
                action = BoardState.GetCell(x, y, Me.Counter)

                If action = Me.Counter Then
                    count += 1
                    SetCaptureRow(count, CByte(x))
                    SetCaptureColumn(count, CByte(y))
                End If
            End If

            x = Me.Row - 1
            y = Me.Column + 2
            If x >= 1 And x <= 8 And y >= 1 And y <= 8 Then
                action = BoardState.GetCell(x, y, Me.Counter)

                If action = Me.Counter Then
                    count += 1
                    SetCaptureRow(count, CByte(x))
                    SetCaptureColumn(count, CByte(y))
                End If
            End If

        End If
        ' Returns 0 to 8 filled capture slots without storing the count; slots past it are not
        ' written by this call.
        Return count
    End Function
End Class
