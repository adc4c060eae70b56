Imports System.IO
''' <summary>
''' A form to save the files with customizable settings
''' </summary>
Public Class frmSave
    ''' <summary>
    ''' Used to strip illegal characters out of a string (used to create safe file names)
    ''' </summary>
    ''' <param name="fName">The string to be stripped</param>
    ''' <returns>A version of the string with illegal characters removed</returns>
    Private Function FixName(ByVal fName As String) As String
        Dim MyName As String = "", ch As String

        For i As Integer = 1 To Len(fName)
            ch = Mid(fName, i, 1)
            ' Only ASCII letters, digits and - ( ) + # and space are kept, and everything else is
            ' dropped, so "A#m7/G" becomes "A#m7G". A name with no kept characters gives an empty
            ' result.
            If (ch >= "A" And ch <= "Z") Or (ch >= "a" And ch <= "z") Or (ch >= "0" And ch <= "9") Or (ch = "-" Or ch = "(" Or ch = ")" Or ch = "+" Or ch = "#" Or ch = " ") Then MyName = MyName & ch
        Next
        Return MyName
    End Function

    ''' <summary>
    ''' Saves a chord as a .qc3 file
    ''' </summary>
    ''' <param name="myChord">A reference to the chord object which is to be saved</param>
    ''' <returns>True or false depending on the success/failure of the save</returns>
    Public Function SaveQC3(ByRef myChord As Chord) As Boolean
        Dim filename As String
        Dim strFN As String
        Dim fNum As Integer = 0

        strFN = FixName(myChord.UserChordName)        'Strip out illegal filename characters

        filename = txtSaveFolder.Text & "\" & strFN & ".qc3"
        ' Dir$ returns an empty string when nothing matches, so this appends "(n)" until the name
        ' is unused. If "Am.qc3" exists, the chord is saved as "Am(1).qc3".
        While Dir$(filename, FileAttribute.Normal) <> ""
            fNum += 1
            filename = txtSaveFolder.Text & "\" & strFN & "(" & fNum.ToString & ")" & ".qc3"                    'If this is a duplicate file, add a number to the end (the number of duplicates)
        End While
        Try
            ' Any exception, such as a denied path, returns False instead of stopping the loop
            ' over the other chords.
            Dim saveFile As StreamWriter = System.IO.File.CreateText(filename)
            saveFile.Write(myChord.Export)                          'Save the chord data
            saveFile.Close()                                        'Close the file
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Check whether or not a specific folder exists
    ''' </summary>
    ''' <param name="FolderPath">The path of the folder</param>
    ''' <returns>True or false depending on whether or not the folder exists</returns>
    Private Function FolderExists(ByVal FolderPath As String) As Boolean

        ' An empty path returns False without building a DirectoryInfo. A malformed path throws
        ' inside the Try and also gives False.
        If FolderPath <> "" Then
            Try
                Dim di As New IO.DirectoryInfo(FolderPath)
                Return di.Exists
            Catch ex As Exception
                Return False
            End Try
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Check that the selected parameters are valid and then saves the files
    ''' </summary>
    ''' <param name="sender">Standard (not used)</param>
    ''' <param name="e">Standard (not used)</param>
    Private Sub cmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdExit.Click
        Dim filename As String = "", strFN As String = "", fNum As Integer = 0, fType As String = "", w As Integer
        Dim NoSaveText As String = "", result As MsgBoxResult

        ' Val reads only the leading number, so blank or non-numeric text counts as 0 and is
        ' rejected here.
        If cboGraphicSize.SelectedIndex = 2 And Val(txtCustomWidth.Text) < 50 Then              'If the user has selected a custom width less than 50 - this is too small for a chord image
            result = MsgBox("The minimum width of a chord digram is 50 pixels. Please select a larger size to continue.", vbExclamation Or vbOKOnly, "Graphic is too small!")
            Exit Sub
        End If

        If Not FolderExists(txtSaveFolder.Text) Then                                            'If the folder set to save to does not exist
            result = MsgBox("The folder you have selected to save to does not exist! Please select a valid folder.", vbExclamation Or vbOKOnly, "Folder Not Found")
            Exit Sub
        End If
        Dim Parts As Integer, SaveOK As Boolean
        ' Only indices 1 to Count - 1 are saved. With fewer than two entries the loop is skipped,
        ' yet the settings are still stored and the form closes.
        Parts = frmMain.SavedChord.Count - 1
        If Parts >= 1 Then
            For i As Integer = 1 To Parts                                           'Go through each saved chord
                If chkSaveQC3.Checked Then                                                          'If necessary, attempt to save
                    SaveOK = SaveQC3(frmMain.SavedChord(i))
                    If SaveOK = False Then NoSaveText &= "Could not save QC3 file for: " & frmMain.SavedChord(i).UserChordName & vbCrLf
                End If
                If chkSaveGraphic.Checked Then
                    ' These indices follow the item order set in the designer (BMP, JPEG, PNG), so
                    ' reordering the list means changing this too.
                    Select Case cboGraphicFormat.SelectedIndex
                        Case 0
                            fType = ".bmp"
                        Case 1
                            fType = ".jpg"
                        Case 2
                            fType = ".png"
                    End Select
                    strFN = FixName(frmMain.SavedChord(i).UserChordName)                                'Strip out illegal characters
                    filename = txtSaveFolder.Text & "\" & strFN & fType
                    While Dir$(filename, FileAttribute.Normal) <> ""                                    'If this is a duplicate file, add a number to the end (the number of duplicates)
                        ' fNum is declared once for the whole click, so numbering carries over
                        ' between chords. If "Am.png" became "Am(1).png", a later clash for
                        ' "G.png" starts at "G(2).png".
                        fNum += 1
                        filename = txtSaveFolder.Text & "\" & strFN & "(" & fNum.ToString & ")" & fType
                    End While
                    ' Indices match "Default Width (88)", "Tiny Width (50)" and "Custom Width", in
                    ' that order.
                    Select Case cboGraphicSize.SelectedIndex
                        Case 0
                            w = 88
                        Case 1
                            w = 50
                        Case 2
                            w = (CInt(Val(txtCustomWidth.Text)))
                    End Select
                    frmMain.SaveGraphic(frmMain.SavedChord(i), filename, w)
                End If
            Next
        End If
        If NoSaveText <> "" Then result = MsgBox(NoSaveText, vbExclamation Or vbOKOnly, "Files Not Saved")

        My.Settings.SavePath = txtSaveFolder.Text
        My.Settings.SaveGraphicFormat = cboGraphicFormat.SelectedIndex
        My.Settings.SaveGraphicSize = cboGraphicSize.SelectedIndex
        ' The custom width is stored whatever size is chosen, so it comes back on the next load.
        My.Settings.SaveUserW = CInt(Val(txtCustomWidth.Text))
        Me.Close()
    End Sub

    ''' <summary>
    ''' Prepare the form as it loads
    ''' </summary>
    ''' <param name="sender">Standard (not used)</param>
    ''' <param name="e">Standard (not used)</param>
    Private Sub frmSave_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Top = frmMain.Top
        Me.Left = frmMain.Left
        cboGraphicSize.Enabled = True                                       'Fill in values from saved settings
        chkSaveQC3.Enabled = True
        txtSaveFolder.Text = My.Settings.SavePath
        ' Stored indices must be valid for the lists, because SelectedIndex throws when out of
        ' range. Setting the size index also raises SelectedIndexChanged, which sets the custom
        ' panel's visibility.
        cboGraphicFormat.SelectedIndex = My.Settings.SaveGraphicFormat
        cboGraphicSize.SelectedIndex = My.Settings.SaveGraphicSize
        txtCustomWidth.Text = My.Settings.SaveUserW.ToString
    End Sub

    ''' <summary>
    ''' Shows or hides the Panel for the graphic settings depending on whether or not the choose to save graphics
    ''' </summary>
    ''' <param name="sender">Standard (not used)</param>
    ''' <param name="e">Standard (not used)</param>
    Private Sub chkSaveGraphic_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSaveGraphic.CheckedChanged
        pnlGraphics.Visible = chkSaveGraphic.Checked
        ' The custom width box is shown only when graphics are on and Custom Width is chosen.
        If chkSaveGraphic.Checked And cboGraphicSize.SelectedIndex = 2 Then
            pnlCustom.Visible = True
        Else
            pnlCustom.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Shows or hides the Panel for the custom sizes depending on whether or not the user has seleted the custom size
    ''' </summary>
    ''' <param name="sender">Standard (not used)</param>
    ''' <param name="e">Standard (not used)</param>
    Private Sub cboGraphicSize_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboGraphicSize.SelectedIndexChanged
        If cboGraphicSize.SelectedIndex = 2 Then
            pnlCustom.Visible = True
        Else
            pnlCustom.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Display a folder browser to allow the user to graphically select an appropriate folder
    ''' </summary>
    ''' <param name="sender">Standard (not used)</param>
    ''' <param name="e">Standard (not used)</param>
    Private Sub cmdBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdBrowse.Click
        If FBDialog.ShowDialog() = DialogResult.OK Then txtSaveFolder.Text = FBDialog.SelectedPath.ToString
    End Sub
End Class
