''' <summary>
''' Lets the user view and edit the shorthand notation for each chord type in an in-memory
''' ChordAnalyzer table, and writes that table to disk only through Save Changes. Choosing a list
''' entry loads its shorthand into txtShorthand. Typing in it locks the list until cmdSave stores
''' the text in the table or cmdCancel reloads it. mInhibit is raised whenever code itself writes
''' txtShorthand, so those writes don't count as user edits. On save, the table goes to
''' ChordDict.dat in the user's local app data folder, and frmMain rereads the definitions and
''' redraws its current chord.
''' </summary>
Public Class frmChordDef
    Dim myChords As ChordAnalyzer = New ChordAnalyzer
    ''' <summary>
    ''' True while code fills txtShorthand, so txtShorthand_TextChanged doesn't show Save/Cancel or
    ''' lock the list.
    ''' </summary>
    Dim mInhibit As Boolean = False
    ''' <summary>
    ''' Root put in front of the shorthand in txtSample. It stays "C" unless LoadBox finds a root
    ''' note on frmMain's current chord.
    ''' </summary>
    Dim SampleRoot As String = "C"

    Private Sub cmdRestoreAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRestoreAll.Click
        Dim z As MsgBoxResult
        z = MsgBox("Clicking 'Yes' will restore all chord notations to their default values. Are you sure you want to do this?", _
                   MsgBoxStyle.Question + MsgBoxStyle.YesNo, _
                   Title:="Restore Default Names?")
        If z = MsgBoxResult.Yes Then
            ' The user is completely aware of what he is doing. 
            ' Proceed with restoring the default names
            mInhibit = True
            myChords.SetDefaultChords()
            ' The defaults are now in the table this form edits. Save Changes writes them out, and
            ' Discard reloads the table instead.
            cmdSaveChanges.Enabled = True
            txtShorthand.Text = myChords.GetIntervalName(lstChords.SelectedIndex)
            txtSample.Text = SampleRoot & txtShorthand.Text
            mInhibit = False
            z = MsgBox("Chord notations have been restored default values!" & vbCrLf & _
                       "If you want to make this change permanent, click the 'Save Changes' button." & vbCrLf & _
                       "Otherwise, click 'Discard and Exit' to return the main page WITHOUT committing this change", _
                   MsgBoxStyle.Information + MsgBoxStyle.OkOnly, _
                   Title:="Restore Completed Successfully")
        End If
    End Sub

    Private Sub cmdDiscardChanges_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDiscardChanges.Click
        ' Reloading drops every unsaved edit made here, including a restore, before the form
        ' closes.
        myChords.ChordNameLoad()   ' reload the array
        Me.Close()
    End Sub

    Private Sub frmChordDef_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Top = frmMain.Top
        Me.Left = frmMain.Left
        cmdSaveChanges.Enabled = False
        LoadBox()
    End Sub
    '=======================================================================================
    Private Sub lstChords_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstChords.SelectedIndexChanged
        ' Filling txtShorthand below fires TextChanged, so the flag keeps that from counting as an
        ' edit.
        mInhibit = True
        ' List positions map directly onto table indices: list item k shows interval name k. No
        ' selection (-1) and the placeholder (0) both take the Else branch.
        If lstChords.SelectedIndex >= 1 Then        ' The first entry is blank
            txtLongName.Text = lstChords.SelectedItem.ToString  ' Just display 

            txtShorthand.Text = myChords.GetIntervalName(lstChords.SelectedIndex)
            txtSample.Text = SampleRoot & txtShorthand.Text
            txtShorthand.Enabled = True
        Else
            txtLongName.Text = "Select Chord to Edit"
            txtShorthand.Text = ""
            txtSample.Text = ""
            ' Disabled so no edit can be made while the placeholder is selected.
            txtShorthand.Enabled = False
        End If
        mInhibit = False
    End Sub

    Private Sub txtShorthand_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtShorthand.TextChanged
        ' The sample updates even during inhibited writes, so it always matches the box.
        txtSample.Text = SampleRoot & txtShorthand.Text      ' change in real time
        If mInhibit = False Then
            cmdSave.Visible = True
            cmdCancel.Visible = True
            ' The list is locked so a pending edit can't be attached to a different chord. Only
            ' cmdSave or cmdCancel unlocks it.
            lstChords.Enabled = False
        End If
    End Sub

    Private Sub cmdCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        txtLongName.Text = lstChords.SelectedItem.ToString   ' just display 
        ' The table was never changed by the pending edit, so this restores the stored text. The
        ' TextChanged it fires shows the buttons again, and the next lines hide them.
        txtShorthand.Text = myChords.GetIntervalName(lstChords.SelectedIndex)
        txtSample.Text = SampleRoot & txtShorthand.Text
        cmdSave.Visible = False
        cmdCancel.Visible = False
        lstChords.Enabled = True
    End Sub

    Private Sub cmdSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSave.Click
        ' Stores the text in the table only. Enabling Save Changes lets the whole table be written
        ' later.
        myChords.SetIntervalName(lstChords.SelectedIndex, txtShorthand.Text)
        cmdSaveChanges.Enabled = True
        cmdSave.Visible = False
        cmdCancel.Visible = False
        lstChords.Enabled = True
    End Sub

    Private Sub cmdSaveChanges_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSaveChanges.Click
        Dim s As String
        s = Application.LocalUserAppDataPath & "\ChordDict.dat"
        myChords.ChordNameSave(s, False)
        ' Notify the parent form so that it can change the relevant entries
        frmMain.ReadChordDefinitions()
        ' Redraws frmMain's current chord on picChart so it shows the new names at once.
        frmMain.ShowChord(frmMain.picChart, frmMain.CurrentChord)
        Me.Close()
    End Sub
    '=======================================================================================
    Private Sub LoadBox()
        ' Setting SelectedIndex below fires lstChords_SelectedIndexChanged, and that handler sets
        ' mInhibit back to False when it finishes.
        mInhibit = True
        With lstChords
            .Items.Clear()
            ' The zeroth entry is never changed, otherwise all hell will break out
            .Items.Add("-Select Chord-")
            .Items.Add("Six Nine")
            .Items.Add("Major 9th")
            .Items.Add("Major 11th")
            .Items.Add("Major 7th sharp 11th")
            .Items.Add("Minor 6 add 9")
            .Items.Add("Minor 9th")
            .Items.Add("Minor 11th")
            .Items.Add("Minor 13th")
            .Items.Add("Minor/Major 9th")
            .Items.Add("Minor/Major 11th")
            .Items.Add("Minor/Major 13th")
            .Items.Add("9th")
            .Items.Add("13th")
            .Items.Add("7 flat 9th")
            .Items.Add("7 sharp 9th")
            .Items.Add("9 sharp 5")
            .Items.Add("9 flat 5")
            .Items.Add("7 sharp 5 sharp 9")
            .Items.Add("7 sharp 5 flat 9")
            .Items.Add("7 flat 5 sharp 9")
            .Items.Add("7 flat 5 flat 9")
            .Items.Add("7 sharp 11")
            .Items.Add("Added Second")
            .Items.Add("Added Fourth")
            .Items.Add("Sixth")
            .Items.Add("Major 7th")
            .Items.Add("Seven Suspended 4th")
            .Items.Add("Major 13th")
            .Items.Add("Major Flat Five")
            .Items.Add("Minor added 4th")
            .Items.Add("Minor 6th")
            .Items.Add("Minor 7th")
            .Items.Add("Minor added 9th")
            .Items.Add("Minor/Major 7th")
            .Items.Add("Minor 7 flat 5th")
            .Items.Add("7th")
            .Items.Add("11th")
            .Items.Add("7 sharp 5")
            .Items.Add("7 flat 5")
            .Items.Add("Dimished 7th")
            .Items.Add("Major")
            .Items.Add("Minor")
            .Items.Add("Diminished")
            .Items.Add("Augmented")
            .Items.Add("Suspended 4th")
            .Items.Add("Suspended 2nd")
            .Items.Add("Sharp Eleven")
            .Items.Add("Fifth")
            .Items.Add("Flat 5th")
            ' Selecting the placeholder runs the change handler, which blanks the fields and
            ' disables txtShorthand.
            .SelectedIndex = 0
        End With

        ' Here we are trying to sense the current value of chord and try to match the long chord name 
        ' to the display-friendly string.
        Dim RootNote As String = frmMain.CurrentChord.CurrentRootNote
        Dim LongName As String = frmMain.CurrentChord.UserChordName
        Dim RootLen As Integer = 0
        Dim Shorthand As String = ""

        ' Zeroth index is null - no point in processing that
        Dim k As Integer
        k = 0
        If RootNote <> "" Then
            ' Get the shorthand without the first Root Note value
            SampleRoot = RootNote     ' and use this for all samples
            If LongName <> "" Then
                RootLen = Len(RootNote)
                ' Strips the root from the front of the full name. Example: RootNote "C#" and
                ' LongName "C#m7" give RootLen 2, so Mid takes 2 characters from position 3 and
                ' returns "m7".
                Shorthand = Mid(LongName, RootLen + 1, Len(LongName) - RootLen)
                k = 1
                ' Linear search over indices 1 to 49, where 49 is the last list entry. The first
                ' matching index is selected. With no match, the placeholder stays selected.
                Do
                    If myChords.GetIntervalName(k) = Shorthand Then
                        lstChords.SelectedIndex = k       ' Match the selection with an existing entry
                        Exit Do
                    End If
                    k = k + 1
                Loop Until k > 49
            End If
        End If
        ' Cleared last so that any later typing in txtShorthand counts as a user edit.
        mInhibit = False
    End Sub
End Class
