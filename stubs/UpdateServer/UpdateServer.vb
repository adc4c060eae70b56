' Stand-in for the update server (www.songtools.example): a small HTTP server on 127.0.0.1 that
' serves the files of one folder, such as www/ beside this file with its app.dat. The program
' reaches it through the http_proxy setting, so a request names the whole URL; only its path is
' used. Usage: mono UpdateServer.exe FOLDER [PORT]   (PORT defaults to 8080)
Imports System.Net
Imports System.Net.Sockets

Module UpdateServer

    Sub Main(ByVal Args() As String)
        Dim Folder As String = Args(0)
        Dim Port As Integer = 8080
        If Args.Length > 1 Then Port = CInt(Args(1))
        Dim Listener As New TcpListener(IPAddress.Loopback, Port)
        Listener.Start()
        Console.WriteLine("Serving " & Folder & " on http://127.0.0.1:" & Port & "/")
        Do
            Using Client As TcpClient = Listener.AcceptTcpClient()
                Serve(Client.GetStream(), Folder)
            End Using
        Loop
    End Sub

    ''' <summary>
    ''' Answers one request with the file its path names, or 404 where there is none.
    ''' </summary>
    Sub Serve(ByVal Connection As IO.Stream, ByVal Folder As String)
        Dim Reader As New IO.StreamReader(Connection)
        Dim Line As String = Reader.ReadLine()
        ' A client that closes without asking gets no answer.
        If Line Is Nothing Then Return
        Dim RequestLine() As String = Split(Line, " ")
        Do While Reader.ReadLine() <> ""
            ' The headers are not needed.
        Loop
        Dim Status As String = "404 Not Found"
        Dim Body() As Byte = {}
        If RequestLine.Length >= 2 Then
            Dim Path As String = RequestLine(1)
            If Path.StartsWith("http://") Then Path = New Uri(Path).AbsolutePath
            Dim FileName As String = IO.Path.Combine(Folder, Path.TrimStart("/"c))
            If IO.File.Exists(FileName) Then
                Status = "200 OK"
                Body = IO.File.ReadAllBytes(FileName)
            End If
        End If
        Dim Header() As Byte = Text.Encoding.ASCII.GetBytes("HTTP/1.0 " & Status & vbCrLf & "Content-Length: " & Body.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
        Connection.Write(Header, 0, Header.Length)
        Connection.Write(Body, 0, Body.Length)
    End Sub

End Module
