Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private CurrDecorationName As String 'Name of the type of decoration currently selected

    Private CurrDecorationColor As System.Drawing.Color 'Current decoration color

    Private CurrentWidth As Integer
    Private MinWidth As Integer
    Private MaxWidth As Integer

    Friend Declare Function MoveWindow Lib "user32.dll" (ByVal hWnd As IntPtr, ByVal X As Int32, ByVal Y As Int32, ByVal nWidth As Int32, ByVal nHeight As Int32, ByVal bRepaint As Boolean) As Boolean

    Friend WithEvents cmdColor As System.Windows.Forms.Button
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents lblRootNote As System.Windows.Forms.Label

#Region " Menu Control "

    Private Sub CheckForUpdatesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckForUpdatesToolStripMenuItem.Click
        frmUpdate.ShowDialog(Me)
    End Sub

    Private Sub CopyImageToCliToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyImageToCliToolStripMenuItem.Click
        SaveGraphic(CurrentChord, "Clipboard", My.Settings.ClipWidth)
    End Sub

    Private Sub UsingIxneNoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UsingIxneNoToolStripMenuItem.Click
        Try
            Process.Start("IxneNoUserGuide.htm")
        Catch ex As Exception
            MsgBox("Unable to open the IxneNo User Guide. The file IxneNoUserGuide.htm cannot be opened, or is corrupt", MsgBoxStyle.Exclamation, "Unable to open Help File")
        End Try
    End Sub

    Private Sub ChordDefinitionEditorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChordDefinitionEditorToolStripMenuItem.Click
        frmChordDef.ShowDialog(Me)
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        frmAboutFree.ShowDialog(Me)
    End Sub

#End Region


    '--------------------------Toolbox and Resizing ----------------------------------

    Private Sub cmdDecorate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDecorate.Click

        ' The toolbox state is read from the button caption, so both caption strings must match
        ' those set below or the toggle stops working.
        If cmdDecorate.Text = "Show Toolbox" Then
            ' Root notes are shown only when the root colour is not black.
            If My.Settings.RootColor <> Color.Black Then lblRootNote.Visible = True Else lblRootNote.Visible = False 'Show root notes
            ' Set CurrentWidth before moving the window, since the resize handlers snap the width
            ' back to CurrentWidth.
            CurrentWidth = MaxWidth
            MoveWindow(Me.Handle, Me.Left, Me.Top, CurrentWidth, Me.Height, True)
            cmdDecorate.Text = "Hide Toolbox"


        Else
            CurrentWidth = MinWidth
            MoveWindow(Me.Handle, Me.Left, Me.Top, CurrentWidth, Me.Height, True)
            cmdDecorate.Text = "Show Toolbox"
            ' Hiding the toolbox resets the decoration to picCL1 in black.
            SetDecoration(Me.picCL1)
            cmdColor.BackColor = Color.Black
            CurrDecorationColor = Color.Black
        End If

    End Sub

    Private Sub SelectBox(ByVal sender As PictureBox, ByVal e As System.EventArgs) Handles picCL3.Click, picCL2.Click, picCL1.Click, _
    picCS3.Click, picCS2.Click, picCS1.Click, _
    picSL3.Click, picSL2.Click, picSL1.Click, _
    picSS3.Click

        SetDecoration(sender)

    End Sub

    Private Sub cmdColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ColorDialog1.ShowDialog()
        cmdColor.BackColor = ColorDialog1.Color
        CurrDecorationColor = ColorDialog1.Color
        ' Stored per decoration as ARGB hex, e.g. opaque red gives "FFFF0000". Cancelling the
        ' dialog leaves its last colour, which is still applied and saved.
        SaveSetting("PririTro", "Decorations", CurrDecorationName, Hex(CurrDecorationColor.ToArgb))
    End Sub

    Private Sub frmMain_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs)
        ' After a drag, restore the width and redraw the chart for the new size.
        Me.Width = CurrentWidth
        ResizePage()
        ShowChord(Me.picChart, CurrentChord)
    End Sub


    Private Sub frmMain_Resize(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Holds the width at CurrentWidth so the user can change only the height; width changes
        ' only through the toolbox toggle.
        Me.Width = CurrentWidth
    End Sub

    Private Sub cmdDrag_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' With a favourite selected, it goes to the editor; with none selected (index -1), the
        ' current chord goes to favourites.
        If lstFavorites.SelectedIndex >= 0 Then SendToEditor() Else SendToFavorites()
    End Sub

    Private Sub CopyCurrentToFavoritesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyCurrentToFavoritesToolStripMenuItem.Click
        SendToFavorites()
    End Sub

    Private Sub CopySelectedToCurrentToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopySelectedToCurrentToolStripMenuItem.Click
        SendToEditor()
    End Sub

End Class
