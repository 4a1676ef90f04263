''' <summary>
''' Holds two shared strings equal to the ProgIds given to Pawn and Knight.
''' </summary>
Public NotInheritable Class Labels

    Public Shared PrimaryText As String = "Pawn_NET.Pawn"
    Public Shared SecondaryText As String = "Knight_NET.Knight"

End Class
