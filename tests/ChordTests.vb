Imports PririTro

Public Class ChordTests

    <Fact>
    Public Sub FrettedCMajorIsNamedCM()
        Dim C As New Chord
        C.SetupAndClear(True, "#", "b", 6, "E,A,D,G,B,E,", True, 5)
        ' x32010
        C.Fret(2, 3, "CL1", Color.Black, "")
        C.Fret(3, 2, "CL1", Color.Black, "")
        C.Fret(4, 0, "CL1", Color.Black, "")
        C.Fret(5, 1, "CL1", Color.Black, "")
        C.Fret(6, 0, "CL1", Color.Black, "")
        Assert.Equal("CM", C.GetName())
        Assert.Equal("C", C.CurrentRootNote)
    End Sub

End Class
