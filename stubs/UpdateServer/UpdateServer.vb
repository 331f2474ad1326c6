Imports System.Net
Imports System.Net.Security
Imports System.Net.Sockets
Imports System.Security.Cryptography.X509Certificates
Imports System.Threading

''' <summary>
''' Stand-in for the update servers that the editor (001) and the updater (002) fetch from: serves
''' the files of a folder, by the request's path, over HTTPS on 127.0.0.1:443; any other path
''' gets 404. Usage: UpdateServer.exe FOLDER CERTIFICATE.pfx, with the host names and the
''' certificate set up by setup-update-server.sh beside this folder.
''' </summary>
Module UpdateServer
    Private Folder As String

    Sub Main(args As String())
        Folder = Path.GetFullPath(args(0))
        Dim certificate As New X509Certificate2(args(1), "")
        Listen(443, certificate)
    End Sub

    Private Sub Listen(port As Integer, certificate As X509Certificate2)
        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Do
            Dim client = listener.AcceptTcpClient()
            ThreadPool.QueueUserWorkItem(Sub() Serve(client, certificate))
        Loop
    End Sub

    ''' <summary>Answers one GET request and closes the connection.</summary>
    Private Sub Serve(client As TcpClient, certificate As X509Certificate2)
        Using client
            Try
                Dim stream As New SslStream(client.GetStream())
                stream.AuthenticateAsServer(certificate)
                Dim reader As New StreamReader(stream)
                Dim target = reader.ReadLine().Split(" "c)(1)
                Do Until String.IsNullOrEmpty(reader.ReadLine())
                Loop
                Dim file = Path.Combine(Folder, Uri.UnescapeDataString(target.Split("?"c)(0)).TrimStart("/"c))
                Dim found = IO.File.Exists(file)
                Dim body = If(found, IO.File.ReadAllBytes(file), Text.Encoding.ASCII.GetBytes("Not Found"))
                Dim head = Text.Encoding.ASCII.GetBytes("HTTP/1.1 " & If(found, "200 OK", "404 Not Found") & vbCrLf &
                                                        "Content-Length: " & body.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
                stream.Write(head, 0, head.Length)
                stream.Write(body, 0, body.Length)
                stream.Flush()
            Catch ex As Exception
                Console.Error.WriteLine(ex.Message)
            End Try
        End Using
    End Sub
End Module
