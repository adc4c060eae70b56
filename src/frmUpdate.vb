' Checks for a newer release by downloading a remote data file and comparing the value of its
' PririTro tag with the running application's version. Load places the form over frmMain, fills in
' the local version and enables tmrTest. The first tick downloads the file, pulls the tag value
' out with GetXML and writes a verdict into txtInfo. The two link labels hand their text to the
' shell as a link or a mail address.
Imports System.Net
Imports System.IO

Public Class frmUpdate

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub frmUpdate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Opens at the main form's top-left corner rather than at the default position.
        Me.Top = frmMain.Top
        Me.Left = frmMain.Left

        ' The download runs on a timer tick so the form can show its wait text before the blocking
        ' request starts.
        tmrTest.Enabled = True
        txtQC1.Text = Application.ProductVersion.ToString
        txtQC2.Text = "-Reading-"
        txtInfo.Text = "Please wait while we contact www.songtools.example to check for updates..."
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Process.Start(LinkLabel1.Text)
    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        Process.Start("mailto:" & LinkLabel2.Text)
    End Sub

    Private Sub tmrTest_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrTest.Tick
        Const AppURL As String = "http://www.songtools.example/app.dat"

        Dim req As WebClient
        Dim s As Stream
        Dim sr As StreamReader
        Dim lines As String


        ' The timer is disabled first so the check runs once instead of once per interval.
        tmrTest.Enabled = False

        req = New WebClient
        Try
            s = req.OpenRead(AppURL)
            sr = New StreamReader(s)
            lines = sr.ReadToEnd()
        Catch ex As Exception
            ' Offline, or the server did not answer: say so instead of waiting on.
            If s IsNot Nothing Then s.Close()
            req.Dispose()
            txtQC2.Text = "-Unavailable-"
            txtInfo.Text = "Unable to contact www.songtools.example to check for updates. Please try again later."
            Exit Sub
        End Try

        txtQC1.Text = Application.ProductVersion.ToString
        txtQC2.Text = GetXML("PririTro", lines)
        ' The versions are compared as plain strings, so any difference counts as new, including
        ' an empty value when the tag is missing.
        If txtQC1.Text <> txtQC2.Text Then
            'New Version Available
            txtInfo.Text = "There is a new version of IxneNo available!" & vbCrLf & vbCrLf & "If you have purchased IxneNo, you should have already received your updates via email. If not, click the Support link below to go to the support site to request it to be re-sent." & vbCrLf & vbCrLf & "Questions? Suggestions? Visit IxneNo on the web."
        Else
            txtInfo.Text = "You are running the most current version of IxneNo already!" & vbCrLf & vbCrLf & "IxneNo is committed to the customer, so we rely on distributing updates only via email. Feel free to install this application on as many PC's as you need to." & vbCrLf & vbCrLf & "Questions? Suggestions? Visit IxneNo on the web."
        End If

        ' These closes run only after a successful read, because the failure path closes its own
        ' objects and exits.
        sr.Close()
        s.Close()
        req.Dispose()
    End Sub

    Private Function GetXML(ByVal Parameter As String, ByVal XMLString As String) As String
        Dim iStart, iEnd As Integer
        Dim ReturnString As String
        ReturnString = ""

        Parameter = "<" & Parameter & ">"
        ' InStr is 1-based and returns 0 when the tag is absent, and the Text compare matches the
        ' tag regardless of case.
        iStart = InStr(XMLString, Parameter, CompareMethod.Text)
        If iStart > 0 Then
            iStart = iStart + Len(Parameter)
            ' This finds the first "</" after the opening tag, not necessarily the matching
            ' closing tag.
            iEnd = InStr(iStart, XMLString, "</", CompareMethod.Text)
            If iEnd > iStart Then
                ' For "<PririTro>2.1.0</PririTro>", iStart is 1 + 9 = 10 and iEnd 15, so Mid takes 5
                ' characters: "2.1.0". An empty or missing value returns "".
                ReturnString = Mid(XMLString, iStart, (iEnd - iStart))
            End If
        End If

        Return ReturnString
    End Function

End Class
