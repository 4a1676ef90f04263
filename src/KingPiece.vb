''' <summary>
''' Generates the king's one-square options by checking every neighbour of the current Row and
''' Column in a fixed order: first (Row, Column + 1), then around the square through Row + 1, Column
''' - 1 and Row - 1. GenerateMoves and GenerateCaptures run the same eight checks and the same
''' BoardState.GetCell lookup. They differ only in the test on the returned cell: a value other than
''' Counter gives a flagged move slot, and a value equal to Counter gives a capture slot. Each
''' in-bounds neighbour therefore lands in exactly one of the two lists. Both methods fill
''' base-class slots from index 1 and record nothing when IsActive is false.
''' </summary>
<System.Runtime.InteropServices.ProgId("King_NET.King")>
Public NotInheritable Class KingPiece
    Inherits ChessPiece

    Public Sub New()
        ' Passes fixed arguments to the ChessPiece constructor; this class sets no other state of
        ' its own.
        MyBase.New("", 10)
    End Sub

    ''' <summary>
    ''' Returns how many move slots were filled. Slots are written at indices 1 to count, because
    ''' count is incremented before each SetMove call. This method does not clear entries past count
    ''' left by an earlier call, so callers should read only up to the returned count.
    ''' </summary>
    Public Overrides Function GenerateMoves() As Byte
        ' With at most eight neighbours, the count stays between 0 and 8 and cannot overflow.
        Dim count As Byte = 0
        If IsActive Then
            ' The first neighbour checked is the same row, next column. Each later block reassigns
            ' targetRow and targetColumn before repeating the identical test.
            Dim targetRow As Short = Row
            Dim targetColumn As Short = Column + 1
            ' Both coordinates must fall in 1 to 8, which also keeps the CByte conversions below
            ' in range. For example, a king on row 1, column 1 passes this test only for (1,2),
            ' (2,2) and (2,1), so at most three slots are filled; on row 8, column 5, five
            ' neighbours pass.
            If ((targetRow >= 1) And (targetRow <= 8)) And ((targetColumn >= 1) And (targetColumn <= 8)) Then
                ' GetCell receives Counter along with the coordinates. Only the comparison of its
                ' result with Counter and -Counter decides what is recorded here.
                Dim cell As Short = BoardState.GetCell(targetRow, targetColumn, Counter)
                If cell <> Counter Then
                    count += 1
                    SetMoveRow(count, CByte(targetRow))
                    SetMoveColumn(count, CByte(targetColumn))
                    ' A cell equal to -Counter gets flag 2, and any other non-Counter value gets
                    ' flag 1. With Counter = 1, a cell of -1 gives flag 2 and a cell of 0 gives
                    ' flag 1. If Counter were 0, then -Counter equals Counter, so such cells are
                    ' skipped and flag 2 is never set.
                    If (cell = -Counter) Then
                        SetMoveFlag(count, 2)
                    Else
                        SetMoveFlag(count, 1)
                    End If
                End If
            End If
            targetRow = Row + 1
            targetColumn = Column + 1
            If ((targetRow >= 1) And (targetRow <= 8)) And ((targetColumn >= 1) And (targetColumn <= 8)) Then
                Dim cell As Short = BoardState.GetCell(targetRow, targetColumn, Counter)
                If cell <> Counter Then
                    count += 1
                    SetMoveRow(count, CByte(targetRow))
                    SetMoveColumn(count, CByte(targetColumn))
                    If (cell = -Counter) Then
                        SetMoveFlag(count, 2)
                    Else
                        SetMoveFlag(count, 1)
                    End If
                End If
            End If
            targetRow = Row + 1
            targetColumn = Column
            If ((targetRow >= 1) And (targetRow <= 8)) And ((targetColumn >= 1) And (targetColumn <= 8)) Then
                Dim cell As Short = BoardState.GetCell(targetRow, targetColumn, Counter)
                If cell <> Counter Then
                    count += 1
                    SetMoveRow(count, CByte(targetRow))
                    SetMoveColumn(count, CByte(targetColumn))
                    If (cell = -Counter) Then
                        SetMoveFlag(count, 2)
                    Else
                        SetMoveFlag(count, 1)
                    End If
                End If
            End If
            targetRow = Row + 1
            targetColumn = Column - 1
            If ((targetRow >= 1) And (targetRow <= 8)) And ((targetColumn >= 1) And (targetColumn <= 8)) Then
                Dim cell As Short = BoardState.GetCell(targetRow, targetColumn, Counter)
                If cell <> Counter Then
                    count += 1
                    SetMoveRow(count, CByte(targetRow))
                    SetMoveColumn(count, CByte(targetColumn))
                    If (cell = -Counter) Then
                        SetMoveFlag(count, 2)
                    Else
                        SetMoveFlag(count, 1)
                    End If
                End If
            End If
            targetRow = Row
            targetColumn = Column - 1
            If ((targetRow >= 1) And (targetRow <= 8)) And ((targetColumn >= 1) And (targetColumn <= 8)) Then
                Dim cell As Short = BoardState.GetCell(targetRow, targetColumn, Counter)
                If cell <> Counter Then
                    count += 1
                    SetMoveRow(count, CByte(targetRow))
                    SetMoveColumn(count, CByte(targetColumn))
                    If (cell = -Counter) Then
                        SetMoveFlag(count, 2)
                    Else
                        SetMoveFlag(count, 1)
                    End If
                End If
            End If
            ' The row below is scanned from Column - 1 back to Column + 1, which completes the
            ' circuit around the king.
            targetRow = Row - 1
            targetColumn = Column - 1
            If ((targetRow >= 1) And (targetRow <= 8)) And ((targetColumn >= 1) And (targetColumn <= 8)) Then
                Dim cell As Short = BoardState.GetCell(targetRow, targetColumn, Counter)
                If cell <> Counter Then
                    count += 1
                    SetMoveRow(count, CByte(targetRow))
                    SetMoveColumn(count, CByte(targetColumn))
                    If (cell = -Counter) Then
                        SetMoveFlag(count, 2)
                    Else
                        SetMoveFlag(count, 1)
                    End If
                End If
            End If
            targetRow = Row - 1
            targetColumn = Column
            If ((targetRow >= 1) And (targetRow <= 8)) And ((targetColumn >= 1) And (targetColumn <= 8)) Then
                Dim cell As Short = BoardState.GetCell(targetRow, targetColumn, Counter)
                If cell <> Counter Then
                    count += 1
                    SetMoveRow(count, CByte(targetRow))
                    SetMoveColumn(count, CByte(targetColumn))
                    If (cell = -Counter) Then
                        SetMoveFlag(count, 2)
                    Else
                        SetMoveFlag(count, 1)
                    End If
                End If
            End If
            targetRow = Row - 1
            targetColumn = Column + 1
            If ((targetRow >= 1) And (targetRow <= 8)) And ((targetColumn >= 1) And (targetColumn <= 8)) Then
                Dim cell As Short = BoardState.GetCell(targetRow, targetColumn, Counter)
                If cell <> Counter Then
                    count += 1
                    SetMoveRow(count, CByte(targetRow))
                    SetMoveColumn(count, CByte(targetColumn))
                    If (cell = -Counter) Then
                        SetMoveFlag(count, 2)
                    Else
                        SetMoveFlag(count, 1)
                    End If
                End If
            End If
        End If
        ' NumberOfMoves is overwritten on every call, so an inactive piece resets it to 0 rather than
        ' keeping the last list.
        NumberOfMoves = count
        Return count
    End Function

    ''' <summary>
    ''' Records the in-bounds neighbours whose cell equals Counter, which are exactly the squares
    ''' GenerateMoves skips. It uses the same order and 1-based slots, returns 0 to 8, and sets no
    ''' flag for these entries.
    ''' </summary>
    Public Overrides Function GenerateCaptures() As Byte
        Dim count As Byte = 0
        ' An inactive piece returns 0 without writing any capture slot, so earlier entries remain
        ' but the count marks none of them as valid.
        If IsActive Then
            Dim targetRow As Short = Row
            Dim targetColumn As Short = Column + 1
            If ((targetRow >= 1) And (targetRow <= 8)) And ((targetColumn >= 1) And (targetColumn <= 8)) Then
                Dim cell As Short = BoardState.GetCell(targetRow, targetColumn, Counter)
                If cell = Counter Then
                    count += 1

                    ' Capture slots are indexed from 1 just as move slots are, but they are a
                    ' separate list, so a neighbour recorded here has no matching move entry.
                    SetCaptureRow(count, CByte(targetRow))
                    SetCaptureColumn(count, CByte(targetColumn))
                End If
            End If
            targetRow = Row + 1
            targetColumn = Column + 1
            If ((targetRow >= 1) And (targetRow <= 8)) And ((targetColumn >= 1) And (targetColumn <= 8)) Then
                Dim cell As Short = BoardState.GetCell(targetRow, targetColumn, Counter)
                If cell = Counter Then
                    count += 1

                    SetCaptureRow(count, CByte(targetRow))
                    SetCaptureColumn(count, CByte(targetColumn))
                End If
            End If
            targetRow = Row + 1
            targetColumn = Column
            If ((targetRow >= 1) And (targetRow <= 8)) And ((targetColumn >= 1) And (targetColumn <= 8)) Then
                Dim cell As Short = BoardState.GetCell(targetRow, targetColumn, Counter)
                If cell = Counter Then
                    count += 1

                    SetCaptureRow(count, CByte(targetRow))
                    SetCaptureColumn(count, CByte(targetColumn))
                End If
            End If
            targetRow = Row + 1
            targetColumn = Column - 1
            If ((targetRow >= 1) And (targetRow <= 8)) And ((targetColumn >= 1) And (targetColumn <= 8)) Then
                Dim cell As Short = BoardState.GetCell(targetRow, targetColumn, Counter)
                If cell = Counter Then
                    count += 1

                    SetCaptureRow(count, CByte(targetRow))
                    SetCaptureColumn(count, CByte(targetColumn))
                End If
            End If
            targetRow = Row
            targetColumn = Column - 1
            If ((targetRow >= 1) And (targetRow <= 8)) And ((targetColumn >= 1) And (targetColumn <= 8)) Then
                Dim cell As Short = BoardState.GetCell(targetRow, targetColumn, Counter)
                If cell = Counter Then
                    count += 1

                    SetCaptureRow(count, CByte(targetRow))
                    SetCaptureColumn(count, CByte(targetColumn))
                End If
            End If
            targetRow = Row - 1
            targetColumn = Column - 1
            If ((targetRow >= 1) And (targetRow <= 8)) And ((targetColumn >= 1) And (targetColumn <= 8)) Then
                Dim cell As Short = BoardState.GetCell(targetRow, targetColumn, Counter)
                If cell = Counter Then
                    count += 1

                    SetCaptureRow(count, CByte(targetRow))
                    SetCaptureColumn(count, CByte(targetColumn))
                End If
            End If
            targetRow = Row - 1
            targetColumn = Column
            If ((targetRow >= 1) And (targetRow <= 8)) And ((targetColumn >= 1) And (targetColumn <= 8)) Then
                Dim cell As Short = BoardState.GetCell(targetRow, targetColumn, Counter)
                If cell = Counter Then
                    count += 1

                    SetCaptureRow(count, CByte(targetRow))
                    SetCaptureColumn(count, CByte(targetColumn))
                End If
            End If
            ' This is the last of the eight neighbours. Because count grows only on a match, its
            ' final value is the number of matching squares; for example, two matches fill slots 1
            ' and 2 and the method returns 2.
            targetRow = Row - 1
            targetColumn = Column + 1
            If ((targetRow >= 1) And (targetRow <= 8)) And ((targetColumn >= 1) And (targetColumn <= 8)) Then
                Dim cell As Short = BoardState.GetCell(targetRow, targetColumn, Counter)
                If cell = Counter Then
                    count += 1

                    SetCaptureRow(count, CByte(targetRow))
                    SetCaptureColumn(count, CByte(targetColumn))
                End If
            End If
        End If
        ' Unlike GenerateMoves, this does not store the count in NumberOfMoves. The return value is
        ' the only record of how many capture slots are filled.
        Return count
    End Function
End Class
