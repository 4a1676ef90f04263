''' <summary>
''' Bounded stack of board positions. Push stores a field-by-field copy into slot ctr and then
''' increments ctr, so later changes to the caller's object do not alter the history. Pop only
''' decrements ctr, and Peek returns the entry below ctr. The enabled and dirty flags are only
''' stored and read here.
''' </summary>
Public NotInheritable Class MoveHistory

    ''' <summary>
    ''' Holds 201 entries, indexes 0 to 200.
    ''' </summary>
    Private positions(200) As BoardPosition

    ''' <summary>
    ''' Both the number of stored positions and the index of the next free slot.
    ''' </summary>
    Private ctr As Short
    Private dirty As Boolean
    Private enabled As Boolean

    Sub New()
        enabled = False
        ctr = 0
    End Sub
    Public Function GetCount() As Integer
        Return (ctr)
    End Function
    Public Function GetEnabled() As Boolean
        Return (enabled)
    End Function
    Public Sub SetEnabled(ByVal wert As Boolean)
        enabled = wert
    End Sub
    Public Function GetMove(ByVal index As Integer) As BoardPosition
        Return (positions(index))
    End Function
    Public Function GetDirty() As Boolean
        Return (dirty)
    End Function
    Public Sub SetDirty(ByVal wert As Boolean)
        dirty = wert
    End Sub
    Public Sub Push(ByVal position As BoardPosition)
        Dim copy As New BoardPosition
        copy.Piece = position.Piece
        copy.FromRow = position.FromRow
        copy.FromColumn = position.FromColumn
        copy.ToRow = position.ToRow
        copy.ToColumn = position.ToColumn
        copy.Captured = position.Captured
        copy.CapturedRow = position.CapturedRow
        copy.CapturedColumn = position.CapturedColumn
        copy.SecondRow = position.SecondRow
        copy.SecondColumn = position.SecondColumn
        copy.Promotion = position.Promotion
        positions(ctr) = copy
        ctr = ctr + 1
    End Sub
    Public Sub Pop()                             '-1 da sonst SigFehler
        ctr = ctr - 1                             'zeigt auf letztes element unnötig
        Dim help As BoardPosition = positions(ctr)
    End Sub
    Public Function Peek() As BoardPosition
        Try
            ' On an empty stack this index is -1, which throws; the Catch shows a message and
            ' returns Nothing.
            Return positions(ctr - 1)
        Catch
            MsgBox("ctr<0 lr (letzter Zug)")
            Return Nothing
        End Try

    End Function

End Class
