''' <summary>
''' Edits the note each string is tuned to and manages favorite tunings stored as .tun files in the
''' user's local app data folder. Tunings travel as comma-terminated note strings such as
''' "E,A,D,G,B,E,", and the string count is kept in settings as StringCt + 4, so StringCt 2 means
''' six strings. Clicking a string label selects it and puts the form in save mode, while clicking
''' the favorites list puts it in restore mode. The SaveRestore flag set by SaveButton decides
''' whether picDrag writes the labels as a favorite or loads the chosen favorite into them. cmdExit
''' writes the shown tuning back to settings only when it differs and the user agrees.
''' </summary>
Public Class frmTuning

    ''' <summary>
    ''' Index 1 to 7 of the highlighted label, or 0 while the favorites list is in use;
    ''' trkNotes_Scroll writes a label only when this is above 0.
    ''' </summary>
    Dim SelectedString As Integer
    ''' <summary>
    ''' Slots 1 to 7 are filled with the string labels in frmTuning_Load and slot 0 stays empty, so
    ''' every loop over strings runs 1 To 7.
    ''' </summary>
    Dim lblStringArray(7) As Label
    ''' <summary>
    ''' Slots 1 to 12 hold the chromatic notes in semitone order starting at A, so a trkNotes value
    ''' picks a note directly; slot 0 is unused.
    ''' </summary>
    Dim NoteNames(12) As String
    ''' <summary>
    ''' Favorites start at index 1 and index 0 is left as Nothing, so loops run 1 To Count - 1 and
    ''' each list row's Tag holds its index here.
    ''' </summary>
    Dim myTunings() As TuningDictionary
    ''' <summary>
    ''' Number of strings shown on the form, always settings StringCt + 4; cmdExit subtracts 4 when
    ''' storing it back.
    ''' </summary>
    Dim NewStringCt As Integer
    ''' <summary>
    ''' True in save mode and False in restore mode; it is only set through SaveButton.
    ''' </summary>
    Dim SaveRestore As Boolean
    ''' <summary>
    ''' Writes ten built-in six-string favorites, but only when the folder holds no .tun file at
    ''' all, so the defaults return only after every favorite is gone. With the array sized to 11,
    ''' the loop saves indices 1 to 10. LoadSavedTuning later rebuilds myTunings from disk, so this
    ''' array only serves the saving.
    ''' </summary>
    Private Sub CreateDefaultTunings()
        ReDim Preserve myTunings(10)
        ' Dir with a wildcard returns an empty string when no file matches.
        If Dir(Application.LocalUserAppDataPath & "\*.tun") = "" Then 'populate default favorites 
            myTunings(1) = New TuningDictionary
            myTunings(1).Name = "Standard"
            myTunings(1).Strings = 6
            myTunings(1).Tuning = "E,A,D,G,B,E,"
            myTunings(2) = New TuningDictionary
            myTunings(2).Name = "Drop D"
            myTunings(2).Strings = 6
            myTunings(2).Tuning = "D,A,D,G,B,E,"
            myTunings(3) = New TuningDictionary
            myTunings(3).Name = "Drop Db"
            myTunings(3).Strings = 6
            myTunings(3).Tuning = "Db,Ab,Db,Gb,Bb,Eb,"
            myTunings(4) = New TuningDictionary
            myTunings(4).Name = "Drop C (CGCFAD)"
            myTunings(4).Strings = 6
            myTunings(4).Tuning = "C,G,C,F,A,D,"
            myTunings(5) = New TuningDictionary
            myTunings(5).Name = "Drop C (CADGBE)"
            myTunings(5).Strings = 6
            myTunings(5).Tuning = "C,A,D,G,B,E,"
            myTunings(6) = New TuningDictionary
            myTunings(6).Name = "Drop B"
            myTunings(6).Strings = 6
            myTunings(6).Tuning = "B,F#,B,E,G#,C#,"
            myTunings(7) = New TuningDictionary
            myTunings(7).Name = "Eb Tuning"
            myTunings(7).Strings = 6
            myTunings(7).Tuning = "Eb,Ab,Db,Gb,Bb,Eb,"
            myTunings(8) = New TuningDictionary
            myTunings(8).Name = "C Tuning"
            myTunings(8).Strings = 6
            myTunings(8).Tuning = "C,F,Bb,Eb,G,C,"
            myTunings(9) = New TuningDictionary
            myTunings(9).Name = "Open C"
            myTunings(9).Strings = 6
            myTunings(9).Tuning = "C,G,C,G,C,E,"
            myTunings(10) = New TuningDictionary
            myTunings(10).Name = "Open G"
            myTunings(10).Strings = 6
            myTunings(10).Tuning = "D,G,D,G,B,D,"
            For i = 1 To myTunings.Count - 1
                myTunings(i).Save(Application.LocalUserAppDataPath)
            Next i
        End If
    End Sub

    ''' <summary>
    ''' Splits the comma-terminated tuning onto labels 1 onward, then shows as many labels as the
    ''' settings' string count rather than the tuning's count. Only text before a comma is read, so
    ''' a last note without a trailing comma is dropped. For example, with StringCt 3 (seven
    ''' strings), a six-string tuning fills labels 1 to 6, label 7 becomes "A", and a warning
    ''' appears. A tuning longer than the setting keeps text on the hidden labels, but saving reads
    ''' only visible labels, so those notes are lost.
    ''' </summary>
    Private Sub DecodeCurrentTuning(ByVal myTuning As String, ByVal myTuningName As String)
        Dim StartPos As Integer
        Dim CommaPos As Integer
        Dim StringVal As String
        Dim AddRemove As Integer = 0
        Dim Response As MsgBoxResult
        Dim StringCount As Integer = 0
        StartPos = 1
        CommaPos = InStr(StartPos, myTuning, ",")
        While (CommaPos > 0)
            ' CommaPos holds the position of the next comma. For "E,A," the first pass
            ' reads Mid(1, 1) = "E", then StartPos becomes 3 and the next comma at 4 gives "A".
            StringVal = Mid$(myTuning, StartPos, CommaPos - StartPos)
            StringCount = StringCount + 1
            lblStringArray(StringCount).Text = StringVal
            StartPos = CommaPos + 1
            CommaPos = InStr(StartPos, myTuning, ",")
        End While
        ' Recomputed from settings on every call, so the shown string count never comes from the
        ' decoded tuning.
        NewStringCt = My.Settings.StringCt + 4
        If StringCount < NewStringCt Then
            For i = StringCount + 1 To NewStringCt
                lblStringArray(i).Text = "A"
            Next
            AddRemove = -1
        ElseIf StringCount > NewStringCt Then
            AddRemove = 1
        End If
        txtTuningName.Text = myTuningName
        ' Labels 1 to 4 are never hidden here, and only counts 4 to 7 change the visibility of
        ' labels 5 to 7.
        Select Case NewStringCt
            Case Is = 4
                lblStringArray(5).Visible = False
                lblStringArray(6).Visible = False
                lblStringArray(7).Visible = False
            Case Is = 5
                lblStringArray(5).Visible = True
                lblStringArray(6).Visible = False
                lblStringArray(7).Visible = False
            Case Is = 6
                lblStringArray(5).Visible = True
                lblStringArray(6).Visible = True
                lblStringArray(7).Visible = False
            Case Is = 7
                lblStringArray(5).Visible = True
                lblStringArray(6).Visible = True
                lblStringArray(7).Visible = True
            Case Else

        End Select
        If AddRemove = -1 Then
            Response = MsgBox("You have selected a tuning with fewer strings than what you are currently set to use. The extra strings have all been assigned a note value of 'A' by default. Please check the tuning to make sure it is what you want to use!", MsgBoxStyle.Exclamation, "Check Tuning!")
        End If
        If AddRemove = 1 Then
            Response = MsgBox("You have selected a tuning with more strings than what you are currently set to use. The extra strings in that saved tuning have been truncated, and those strings will be lost if saved back to the favorites with the same name. Please check the tuning to make sure it is what you want to use!", MsgBoxStyle.Exclamation, "Check Tuning!")
        End If

    End Sub

    ''' <summary>
    ''' Natural notes sit at fixed slots, and the five accidentals are spelled on the lower note
    ''' with a sharp when SelectSharp is True, otherwise on the higher note with a flat. The symbol
    ''' comes from the Sharps and Flats settings: 0 gives "#" or "b", any other value gives "+" or
    ''' "-". For example, SelectSharp False and Flats 0 make NoteNames(2) "Bb", which matches the
    ''' default tunings' spelling.
    ''' </summary>
    Public Sub SetNoteArray()
        Dim fsign, ssign As String
        If My.Settings.Sharps = 0 Then ssign = "#" Else ssign = "+"
        If My.Settings.Flats = 0 Then fsign = "b" Else fsign = "-"
        NoteNames(1) = "A"
        NoteNames(3) = "B"
        NoteNames(4) = "C"
        NoteNames(6) = "D"
        NoteNames(8) = "E"
        NoteNames(9) = "F"
        NoteNames(11) = "G"
        If My.Settings.SelectSharp = True Then
            NoteNames(2) = "A" & ssign
            NoteNames(5) = "C" & ssign
            NoteNames(7) = "D" & ssign
            NoteNames(10) = "F" & ssign
            NoteNames(12) = "G" & ssign
        Else
            NoteNames(2) = "B" & fsign
            NoteNames(5) = "D" & fsign
            NoteNames(7) = "E" & fsign
            NoteNames(10) = "G" & fsign
            NoteNames(12) = "A" & fsign
        End If
    End Sub
    'Shading which string is selected on form 
  
    Public Sub SetSelected(ByVal StringNo As Integer)
        SelectedString = StringNo
        For i = 1 To 7
            If SelectedString = i Then
                lblStringArray(i).BackColor = Color.LightGreen
            Else
                lblStringArray(i).BackColor = Color.LightSteelBlue
            End If
        Next
        If SelectedString > 0 Then
            trkNotes.Enabled = True
            txtTuningName.Enabled = True
            SaveButton(True)
        Else
            trkNotes.Enabled = False
            txtTuningName.Enabled = False
            SaveButton(False)
        End If
    End Sub
    ''' <summary>
    ''' In save mode, builds a comma-terminated string from the visible labels. It overwrites the
    ''' favorite with the same name after a Yes, or appends a new entry, then saves it and reloads
    ''' the list from disk. In restore mode, it decodes the first selected list row through its Tag
    ''' index. The saved string count comes from settings, not from NewStringCt.
    ''' </summary>
    Public Sub TuningSaveRestore()
        Dim Cstring As String = ""
        Dim MatchingTuning As Integer = 0
        Dim Response As MsgBoxResult
        If SaveRestore = True Then
            For i = 1 To 7
                If lblStringArray(i).Visible = True Then
                    Cstring = Cstring & lblStringArray(i).Text & ","
                End If
            Next
            ' Count - 1 is the last used index because index 0 stays empty.
            For i = 1 To myTunings.Count - 1
                If txtTuningName.Text = myTunings(i).Name Then
                    MatchingTuning = i
                    Exit For
                End If
            Next
            If MatchingTuning > 0 Then
                Response = MsgBox("The chord name is already saved in your favorites! Do you want to replace the saved chord in your favorites with the new one?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Replace Saved Chord?")
                If Response = MsgBoxResult.No Then
                    Exit Sub
                End If
            Else
                ' A new entry goes one past the last index, which equals the current Count.
                MatchingTuning = myTunings.Count
                ReDim Preserve myTunings(MatchingTuning)
                myTunings(MatchingTuning) = New TuningDictionary
            End If
            myTunings(MatchingTuning).Name = txtTuningName.Text
            myTunings(MatchingTuning).Tuning = Cstring
            myTunings(MatchingTuning).Strings = My.Settings.StringCt + 4
            myTunings(MatchingTuning).Save(Application.LocalUserAppDataPath)
            ' Reloading rebuilds myTunings and the row Tags from the files, so indices held before
            ' this call no longer apply.
            LoadSavedTuning()
        Else
            If lstTuning.SelectedItems.Count >= 1 Then
                ' Tag is the myTunings index assigned to this row in LoadSavedTuning.
                MatchingTuning = lstTuning.SelectedItems.Item(0).Tag
                DecodeCurrentTuning(myTunings(MatchingTuning).Tuning, myTunings(MatchingTuning).Name)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Swaps picDrag's arrow image to match the mode and shows cmdRemove only in restore mode, so
    ''' deleting is offered only while the list is in use.
    ''' </summary>
    Private Sub SaveButton(ByVal mState As Boolean)
        Dim ReadyToSave As Boolean = True
        SaveRestore = mState
        If mState = ReadyToSave Then
            picDrag.Image = My.Resources.SArrow
            cmdRemove.Visible = False
        Else
            picDrag.Image = My.Resources.RArrow
            cmdRemove.Visible = True
        End If

    End Sub
    ''' <summary>
    ''' Clears myTunings and the list, then loads each .tun file in Dir order into the next index.
    ''' Each file gets a row holding the name, the tuning with commas turned into spaces, and the
    ''' full path, which cmdRemove later deletes.
    ''' </summary>
    Private Sub LoadSavedTuning()
        Dim myFile As String
        ReDim myTunings(0)
        lstTuning.Items.Clear()
        myFile = Dir(Application.LocalUserAppDataPath & "\*.tun")
        Dim ArraySize As Integer
        Dim MyListViewItems() As ListViewItem
        Do While myFile <> ""
            ' After ReDim to 0, Count is 1, so the first file lands at index 1.
            ArraySize = myTunings.Count
            ReDim Preserve myTunings(ArraySize)
            ReDim Preserve MyListViewItems(ArraySize)
            myTunings(ArraySize) = New TuningDictionary
            myTunings(ArraySize).Load(Application.LocalUserAppDataPath & "\" & myFile)
            MyListViewItems(ArraySize) = New ListViewItem(myTunings(ArraySize).Name)
            MyListViewItems(ArraySize).SubItems.Add(Replace(myTunings(ArraySize).Tuning, ",", " "))
            MyListViewItems(ArraySize).SubItems.Add(Application.LocalUserAppDataPath & "\" & myFile)
            ' The list is sorted, so each item keeps its own index into myTunings.
            MyListViewItems(ArraySize).Tag = ArraySize
            lstTuning.Items.Add(MyListViewItems(ArraySize))
            ' Dir with no argument returns the next match of the pattern given above, or an empty
            ' string when none are left.
            myFile = Dir()
        Loop

    End Sub

    ''' <summary>
    ''' Joins the visible labels with commas and adds one trailing comma, giving the same
    ''' "E,A,D,G,B,E," shape that DecodeCurrentTuning reads. It prompts only when the notes or the
    ''' name differ from settings. Yes stores the tuning, the name and NewStringCt - 4, and the form
    ''' closes either way.
    ''' </summary>
    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Dim Cstring As String = ""
        Dim Response As MsgBoxResult
        For i = 1 To 7 'Create comma delimited string for current tuning
            If lblStringArray(i).Visible = True Then
                If i > 1 Then
                    Cstring = Cstring & "," & lblStringArray(i).Text
                Else
                    Cstring = Cstring & lblStringArray(i).Text
                End If
            End If
        Next
        Cstring = Cstring & ","
        If Cstring <> My.Settings.CurrentTuning Or txtTuningName.Text <> My.Settings.TuningName Then
            Response = MsgBox("You have made changes to the current tuning. Click 'Yes' to save your changes and use this tuning, or 'No' to ignore your changes and leave the tuning as it was.", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Apply changes to tuning?")
            If Response = MsgBoxResult.Yes Then
                My.Settings.CurrentTuning = Cstring
                My.Settings.TuningName = txtTuningName.Text
                My.Settings.StringCt = NewStringCt - 4
            End If
        End If
        Me.Close()
    End Sub

    Private Sub cmdAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'Not used anymore
        Dim Cstring As String = ""
        Dim MatchingTuning As Integer = 0
        Dim Response As MsgBoxResult
        For i = 1 To 7
            If lblStringArray(i).Visible = True Then
                Cstring = Cstring & lblStringArray(i).Text & ","
            End If
        Next
        For i = 1 To myTunings.Count - 1
            If txtTuningName.Text = myTunings(i).Name Then
                MatchingTuning = i
                Exit For
            End If
        Next
        If MatchingTuning > 0 Then
            Response = MsgBox("The chord name is already saved in your favorites! Do you want to replace the saved chord in your favorites with the new one?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Replace Saved Chord?")
            If Response = MsgBoxResult.No Then
                Exit Sub
            End If
        Else
            MatchingTuning = myTunings.Count
            ReDim Preserve myTunings(MatchingTuning)
            myTunings(MatchingTuning) = New TuningDictionary
        End If
        myTunings(MatchingTuning).Name = txtTuningName.Text
        myTunings(MatchingTuning).Tuning = Cstring
        myTunings(MatchingTuning).Strings = My.Settings.StringCt + 4
        myTunings(MatchingTuning).Save(Application.LocalUserAppDataPath)
        LoadSavedTuning()
    End Sub

    ''' <summary>
    ''' Order matters here. The labels must be mapped before SetSelected and DecodeCurrentTuning
    ''' index lblStringArray. The defaults must be written before LoadSavedTuning, so they are
    ''' listed on first use.
    ''' </summary>
    Private Sub frmTuning_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Top = frmMain.Top
        Me.Left = frmMain.Left
        Dim currentStringCt As Integer = My.Settings.StringCt + 4
        lblStringArray(1) = lblString1
        lblStringArray(2) = lblString2
        lblStringArray(3) = lblString3
        lblStringArray(4) = lblString4
        lblStringArray(5) = lblString5
        lblStringArray(6) = lblString6
        lblStringArray(7) = lblString7
        SetSelected(1)
        SetNoteArray()
        DecodeCurrentTuning(My.Settings.CurrentTuning, My.Settings.TuningName)
        CreateDefaultTunings()
        LoadSavedTuning()
    End Sub

    ''' <summary>
    ''' Finds the label that raised the event and selects it. It then sets trkNotes to the NoteNames
    ''' slot whose spelling matches the label text, for example "Bb" at 2 with flats selected. If no
    ''' spelling matches, such as "A#" while flats are in use, the trackbar keeps its old value.
    ''' </summary>
    Private Sub MixedStrings_MouseDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblString1.MouseDown, lblString2.MouseDown, lblString3.MouseDown, lblString4.MouseDown, lblString5.MouseDown, lblString6.MouseDown, lblString7.MouseDown
        For i = 1 To 7
            If sender Is lblStringArray(i) Then
                SetSelected(i)
                For j = 1 To 12
                    If lblStringArray(i).Text = NoteNames(j) Then
                        trkNotes.Value = j
                        trkNotes.Select()
                        Exit For
                    End If
                Next
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' The trackbar value is used directly as the NoteNames slot written onto the selected label.
    ''' </summary>
    Private Sub trkNotes_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles trkNotes.Scroll
        If SelectedString > 0 Then
            lblStringArray(SelectedString).Text = NoteNames(trkNotes.Value)
        End If
    End Sub

    ''' <summary>
    ''' Deletes the file whose path is in the row's third column, reloads the list, and reselects
    ''' string 1, which returns the form to save mode.
    ''' </summary>
    Private Sub cmdRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRemove.Click
        If lstTuning.SelectedItems.Count >= 1 Then
            Dim tName As String = lstTuning.SelectedItems.Item(0).SubItems(0).Text
            Dim fName As String = lstTuning.SelectedItems.Item(0).SubItems(2).Text
            Dim Response As MsgBoxResult
            Response = MsgBox("Are you sure you want to permanently remove the saved tuning '" & tName & "' from your favorites? This cannot be undone.", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Delete Tuning?")
            If Response = MsgBoxResult.Yes Then
                IO.File.Delete(fName)
                LoadSavedTuning()
                SetSelected(1)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Deselecting every string switches to restore mode, so picDrag loads the chosen favorite
    ''' instead of saving.
    ''' </summary>
    Private Sub lstTuning_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstTuning.MouseDown
        SetSelected(0)
    End Sub

    Private Sub picDrag_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picDrag.Click
        TuningSaveRestore()
    End Sub

    ''' <summary>
    ''' Typed keys other than letters, digits, space, backspace, "-", "(", ")", "+" and "#" are
    ''' marked handled, so they never reach the name box.
    ''' </summary>
    Private Sub txtTuningName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTuningName.KeyPress
        If (((e.KeyChar >= "A") And (e.KeyChar <= "Z")) Or ((e.KeyChar >= "a") And (e.KeyChar <= "z")) _
            Or ((e.KeyChar >= "0") And (e.KeyChar <= "9")) Or (e.KeyChar = "-") Or (e.KeyChar = "(") Or (e.KeyChar = ")") _
            Or (e.KeyChar = "+") Or (e.KeyChar = "#") Or (e.KeyChar = " ") Or (e.KeyChar = vbBack)) Then
            e.Handled = False
        Else
            e.Handled = True
        End If

    End Sub
End Class
