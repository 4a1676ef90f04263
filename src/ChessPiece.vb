''' <summary>
''' Represents a chess piece on the chessboard.
''' </summary>
Public Class ChessPiece

    Private mname As String
    ''' <summary>
    ''' Filled from BoardState.NextId in the constructor. The Seed setter can overwrite it without
    ''' telling BoardState.
    ''' </summary>
    Private mseed As Integer
    ''' <summary>
    ''' Starts at 0. It is the column step in both generators and is passed to every
    ''' BoardState.GetCell call. GetCell results are compared against 0, Counter and -Counter to
    ''' decide moves and captures.
    ''' </summary>
    Private mcounter As Short
    ''' <summary>
    ''' Count of filled entries in subPossibilities_r_c_d, written by GenerateMoves and by
    ''' NumberOfMoves. SelectMove uses it as the upper bound for the entry index.
    ''' </summary>
    Private mnumberofsubpossibilities As Byte
    Private mphase As Byte
    ''' <summary>
    ''' False after ResetPosition, and SelectMove and TryMoveTo set it back to True. Both generators
    ''' return 0 while it is False.
    ''' </summary>
    Private mactive As Boolean
    Private mside As Byte
    'Row position of the piece.
    Private mrowPositionInit As Byte
    'Column position of the piece.
    Private mcolumnPositionInit As Byte
    Private mtargetRow As Byte
    Private mtargetColumn As Byte
    Private mblocked As Boolean

    ''' <summary>
    ''' Move list. Each generator increments count before writing, so entries start at index 1 and
    ''' indexes 1 to 28 hold up to 28 entries. Column 0 is the row, 1 the column and 2 the flag: 1
    ''' for a move to an empty cell, 2 for a capture in Rook.
    ''' </summary>
    Private subPossibilities_r_c_d(28, 3) As Byte 'Row, Column, Direction.
    ''' <summary>
    ''' Capture list with the same layout, holding entries at indexes 1 to 8. The base
    ''' GenerateCaptures sets the flag column to 2; Rook leaves it untouched.
    ''' </summary>
    Private valideSub(8, 3) As Byte 'Row, Column, Direction.

    ''' <summary>
    ''' Constructeur de la classe.
    ''' </summary>
    ''' <param name="p_name">Nom de la piece.</param>
    ''' <param name="p_side">Valeur de la piece.</param>
    Sub New(ByVal p_name As String, ByVal p_side As Byte)

        mname = p_name
        mseed = BoardState.NextId()

        mside = p_side
        mcounter = 0

        mrowPositionInit = 0
        mcolumnPositionInit = 0
        mtargetRow = 0

        mactive = True

        mphase = 0

        ' The piece starts at (0,0) with phase 0 and counter 0, so this call writes all-zero
        ' values to BoardState before any real position is assigned.
        Call BoardState.SetCell(mrowPositionInit, mcolumnPositionInit, mphase, mcounter)

    End Sub

    Public Overridable Property Name() As String
        Get
            Return mname
        End Get
        Set(ByVal value As String)
            mname = value
        End Set
    End Property

    Public Overridable Property Seed() As Integer
        Get
            Return mseed
        End Get
        Set(ByVal value As Integer)
            mseed = value
        End Set
    End Property

    Public Overridable Property Counter() As Short
        Get
            Return mcounter
        End Get
        Set(ByVal value As Short)
            mcounter = value
        End Set
    End Property

    Public Overridable Property NumberOfMoves() As Byte
        Get
            Return mnumberofsubpossibilities
        End Get
        Set(ByVal value As Byte)
            mnumberofsubpossibilities = value
        End Set
    End Property

    Public Overridable Property TargetRow() As Byte
        Get
            Return mtargetRow
        End Get
        Set(ByVal value As Byte)
            mtargetRow = value
        End Set
    End Property

    Public Overridable Property TargetColumn() As Byte
        Get
            Return mtargetColumn
        End Get
        Set(ByVal value As Byte)
            mtargetColumn = value
        End Set
    End Property

    Public Overridable Property Phase() As Byte
        Get
            Return mphase
        End Get
        Set(ByVal value As Byte)
            mphase = value
        End Set
    End Property

    Public Overridable Property IsActive() As Boolean
        Get
            Return mactive
        End Get
        Set(ByVal value As Boolean)
            mactive = value
        End Set
    End Property

    Public Overridable ReadOnly Property Side() As Byte
        Get
            Return mside
        End Get
    End Property

    Public Overridable Property IsBlocked() As Boolean
        Get
            Return mblocked
        End Get
        Set(ByVal value As Boolean)
            mblocked = value
        End Set
    End Property

    ''' <summary>
    ''' Setting Row or Column only changes the stored position. Unlike SelectMove and TryMoveTo, it
    ''' neither clears nor sets any cell in BoardState.
    ''' </summary>
    Public Overridable Property Row() As Byte
        Get
            Return mrowPositionInit
        End Get
        Set(ByVal value As Byte)
            mrowPositionInit = value
        End Set
    End Property

    Public Overridable Property Column() As Byte
        Get
            Return mcolumnPositionInit
        End Get
        Set(ByVal value As Byte)
            mcolumnPositionInit = value
        End Set
    End Property

    ''' <summary>
    ''' Reads the row of one move entry. After GenerateMoves, the valid entries are 1 to
    ''' NumberOfMoves, and an index above 28 raises an out-of-range error.
    ''' </summary>
    Public Overridable Function GetMoveRow(ByVal length As Byte) As Byte
        'Valeur indiquant la ligne de l'element du tableau des deplacements.
        GetMoveRow = subPossibilities_r_c_d(length, 0)
    End Function

    Public Overridable Sub SetMoveRow(ByVal length As Byte, ByVal Value As Byte)
        subPossibilities_r_c_d(length, 0) = Value
    End Sub

    ''' <summary>
    ''' The ByRef index is only read here, never written back.
    ''' </summary>
    Public Overridable Function GetMoveColumn(ByRef length As Byte) As Byte
        'Valeur indiquant la colonne de l'element du tableau des deplacements.
        GetMoveColumn = subPossibilities_r_c_d(length, 1)
    End Function

    Public Overridable Sub SetMoveColumn(ByVal length As Byte, ByVal Value As Byte)
        subPossibilities_r_c_d(length, 1) = Value
    End Sub

    Public Overridable Function GetMoveFlag(ByRef length As Byte) As Byte
        'Valeur indiquant le type de l'element du tableau des deplacements.
        GetMoveFlag = subPossibilities_r_c_d(length, 2)
    End Function

    Public Overridable Sub SetMoveFlag(ByVal length As Byte, ByVal Value As Byte)
        subPossibilities_r_c_d(length, 2) = Value
    End Sub

    ''' <summary>
    ''' Reads from the capture list filled by GenerateCaptures. Bound the index with the count that
    ''' call returns, since GenerateCaptures does not update NumberOfMoves.
    ''' </summary>
    Public Overridable Function GetCaptureRow(ByRef length As Byte) As Byte
        GetCaptureRow = valideSub(length, 0)
    End Function

    Public Overridable Sub SetCaptureRow(ByVal length As Byte, ByVal Value As Byte)
        valideSub(length, 0) = Value
    End Sub

    Public Overridable Function GetCaptureColumn(ByRef length As Byte) As Byte
        GetCaptureColumn = valideSub(length, 1)
    End Function

    Public Overridable Sub SetCaptureColumn(ByVal length As Byte, ByVal Value As Byte)
        valideSub(length, 1) = Value
    End Sub

    ''' <summary>
    ''' Moves the piece to entry Value_d of the move list. Example: after GenerateMoves returns 3,
    ''' values 1 to 3 are accepted, while 4 shows a message and returns False.
    ''' </summary>
    Public Overridable Function SelectMove(ByRef Value_d As Byte) As Boolean
        On Error GoTo L1
        SelectMove = False

        'Verifie le nombre d'element dans le tableau.
        If Value_d > mnumberofsubpossibilities Then
            MsgBox("Valeur " & CStr(Value_d) & " out ofindex. Only " & CStr(mnumberofsubpossibilities))
            Exit Function
        End If

        ' The old cell is cleared before the position changes. If a later step raises an error,
        ' the handler returns False and the old cell stays cleared.
        Call BoardState.SetCell(mrowPositionInit, mcolumnPositionInit, 0, 0)

        mactive = True
        mrowPositionInit = subPossibilities_r_c_d(Value_d, 0)
        mcolumnPositionInit = subPossibilities_r_c_d(Value_d, 1)

        ' The new cell is written with the piece's phase and counter, so both must already hold
        ' their intended values when the move is made.
        Call BoardState.SetCell(mrowPositionInit, mcolumnPositionInit, mphase, mcounter)

        Return True
L0:
        Exit Function
' Any runtime error, such as an index above 28, lands here. Resume L0 then exits with the False
' set at the start.
L1:
        MsgBox("Valeur " & Err.Description)
        Resume L0
    End Function

    ''' <summary>
    ''' Moves to any given square without checking the move list, using the same clear-then-set
    ''' order as SelectMove. An exception from BoardState is shown in a message and the result is
    ''' False.
    ''' </summary>
    Public Overridable Function TryMoveTo(ByRef Value_r As Byte, ByRef Value_c As Byte) As Boolean
        Dim isValide As Boolean = False
        Try
            'Libere la case actuelle.
            Call BoardState.SetCell(mrowPositionInit, mcolumnPositionInit, 0, 0)

            mactive = True
            mrowPositionInit = Value_r
            mcolumnPositionInit = Value_c

            'Occupe la nouvelle case.
            Call BoardState.SetCell(mrowPositionInit, mcolumnPositionInit, mphase, mcounter)

            isValide = True
        Catch ex As Exception
            MsgBox("" & ex.Message)
        End Try
        Return isValide
    End Function

    ''' <summary>
    ''' Takes the piece off the board: its cell is cleared, it returns to (0,0) and it is marked
    ''' inactive. GenerateMoves and GenerateCaptures then return 0 until SelectMove or TryMoveTo
    ''' reactivates it.
    ''' </summary>
    Public Overridable Sub ResetPosition()
        On Error GoTo L1
        Call BoardState.SetCell(mrowPositionInit, mcolumnPositionInit, 0, 0)
        mactive = False
        mrowPositionInit = 0
        mcolumnPositionInit = 0
L0:
        Exit Sub
L1:
        MsgBox(mname & " " & Err.Description)
        Resume L0
    End Sub

    ''' <summary>
    ''' Base move generator. It steps Counter columns along the same row and, if GetCell returns 0,
    ''' records that cell as entry 1 with flag 1. The count is stored in NumberOfMoves so SelectMove
    ''' can bound its index.
    ''' </summary>
    Public Overridable Function GenerateMoves() As Byte
        Dim count As Byte = 0
        Dim row As Short, column As Short, returned As Short

        If IsActive Then
            row = mrowPositionInit
            column = mcolumnPositionInit + Counter
            returned = BoardState.GetCell(row, column, Counter)
            If returned = 0 Then
                count += 1
                subPossibilities_r_c_d(count, 0) = CByte(row)
                subPossibilities_r_c_d(count, 1) = CByte(column)
                subPossibilities_r_c_d(count, 2) = 1
                ' A second step is tried only when the first cell was empty and the piece stands
                ' either on column 2 with Counter 1, or on column 7 with any Counter. Example:
                ' column 2 with Counter 1 checks column 3, then column 4; column 7 with Counter -1
                ' checks column 6, then column 5.
                If (mcolumnPositionInit = 2 And Counter = 1) Or mcolumnPositionInit = 7 Then
                    column = CShort(mcolumnPositionInit + 2 * Counter)
                    returned = BoardState.GetCell(row, column, Counter)
                    If returned = 0 Then
                        count += 1
                        subPossibilities_r_c_d(count, 0) = CByte(row)
                        subPossibilities_r_c_d(count, 1) = CByte(column)
                        subPossibilities_r_c_d(count, 2) = 1
                    End If
                End If
            End If
        End If

        ' This is written even when the piece is inactive, so NumberOfMoves then becomes 0.
        mnumberofsubpossibilities = count
        Return count
    End Function

    ''' <summary>
    ''' Checks one cell, Counter columns away on the same row and only inside 1 to 8. If GetCell
    ''' returns a value equal to Counter, that cell becomes capture entry 1 with flag 2. The result
    ''' is at most 1, and NumberOfMoves is not touched.
    ''' </summary>
    Public Overridable Function GenerateCaptures() As Byte
        Dim row As Short, column As Short
        Dim count As Byte = 0
        Dim returned As Short

        If IsActive Then
            row = mrowPositionInit
            column = mcolumnPositionInit + Counter
            If row >= 1 And row <= 8 And column >= 1 And column <= 8 Then
                returned = BoardState.GetCell(row, column, Counter)
                If returned = Counter Then
                    count += 1
                    valideSub(count, 0) = CByte(row)
                    valideSub(count, 1) = CByte(column)
                    valideSub(count, 2) = 2
                End If
            End If
        End If

        Return count
    End Function
End Class

''' <summary>
''' Represents a rook.
''' </summary>
<System.Runtime.InteropServices.ProgId("Rook_NET.Rook")>
Public NotInheritable Class Rook : Inherits ChessPiece

    ''' <summary>
    ''' Every rook is created with the name ROOK and side 6.
    ''' </summary>
    Public Sub New()
        MyBase.New("ROOK", 6)
    End Sub

    ''' <summary>
    ''' Walks four rays from the current square in this order: row up, column down, row down, column
    ''' up. Each ray records empty cells (GetCell returns 0) with flag 1 and ends at the first
    ''' nonzero cell, which is also recorded, with flag 2, when it equals -Counter. Entry numbers
    ''' carry on across rays: if the first ray finds two empty cells and then a -Counter cell,
    ''' entries 1 and 2 get flag 1, entry 3 gets flag 2, and the next ray starts at entry 4.
    ''' </summary>
    Public Overrides Function GenerateMoves() As Byte
        Dim count As Byte = 0
        Dim horizontal As Short, vertical As Short
        Dim found As Boolean
        Dim returned As Short

        If IsActive Then
            'Verifier le deplacement en arriere de la tour.
            found = False
            horizontal = MyBase.Row
            vertical = MyBase.Column
            ' No 1 to 8 test is made in these loops. Each ray ends only when GetCell returns a
            ' nonzero value, so its length depends on what GetCell returns past the board edge.
            Do Until found
                horizontal += 1
                returned = BoardState.GetCell(horizontal, vertical, Counter)
                If returned = 0 Then
                    'Pour la case vide: la tour peut avancer.
                    count += 1
                    MyBase.SetMoveRow(count, CByte(horizontal))
                    MyBase.SetMoveColumn(count, CByte(vertical))
                    MyBase.SetMoveFlag(count, 1)
                Else
                    If returned = -Counter Then
                        'La tour peut manger la piece ennemie.
                        count += 1
                        MyBase.SetMoveRow(count, CByte(horizontal))
                        MyBase.SetMoveColumn(count, CByte(vertical))
                        MyBase.SetMoveFlag(count, 2)
                    End If
                    found = True
                End If
            Loop
            'Verifier le deplacement a gauche de la tour.
            found = False
            ' Each ray restarts from the piece's own square; only count carries over from the
            ' previous ray.
            horizontal = MyBase.Row
            vertical = MyBase.Column
            Do Until found
                vertical -= 1
                returned = BoardState.GetCell(horizontal, vertical, Counter)
                If returned = 0 Then
                    'Pour la case vide: la tour peut avancer.
                    count += 1
                    MyBase.SetMoveRow(count, CByte(horizontal))
                    MyBase.SetMoveColumn(count, CByte(vertical))
                    MyBase.SetMoveFlag(count, 1)
                Else
                    If returned = -Counter Then
                        'La tour peut manger la piece ennemie.
                        count += 1
                        MyBase.SetMoveRow(count, CByte(horizontal))
                        MyBase.SetMoveColumn(count, CByte(vertical))
                        MyBase.SetMoveFlag(count, 2)
                    End If
                    found = True
                End If
            Loop
            'Verifier le deplacement en avant de la tour.
            found = False
            horizontal = MyBase.Row
            vertical = MyBase.Column
            Do Until found
                horizontal -= 1
                returned = BoardState.GetCell(horizontal, vertical, Counter)
                If returned = 0 Then
                    'Pour la case vide: la tour peut avancer.
                    count += 1
                    MyBase.SetMoveRow(count, CByte(horizontal))
                    MyBase.SetMoveColumn(count, CByte(vertical))
                    MyBase.SetMoveFlag(count, 1)
                Else
                    If returned = -Counter Then
                        'La tour peut manger la piece ennemie.
                        count += 1
                        MyBase.SetMoveRow(count, CByte(horizontal))
                        MyBase.SetMoveColumn(count, CByte(vertical))
                        MyBase.SetMoveFlag(count, 2)
                    End If
                    found = True
                End If
            Loop
            'Verifier le deplacement a droite de la tour.
            found = False
            horizontal = MyBase.Row
            vertical = MyBase.Column
            Do Until found
                vertical += 1
                returned = BoardState.GetCell(horizontal, vertical, Counter)
                If returned = 0 Then
                    'Pour la case vide: la tour peut avancer.
                    count += 1
                    MyBase.SetMoveRow(count, CByte(horizontal))
                    MyBase.SetMoveColumn(count, CByte(vertical))
                    MyBase.SetMoveFlag(count, 1)
                Else
                    If returned = -Counter Then
                        'La tour peut manger la piece ennemie.
                        count += 1
                        MyBase.SetMoveRow(count, CByte(horizontal))
                        MyBase.SetMoveColumn(count, CByte(vertical))
                        MyBase.SetMoveFlag(count, 2)
                    End If
                    found = True
                End If
            Loop
        End If

        'Retourne le nombre de possibilites de deplacement.
        MyBase.NumberOfMoves = count
        ' NumberOfMoves has just been set to this count, and SelectMove uses it as its upper
        ' bound.
        Return count
    End Function

    ''' <summary>
    ''' Looks along the same four rays for the first cell whose GetCell value equals Counter. Unlike
    ''' GenerateMoves, other nonzero cells do not end a ray. The walk continues past them until a
    ''' match is recorded or the coordinate leaves 1 to 8, so each ray gives at most one entry and
    ''' the total is at most 4.
    ''' </summary>
    Public Overrides Function GenerateCaptures() As Byte
        Dim horizontal As Short, vertical As Short
        Dim count As Byte = 0
        Dim found As Boolean
        Dim returned As Short

        If IsActive Then
            'Verifier la capture en arriere de la tour.
            found = False
            horizontal = MyBase.Row
            vertical = MyBase.Column
            Do Until found
                horizontal += 1
                ' The bounds test comes before GetCell, so only squares inside 1 to 8 on both axes
                ' are ever queried here. Leaving the board ends the ray without adding an entry.
                If horizontal >= 1 And horizontal <= 8 And vertical >= 1 And vertical <= 8 Then
                    returned = BoardState.GetCell(horizontal, vertical, Counter)
                    If returned = Counter Then
                        count += 1
                        ' Only row and column are stored; Rook never writes the flag column of the
                        ' capture list.
                        MyBase.SetCaptureRow(count, CByte(horizontal))
                        MyBase.SetCaptureColumn(count, CByte(vertical))
                        found = True
                    End If
                Else
                    found = True
                End If
            Loop
            'Verifier la capture a gauche de la tour.
            found = False
            horizontal = MyBase.Row
            vertical = MyBase.Column
            Do Until found
                vertical -= 1
                If horizontal >= 1 And horizontal <= 8 And vertical >= 1 And vertical <= 8 Then
                    returned = BoardState.GetCell(horizontal, vertical, Counter)
                    If returned = Counter Then
                        count += 1
                        MyBase.SetCaptureRow(count, CByte(horizontal))
                        MyBase.SetCaptureColumn(count, CByte(vertical))
                        found = True
                    End If
                Else
                    found = True
                End If
            Loop
            'Verifier la capture en avant de la tour.
            found = False
            horizontal = MyBase.Row
            vertical = MyBase.Column
            Do Until found
                horizontal -= 1
                If horizontal >= 1 And horizontal <= 8 And vertical >= 1 And vertical <= 8 Then
                    returned = BoardState.GetCell(horizontal, vertical, Counter)
                    If returned = Counter Then
                        count += 1
                        MyBase.SetCaptureRow(count, CByte(horizontal))
                        MyBase.SetCaptureColumn(count, CByte(vertical))
                        found = True
                    End If
                Else
                    found = True
                End If
            Loop
            'Verifier la capture a droite de la tour.
            found = False
            horizontal = MyBase.Row
            vertical = MyBase.Column
            Do Until found
                vertical += 1
                If horizontal >= 1 And horizontal <= 8 And vertical >= 1 And vertical <= 8 Then
                    returned = BoardState.GetCell(horizontal, vertical, Counter)
                    If returned = Counter Then
                        count += 1
                        MyBase.SetCaptureRow(count, CByte(horizontal))
                        MyBase.SetCaptureColumn(count, CByte(vertical))
                        found = True
                    End If
                Else
                    found = True
                End If
            Loop
        End If

        Return count
    End Function
End Class
