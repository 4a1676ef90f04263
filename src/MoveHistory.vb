''' <summary>
''' Stack of played positions in a fixed array. It holds at most 201 entries; a further Push throws
''' IndexOutOfRangeException.
''' </summary>
Public NotInheritable Class MoveHistory

    Private erg(200) As BoardPosition

    Private ctr As Short
    Private white As Boolean
    Private ready As Boolean

    Sub New()
        ready = False
        ctr = 0
    End Sub
    Public Function GetCount() As Integer
        Return (ctr)
    End Function
    Public Function GetEnabled() As Boolean
        Return (ready)
    End Function
    Public Sub SetEnabled(ByVal wert As Boolean)
        ready = wert
    End Sub
    Public Function GetMove(ByVal index As Integer) As BoardPosition
        Return (erg(index))
    End Function
    Public Function GetDirty() As Boolean
        Return (white)
    End Function
    Public Sub SetDirty(ByVal wert As Boolean)
        white = wert
    End Sub
    Public Sub Push(ByVal wr As BoardPosition)
        ' A fresh BoardPosition is stored, so the stack entry is never the caller's object itself.
        Dim newg As New BoardPosition
        newg.Piece = wr.Piece
        newg.FromRow = wr.FromRow
        newg.FromColumn = wr.FromColumn
        newg.ToRow = wr.ToRow
        newg.ToColumn = wr.ToColumn
        newg.Captured = wr.Captured
        newg.CapturedRow = wr.CapturedRow
        newg.CapturedColumn = wr.CapturedColumn
        newg.SecondRow = wr.SecondRow
        newg.SecondColumn = wr.SecondColumn
        newg.Promotion = wr.Promotion
        erg(ctr) = newg
        ctr = ctr + 1
    End Sub
    ''' <summary>
    ''' There is no empty check: at zero, ctr becomes -1 and the read below throws.
    ''' </summary>
    Public Sub Pop()                             '-1 da sonst SigFehler
        ctr = ctr - 1                             'zeigt auf letztes element unnötig
        Dim help As BoardPosition = erg(ctr)
    End Sub
    Public Function Peek() As BoardPosition
        Try
            ' On an empty stack, index -1 throws; the handler shows a message and returns Nothing.
            Return erg(ctr - 1)
        Catch
            MsgBox("ctr<0 lr (letzter Zug)")
            Return Nothing
        End Try

    End Function

End Class
