' Stand-in for the public-address web service that PublicIP (Modulo.Seriali_barra_decodifica) reads: it answers any GET with a page holding
' "IP : <address><", the address being the one the request comes from (127.0.0.1 on loopback).
' mono PublicIP.exe COMMAND ARGS...: listens on a free loopback port, runs COMMAND with http_proxy pointing there (Mono's
' WebClient then sends "GET http://www.monip.org/ HTTP/1.1" to it), and stops when COMMAND ends, with its exit code.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

Module Program

    Function Main(args As String()) As Integer
        Dim server As New TcpListener(IPAddress.Loopback, 0)
        server.Start()
        Dim servizio As New Thread(Sub() Servi(server)) With {.IsBackground = True}
        servizio.Start()
        Dim comando As New ProcessStartInfo(args(0), String.Join(" ", args.Skip(1).Select(Function(a) """" & a & """"))) With {.UseShellExecute = False}
        comando.EnvironmentVariables("http_proxy") = "http://127.0.0.1:" & CType(server.LocalEndpoint, IPEndPoint).Port & "/"
        Using p = Process.Start(comando)
            p.WaitForExit()
            Return p.ExitCode
        End Using
    End Function

    Private Sub Servi(server As TcpListener)
        Do
            Using client = server.AcceptTcpClient(), flusso = client.GetStream(), lettore As New StreamReader(flusso)
                Do While lettore.ReadLine() <> "" : Loop
                Dim pagina = "<html><body>IP : " & CType(client.Client.RemoteEndPoint, IPEndPoint).Address.ToString() & "<br></body></html>"
                Dim risposta = Text.Encoding.ASCII.GetBytes("HTTP/1.1 200 OK" & vbCrLf & "Content-Type: text/html" & vbCrLf & "Content-Length: " & pagina.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf & pagina)
                flusso.Write(risposta, 0, risposta.Length)
            End Using
        Loop
    End Sub

End Module
