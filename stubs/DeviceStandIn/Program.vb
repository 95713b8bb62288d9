' Stand-in for one hardware device of the program, by its DeviceID type code (ND, MS, GS, AL, CG, PB, MG, PR; LAN = Master Lan).
' mono DeviceStandIn.exe TYPE COMn: serves a pty ./COMn (made with socat) and writes ./COMn.wmi for the WMI stand-in.
' mono DeviceStandIn.exe TYPE HOST:PORT: connects to the program's TCP listener ("TCP - App Remoto").
' Prints "ready" once the link is up; stops (and removes COMn) when its standard input closes. Each line of its standard
' input goes to the device (the master takes "allarme N I", "ripristino N I" and "disturbo": see Master.Digitato).
' Logs each frame it answers ("< 01 04 0A 0F") and each reply ("> 01 04 0A 0F") to ./COMn.log (tcp.log for TCP).
Imports System.IO
Imports System.Net.Sockets
Imports System.Threading

Module Program

    Private registro As String
    Private uscita As Stream

    Sub Main(args As String())
        Dim tipo = args(0), porta = args(1)
        Dim dispositivo = Famiglia.Crea(tipo)
        Dim ingresso As Stream
        registro = If(porta.StartsWith("COM"), porta, "tcp") & ".log"
        Dim socat As Process = Nothing
        If porta.StartsWith("COM") Then
            socat = Process.Start(New ProcessStartInfo("socat", "PTY,link=" & porta & ",raw,echo=0 STDIO") With {.UseShellExecute = False, .RedirectStandardInput = True, .RedirectStandardOutput = True})
            ingresso = socat.StandardOutput.BaseStream
            uscita = socat.StandardInput.BaseStream
            Do Until File.Exists(porta) : Thread.Sleep(20) : Loop
            File.WriteAllLines(porta & ".wmi", {"USB Serial Port (" & porta & ")", If(tipo = "LAN", "ROOT\*TVSP\0000", "FTDIBUS\VID_0403+PID_6001+" & tipo & "0001A\0000")})
        Else
            Dim indirizzo = porta.Split(":"c)
            ingresso = New TcpClient(indirizzo(0), CInt(indirizzo(1))).GetStream()
            uscita = ingresso
        End If
        Dim servizio As New Thread(Sub() Servi(dispositivo, ingresso, uscita)) With {.IsBackground = True}
        servizio.Start()
        Console.WriteLine("ready")
        Dim riga = Console.ReadLine()
        Do While riga IsNot Nothing
            dispositivo.Digitato(riga)
            riga = Console.ReadLine()
        Loop
        If socat IsNot Nothing Then
            File.Delete(porta & ".wmi")
            uscita.Close()
            socat.WaitForExit()
        End If
    End Sub

    ' A pause of 200 ms between two bytes starts a new frame, so bytes a family does not know are dropped.
    Private Sub Servi(dispositivo As Famiglia, ingresso As Stream, uscita As Stream)
        Dim frame As New List(Of Byte)
        Dim ultimo = Date.MinValue
        Do
            Dim b = ingresso.ReadByte()
            If b < 0 Then Exit Sub
            If (Date.Now - ultimo).TotalMilliseconds > 200 Then frame.Clear()
            ultimo = Date.Now
            frame.Add(CByte(b))
            Dim risposta = dispositivo.Rispondi(frame)
            If risposta IsNot Nothing Then
                Registra("<", frame)
                If risposta.Length > 0 Then Registra(">", risposta)
                Thread.Sleep(25) ' a device's turnaround: the program empties its input right after writing
                uscita.Write(risposta, 0, risposta.Length)
                uscita.Flush()
                frame.Clear()
            End If
        Loop
    End Sub

    ''' <summary>Sends bytes to the program ms milliseconds from now, outside a reply: a reply's later part, an unsolicited frame.</summary>
    Public Sub Poi(dati As Byte(), ms As Integer)
        ThreadPool.QueueUserWorkItem(Sub(o)
                                         Thread.Sleep(ms)
                                         Registra(">", dati)
                                         uscita.Write(dati, 0, dati.Length)
                                         uscita.Flush()
                                     End Sub)
    End Sub

    Private Sub Registra(verso As String, dati As IEnumerable(Of Byte))
        File.AppendAllText(registro, verso & " " & String.Join(" ", dati.Select(Function(b) b.ToString("X2"))) & vbLf)
    End Sub

End Module
