' Stand-in for the live update's server (vendor.example), which can't be reached here.
' As a server, `mono UpdateServer.exe PORT VERSION` answers on 127.0.0.1:PORT the requests that
' http_proxy sends it: HEAD of any path, Version_TaskClock.txt (VERSION) and TaskClock_Prog_Only.exe
' (this program itself). It reads the request line itself, whose target is a whole URL.
' Run under the name TaskClock_Prog_Only.exe it is the installer stand-in: it puts TaskClock_New.exe
' beside itself, a copy of TaskClock_Old.exe that the update set aside, as it carries no newer build.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text

Module Program

    Sub Main(args As String())
        Dim self As String = Reflection.Assembly.GetExecutingAssembly().Location
        Dim folder As String = Path.GetDirectoryName(self)
        If Path.GetFileName(self).Equals("TaskClock_Prog_Only.exe", StringComparison.OrdinalIgnoreCase) Then
            File.Copy(Path.Combine(folder, "TaskClock_Old.exe"), Path.Combine(folder, "TaskClock_New.exe"), True)
            Return
        End If

        Dim listener As New TcpListener(IPAddress.Loopback, CInt(args(0)))
        listener.Start()
        Console.WriteLine("update server on 127.0.0.1:" & args(0) & ", version " & args(1))
        Do
            Using client As TcpClient = listener.AcceptTcpClient(), stream As NetworkStream = client.GetStream()
                Dim reader As New StreamReader(stream, Encoding.ASCII)
                Dim request() As String = (reader.ReadLine() & "  ").Split(" "c)     ' GET http://vendor.example/.../name HTTP/1.1
                While Not String.IsNullOrEmpty(reader.ReadLine())
                End While
                Dim body() As Byte = Nothing
                Select Case request(1).Substring(request(1).LastIndexOf("/"c) + 1)
                    Case "Version_TaskClock.txt"
                        body = Encoding.ASCII.GetBytes(args(1))
                    Case "TaskClock_Prog_Only.exe"
                        body = File.ReadAllBytes(self)
                End Select
                If body Is Nothing AndAlso request(0) = "HEAD" Then body = {}
                Dim head As String = If(body Is Nothing, "HTTP/1.1 404 Not Found", "HTTP/1.1 200 OK") & vbCrLf &
                    "Content-Length: " & If(body Is Nothing, 0, body.Length) & vbCrLf & "Connection: close" & vbCrLf & vbCrLf
                stream.Write(Encoding.ASCII.GetBytes(head), 0, head.Length)
                If body IsNot Nothing AndAlso request(0) <> "HEAD" Then stream.Write(body, 0, body.Length)
            End Using
        Loop
    End Sub

End Module
