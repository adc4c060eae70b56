' Confirmation dialog that answers Yes from OK and No from Cancel, closing itself either way.
Imports System.Windows.Forms

Public Class dlgDelete
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Yes
        Me.Close()
    End Sub
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.No
        Me.Close()
    End Sub

    Private Sub chkNoConfirm_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkNoConfirm.CheckedChanged
        ' Written on every toggle, so the setting keeps its new value even when the dialog is then
        ' cancelled.
        My.Settings.DoNotShowConfirm = chkNoConfirm.Checked
    End Sub
End Class
