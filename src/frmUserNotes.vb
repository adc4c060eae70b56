''' <summary>
''' A dialog for editing the seven per-string labels of frmMain.CurrentChord, placed over the
''' bottom-left corner of frmMain.picChart. On load it shows either the chord's computed StringNote
''' values or its stored custom labels, depending on SessionShowNotes. Done writes back either the
''' auto flag with cleared labels or the typed text.
''' </summary>
Public Class frmUserNotes

    Private Sub frmUserNotes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' This sets the dialog's bottom edge level with the bottom of picChart.
        Me.Top = (frmMain.Top + frmMain.picChart.Top + frmMain.picChart.Height - Me.Height)
        Me.Left = (frmMain.Left + frmMain.picChart.Left)
        ' Only counts of 5, 6 and 7 change visibility, so any other count leaves txtString5 to
        ' txtString7 as they were.
        Select Case frmMain.CurrentChord.Strings
            Case 5
                txtString5.Visible = True
                txtString6.Visible = False
                txtString7.Visible = False
            Case 6
                txtString5.Visible = True
                txtString6.Visible = True
                txtString7.Visible = False
            Case 7
                txtString5.Visible = True
                txtString6.Visible = True
                txtString7.Visible = True
        End Select

        If frmMain.CurrentChord.SessionShowNotes = True Then
            txtString1.Text = frmMain.CurrentChord.StringNote(1)
            txtString2.Text = frmMain.CurrentChord.StringNote(2)
            txtString3.Text = frmMain.CurrentChord.StringNote(3)
            txtString4.Text = frmMain.CurrentChord.StringNote(4)
            txtString5.Text = frmMain.CurrentChord.StringNote(5)
            txtString6.Text = frmMain.CurrentChord.StringNote(6)
            txtString7.Text = frmMain.CurrentChord.StringNote(7)
        Else
            ' Custom labels come from CurrentChord's default indexed property, which Done later
            ' writes back to.
            txtString1.Text = frmMain.CurrentChord(1)
            txtString2.Text = frmMain.CurrentChord(2)
            txtString3.Text = frmMain.CurrentChord(3)
            txtString4.Text = frmMain.CurrentChord(4)
            txtString5.Text = frmMain.CurrentChord(5)
            txtString6.Text = frmMain.CurrentChord(6)
            txtString7.Text = frmMain.CurrentChord(7)
        End If
        ' This runs after the text boxes are filled, because filling them fires
        ' txtString_TextChanged and clears chkAuto.
        chkAuto.Checked = frmMain.CurrentChord.SessionShowNotes
        txtString1.SelectAll()
        txtString1.Focus()
    End Sub

    Private Sub cmdDone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDone.Click
        ' In auto mode the custom labels are emptied. Otherwise all seven boxes are copied, hidden
        ' ones included.
        If chkAuto.Checked Then
            frmMain.CurrentChord.SessionShowNotes = True
            frmMain.CurrentChord(1) = ""
            frmMain.CurrentChord(2) = ""
            frmMain.CurrentChord(3) = ""
            frmMain.CurrentChord(4) = ""
            frmMain.CurrentChord(5) = ""
            frmMain.CurrentChord(6) = ""
            frmMain.CurrentChord(7) = ""
        Else
            frmMain.CurrentChord.SessionShowNotes = False
            frmMain.CurrentChord(1) = txtString1.Text
            frmMain.CurrentChord(2) = txtString2.Text
            frmMain.CurrentChord(3) = txtString3.Text
            frmMain.CurrentChord(4) = txtString4.Text
            frmMain.CurrentChord(5) = txtString5.Text
            frmMain.CurrentChord(6) = txtString6.Text
            frmMain.CurrentChord(7) = txtString7.Text
        End If
        Me.Close()
    End Sub

    Private Sub txtString_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtString1.TextChanged, txtString2.TextChanged, txtString3.TextChanged, txtString4.TextChanged, txtString5.TextChanged, txtString6.TextChanged, txtString7.TextChanged
        ' Any edit turns auto mode off, so Done keeps the typed labels.
        chkAuto.Checked = False
    End Sub
End Class
