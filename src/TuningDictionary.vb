''' <summary>
''' One saved tuning. A .tun file is plain text of three lines: the name, the string count and the
''' comma-terminated notes, such as "E,A,D,G,B,E,".
''' </summary>
Public Class TuningDictionary
    Public Name As String = ""
    Public Strings As Integer
    Public Tuning As String = ""

    ''' <summary>
    ''' Writes Folder\Name.tun, replacing a saved tuning of the same name.
    ''' </summary>
    Public Sub Save(ByVal Folder As String)
        Dim fWrite As IO.StreamWriter = IO.File.CreateText(Folder & "\" & Name & ".tun")
        fWrite.WriteLine(Name)
        fWrite.WriteLine(Strings.ToString)
        fWrite.WriteLine(Tuning)
        fWrite.Close()
    End Sub

    Public Sub Load(ByVal FileName As String)
        Dim fRead As IO.StreamReader = IO.File.OpenText(FileName)
        Name = fRead.ReadLine()
        Strings = CInt(Val(fRead.ReadLine()))
        Tuning = fRead.ReadLine()
        fRead.Close()
    End Sub
End Class
