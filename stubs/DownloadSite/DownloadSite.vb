' Stand-in for the download site http://rom-downloads.example/, which can't be reached from here.
' A small HTTP server on 127.0.0.1 that serves the files of one folder by their names and answers
' 404 for a name the folder lacks. It takes requests in proxy form, so the program reaches it
' through http_proxy=http://127.0.0.1:<port>/.   Usage: mono DownloadSite.exe <port> <folder>
Public Class DownloadSite

    Private ReadOnly Listener As TcpListener
    Private ReadOnly Folder As String

    Public Sub New(port As Integer, folder As String)
        Me.Folder = folder
        Listener = New TcpListener(IPAddress.Loopback, port)
        Listener.Start()
        Dim server As New Thread(AddressOf Serve)
        server.IsBackground = True
        server.Start()
    End Sub

    Public Shared Sub Main(args As String())
        Dim site As New DownloadSite(CInt(args(0)), args(1))
        Console.WriteLine("Serving " & args(1) & " on 127.0.0.1:" & args(0))
        Thread.Sleep(Timeout.Infinite)
    End Sub

    Private Sub Serve()
        Do
            Using client As TcpClient = Listener.AcceptTcpClient(), stream As NetworkStream = client.GetStream()
                Dim reader As New StreamReader(stream)
                Dim request As String = reader.ReadLine()
                Do While reader.ReadLine() <> ""
                Loop
                Dim file As String = Path.Combine(Folder, Path.GetFileName(request.Split(" "c)(1)))
                Dim body As Byte() = {}
                Dim status As String = "404 Not Found"
                If IO.File.Exists(file) Then
                    body = IO.File.ReadAllBytes(file)
                    status = "200 OK"
                End If
                Dim head As Byte() = Text.Encoding.ASCII.GetBytes("HTTP/1.1 " & status & vbCrLf & "Content-Length: " & body.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
                stream.Write(head, 0, head.Length)
                stream.Write(body, 0, body.Length)
            End Using
        Loop
    End Sub

End Class
