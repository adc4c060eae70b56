Imports PririTro

Public Class FavoritesTests

    ''' <summary>
    ''' Builds a form whose favorites hold CM and an open A string named A: the first goes in
    ''' through the menu item, the second through cmdDrag with nothing selected.
    ''' </summary>
    Private Function MainWithTwoFavorites() As frmMain
        Dim Main As frmMain = FreshMainForm()
        ' CM, then an open A string named "A", go to the list.
        For Each Position As Integer() In New Integer()() {New Integer() {2, 3}, New Integer() {3, 2}, New Integer() {4, 0}, New Integer() {5, 1}}
            ClickFret(Main, Position(0), Position(1))
        Next
        Main.CopyCurrentToFavoritesToolStripMenuItem.PerformClick()
        Main.cmdClear.PerformClick()
        ClickFret(Main, 2, 0)
        Main.cmdDrag.PerformClick()
        Return Main
    End Function

    <Fact>
    Public Sub SavedFavoriteIsRestoredToTheEditor()
        Dim Main As frmMain = MainWithTwoFavorites()
        Assert.Equal(New Object() {"CM", "A"}, Main.lstFavorites.Items.Cast(Of Object).ToArray())
        ' The delete picture appears only while a favorite is selected.
        Assert.False(Main.picDelete.Visible)
        Main.lstFavorites.SelectedIndex = 0
        Assert.True(Main.picDelete.Visible)
        Assert.True(Main.CopySelectedToCurrentToolStripMenuItem.Enabled)
        ' With a favorite selected, cmdDrag copies it into the editor, replacing the open A string
        ' that was there.
        Main.cmdDrag.PerformClick()
        Assert.Equal("CM", Main.CurrentChord.UserChordName)
        Assert.True(Main.CurrentChord.GetFret(2, 3))
        Assert.False(Main.CurrentChord.GetFret(2, 0))
    End Sub

    <Fact>
    Public Sub DeleteAsksUnlessToldNotToAndKeepsTheOthersInOrder()
        Dim Main As frmMain = MainWithTwoFavorites()
        Main.lstFavorites.SelectedIndex = 0
        ' Cancel in the confirmation keeps both favorites.
        AnswerNextDialog(Sub(Dialog) CType(Dialog, dlgDelete).Cancel_Button.PerformClick())
        ClickOn(Main.picDelete)
        Assert.Equal(2, Main.lstFavorites.Items.Count)
        AnswerNextDialog(Sub(Dialog)
                             ' Ticking chkNoConfirm before OK both deletes CM and saves
                             ' DoNotShowConfirm, checked below.
                             CType(Dialog, dlgDelete).chkNoConfirm.Checked = True
                             CType(Dialog, dlgDelete).OK_Button.PerformClick()
                         End Sub)
        ClickOn(Main.picDelete)
        Assert.Equal(New Object() {"A"}, Main.lstFavorites.Items.Cast(Of Object).ToArray())
        ' SavedChord is counted from 1, so one favorite left gives UBound 1, and A has moved up
        ' into slot 1.
        Assert.Equal(1, UBound(Main.SavedChord))
        Assert.Equal("A", Main.SavedChord(1).UserChordName)
        Assert.True(PririTro.My.Settings.DoNotShowConfirm)
        ' No dialog now: one would block this test.
        Main.lstFavorites.SelectedIndex = 0
        ClickOn(Main.picDelete)
        Assert.Equal(0, Main.lstFavorites.Items.Count)
        ' With the list empty there is nothing to save, so both save commands are disabled.
        Assert.False(Main.cmdSave.Enabled)
        Assert.False(Main.SaveFavoritesToolStripMenuItem.Enabled)
    End Sub

    <Fact>
    Public Sub SavedQc3OpensBackIntoTheDiagramAndTheFavorites()
        Dim Main As frmMain = MainWithTwoFavorites()
        Dim Folder As String = NewTempFolder()
        ' frmSave's default instance is used without being shown; its folder box decides where
        ' SaveQC3 writes.
        PririTro.My.Forms.frmSave.txtSaveFolder.Text = Folder
        Main.lstFavorites.SelectedIndex = 0
        Main.cmdDrag.PerformClick()
        ' CM, restored from the list, and favorite 2, A, are written as CM.qc3 and A.qc3, named
        ' from their chord names.
        Assert.True(PririTro.My.Forms.frmSave.SaveQC3(Main.CurrentChord))
        Assert.True(PririTro.My.Forms.frmSave.SaveQC3(Main.SavedChord(2)))
        Main.cmdClear.PerformClick()
        ' The file is opened into the cleared editor; GetAllNotes then lists each distinct note
        ' once, C, E and G.
        AnswerFileDialog(IO.Path.Combine(Folder, "CM.qc3"))
        Main.OpenToCurrentToolStripMenuItem.PerformClick()
        Assert.Equal("CM", Main.CurrentChord.UserChordName)
        Assert.Equal("C,E,G,", Main.CurrentChord.GetAllNotes)
        Assert.True(Main.CurrentChord.GetFret(5, 1))
        Main.OpenFileDialog1.InitialDirectory = Folder
        ' Several quoted names in one answer pick two files from InitialDirectory at once, and
        ' both are appended after the two favorites already listed.
        AnswerFileDialog("""CM.qc3"" ""A.qc3""")
        Main.OpenToFavoritesToolStripMenuItem.PerformClick()
        Assert.Equal(New Object() {"CM", "A", "CM", "A"}, Main.lstFavorites.Items.Cast(Of Object).ToArray())
        ' Favorite 4 is A from A.qc3, with its open string 2.
        Assert.True(Main.SavedChord(4).GetFret(2, 0))
    End Sub

    <Fact>
    Public Sub SaveWritesQc3AndImageFilesOfEveryFavoriteNumberingClashes()
        Dim Main As frmMain = MainWithTwoFavorites()
        Dim Folder As String = NewTempFolder()
        ' An empty CM.qc3 already there makes the save write CM(1).qc3 instead of overwriting it.
        IO.File.WriteAllText(IO.Path.Combine(Folder, "CM.qc3"), "")
        AnswerNextDialog(Sub(Dialog)
                             Dim SaveDialog As frmSave = CType(Dialog, frmSave)
                             SaveDialog.txtSaveFolder.Text = Folder
                             SaveDialog.chkSaveQC3.Checked = True
                             SaveDialog.chkSaveGraphic.Checked = True
                             ' Format index 2 gives PNG files and size index 0 an 88-pixel width,
                             ' as the asserts show.
                             SaveDialog.cboGraphicFormat.SelectedIndex = 2
                             SaveDialog.cboGraphicSize.SelectedIndex = 0
                             SaveDialog.cmdExit.PerformClick()
                         End Sub)
        Main.cmdSave.PerformClick()
        ' Names are sorted so the comparison does not depend on the order GetFiles returns them
        ' in.
        Dim Names As String() = IO.Directory.GetFiles(Folder).Select(Function(F) IO.Path.GetFileName(F)).OrderBy(Function(F) F).ToArray()
        Assert.Equal(New String() {"A.png", "A.qc3", "CM(1).qc3", "CM.png", "CM.qc3"}, Names)
        Assert.Contains("<userchordname>CM</userchordname>", IO.File.ReadAllText(IO.Path.Combine(Folder, "CM(1).qc3")))
        Using Saved As Image = Image.FromFile(IO.Path.Combine(Folder, "A.png"))
            Assert.Equal(88, Saved.Width)
        End Using
        ' The chosen folder is remembered in the SavePath setting.
        Assert.Equal(Folder, PririTro.My.Settings.SavePath)

        ' A custom width typed with its unit, and a chord file that cannot be written, which is reported.
        Dim Second As String = NewTempFolder()
        ' A folder named A.qc3 makes writing that chord file fail.
        IO.Directory.CreateDirectory(IO.Path.Combine(Second, "A.qc3"))
        Dim Reported As String = Nothing
        AnswerNextDialog(Sub(Dialog)
                             Dim SaveDialog As frmSave = CType(Dialog, frmSave)
                             SaveDialog.txtSaveFolder.Text = Second
                             SaveDialog.chkSaveQC3.Checked = True
                             SaveDialog.chkSaveGraphic.Checked = True
                             SaveDialog.cboGraphicSize.SelectedIndex = 2
                             SaveDialog.txtCustomWidth.Text = "60px"
                             ' This nested handler answers the message box that the failed save
                             ' opens during cmdExit's click, recording its title.
                             AnswerNextDialog(Sub(Box)
                                                  Reported = Box.Text
                                                  Box.Close()
                                              End Sub)
                             SaveDialog.cmdExit.PerformClick()
                         End Sub)
        Main.cmdSave.PerformClick()
        Assert.Equal("Files Not Saved", Reported)
        ' CM.png is still written at the custom 60-pixel width although A.qc3 failed.
        Using Saved As Image = Image.FromFile(IO.Path.Combine(Second, "CM.png"))
            Assert.Equal(60, Saved.Width)
        End Using
    End Sub

    <Fact>
    Public Sub CopyImagePutsTheChartOnTheClipboard()
        ' Mono keeps the image but cannot hand it back in the same process, so its width is not read.
        Dim Main As frmMain = MainWithTwoFavorites()
        ' Clearing first means ContainsImage after the copy proves that the menu item put the
        ' chart there.
        Clipboard.Clear()
        Assert.False(Clipboard.ContainsImage())
        Main.CopyImageToCliToolStripMenuItem.PerformClick()
        Assert.True(Clipboard.ContainsImage())
    End Sub

End Class
