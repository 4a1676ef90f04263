''' <summary>
''' Shared 8x8 board in which layer 0 holds a piece index and layer 1 its side; index 0 is unused.
''' </summary>
Module BoardState
    Public Cells(8, 8, 1), SavedCells(8, 8, 1) As Short

    Function NextId() As Integer
        Static lastId As Integer
        lastId += 1
        Return lastId
    End Function

    Sub SetCell(ByRef x As Byte, ByRef y As Byte, ByRef index As Byte, ByRef side As Short)
        Cells(x, y, 0) = index
        Cells(x, y, 1) = side
    End Sub
    Function GetCell(ByRef x As Short, ByRef y As Short, ByRef farbe As Short) As Short
        If (x < 1 Or x > 8 Or y < 1 Or y > 8) Then
            ' An off-board square reports the caller's own side, so callers treat it as blocked.
            Return farbe
        Else
            Return (Cells(x, y, 1))
        End If
    End Function
End Module
