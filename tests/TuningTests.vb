Imports PririTro

Public Class TuningTests

    <Fact>
    Public Sub TuningDictionarySavesAndLoadsBackReplacingTheSameName()
        Dim Folder As String = NewTempFolder()
        Dim Saved As New TuningDictionary
        Saved.Name = "Drop D"
        Saved.Strings = 6
        Saved.Tuning = "C,A,D,G,B,E,"
        Saved.Save(Folder)
        ' Saving again under the same name with a changed tuning must overwrite the first file,
        ' not add a second one.
        Saved.Tuning = "D,A,D,G,B,E,"
        Saved.Save(Folder)
        Dim Files() As String = IO.Directory.GetFiles(Folder)
        ' A single file named from Name plus .tun after two saves shows the second save replaced
        ' the first.
        Assert.Equal(New String() {IO.Path.Combine(Folder, "Drop D.tun")}, Files)
        Dim Loaded As New TuningDictionary
        Loaded.Load(Files(0))
        Assert.Equal("Drop D", Loaded.Name)
        Assert.Equal(6, Loaded.Strings)
        ' The tuning read back is the second save's, so the file holds the overwritten content.
        Assert.Equal("D,A,D,G,B,E,", Loaded.Tuning)
    End Sub

End Class
