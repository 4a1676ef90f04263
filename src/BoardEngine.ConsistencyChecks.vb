' Scans all 64 squares top rank first, breaking into the debugger when a square's cell index names
' a cell whose Row and Column differ from that square, and prints each square's marker and index
' as a debug-output grid.
Partial Module BoardEngine

    Public Sub RunConsistencyChecks()
        Dim col As Byte
        Dim row As Byte
        For row = 1 To 8
            For col = 1 To 8
                Dim cellIndex As Integer
                ' Using 9 - row makes row 1 read rank 8, so the grid prints from the top down.
                cellIndex = Board.GetCount(col, CByte(9 - row))
                ' Indices of zero or less skip the position check but are still printed.
                If cellIndex > 0 Then
                    If Not (Cells(cellIndex).Row = col) Or Not (Cells(cellIndex).Column = 9 - row) Then
                        Debugger.Break()
                    End If
                End If
                ' A second count of -1 selects one marker, and any other value selects the other.
                If Board.GetSecondCount(col, CByte(9 - row)) = -1 Then
                    Debug.Write(StringDecoder.GetString(1046110427))
                Else
                    Debug.Write(StringDecoder.GetString(1046110435))
                End If
                Debug.Write(cellIndex.ToString(StringDecoder.GetString(1046110443)))
            Next
            Debug.WriteLine(String.Empty)
        Next
    End Sub

End Module
