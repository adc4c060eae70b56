''' <summary>
''' Runs the options dialog, which loads the saved chord-drawing settings into its controls,
''' previews them live on a sample chord and writes them back to My.Settings when the user exits.
''' Load positions the dialog, creates PersistantBMP and fills the controls from My.Settings.
''' Filling the controls fires their change handlers, but NoShow keeps ShowChord from drawing until
''' Load clears it and makes the first draw. Each later handler updates the main form's OptionsChord
''' (session flags, fret count, string count, sharp and flat symbols) and calls ShowChord, which
''' reads the other choices straight from the controls and draws onto the shared bitmap. The font
''' list fills on a one-shot timer tick, cmdExit saves the controls' values, and FormClosing
''' releases the bitmap.
''' </summary>
Public Class frmOptions

    Dim ChangedH As Boolean = False
    Dim ChangedW As Boolean = False
    ''' <summary>
    ''' Font chosen in the dialog. ShowChord uses only its Name, for the chord name and fret
    ''' numbers, and cmdExit saves it as ChordFont.
    ''' </summary>
    Dim CurrentFont As System.Drawing.Font
    Dim FontRender As System.Drawing.Text.TextRenderingHint
    ''' <summary>
    ''' The single off-screen image that every ShowChord call clears, redraws and hands to picChart.
    ''' It is created in Load at picChart's size and disposed in FormClosing.
    ''' </summary>
    Dim PersistantBMP As Bitmap
    ''' <summary>
    ''' Starts True so handlers fired while Load assigns saved values to the controls do not draw.
    ''' Load sets it False just before the first preview.
    ''' </summary>
    Dim NoShow As Boolean = True

    ''' <summary>
    ''' Combo indexes are stored as-is, so string count is index+4: index 2 means 6 strings, which
    ''' gives tuning "E,A,D,G,B,E," named "Default 6". A width under 50 resets the box to 50 and
    ''' returns without saving or closing, so the user sees the change.
    ''' </summary>
    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Dim mResponse As Microsoft.VisualBasic.MsgBoxResult
        If cboStrings.SelectedIndex <> My.Settings.StringCt Then
            mResponse = MsgBox("You have changed the number of strings, and will need to check your tuning preferences before creating new chords. Click on the Tuning button to set the tuning you wish to use.", MsgBoxStyle.Exclamation, "Check Tuning!")
            Select Case cboStrings.SelectedIndex + 4
                Case 4 : My.Settings.CurrentTuning = "E,A,D,G,"
                    My.Settings.TuningName = "Default 4"
                Case 5 : My.Settings.CurrentTuning = "E,A,D,G,B,"
                    My.Settings.TuningName = "Default 5"
                Case 6 : My.Settings.CurrentTuning = "E,A,D,G,B,E,"
                    My.Settings.TuningName = "Default 6"
                Case 7 : My.Settings.CurrentTuning = "E,A,D,G,B,E,A,"
                    My.Settings.TuningName = "Default 7"
            End Select
        End If
        If Val(txtCustomWidth.Text) < 50 Then
            txtCustomWidth.Text = 50
            mResponse = MsgBox("The minimum size of a chord graphic is 50 pixels wide, so your values have been changed! Please check the size before exiting.", MsgBoxStyle.Exclamation, "Verify Clipboard size")
            Exit Sub
        End If
        My.Settings.StringCt = cboStrings.SelectedIndex
        My.Settings.FretCt = cboFrets.SelectedIndex
        My.Settings.Sharps = cboSharp.SelectedIndex
        My.Settings.Flats = cboFlat.SelectedIndex
        ' Index 0 of the name combo means the name is calculated, and any other index means a
        ' custom name. Index 0 of the notes combo means notes are shown.
        If cboChordName.SelectedIndex = 0 Then My.Settings.CalculateChord = True Else My.Settings.CalculateChord = False
        If cboChordNotes.SelectedIndex = 0 Then My.Settings.ShowNotes = True Else My.Settings.ShowNotes = False
        My.Settings.SelectSharp = optSelectSharp.Checked
        My.Settings.DiagramType = cboDiagramType.SelectedIndex
        ' Val reads only the leading number of the text, so "120px" stores 120.
        My.Settings.ClipWidth = Val(txtCustomWidth.Text)
        My.Settings.RootColor = cmdColor.BackColor
        My.Settings.FretLegend = cboFretLegend.SelectedIndex
        My.Settings.ChordFont = CurrentFont
        My.Settings.FontSmooting = cboFontSmooting.SelectedIndex
        My.Settings.ChordAlignment = cboAlign.SelectedIndex
        My.Settings.BarreStyle = cboBarre.SelectedIndex
        My.Settings.RomanNumerals = chkRoman.Checked
        My.Settings.Save()
        Me.Close()
        Exit Sub

    End Sub

    Private Sub frmOptions_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' PersistantBMP is created in Load, so this assumes Load has run. The preview lets go of
        ' it first: a picture box whose image is disposed fails when the form opens again.
        picChart.Image = Nothing
        PersistantBMP.Dispose()
    End Sub

    Private Sub frmOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Opens the dialog at the main window's top-left corner.
        Me.Top = My.Forms.frmMain.Top
        Me.Left = My.Forms.frmMain.Left
        ' 24bpp RGB has no alpha, so ShowChord's Clear gives a solid white background.
        PersistantBMP = New Bitmap(picChart.Size.Width, picChart.Size.Height, Imaging.PixelFormat.Format24bppRgb)

        ' The font combo is empty only until the timer's first tick fills it. Deferring the slow
        ' enumeration lets the form show first, with a progress bar and a disabled combo in the
        ' meantime. The 0 to 100 range holds until the tick sets Maximum to the family count.
        If cboFonts.Items.Count = 0 Then
            tmrFonts.Enabled = True
            PB1.Minimum = 0
            PB1.Maximum = 100
            PB1.Value = 0
            PB1.Visible = True
            cboFonts.Enabled = False
        Else
            PB1.Visible = False
            cboFonts.Enabled = True
        End If

        ' Each assignment fires that control's handler, which still updates OptionsChord while
        ' ShowChord returns at once. For example, cboStrings calls StringReset(index+4) and
        ' cboFrets sets Frets to index+5.
        cboStrings.SelectedIndex = My.Settings.StringCt
        cboFrets.SelectedIndex = My.Settings.FretCt
        cboSharp.SelectedIndex = My.Settings.Sharps
        cboFlat.SelectedIndex = My.Settings.Flats
        ' Setting this fires SetChordOptions, which sets the chord name and notes choices for the
        ' diagram type, so the saved choices are loaded after it.
        cboDiagramType.SelectedIndex = My.Settings.DiagramType
        If My.Settings.CalculateChord = True Then cboChordName.SelectedIndex = 0 Else cboChordName.SelectedIndex = 1
        If My.Settings.ShowNotes = True Then cboChordNotes.SelectedIndex = 0 Else cboChordNotes.SelectedIndex = 1
        optSelectSharp.Checked = My.Settings.SelectSharp
        ' Sets the flat option to the opposite of the sharp option, so one of the pair is on.
        optSelectFlat.Checked = Not (optSelectSharp.Checked)
        txtCustomWidth.Text = My.Settings.ClipWidth.ToString
        cmdColor.BackColor = My.Settings.RootColor
        cboFretLegend.SelectedIndex = My.Settings.FretLegend
        CurrentFont = My.Settings.ChordFont
        cboFontSmooting.SelectedIndex = My.Settings.FontSmooting
        cboAlign.SelectedIndex = My.Settings.ChordAlignment
        cboBarre.SelectedIndex = My.Settings.BarreStyle

        ' Only the symbol combo for the active mode, sharp or flat, is shown with its label.
        lblSharp.Visible = optSelectSharp.Checked
        cboSharp.Visible = optSelectSharp.Checked

        lblFlat.Visible = optSelectFlat.Checked
        cboFlat.Visible = optSelectFlat.Checked

        chkRoman.Checked = My.Settings.RomanNumerals

        NoShow = False
        ' First real draw, using the state that the handlers above left in OptionsChord.
        ShowChord(picChart, My.Forms.frmMain.OptionsChord)

    End Sub
    Private Sub chkRoman_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRoman.CheckedChanged

        ' ShowChord reads chkRoman.Checked itself, so a redraw is all this change needs.
        ShowChord(picChart, My.Forms.frmMain.OptionsChord)
        Exit Sub

    End Sub
    Private Sub cboChordNotes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboChordNotes.SelectedIndexChanged

        'My.Setting.ShowNotes is only set in the Usersetting and add to Diagram. Otherwise
        'it retrieves the information from the last UserSetting. To change something
        'temporarily in the Options dialog we need to set it to the Common Setting.

        If cboChordNotes.SelectedIndex = 0 Then My.Forms.frmMain.OptionsChord.SessionShowNotes = True Else My.Forms.frmMain.OptionsChord.SessionShowNotes = False
        ShowChord(picChart, My.Forms.frmMain.OptionsChord)
        Exit Sub

    End Sub
    Private Sub cboFlat_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFlat.SelectedIndexChanged

        Dim sName, fName As String
        ' Index 0 of each combo means "#" and "b", and any other index means "+" and "-". Both
        ' symbols go to the chord along with the current mode.
        If cboSharp.SelectedIndex = 0 Then sName = "#" Else sName = "+"
        If cboFlat.SelectedIndex = 0 Then fName = "b" Else fName = "-"
        My.Forms.frmMain.OptionsChord.SharpFlatPreference(optSelectSharp.Checked, sName, fName)
        ShowChord(picChart, My.Forms.frmMain.OptionsChord)

        Exit Sub

    End Sub
    Private Sub cboSharp_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSharp.SelectedIndexChanged

        Dim sName, fName As String
        ' Uses the same mapping as the flat handler, so changing either combo sends both symbols.
        If cboSharp.SelectedIndex = 0 Then sName = "#" Else sName = "+"
        If cboFlat.SelectedIndex = 0 Then fName = "b" Else fName = "-"
        My.Forms.frmMain.OptionsChord.SharpFlatPreference(optSelectSharp.Checked, sName, fName)
        ShowChord(picChart, My.Forms.frmMain.OptionsChord)

        Exit Sub

    End Sub
    Private Sub cboChordName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboChordName.SelectedIndexChanged

        ' Sets only the session flag. ShowChord uses it to choose between GetName and "Custom
        ' Name", and the saved setting changes only on exit.
        If cboChordName.SelectedIndex = 0 Then My.Forms.frmMain.OptionsChord.SessionCalcChord = True Else My.Forms.frmMain.OptionsChord.SessionCalcChord = False
        ShowChord(picChart, My.Forms.frmMain.OptionsChord)
        Exit Sub


    End Sub
    Private Sub cboBarre_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboBarre.SelectedIndexChanged

        ShowChord(picChart, My.Forms.frmMain.OptionsChord)
        Exit Sub

    End Sub

    Private Sub cboFretLegend_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFretLegend.SelectedIndexChanged
        ShowChord(picChart, My.Forms.frmMain.OptionsChord)
        ' Index 2 means no fret numbers are drawn, so the Roman numeral option is hidden while it
        ' is selected.
        If cboFretLegend.SelectedIndex = 2 Then chkRoman.Visible = False Else chkRoman.Visible = True
    End Sub

    Private Sub cboFrets_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFrets.SelectedIndexChanged

        ' Index 0 gives 5 frets and index 2 gives 7. ShowChord's grid and its marker loop both use
        ' this count.
        My.Forms.frmMain.OptionsChord.Frets = cboFrets.SelectedIndex + 5
        ShowChord(picChart, My.Forms.frmMain.OptionsChord)
        Exit Sub

    End Sub

    Private Sub cboFontSmooting_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFontSmooting.SelectedIndexChanged
        ShowChord(picChart, My.Forms.frmMain.OptionsChord)
    End Sub

    Private Sub cboAlign_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboAlign.SelectedIndexChanged
        ShowChord(picChart, My.Forms.frmMain.OptionsChord)
    End Sub

    Private Sub optSelectSharp_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optSelectSharp.CheckedChanged

        ' CheckedChanged fires on both check and uncheck, so the label and combo hide when the
        ' option goes off.
        lblSharp.Visible = optSelectSharp.Checked
        cboSharp.Visible = optSelectSharp.Checked

        Dim sName, fName As String
        If cboSharp.SelectedIndex = 0 Then sName = "#" Else sName = "+"
        If cboFlat.SelectedIndex = 0 Then fName = "b" Else fName = "-"

        ' Passes True for sharps outright, where the symbol combos pass the option's state.
        My.Forms.frmMain.OptionsChord.SharpFlatPreference(True, sName, fName)
        ShowChord(picChart, My.Forms.frmMain.OptionsChord)

        Exit Sub

    End Sub

    Private Sub optSelectFlat_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optSelectFlat.CheckedChanged

        lblFlat.Visible = optSelectFlat.Checked
        cboFlat.Visible = optSelectFlat.Checked

        Dim sName, fName As String
        If cboSharp.SelectedIndex = 0 Then sName = "#" Else sName = "+"
        If cboFlat.SelectedIndex = 0 Then fName = "b" Else fName = "-"

        My.Forms.frmMain.OptionsChord.SharpFlatPreference(False, sName, fName)
        ShowChord(picChart, My.Forms.frmMain.OptionsChord)

        Exit Sub

    End Sub

    Private Sub cboStrings_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboStrings.SelectedIndexChanged
        ' Index+4 is the string count, so index 3 resets the chord to 7 strings.
        My.Forms.frmMain.OptionsChord.StringReset(cboStrings.SelectedIndex + 4)
        ShowChord(picChart, My.Forms.frmMain.OptionsChord)
    End Sub

    ''' <summary>
    ''' Fills the font combo once, disabling the timer first so later ticks do not repeat the work.
    ''' </summary>
    Private Sub tmrFonts_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrFonts.Tick

        Dim myFonts As New System.Drawing.Text.InstalledFontCollection
        Dim thisfont As FontFamily()
        Dim currentfontname As String
        Dim maxFonts As Integer
        Dim userfont As Integer
        userfont = -1

        Dim i As Integer = 0
        Dim fontIndex As Integer

        tmrFonts.Enabled = False
        ' Reloads the saved font so the saved family can be located in the list.
        CurrentFont = My.Settings.ChordFont
        thisfont = myFonts.Families
        maxFonts = thisfont.Length
        PB1.Maximum = maxFonts

        ' The loop walks every installed family, but i counts only the ones added to the combo.
        ' userfont is therefore a combo position: if the saved font is the fifth family and two
        ' before it were skipped, userfont is 2.
        Do While fontIndex < maxFonts
            currentfontname = thisfont(fontIndex).Name
            If CurrentFont.Name = currentfontname Then userfont = i
            ' Lists only families with both Regular and Bold styles, since ShowChord builds a bold
            ' name font and regular label fonts from the chosen family.
            If (thisfont(fontIndex).IsStyleAvailable(System.Drawing.FontStyle.Regular) And _
            (thisfont(fontIndex).IsStyleAvailable(System.Drawing.FontStyle.Bold))) Then
                cboFonts.Items.Add(currentfontname)
                i = i + 1
            End If
            fontIndex = fontIndex + 1
            ' Ends at maxFonts, which equals the Maximum set above.
            PB1.Value = fontIndex
        Loop
        ' Selecting fires cboFonts_SelectedIndexChanged, which sets CurrentFont and redraws. When
        ' the saved family is not listed, nothing is selected and CurrentFont stays as the saved
        ' font.
        If userfont > -1 Then cboFonts.SelectedIndex = userfont
        PB1.Visible = False
        cboFonts.Enabled = True
        Exit Sub

    End Sub

    Private Sub cboDiagramType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDiagramType.SelectedIndexChanged
        ''The method from the form
        SetChordOptions()
    End Sub

    Private Sub cmdColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdColor.Click

        ' On Cancel the button keeps its colour.
        If ColorDialog1.ShowDialog() = DialogResult.OK Then cmdColor.BackColor = ColorDialog1.Color
        ShowChord(picChart, My.Forms.frmMain.OptionsChord)
        Exit Sub

    End Sub

    ''' <summary>
    ''' Builds a font from the chosen family at the test box's current size and shows it in that
    ''' box. The preview takes only the family name from CurrentFont.
    ''' </summary>
    Private Sub cboFonts_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFonts.SelectedIndexChanged
        Dim newfont As Font
        Dim fontname As String
        fontname = cboFonts.SelectedItem.ToString
        newfont = New Font(fontname, txtFontTest.Font.Size)
        CurrentFont = newfont
        txtFontTest.Font = newfont
        ShowChord(picChart, My.Forms.frmMain.OptionsChord)

    End Sub

    ''' <summary>
    ''' Diagram type index 1 sets both combos to index 1, which means a custom name and no notes.
    ''' Any other type sets both to index 0. Each assignment fires its handler, which updates the
    ''' chord's session flags.
    ''' </summary>
    Private Sub SetChordOptions()
        Dim ChordDiagram As Boolean
        If cboDiagramType.SelectedIndex = 1 Then ChordDiagram = False Else ChordDiagram = True
        If ChordDiagram = False Then
            cboChordName.SelectedIndex = 1
            cboChordNotes.SelectedIndex = 1

        Else
            cboChordName.SelectedIndex = 0
            cboChordNotes.SelectedIndex = 0
        End If

    End Sub

    ''' <summary>
    ''' Draws the chord preview onto PersistantBMP and shows it in PicBox. Grid geometry comes from
    ''' the main form's ChartGrid, while colour, fonts, alignment, legend and barre style are read
    ''' from this dialog's controls. Font sizes follow the fret spacing H1: with H1=19, the name
    ''' font is Int(13.3)=13, the fret font is Int(11.4)=11 and the numeral font is Int(7.6)=7.
    ''' </summary>
    Public Sub ShowChord(ByRef PicBox As PictureBox, ByRef ThisChord As Chord)

        ' Returns without drawing while Load is still assigning the controls.
        If (NoShow = True) Then Exit Sub

        Dim tStyle As StringFormat
        Dim rightaligned As StringFormat
        Dim b, r, t, bo, spc, H1 As Integer
        Dim fs As Integer
        Dim nut As Integer
        Dim nut2 As Integer
        Dim NoteX As Integer
        Dim NoteY As Integer
        Dim StringNo As Long
        Dim NumberSize As Integer
        Dim BarreLeft As Integer
        Dim BarreRight As Integer

        Dim codebrush As SolidBrush = New SolidBrush(cmdColor.BackColor)
        Dim g As Graphics = Graphics.FromImage(PersistantBMP)

        g.CompositingQuality = Drawing2D.CompositingQuality.HighQuality
        g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias

        ' Indexes 0 to 4 map to the five hints, and any other index leaves the Graphics default.
        Select Case cboFontSmooting.SelectedIndex
            Case 0 : g.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
            Case 1 : g.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAliasGridFit
            Case 2 : g.TextRenderingHint = Drawing.Text.TextRenderingHint.ClearTypeGridFit
            Case 3 : g.TextRenderingHint = Drawing.Text.TextRenderingHint.SingleBitPerPixel
            Case 4 : g.TextRenderingHint = Drawing.Text.TextRenderingHint.SingleBitPerPixelGridFit
        End Select

        ' The main window's grid, so the preview matches the diagram. Strings must not be 1 and
        ' Frets must not be 0, or it divides by zero. For example, with the 150x160 preview, 6
        ' strings and 5 frets: b=29, spc=20, r=129; t=33, H1=19, bo=128.
        frmMain.ChartGrid(PicBox.Size, ThisChord, b, r, t, bo, spc, H1)

        'Scale Font Sizes
        fs = Int(H1 * 0.7)
        nut = Int(H1 * 0.6)
        NumberSize = Int(H1 * 0.4)
        Dim CName As Font = New Font(CurrentFont.Name, fs, FontStyle.Bold)
        Dim Fname As Font = New Font(CurrentFont.Name, nut, FontStyle.Regular)
        ' The Roman numeral font takes its family from the saved ChordFont, not CurrentFont, so it
        ' shows the saved family until the dialog exits.
        Dim Nfont As Font = New Font(My.Settings.ChordFont.Name, NumberSize, FontStyle.Regular)

        Dim B1 As SolidBrush = New SolidBrush(Color.Black)
        tStyle = New StringFormat
        rightaligned = New System.Drawing.StringFormat
        tStyle.Alignment = StringAlignment.Center
        rightaligned.Alignment = StringAlignment.Far

        ' The bitmap is reused on every call, so the previous drawing must be wiped first.
        g.Clear(Color.White)
        ' Vertical string lines: with b=29, r=129 and spc=20, lines fall at x=29, 49, 69, 89, 109
        ' and 129, six in all.
        For FB As Long = b To r Step spc
            g.DrawLine(System.Drawing.Pens.Black, FB, t, FB, bo)
        Next
        ' Horizontal fret lines: with t=33, bo=128 and H1=19, lines fall at y=33, 52, 71, 90, 109
        ' and 128, bounding five frets.
        For HB As Long = t To bo Step H1
            g.DrawLine(Pens.Black, b, HB, r, HB)
        Next
        'ReDraw the Nut
        g.DrawLine(Pens.Black, b, t + 1, r, t + 1)
        ' The chosen name is stored on the chord as UserChordName before it is drawn.
        If ThisChord.SessionCalcChord Then ThisChord.UserChordName = ThisChord.GetName() Else ThisChord.UserChordName = "Custom Name"
        ' Index 0 draws the name from x=0, index 1 centres it on half the width, and index 2
        ' right-aligns it at the full width.
        Select Case cboAlign.SelectedIndex
            Case 0 : g.DrawString(ThisChord.UserChordName, CName, B1, 0, 0)
            Case 1 : g.DrawString(ThisChord.UserChordName, CName, B1, PicBox.Width / 2, 0, tStyle)
            Case 2 : g.DrawString(ThisChord.UserChordName, CName, B1, CInt(PicBox.Width), 0, rightaligned)
        End Select


        ' Unless the legend is off (index 2), the top fret number is right-aligned left of the
        ' grid, centred on the first fret row. With b=29 and spc=20, its right edge is at 23.3.
        If cboFretLegend.SelectedIndex <> 2 Then
            If chkRoman.Checked = True Then
                g.DrawString(frmMain.NumberToRoman(ThisChord.TopFret), Nfont, B1, b - spc / 3.5, t + H1 / 2 - Nfont.Height / 2, rightaligned)
            Else
                g.DrawString(ThisChord.TopFret, Fname, B1, b - spc / 3.5, t + H1 / 2 - Fname.Height / 2, rightaligned)
            End If
        End If

        ' nut is reused here as the y of the second fret line. With t=33, H1=19 and bo=128, l runs
        ' 52, 71, 90, 109, so legend index 1 labels four more frets, TopFret+1 to TopFret+4.
        nut = t + H1
        nut2 = bo - H1
        Dim FretCt As Integer = ThisChord.TopFret
        If cboFretLegend.SelectedIndex = 1 Then
            For l As Long = nut To nut2 Step H1
                FretCt = FretCt + 1
                If chkRoman.Checked = True Then
                    g.DrawString(frmMain.NumberToRoman(FretCt), Nfont, B1, b - spc / 3.5, l + H1 / 2 - Nfont.Height / 2, rightaligned)
                Else
                    g.DrawString(FretCt, Fname, B1, b - spc / 3.5, l + H1 / 2 - Fname.Height / 2, rightaligned)
                End If
            Next
        End If

        Dim KeepColor As Boolean = False
        ' KeepColor is True when the root colour button is black. Root strings then keep
        ' their stack colour like any other string.
        If codebrush.Color = Color.Black Then KeepColor = True Else KeepColor = False

        ' Walks every string and fret, drawing markers only where GetFret reports one.
        For c As Long = 1 To ThisChord.Strings
            For d As Long = 1 To ThisChord.Frets
                If ThisChord.GetFret(c, d) Then
                    ' NoteY is the centre of fret d. With t=33, H1=19 and d=2: 33+38-9.5=61.5,
                    ' stored as 62.
                    NoteY = t + (H1 * d) - H1 / 2
                    ' The string's x position: string 3 with b=29 and spc=20 gives 69.
                    NoteX = b + (spc * (c - 1))
                    Dim FingerText As String = ""
                    Dim TempColor As Color
                    Dim FingerDepth As Integer
                    Dim Rootstring As Boolean = False
                    Dim FingerDecoration As String

                    FingerDepth = ThisChord.GetStackDepth(CInt(c), CInt(d))
                    Rootstring = ThisChord.IsRootString(c)
                    ' Draws each stack layer at this spot in order, so later layers paint over
                    ' earlier ones.
                    For i = 1 To FingerDepth
                        FingerDecoration = ThisChord.GetStackName(CInt(c), CInt(d), i)
                        TempColor = ThisChord.GetStackColor(CInt(c), CInt(d), i)
                        FingerText = ThisChord.GetStackText(CInt(c), CInt(d), i)
                        ' A layer with no text of its own shows the calculated note for this
                        ' string and fret.
                        If (FingerText = "") Then FingerText = ThisChord.CalculateNote(c, d)

                        ' On a root string, markers take the root colour, except for FreeText
                        ' decorations or when the root colour is black.
                        If Rootstring Then
                            If (KeepColor = True) Or (FingerDecoration = "FreeText") Then
                                frmMain.DrawDecoration(g, TempColor, NoteX, NoteY, H1, FingerDecoration, FingerText)
                            Else
                                frmMain.DrawDecoration(g, codebrush.Color, NoteX, NoteY, H1, FingerDecoration, FingerText)
                            End If
                        Else
                            frmMain.DrawDecoration(g, TempColor, NoteX, NoteY, H1, FingerDecoration, FingerText)
                        End If

                    Next
                End If
            Next
        Next

        'Place the Barres
        If ThisChord.HasBarre1 = True Then
            ' A barre sits at its fret's centre and spans from its left string's x to its right
            ' string's x. For example, fret 1 with strings 1 to 6 gives y=42 (from 42.5, rounded
            ' to even), x from 29 to 129, and a middle point raised to y=37. Style 0 draws a curve
            ' through the three points, style 1 a straight line, and any other style draws
            ' nothing.
            NoteY = t + (H1 * ThisChord.BarreFret(1)) - H1 / 2
            BarreLeft = b + (spc * (ThisChord.BarreLeft(1) - 1))
            BarreRight = b + (spc * (ThisChord.BarreRight(1) - 1))
            Dim curvepoints(2) As Point
            curvepoints(0) = New Point(BarreLeft, NoteY)
            curvepoints(1) = New Point(CInt(BarreLeft + (BarreRight - BarreLeft) / 2), CInt(NoteY - H1 / 4))
            curvepoints(2) = New Point(BarreRight, NoteY)
            Dim blackpen = New Pen(Color.Black)
            blackpen.Width = 2
            Select Case cboBarre.SelectedIndex
                Case 0 : g.DrawCurve(blackpen, curvepoints, 1)
                Case 1 : g.DrawLine(blackpen, BarreLeft, NoteY, BarreRight, NoteY)
            End Select
            blackpen.Dispose()
        End If
        If ThisChord.HasBarre2 = True Then
            ' The second barre uses the same geometry and styles as the first.
            NoteY = t + (H1 * ThisChord.BarreFret(2)) - H1 / 2
            BarreLeft = b + (spc * (ThisChord.BarreLeft(2) - 1))
            BarreRight = b + (spc * (ThisChord.BarreRight(2) - 1))
            Dim curvepoints(2) As Point
            curvepoints(0) = New Point(BarreLeft, NoteY)
            curvepoints(1) = New Point(CInt(BarreLeft + (BarreRight - BarreLeft) / 2), CInt(NoteY - H1 / 4))
            curvepoints(2) = New Point(BarreRight, NoteY)

            Dim blackpen = New Pen(Color.Black)
            blackpen.Width = 2
            Select Case cboBarre.SelectedIndex
                Case 0 : g.DrawCurve(blackpen, curvepoints, 1)
                Case 1 : g.DrawLine(blackpen, BarreLeft, NoteY, BarreRight, NoteY)
            End Select
            blackpen.Dispose()
        End If

        StringNo = 0
        ' StringNo counts strings from 1 as nc steps across them. Nut text sits just above the
        ' top line, and root strings use the root colour.
        For nc As Long = b To r Step spc
            StringNo = StringNo + 1
            If ThisChord.IsRootString(StringNo) Then
                ' Nut text sits at 0.9 of the font height above the top line, in the root colour
                ' on root strings.
                g.DrawString(ThisChord.NutText(StringNo), Fname, codebrush, nc, t - Fname.Height * 0.9, tStyle)
            Else
                g.DrawString(ThisChord.NutText(StringNo), Fname, B1, nc, t - Fname.Height * 0.9, tStyle)
            End If
            ' The text below the grid at y=bo is the string's note when the session flag is set,
            ' and otherwise the chord's default indexed value for that string.
            If (ThisChord.SessionShowNotes = True) Then
                g.DrawString(ThisChord.StringNote(StringNo), Fname, B1, nc, bo, tStyle)
            Else
                g.DrawString(ThisChord(StringNo), Fname, B1, nc, bo, tStyle)
            End If
        Next
        ' The drawing objects are disposed on every call. The bitmap itself is kept, because it
        ' stays on display.
        g.Dispose() : codebrush.Dispose() : B1.Dispose() : tStyle.Dispose() : rightaligned.Dispose()
        CName.Dispose() : Fname.Dispose() : Nfont.Dispose()

        ' The same bitmap object is assigned each time, so the picture box shows the freshly drawn
        ' content.
        PicBox.Image = PersistantBMP
        Exit Sub

    End Sub

End Class
