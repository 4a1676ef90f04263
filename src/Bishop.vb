''' <summary>
''' Bishop piece, created with the name "Bishop" and code 4, that scans the four diagonals from its
''' Row and Column on the shared board in BoardState. GenerateMoves walks each diagonal outward. It
''' records empty squares and the first square holding -Counter, and stops at any other piece or at
''' the board edge; results go into the base class move slots and NumberOfMoves. GenerateCaptures
''' walks the same diagonals but records only the first occupied square, and only when it holds
''' Counter. Neither method writes anything when IsActive is false.
''' </summary>
<System.Runtime.InteropServices.ProgId("Bishop_NET.Bishop")> _
Public NotInheritable Class Bishop
    Inherits ChessPiece

    Public Sub New()
        MyBase.New("Bishop", 4)
    End Sub

    ''' <summary>
    ''' Fills move slots in this ray order: row+col+, row+col-, row-col-, row-col+. Each ray ends
    ''' after a capture square or at the first blocked or off-board square. Example: alone at row 3
    ''' column 3, the first ray yields (4,4) through (8,8), which is five slots with flag 1.
    ''' </summary>
    Public Overrides Function GenerateMoves() As Byte
        ' ctr starts at 0 and is incremented before each store, so slot indexes begin at 1; a
        ' bishop has at most 13 diagonal squares, which fits in a Byte.
        Dim ctr As Byte
        Dim x1, y1 As Short
        Dim exit1 As Boolean

        If Me.IsActive Then
            exit1 = False
            ' Each ray restarts from the piece's own square; x1 steps the row and y1 steps the
            ' column.
            x1 = Me.Row
            y1 = Me.Column
            While Not exit1

                x1 += 1                                                                   'nach oben links
                y1 += 1
                ' This bounds test ends the ray on leaving 1..8, so GetCell's off-board branch is
                ' not reached from here.
                If (x1 >= 1 And x1 <= 8 And y1 >= 1 And y1 <= 8) Then
                    ' GetCell returns the side value stored for the square: 0 means empty and
                    ' -Counter means the opposing side.
                    Select Case BoardState.GetCell(x1, y1, Me.Counter)
                        Case 0
                            ctr += 1
                            Me.SetMoveRow(ctr, x1)
                            Me.SetMoveColumn(ctr, y1)
                            ' Flag 1 marks a move to an empty square, and the ray keeps going past
                            ' it.
                            Me.SetMoveFlag(ctr, 1)
                        Case -Me.Counter
                            ctr += 1
                            Me.SetMoveRow(ctr, x1)
                            Me.SetMoveColumn(ctr, y1)
                            ' Flag 2 marks a capture, and the ray stops because the piece on this
                            ' square blocks further travel.
                            Me.SetMoveFlag(ctr, 2)
                            exit1 = True
                        Case Else
                            ' Any other value, including the bishop's own side, blocks the ray
                            ' without adding a slot.
                            exit1 = True
                    End Select
                Else : exit1 = True
                End If
            End While

            ' The remaining rays repeat the same logic with other steps, and ctr carries on so all
            ' slots form one list.
            exit1 = False
            x1 = Me.Row
            y1 = Me.Column
            While Not exit1
                x1 += 1                                                                   'nach oben rechts
                y1 -= 1
                If (x1 >= 1 And x1 <= 8 And y1 >= 1 And y1 <= 8) Then
                    Select Case BoardState.GetCell(x1, y1, Me.Counter)
                        Case 0
                            ctr += 1
                            Me.SetMoveRow(ctr, x1)
                            Me.SetMoveColumn(ctr, y1)
                            Me.SetMoveFlag(ctr, 1)
                        Case -Me.Counter
                            ctr += 1
                            Me.SetMoveRow(ctr, x1)
                            Me.SetMoveColumn(ctr, y1)
                            Me.SetMoveFlag(ctr, 2)
                            exit1 = True
                        Case Else
                            exit1 = True
                    End Select
                Else : exit1 = True
                End If
            End While

            exit1 = False
            x1 = Me.Row
            y1 = Me.Column
            While Not exit1
                x1 -= 1                                                                   'nach untenrechts
                y1 -= 1
                If (x1 >= 1 And x1 <= 8 And y1 >= 1 And y1 <= 8) Then
                    Select Case BoardState.GetCell(x1, y1, Me.Counter)
                        Case 0
                            ctr += 1
                            Me.SetMoveRow(ctr, x1)
                            Me.SetMoveColumn(ctr, y1)
                            Me.SetMoveFlag(ctr, 1)
                        Case -Me.Counter
                            ctr += 1
                            Me.SetMoveRow(ctr, x1)
                            Me.SetMoveColumn(ctr, y1)
                            Me.SetMoveFlag(ctr, 2)
                            exit1 = True
                        Case Else
                            exit1 = True
                    End Select
                Else : exit1 = True
                End If
            End While

            exit1 = False
            x1 = Me.Row
            y1 = Me.Column
            While Not exit1
                x1 -= 1                                                                   'nach untenlinks
                y1 += 1
                If (x1 >= 1 And x1 <= 8 And y1 >= 1 And y1 <= 8) Then
                    Select Case BoardState.GetCell(x1, y1, Me.Counter)
                        Case 0
                            ctr += 1
                            Me.SetMoveRow(ctr, x1)
                            Me.SetMoveColumn(ctr, y1)
                            Me.SetMoveFlag(ctr, 1)
                        Case -Me.Counter
                            ctr += 1
                            Me.SetMoveRow(ctr, x1)
                            Me.SetMoveColumn(ctr, y1)
                            Me.SetMoveFlag(ctr, 2)
                            exit1 = True
                        Case Else
                            exit1 = True
                    End Select
                Else : exit1 = True
                End If
            End While

        End If
        ' When IsActive is false, ctr is still 0, so NumberOfMoves is reset to 0.
        Me.NumberOfMoves = ctr
        Return ctr
    End Function

    ''' <summary>
    ''' Uses the same four rays as GenerateMoves but passes over empty squares and stops at the
    ''' first occupied one. It stores that square through SetCaptureRow and SetCaptureColumn only if
    ''' its side equals Counter, so at most four squares are recorded, and NumberOfMoves is left
    ''' untouched.
    ''' </summary>
    Public Overrides Function GenerateCaptures() As Byte
        Dim x, y, ct2 As Short
        Dim ctr As Byte
        Dim exit1 As Boolean
        ct2 = 0
        ctr = 0
        If Me.IsActive Then
            exit1 = False
            x = Me.Row
            y = Me.Column
            ct2 = 0
            While Not exit1
                x += 1
                y += 1
                If (x >= 1 And x <= 8 And y >= 1 And y <= 8) Then
                    ct2 = BoardState.GetCell(x, y, Me.Counter)
                    ' ct2 is a Short, so any nonzero side value counts as True and only empty
                    ' squares let the ray continue.
                    If ct2 Then                               'bewegungsverbot
                        If ct2 = (Me.Counter) Then                  'bewegungsverbot Seinesgleichen
                            ctr += 1
                            Me.SetCaptureRow(ctr, x)
                            Me.SetCaptureColumn(ctr, y)
                        End If
                        ' Any occupied square ends the ray whether or not it was recorded.
                        exit1 = True
                    End If
                Else : exit1 = True
                End If
            End While

            exit1 = False
            x = Me.Row
            y = Me.Column
            ct2 = 0
            While Not exit1
                x += 1
                y -= 1
                If (x >= 1 And x <= 8 And y >= 1 And y <= 8) Then
                    If Not exit1 Then
                        ct2 = BoardState.GetCell(x, y, Me.Counter)
                    End If
                    If ct2 Then                               'bewegungsverbot
                        If ct2 = (Me.Counter) Then                  'bewegungsverbot Seinesgleichen
                            ctr += 1
                            Me.SetCaptureRow(ctr, x)
                            Me.SetCaptureColumn(ctr, y)
                        End If
                        exit1 = True
                    End If
                Else : exit1 = True
                End If
            End While

            exit1 = False
            x = Me.Row
            y = Me.Column
            ct2 = 0
            While Not exit1
                x -= 1
                y -= 1
                If x < 1 Then exit1 = True
                If y < 1 Then exit1 = True
                If (x >= 1 And x <= 8 And y >= 1 And y <= 8) Then
                    If Not exit1 Then
                        ct2 = BoardState.GetCell(x, y, Me.Counter)
                    End If
                    If ct2 Then                               'bewegungsverbot
                        If ct2 = (Me.Counter) Then                  'bewegungsverbot Seinesgleichen
                            ctr += 1
                            Me.SetCaptureRow(ctr, x)
                            Me.SetCaptureColumn(ctr, y)
                        End If
                        exit1 = True
                    End If
                Else : exit1 = True
                End If
            End While

            exit1 = False
            x = Me.Row
            y = Me.Column
            ct2 = 0
            While Not exit1
                x -= 1
                y += 1
                If (x >= 1 And x <= 8 And y >= 1 And y <= 8) Then
                    If Not exit1 Then
                        ct2 = BoardState.GetCell(x, y, Me.Counter)
                    End If
                    If ct2 Then                               'bewegungsverbot
                        If ct2 = (Me.Counter) Then                  'bewegungsverbot Seinesgleichen
                            ctr += 1
                            Me.SetCaptureRow(ctr, x)
                            Me.SetCaptureColumn(ctr, y)
                        End If
                        exit1 = True
                    End If
                Else : exit1 = True
                End If
            End While

        End If
        ' Returns 0 when the piece is inactive.
        Return ctr
    End Function

End Class
