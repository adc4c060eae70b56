' Stand-in for the Windows shell opening a document, which Mono's Process.Start cannot do on
' Linux: the program's Process.Start("IxneNoUserGuide.htm") hands the file to xdg-open, the
' desktop's opener, as it does frmUpdate's support and mail links (a URL goes as it is). Like
' the shell, it fails when a file is not there. Compiled into the program (see src/PririTro.vbproj).
Friend Class Process

    Friend Shared Function Start(ByVal FileName As String) As System.Diagnostics.Process
        If FileName Like "?*:*" AndAlso Not IO.Path.IsPathRooted(FileName) Then Return System.Diagnostics.Process.Start("xdg-open", """" & FileName & """")
        If Not IO.File.Exists(FileName) Then Throw New IO.FileNotFoundException("Cannot open " & FileName, FileName)
        Return System.Diagnostics.Process.Start("xdg-open", """" & IO.Path.GetFullPath(FileName) & """")
    End Function

End Class
