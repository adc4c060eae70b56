<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts each test from the saved defaults, with the main window as the program makes it.
''' </summary>
Module TestSupport

    Function FreshMainForm() As PririTro.frmMain
        PririTro.My.Settings.Reset()
        PririTro.My.Forms.frmMain = Nothing
        Dim Main As PririTro.frmMain = PririTro.My.Forms.frmMain
        Main.Show()
        Application.DoEvents()
        Return Main
    End Function

    Function NewTempFolder() As String
        Dim Folder As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        IO.Directory.CreateDirectory(Folder)
        Return Folder
    End Function

End Module
