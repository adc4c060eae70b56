Imports PririTro

Public Class ChartTests

    <Fact>
    Public Sub MainFormLoadsAnEmptySixStringDiagramAndDrawsIt()
        ' A fresh main form starts as an empty six-string, five-fret chord chart with the default
        ' E tuning and automatic chord names and string notes.
        Dim Main As frmMain = FreshMainForm()
        Assert.Equal(6, Main.CurrentChord.Strings)
        Assert.Equal(5, Main.CurrentChord.Frets)
        Assert.Equal("Default Tuning: E A D G B E", Main.cmdTuning.Text)
        Assert.Equal("Chord Tuning in use: E A D G B E", Main.lblCurrentTuning.Text)
        Assert.Equal("Auto Chord Names", Main.tlChord.Text)
        Assert.Equal("Auto String Notes", Main.tlNotes.Text)
        ' The first string runs down from the top line at b = 51, t = 62 on the 264 x 304 chart.
        Dim Chart As Bitmap = CType(Main.picChart.Image, Bitmap)
        Assert.Equal(Main.picChart.Size, Chart.Size)
        ' x = 51 falls on the first string's line and x = 70 between strings, so the chart was
        ' really drawn and not only sized.
        Assert.Equal(Color.Black.ToArgb, Chart.GetPixel(51, 100).ToArgb)
        Assert.Equal(Color.White.ToArgb, Chart.GetPixel(70, 100).ToArgb)
    End Sub

    <Fact>
    Public Sub SettingsNeverChangedComeBackAfterTheyAreSaved()
        ' As on the first start: no saved settings, and the program saves them on exit.
        For Each Saved As String In IO.Directory.GetFiles(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "user.config", IO.SearchOption.AllDirectories)
            ' Only this test program's saved settings are removed, so the form starts as on a
            ' first run, with every setting at its default.
            If Saved.Contains("PririTro.Tests") Then IO.File.Delete(Saved)
        Next
        PririTro.My.Settings.Reload()
        Dim Main As frmMain = Nothing
        ' Two starts: the second reads back what the first saved, and only because the
        ' SettingsSaving handler writes unchanged defaults does it get the default tuning rather
        ' than empty text.
        For Start As Integer = 1 To 2
            ' Clearing the default instance makes My.Forms build a new frmMain, which reads the
            ' reloaded settings.
            PririTro.My.Forms.frmMain = Nothing
            Main = PririTro.My.Forms.frmMain
            Main.Show()
            PririTro.My.Settings.Save()
            PririTro.My.Settings.Reload()
        Next
        Assert.Equal("Default Tuning: E A D G B E", Main.cmdTuning.Text)
        Assert.Equal("E", Main.CurrentChord.CalculateNote(1, 0))
    End Sub

    <Fact>
    Public Sub SaveGraphicWritesAPngOfTheRequestedWidth()
        Dim Main As frmMain = FreshMainForm()
        Dim FileName As String = IO.Path.Combine(NewTempFolder(), "chart.png")
        Main.SaveGraphic(Main.CurrentChord, FileName, 120)
        Using Saved As Image = Image.FromFile(FileName)
            Assert.Equal(Imaging.ImageFormat.Png, Saved.RawFormat)
            Assert.Equal(120, Saved.Width)
            ' Height keeps the chart's aspect ratio: with the 264 x 304 chart, 120 * 304 / 264 =
            ' 138.18, which CInt rounds to 138.
            Assert.Equal(CInt(120 * Main.picChart.Height / Main.picChart.Width), Saved.Height)
        End Using
    End Sub

    <Fact>
    Public Sub NumberToRomanWritesSubtractiveNumerals()
        Dim Main As frmMain = FreshMainForm()
        ' 3 is written additively; 4 and 9 use the subtractive pairs IV and IX, and 14 is X
        ' followed by IV.
        Assert.Equal("III", Main.NumberToRoman(3))
        Assert.Equal("IV", Main.NumberToRoman(4))
        Assert.Equal("IX", Main.NumberToRoman(9))
        Assert.Equal("XIV", Main.NumberToRoman(14))
    End Sub

End Class
