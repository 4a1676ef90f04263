''' <summary>
''' Checks the board map that RunConsistencyChecks writes to the debug output after NewGame: one
''' line per rank, rank 8 first, where each cell is a marker string followed by its Cells index.
''' </summary>
Public Class BoardMapTests

    <Fact>
    Public Sub TheBoardMapGoesToTheDebugOutputRank8First()
        Game.NewGame()
        Dim output As New IO.StringWriter
        Dim listener As New TextWriterTraceListener(output)
        ' Removing the listener in Finally keeps it from collecting output in later tests, even if
        ' the checks throw.
        Debug.Listeners.Add(listener)
        Try
            BoardEngine.RunConsistencyChecks()
        Finally
            Debug.Listeners.Remove(listener)
        End Try

        Dim black As String = StringDecoder.GetString(1046110427)
        Dim other As String = StringDecoder.GetString(1046110435)
        Dim format As String = StringDecoder.GetString(1046110443)
        Dim rank8, rank5, rank1 As String
        rank8 = "" : rank5 = "" : rank1 = ""
        For file As Integer = 1 To 8
            ' After NewGame, rank 8 holds Cells 25 to 32, so file 1 expects 25; empty rank 5
            ' prints 0.
            rank8 &= black & (24 + file).ToString(format)
            rank5 &= other & 0.ToString(format)
            rank1 &= other & file.ToString(format)
        Next
        Dim lines() As String = output.ToString().Split(New String() {Environment.NewLine}, StringSplitOptions.None)
        ' All eight WriteLine calls end in a newline, so Split also returns a ninth, empty string.
        Assert.Equal(9, lines.Length)
        Assert.Equal(rank8, lines(0))
        Assert.Equal(rank5, lines(3))
        Assert.Equal(rank1, lines(7))
    End Sub

End Class
