''' <summary>
''' One played move: the piece's index in Cells, its from and to squares, the captured piece and
''' its square, the second piece's target square (castling) and "q"c after a promotion.
''' </summary>
Public Class BoardPosition

    Public Piece As Byte
    Public FromRow As Byte
    Public FromColumn As Byte
    Public ToRow As Byte
    Public ToColumn As Byte
    Public Captured As Byte
    Public CapturedRow As Byte
    Public CapturedColumn As Byte
    Public SecondRow As Byte
    Public SecondColumn As Byte
    Public Promotion As Char

    Public Sub Reset()
        Piece = 0
        FromRow = 0
        FromColumn = 0
        ToRow = 0
        ToColumn = 0
        Captured = 0
        CapturedRow = 0
        CapturedColumn = 0
        SecondRow = 0
        SecondColumn = 0
        Promotion = Nothing
    End Sub

End Class
