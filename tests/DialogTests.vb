Imports PririTro

Public Class DialogTests

    <Fact>
    Public Sub SavedOptionsReachTheDiagramAndOptionsOpensAgain()
        Dim Main As frmMain = FreshMainForm()
        ' A mark at string 2, fret 3 is placed first to check that it survives the change of
        ' string count.
        ClickFret(Main, 2, 3)
        ' As a user would, wait until the font list has loaded.
        Dim WaitForFonts = Sub(Options As frmOptions)
                               Dim Waited As Stopwatch = Stopwatch.StartNew()
                               ' The loop gives up after 10 seconds, so a font list that never
                               ' loads fails the asserts instead of hanging the run; DoEvents
                               ' keeps the form's messages flowing meanwhile.
                               Do While Not Options.cboFonts.Enabled And Waited.ElapsedMilliseconds < 10000
                                   Application.DoEvents()
                               Loop
                           End Sub
        AnswerNextDialog(Sub(Dialog)
                             Dim Options As frmOptions = CType(Dialog, frmOptions)
                             WaitForFonts(Options)
                             ' With these choices the chart becomes a seven-string scale diagram,
                             ' as the asserts after the click check.
                             Options.cboDiagramType.SelectedIndex = 1
                             ' Chord names stay calculated in the scale diagram.
                             Options.cboChordName.SelectedIndex = 0
                             Options.cboStrings.SelectedIndex = 3
                             ' The OK press is arranged before cmdExit is clicked, since anything
                             ' the click opens modally has to be answered while the click is still
                             ' running.
                             PressOnNextDialog("OK")
                             Options.cmdExit.PerformClick()
                         End Sub)
        Main.cmdOptions.PerformClick()
        Assert.False(Main.CurrentChord.IsChord)
        ' The seventh string extends the comma-terminated tuning with A, and the earlier mark at
        ' string 2, fret 3 is kept.
        Assert.Equal(7, Main.CurrentChord.Strings)
        Assert.Equal("E,A,D,G,B,E,A,", Main.CurrentChord.GetTuningString)
        Assert.Equal("Default 7 Tuning: E A D G B E A", Main.cmdTuning.Text)
        Assert.True(Main.CurrentChord.GetFret(2, 3))
        ' The scale diagram switches the toolbar labels to Scale Mode and Manual String Text even
        ' though chord names stay calculated.
        Assert.Equal("Scale Mode", Main.tlChord.Text)
        Assert.Equal("Manual String Text", Main.tlNotes.Text)
        AnswerNextDialog(Sub(Dialog) CType(Dialog, frmOptions).cmdExit.PerformClick())
        ' Reopening through the menu item and leaving at once must keep the seven strings.
        Main.OptionsToolStripMenuItem.PerformClick()
        Assert.Equal(7, Main.CurrentChord.Strings)
        ' As after a restart, the dialog is made anew and shows the saved choices.
        PririTro.My.Forms.frmOptions = Nothing
        ' Starts at -1, so a value the handler never read cannot pass as index 0.
        Dim ChordNameShown As Integer = -1
        AnswerNextDialog(Sub(Dialog)
                             WaitForFonts(CType(Dialog, frmOptions))
                             ChordNameShown = CType(Dialog, frmOptions).cboChordName.SelectedIndex
                             CType(Dialog, frmOptions).cmdExit.PerformClick()
                         End Sub)
        Main.OptionsToolStripMenuItem.PerformClick()
        Assert.Equal(0, ChordNameShown)
        ' Index 0 in the rebuilt dialog comes from the saved CalculateChord setting.
        Assert.True(PririTro.My.Settings.CalculateChord)
    End Sub

    <Fact>
    Public Sub TuningIsSavedListedRestoredDeletedAndChangesTheNotes()
        Dim Main As frmMain = FreshMainForm()
        Dim Listed, Restored, AfterDelete As String
        Listed = "" : Restored = "" : AfterDelete = ""
        AnswerNextDialog(Sub(Dialog)
                             Dim Tuning As frmTuning = CType(Dialog, frmTuning)
                             ' Lists the names shown in lstTuning as one comma-joined string, read
                             ' inside the handler while the dialog is still open.
                             Dim Names = Function() String.Join(",", Tuning.lstTuning.Items.Cast(Of ListViewItem).Select(Function(Item) Item.Text))
                             ' String 1 goes down to D and the tuning is saved under a new name.
                             MouseDownOn(Tuning.lblString1, MouseButtons.Left, 5, 5)
                             ' Setting Value does not raise Scroll, so OnScroll is invoked by
                             ' reflection to run the form's handler as dragging the slider would.
                             Tuning.trkNotes.Value = 6
                             GetType(TrackBar).GetMethod("OnScroll", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Tuning.trkNotes, New Object() {EventArgs.Empty})
                             Tuning.txtTuningName.Text = "Low D"
                             ' With a name typed, clicking picDrag saves the current strings under
                             ' it; later, with a list row selected, the same click loads that
                             ' tuning into the strings.
                             ClickOn(Tuning.picDrag)
                             Listed = Names()
                             ' Back to E by hand, then the saved tuning is restored from the list.
                             Tuning.lblString1.Text = "E"
                             ' A mouse-down on the list, then selecting Low D, stands for a user's
                             ' click on that row before picDrag is clicked.
                             MouseDownOn(Tuning.lstTuning, MouseButtons.Left, 5, 5)
                             Tuning.lstTuning.Items.Cast(Of ListViewItem).First(Function(Item) Item.Text = "Low D").Selected = True
                             ClickOn(Tuning.picDrag)
                             Restored = Tuning.lblString1.Text
                             ' Removing and exiting each ask for confirmation, so a Yes is
                             ' arranged before each of the two clicks.
                             PressOnNextDialog("Yes")
                             Tuning.cmdRemove.PerformClick()
                             AfterDelete = Names()
                             PressOnNextDialog("Yes")
                             Tuning.cmdExit.PerformClick()
                         End Sub)
        Main.cmdTuning.PerformClick()
        ' Listed proves the save, Restored the load, and AfterDelete that only Low D went while
        ' Drop D stayed.
        Assert.Contains("Low D", Listed.Split(","c))
        Assert.Equal("D", Restored)
        Assert.DoesNotContain("Low D", AfterDelete.Split(","c))
        Assert.Contains("Drop D", AfterDelete.Split(","c))
        ' Although Low D was removed from the list, the main form keeps it as the tuning in use,
        ' so string 1 played open now sounds D.
        Assert.Equal("Low D Tuning: D A D G B E", Main.cmdTuning.Text)
        Assert.Equal("Chord Tuning in use: D A D G B E", Main.lblCurrentTuning.Text)
        ClickFret(Main, 1, 0)
        Assert.Equal("D", Main.CurrentChord.StringNote(1))
    End Sub

    <Fact>
    Public Sub EditedShorthandNamesTheChartAlsoAfterARestartUntilDefaultsAreRestored()
        Dim Main As frmMain = FreshMainForm()
        ' Clearing the editor's default instance makes the menu open a new editor built from the
        ' current definitions.
        PririTro.My.Forms.frmChordDef = Nothing
        ' x3201x: the four clicks sound C, E, G and C, so the chart holds C major without the high
        ' E.
        For Each Position As Integer() In New Integer()() {New Integer() {2, 3}, New Integer() {3, 2}, New Integer() {4, 0}, New Integer() {5, 1}}
            ClickFret(Main, Position(0), Position(1))
        Next
        AnswerNextDialog(Sub(Dialog)
                             Dim Editor As frmChordDef = CType(Dialog, frmChordDef)
                             ' The chart's chord, CM, is selected as "Major".
                             Editor.txtShorthand.Text = "maj"
                             ' The definition is saved and then the changes are applied, after
                             ' which the chart's name uses the new shorthand, Cmaj.
                             Editor.cmdSave.PerformClick()
                             Editor.cmdSaveChanges.PerformClick()
                         End Sub)
        Main.ChordDefinitionEditorToolStripMenuItem.PerformClick()
        Assert.Equal("Cmaj", Main.CurrentChord.UserChordName)

        ' A new main form stands for a restart: the same clicks must give Cmaj again, so the
        ' edited shorthand outlived the first form.
        PririTro.My.Forms.frmMain = Nothing
        Main = PririTro.My.Forms.frmMain
        Main.Show()
        For Each Position As Integer() In New Integer()() {New Integer() {2, 3}, New Integer() {3, 2}, New Integer() {4, 0}, New Integer() {5, 1}}
            ClickFret(Main, Position(0), Position(1))
        Next
        Assert.Equal("Cmaj", Main.CurrentChord.UserChordName)

        AnswerNextDialog(Sub(Dialog)
                             Dim Editor As frmChordDef = CType(Dialog, frmChordDef)
                             ' Restoring all asks Yes or No and then shows an OK message, so both
                             ' answers are arranged in that order before the click.
                             PressOnNextDialog("Yes")
                             PressOnNextDialog("OK")
                             Editor.cmdRestoreAll.PerformClick()
                             Editor.cmdSaveChanges.PerformClick()
                         End Sub)
        Main.ChordDefinitionEditorToolStripMenuItem.PerformClick()
        ' After the restore the chart goes back to the standard shorthand without any new clicks.
        Assert.Equal("CM", Main.CurrentChord.UserChordName)
    End Sub

    <Fact>
    Public Sub UpdateCheckAnswersFromTheServersVersion()
        Dim Main As frmMain = FreshMainForm()
        Dim Site As String = NewTempFolder()
        ' Binding port 0 lets the system pick a free port; the listener is stopped at once so the
        ' server process can bind that number.
        Dim Probe As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        Probe.Start()
        Dim Port As Integer = CType(Probe.LocalEndpoint, Net.IPEndPoint).Port
        Probe.Stop()
        ' The program path and the folder are quoted so that spaces in them survive the mono
        ' command line.
        Dim Server As Diagnostics.Process = Diagnostics.Process.Start("mono", """" & IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "UpdateServer.exe") & """ """ & Site & """ " & Port)
        Try
            ' Waits until the server answers on its port.
            For Attempt As Integer = 1 To 50
                Try
                    Using Connection As New Net.Sockets.TcpClient("127.0.0.1", Port)
                    End Using
                    Exit For
                Catch ex As Net.Sockets.SocketException
                    ' A refused connection means the server is not listening yet; 50 tries 200 ms
                    ' apart give it about 10 seconds.
                    Threading.Thread.Sleep(200)
                End Try
            Next
            ' The program's update request goes through http_proxy, so it reaches the local
            ' server, which uses only the path of the full URL it receives.
            Environment.SetEnvironmentVariable("http_proxy", "http://127.0.0.1:" & Port)
            Dim Answers As New List(Of String)
            Dim LinkFailure As Exception = Nothing
            ' The running product version is served first, so the check finds nothing newer.
            Dim Running As String = FileVersionInfo.GetVersionInfo(GetType(frmMain).Assembly.Location).ProductVersion
            ' Three rounds: the same version, a higher one, and no app.dat at all.
            For Each Served As String In New String() {Running, "9.9.9", Nothing}
                ' With no app.dat the server answers 404, and the check fails as it does offline.
                If Served Is Nothing Then IO.File.Delete(IO.Path.Combine(Site, "app.dat")) Else IO.File.WriteAllText(IO.Path.Combine(Site, "app.dat"), "<PririTro>" & Served & "</PririTro>")
                AnswerNextDialog(Sub(Dialog)
                                     Dim Update As frmUpdate = CType(Dialog, frmUpdate)
                                     Dim Waited As Stopwatch = Stopwatch.StartNew()
                                     ' txtQC2 shows -Reading- until the answer arrives; DoEvents
                                     ' keeps the dialog running and 10 seconds caps the wait.
                                     Do While Update.txtQC2.Text = "-Reading-" And Waited.ElapsedMilliseconds < 10000
                                         Application.DoEvents()
                                     Loop
                                     ' Each round records the version the dialog shows and its
                                     ' message, such as "9.9.9: There is a new version...".
                                     Answers.Add(Update.txtQC2.Text & ": " & Update.txtInfo.Text)
                                     ' The support link goes to the desktop's opener and the dialog stays.
                                     Try
                                         ' A LinkLabel has no PerformClick, so OnLinkClicked is
                                         ' invoked by reflection; an exception from the handler
                                         ' arrives wrapped in TargetInvocationException and is
                                         ' unwrapped for the assert.
                                         GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Update.LinkLabel1, New Object() {New LinkLabelLinkClickedEventArgs(Update.LinkLabel1.Links(0))})
                                     Catch ex As Reflection.TargetInvocationException
                                         LinkFailure = ex.InnerException
                                     End Try
                                     Update.cmdClose.PerformClick()
                                 End Sub)
                Main.CheckForUpdatesToolStripMenuItem.PerformClick()
            Next
            Assert.StartsWith(Running & ": You are running the most current version", Answers(0))
            ' LinkFailure is only ever set, never reset, so a failed link in any of the three
            ' rounds fails here; a URL is handed to xdg-open without a file check.
            Assert.Null(LinkFailure)
            Assert.StartsWith("9.9.9: There is a new version of IxneNo available!", Answers(1))
            ' The 404 leaves the dialog without a version, and it reports the site as unreachable.
            Assert.Equal("-Unavailable-: Unable to contact www.songtools.example to check for updates. Please try again later.", Answers(2))
        Finally
            ' Clearing http_proxy and killing the server run even when an assert fails, so later
            ' tests are not routed to a server that is gone.
            Environment.SetEnvironmentVariable("http_proxy", Nothing)
            Server.Kill()
        End Try
    End Sub

    <Fact>
    Public Sub UserGuideBesideTheProgramOpensAndAMissingOneIsReported()
        Dim Main As frmMain = FreshMainForm()
        Dim Reported As String = Nothing
        ' Records the title of whatever dialog opens and closes it, so an error box cannot block
        ' the test.
        Dim Report As Action(Of Form) = Sub(Dialog)
                                            Reported = Dialog.Text
                                            Dialog.Close()
                                        End Sub
        AnswerNextDialog(Report)
        ' The guide is opened by a relative name, so the current directory decides whether the
        ' file is found; beside the program it exists and no dialog is expected.
        Environment.CurrentDirectory = AppDomain.CurrentDomain.BaseDirectory
        Main.UsingIxneNoToolStripMenuItem.PerformClick()
        StopWaiting()
        Assert.Null(Reported)
        AnswerNextDialog(Report)
        ' An empty folder holds no guide, so Process.Start throws FileNotFoundException and the
        ' program reports it in a box with this title.
        Environment.CurrentDirectory = NewTempFolder()
        Main.UsingIxneNoToolStripMenuItem.PerformClick()
        Assert.Equal("Unable to open Help File", Reported)
    End Sub

    <Fact>
    Public Sub UpgradeMeShowsTheFreeEditionsAboutBox()
        Dim Main As frmMain = FreshMainForm()
        Dim Shown As String = ""
        AnswerNextDialog(Sub(Dialog)
                             Dim About As frmAboutFree = CType(Dialog, frmAboutFree)
                             Shown = About.lblVersion.Text & " / " & About.lblEdition.Text
                             About.cmdOK.PerformClick()
                         End Sub)
        Main.AboutToolStripMenuItem.PerformClick()
        ' The label carries the assembly version cut to three parts, major.minor.build, followed
        ' by the free edition's text.
        Assert.Equal("Version " & GetType(frmMain).Assembly.GetName.Version.ToString(3) & " / This is the free edition of IxneNo.", Shown)
    End Sub

    <Fact>
    Public Sub ExitClosesTheMainWindow()
        Dim Main As frmMain = FreshMainForm()
        Main.ExitToolStripMenuItem.PerformClick()
        ' Closing a shown form disposes it, so IsDisposed proves the menu item closed the main
        ' window.
        Assert.True(Main.IsDisposed)
    End Sub

End Class
