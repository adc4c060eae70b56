Imports PririTro

Public Class EditTests

    ''' <summary>
    ''' Gives a new main form with C major clicked in, string 1 left unplayed, for the tests that
    ''' need a finished chord.
    ''' </summary>
    Private Function CMajorByClicks() As frmMain
        Dim Main As frmMain = FreshMainForm()
        ' x32010
        ClickFret(Main, 2, 3)
        ClickFret(Main, 3, 2)
        ClickFret(Main, 4, 0)
        ClickFret(Main, 5, 1)
        ClickFret(Main, 6, 0)
        Return Main
    End Function

    <Fact>
    Public Sub ClickedCMajorIsNamedWithItsNotesUnderTheStrings()
        Dim Main As frmMain = CMajorByClicks()
        Assert.Equal("CM", Main.CurrentChord.UserChordName)
        Dim Notes As String = ""
        ' The unplayed low E has no note, which gives the leading comma in the expected text.
        For StringNo As Integer = 1 To 6
            Notes &= Main.CurrentChord.StringNote(StringNo) & ","
        Next
        Assert.Equal(",C,E,G,C,E,", Notes)
        ' String 4 is played open, so the nut shows O.
        Assert.Equal("O", Main.CurrentChord.NutText(4))
        ' The large dot sits at string 2, fret 3.
        Assert.Equal(Color.Black.ToArgb, CType(Main.picChart.Image, Bitmap).GetPixel(87, 155).ToArgb)
        ' Copying to favorites becomes possible once the diagram holds a chord.
        Assert.True(Main.CopyCurrentToFavoritesToolStripMenuItem.Enabled)
    End Sub

    <Fact>
    Public Sub SecondClickOnTheSameSpotUnmarksIt()
        Dim Main As frmMain = FreshMainForm()
        ClickFret(Main, 2, 3)
        ' A second click on the same spot toggles the mark off rather than stacking another.
        ClickFret(Main, 2, 3)
        Assert.False(Main.CurrentChord.GetFret(2, 3))
        ' With no mark left on it, string 2 is muted at the nut.
        Assert.Equal("X", Main.CurrentChord.NutText(2))
        ' An empty diagram cannot be copied to the favorites.
        Assert.False(Main.CopyCurrentToFavoritesToolStripMenuItem.Enabled)
    End Sub

    <Fact>
    Public Sub RightClickPutsABarreToTheLastStringButNotOnTheOpenStrings()
        Dim Main As frmMain = FreshMainForm()
        ' A right-click on the open-string row, fret 0, makes no barre.
        ClickFret(Main, 2, 0, MouseButtons.Right)
        Assert.False(Main.CurrentChord.HasBarre1)
        ' At fret 1 the barre runs from the clicked string 2 to the last string, 6, as the
        ' following asserts check.
        ClickFret(Main, 2, 1, MouseButtons.Right)
        Assert.True(Main.CurrentChord.HasBarre1)
        Assert.Equal(1, Main.CurrentChord.BarreFret(1))
        Assert.Equal(2, Main.CurrentChord.BarreLeft(1))
        Assert.Equal(6, Main.CurrentChord.BarreRight(1))
        Main.cmdNoBar.PerformClick()
        Assert.False(Main.CurrentChord.HasBarre1)
    End Sub

    <Fact>
    Public Sub UpStopsAtTheFirstFretAndDownMovesTheNames()
        Dim Main As frmMain = CMajorByClicks()
        ' TopFret is already 1, so Up changes nothing and the name stays CM.
        Main.cmdUp.PerformClick()
        Assert.Equal(1, Main.CurrentChord.TopFret)
        Assert.Equal("CM", Main.CurrentChord.UserChordName)
        ' Down starts the window at fret 2, so every mark sounds one fret higher: string 2's mark
        ' is now at fret 4, A plus four semitones, C#.
        Main.cmdDown.PerformClick()
        Assert.Equal(2, Main.CurrentChord.TopFret)
        Assert.NotEqual("CM", Main.CurrentChord.UserChordName)
        Assert.Equal("C#", Main.CurrentChord.StringNote(2))
    End Sub

    <Fact>
    Public Sub ClearEmptiesTheDiagram()
        Dim Main As frmMain = CMajorByClicks()
        ' Clear removes the marks and the name alike, so no note is left.
        Main.cmdClear.PerformClick()
        Assert.Equal("", Main.CurrentChord.GetAllNotes)
        Assert.Equal("", Main.CurrentChord.UserChordName)
    End Sub

    <Fact>
    Public Sub ChosenDecorationAndItsColourAreRememberedAndDrawn()
        Dim Main As frmMain = FreshMainForm()
        ' SL2 is picked first, so the red chosen through the colour dialog belongs to SL2 alone.
        ClickOn(Main.picSL2)
        Main.ColorDialog1.Color = Color.Red
        ' OK is arranged before cmdColor because the click opens the colour dialog modally.
        PressOnNextDialog("OK")
        Main.cmdColor.PerformClick()
        ClickOn(Main.picCL1)
        ' CL1 shows its own black and SL2 shows red again, so each decoration remembers its
        ' colour.
        Assert.Equal(Color.Black.ToArgb, Main.cmdColor.BackColor.ToArgb)
        ClickOn(Main.picSL2)
        Assert.Equal(Color.Red.ToArgb, Main.cmdColor.BackColor.ToArgb)
        ' The new mark takes the selected decoration and its colour as layer 1 of that spot's
        ' stack.
        ClickFret(Main, 3, 2)
        Assert.Equal("SL2", Main.CurrentChord.GetStackName(3, 2, 1))
        Assert.Equal(Color.Red.ToArgb, Main.CurrentChord.GetStackColor(3, 2, 1).ToArgb)
    End Sub

    <Fact>
    Public Sub EveryToolboxDecorationIsPickedAndMarksTheChart()
        Dim Main As frmMain = FreshMainForm()
        ' cmdDecorate shows the toolbox, whose picture boxes are named pic followed by each code.
        Main.cmdDecorate.PerformClick()
        For Each Code As String In New String() {"CL1", "CL2", "CL3", "CS1", "CS2", "CS3", "SL1", "SL2", "SL3", "SS1", "SS2", "SS3", _
                                                 "DL1", "DL2", "DL3", "DS1", "DS2", "DS3", "StL1", "StL2", "StL3", "StS1", "StS2", "StS3", "MuteX"}
            ClickOn(Main.Controls("pic" & Code))
            ' Clearing before each click leaves only the new decoration at string 1, fret 1.
            Main.cmdClear.PerformClick()
            ClickFret(Main, 1, 1)
            Assert.Equal(Code, Main.CurrentChord.GetFretStack(1, 1))
        Next
        ' Free text is asked for in a dialog; the handler types into every text box there and
        ' presses the accept button.
        ClickOn(Main.picFreeText)
        Main.cmdClear.PerformClick()
        For Each Typed As String In New String() {"p1", "p2"}
            AnswerNextDialog(Sub(Dialog)
                                 For Each Box As Control In Dialog.Controls
                                     If TypeOf Box Is TextBox Then Box.Text = Typed
                                 Next
                                 CType(Dialog.AcceptButton, Button).PerformClick()
                             End Sub)
            ClickFret(Main, 1, 1)
            ' Other text on the same spot replaces the first.
            Assert.Equal("FreeText", Main.CurrentChord.GetFretStack(1, 1))
            Assert.Equal(Typed, Main.CurrentChord.GetStackText(1, 1, 1))
        Next
    End Sub

    <Fact>
    Public Sub ToolboxAloneChangesTheWidthAndTheChartRefitsToTheHeight()
        Dim Main As frmMain = FreshMainForm()
        ' While the toolbox is hidden the width is held at MinimumSize, so setting it to 420 does
        ' not stick.
        Assert.Equal(Main.MinimumSize.Width, Main.Width)
        Main.Width = 420
        Assert.Equal(Main.MinimumSize.Width, Main.Width)
        Main.cmdDecorate.PerformClick()
        ' Showing the toolbox widens the form to MaximumSize, and hiding it returns it to the
        ' minimum.
        Assert.Equal(Main.MaximumSize.Width, Main.Width)
        Assert.Equal("Hide Toolbox", Main.cmdDecorate.Text)
        Main.cmdDecorate.PerformClick()
        Assert.Equal(Main.MinimumSize.Width, Main.Width)
        Main.Height = Main.Height + 100
        ' OnResizeEnd is invoked by reflection to run the form's handling of a finished user
        ' resize, which refits the chart image to the control.
        GetType(Form).GetMethod("OnResizeEnd", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Main, New Object() {EventArgs.Empty})
        Assert.Equal(Main.picChart.Size, Main.picChart.Image.Size)
        ' The chart takes all of the extra height: 304 + 100 = 404.
        Assert.Equal(404, Main.picChart.Height)
    End Sub

    <Fact>
    Public Sub NameAreaOpensTheCustomNameDialog()
        Dim Main As frmMain = CMajorByClicks()
        AnswerNextDialog(Sub(Dialog)
                             Dim NameDialog As frmUserName = CType(Dialog, frmUserName)
                             NameDialog.txtUserName.Text = "C major"
                             NameDialog.cmdDone.PerformClick()
                         End Sub)
        ' A mouse-down near the top of the chart, at y = 10, opens the name dialog, and a typed
        ' name switches naming to manual.
        MouseDownOn(Main.picChart, MouseButtons.Left, 100, 10)
        Assert.Equal("C major", Main.CurrentChord.UserChordName)
        Assert.Equal("Manual Chord Names", Main.tlChord.Text)
    End Sub

    <Fact>
    Public Sub NotesAreaOpensTheStringTextDialog()
        Dim Main As frmMain = CMajorByClicks()
        AnswerNextDialog(Sub(Dialog)
                             Dim NotesDialog As frmUserNotes = CType(Dialog, frmUserNotes)
                             NotesDialog.txtString2.Text = "3"
                             NotesDialog.cmdDone.PerformClick()
                         End Sub)
        ' A mouse-down near the bottom, at y = 260, opens the string text dialog; the chord's
        ' default member returns the text under string 2.
        MouseDownOn(Main.picChart, MouseButtons.Left, 100, 260)
        Assert.Equal("3", Main.CurrentChord(2))
        Assert.Equal("Manual String Text", Main.tlNotes.Text)
    End Sub

End Class
