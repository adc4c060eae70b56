''' <summary>
''' Lets the user name the chord currently shown on the main form. For a chord, the user can also
''' pick its root note and root colour, or choose automatic naming. Load fills the controls from
''' frmMain.CurrentChord, and cmdDone writes them back, so nothing changes until Done is pressed.
''' Editing the name or root turns automatic naming off. The AllowChange flag keeps the values set
''' during Load from doing the same.
''' </summary>
Public Class frmUserName
    ''' <summary>
    ''' Stays False while Load fills the controls, so the change handlers below leave chkAuto as
    ''' Load set it.
    ''' </summary>
    Dim AllowChange As Boolean = False


    Private Sub frmUserName_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim NoteName As String
        Dim AllNotes As String
        Dim SaveRoot As String
        Dim StartPos As Integer
        Dim CommaPos As Integer
        Dim RootIndex As Integer

        ' Places the form over the chart's top-left corner, measured from the main form's own
        ' position.
        Me.Top = frmMain.Top + frmMain.picChart.Top
        Me.Left = frmMain.Left + frmMain.picChart.Left

        AllowChange = False

        If frmMain.CurrentChord.IsChord Then
            ' The taller height makes room for the chord-only controls; the non-chord branch
            ' shrinks the form to hide them.
            Me.Height = 152
            chkAuto.Visible = True
            cmdColor.Visible = True
            cboRoot.Visible = True
            txtRoot.Visible = True
            cmdColor.BackColor = My.Settings.RootColor

            If frmMain.CurrentChord.SessionCalcChord Then
                txtUserName.Text = frmMain.CurrentChord.GetName
            Else
                txtUserName.Text = frmMain.CurrentChord.UserChordName
            End If
            chkAuto.Checked = frmMain.CurrentChord.SessionCalcChord

            StartPos = 0
            CommaPos = 0
            NoteName = ""
            RootIndex = -1

            AllNotes = frmMain.CurrentChord.GetAllNotes
            SaveRoot = frmMain.CurrentChord.CurrentRootNote

            cboRoot.Items.Clear()

            If AllNotes <> "" Then
                cboRoot.Enabled = True

                'get each of the cords from the string and
                'place them in a drop-down box
                StartPos = 1
                ' Each note must end with a comma; for example, "C,E,G," gives C, E and G, and any
                ' text after the last comma is not added.
                CommaPos = InStr(StartPos, AllNotes, ",")

                Do While CommaPos > 0
                    NoteName = Mid(AllNotes, StartPos, CommaPos - StartPos)
                    cboRoot.Items.Add(NoteName)

                    If SaveRoot = NoteName Then
                        ' Remembers which entry matches the stored root note; if none matches,
                        ' RootIndex stays -1 and nothing is selected.
                        RootIndex = cboRoot.Items.Count - 1
                    End If

                    StartPos = CommaPos + 1
                    CommaPos = InStr(StartPos, AllNotes, ",")
                Loop

                If RootIndex <> -1 Then
                    cboRoot.SelectedIndex = RootIndex
                End If
            Else
                ' A disabled placeholder entry, so cmdDone below never saves it as a root note.
                cboRoot.Items.Add("No Root Note")
                cboRoot.SelectedIndex = 0
                cboRoot.Enabled = False
            End If
        Else
            Me.Height = 97
            chkAuto.Visible = False
            cmdColor.Visible = False
            cboRoot.Visible = False
            txtRoot.Visible = False

            txtUserName.Text = frmMain.CurrentChord.UserChordName
        End If

        txtUserName.SelectAll()
        txtUserName.Focus()
        ' From here on, edits made by the user count as a manual override.
        AllowChange = True

    End Sub

    Private Sub cmdDone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDone.Click


        If frmMain.CurrentChord.IsChord Then
            If chkAuto.Checked Then
                frmMain.CurrentChord.SessionCalcChord = True
                ' Automatic naming clears any stored user name, so the name is worked out from the
                ' notes again.
                frmMain.CurrentChord.UserChordName = ""
            Else
                frmMain.CurrentChord.SessionCalcChord = False
                frmMain.CurrentChord.UserChordName = txtUserName.Text
            End If

            ' Only a real note chosen from the enabled list replaces the stored root.
            If cboRoot.Enabled = True And cboRoot.SelectedIndex >= 0 Then
                frmMain.CurrentChord.CurrentRootNote = cboRoot.SelectedItem.ToString
            End If

            My.Settings.RootColor = cmdColor.BackColor
        Else
            frmMain.CurrentChord.SessionCalcChord = False
            frmMain.CurrentChord.UserChordName = txtUserName.Text
        End If

        Me.Close()
    End Sub


    Private Sub txtUserName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUserName.TextChanged
        If AllowChange Then
            ' Typing a name implies a manual name, so automatic naming is switched off.
            chkAuto.Checked = False
        End If
    End Sub

    Private Sub cboRoot_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboRoot.SelectedIndexChanged
        If AllowChange Then
            chkAuto.Checked = False
        End If
    End Sub

    Private Sub cmdColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdColor.Click
        If ColorDialog1.ShowDialog() = DialogResult.OK Then
            cmdColor.BackColor = ColorDialog1.Color
        End If
    End Sub

End Class
