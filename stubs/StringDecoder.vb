' Stand-in for the program's hidden string table. It decodes nothing: each id comes back as its
' own digits, so every id gives a distinct text and a Name set and looked up by the same id meets.
Module StringDecoder

    Function GetString(ByVal id As Integer) As String
        Return id.ToString()
    End Function

End Module
