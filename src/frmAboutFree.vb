''' <summary>
''' About box of the free edition: loading fills the title and a three-part version from assembly
''' info, and OK closes it.
''' </summary>
Public Class frmAboutFree

    Private Sub frmAboutFree_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblTitle.Text = My.Application.Info.Title
        lblVersion.Text = "Version " & My.Application.Info.Version.ToString(3)
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click
        Me.Close()
    End Sub

End Class
