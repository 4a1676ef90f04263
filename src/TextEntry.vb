''' <summary>
''' Appends text to the shared text view, clearing it on "l" and keeping at most 2048 characters.
''' </summary>
Module TextEntry

    Sub AppendInput(ByRef wert As String)
        On Error GoTo Err
        Dim f2 As TextViewForm
        f2 = TextViewForm.GetInstance()
        If wert = "l" Then
            f2.Display.Text = String.Empty
        Else
            ' Example: 2000 existing characters plus 100 new ones keeps the last 2048, dropping
            ' the oldest 52.
            If f2.Display.Text.Length + wert.Length > 2048 Then
                f2.Display.Text = Microsoft.VisualBasic.Right(f2.Display.Text & wert, 2048)
            Else
                f2.Display.Text = f2.Display.Text & wert
            End If
            SendKeys.Send("{END}")              ' rein grafisch
        End If
        Exit Sub
Err:    MsgBox("Fehler in lr:" & Err.Description)
        Stop
    End Sub
End Module
