Imports PririTro

Public Class ChordTests

    <Fact>
    Public Sub FrettedChordsAreNamedFromTheirRoot()
        Dim C As New Chord
        ' Strings are numbered from the low E, so x32010 sounds C on A, E on D, open G, C on B and
        ' open E, a triad rooted on C.
        C.SetupAndClear(True, "#", "b", 6, "E,A,D,G,B,E,", True, 5)
        ' x32010
        C.Fret(2, 3, "CL1", Color.Black, "")
        C.Fret(3, 2, "CL1", Color.Black, "")
        C.Fret(4, 0, "CL1", Color.Black, "")
        C.Fret(5, 1, "CL1", Color.Black, "")
        C.Fret(6, 0, "CL1", Color.Black, "")
        Assert.Equal("CM", C.GetName())
        Assert.Equal("C", C.CurrentRootNote)
        ' x3445x: C, F#, B and E make the four-note major seventh with a flattened fifth.
        C.SetupAndClear(True, "#", "b", 6, "E,A,D,G,B,E,", True, 5)
        C.Fret(2, 3, "CL1", Color.Black, "")
        C.Fret(3, 4, "CL1", Color.Black, "")
        C.Fret(4, 4, "CL1", Color.Black, "")
        C.Fret(5, 5, "CL1", Color.Black, "")
        Assert.Equal("Cmaj7b5", C.GetName())
    End Sub

    <Fact>
    Public Sub AllNotesListANaturalBesideItsFlat()
        Dim C As New Chord
        C.SetupAndClear(False, "#", "b", 6, "E,A,D,G,B,E,", True, 5)
        ' One fret above A is the note between A and B; with False as the first argument it is
        ' written Bb, listed before the open B string.
        C.Fret(2, 1, "CL1", Color.Black, "")
        C.Fret(5, 0, "CL1", Color.Black, "")
        Assert.Equal("Bb,B,", C.GetAllNotes())
    End Sub

End Class
