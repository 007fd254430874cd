''' <summary>
''' Checks Form1's conversion between note names and MIDI numbers: upward placement from middle C,
''' skipped words, the 127 limit, and the round trip.
''' </summary>
Public Class NoteTests

    Private Shared Function Notes(ByVal Text As String) As Integer()
        Return Form1.ScaleStrToNotes(Text, Form1.ScalConvM.ByNames)
    End Function

    <Fact>
    Sub NoteNames_GoUpwardFromMiddleCAndBackToTheSameNames()
        Assert.Equal({60, 62, 64}, Notes("C D E"))
        Assert.Equal({67, 69, 71, 72}, Notes("G A B C"))
        Assert.Equal("C D E", Form1.NotesToScaleStr({60, 62, 64, 0, 0, 0, 0, 0}, Form1.ScalConvM.ByNames))
        Assert.Equal("G A B C", Form1.NotesToScaleStr(Notes("G A B C"), Form1.ScalConvM.ByNames))
    End Sub

    <Fact>
    Sub NoteNames_SkipWordsThatAreNoNoteAndStayWithinMidiRange()
        Assert.Equal({60, 62}, Notes("  C  x H#  D "))
        Assert.Empty(Notes("Cb"))
        ' Sixteen alternating names climb until B would pass 127. After that, the notes stay at
        ' 120 and 119.
        Dim Climb As String = String.Join(" ", Enumerable.Repeat("C B", 8))
        Assert.All(Notes(Climb), Sub(n) Assert.InRange(n, 60, 127))
        Assert.Equal(Climb, Form1.NotesToScaleStr(Notes(Climb), Form1.ScalConvM.ByNames))
    End Sub

End Class
