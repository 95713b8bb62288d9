' Device stand-in: the bus master (Master Usb, Master Lan) with the nodes 0-249 behind it, each a Scheda. A wake byte 00 or 66
' is answered FA 03 00; then frames [FD,len,FA|FC (FC = WebServer),cmd,...], len = all its bytes, no checksum, answered
' [FA,len,...]. A Master Lan first echoes a frame to FC with one byte more and answers it a moment later.
Public Class Master
    Inherits Famiglia

    Private ReadOnly lan As Boolean
    Private ReadOnly proprio As New Scheda ' the master's own memory
    Private ReadOnly web As New Scheda ' the WebServer's own memory (frames to FC)
    Private ReadOnly storico As Byte() = Enumerable.Repeat(CByte(&HFF), 125 * 64).ToArray()
    Private ReadOnly orologio(6) As Byte
    Private ReadOnly nodi As New Dictionary(Of Integer, Scheda)
    Private eventi As Integer

    Public Sub New(lan As Boolean)
        Me.lan = lan
    End Sub

    Public Overrides Function Rispondi(frame As List(Of Byte)) As Byte()
        If frame.Count = 1 AndAlso (frame(0) = 0 OrElse frame(0) = &H66) Then Return Risposta(3)
        If frame(0) <> &HFD Then Return {}
        If frame.Count < 4 OrElse frame.Count < frame(1) Then Return Nothing
        Dim f = frame.ToArray(), r = If(Esegui(f), {})
        If Not lan OrElse f(2) <> &HFC OrElse r.Length = 0 Then Return r
        Poi(r, 200)
        Return f.Concat({CByte(0)}).ToArray()
    End Function

    ''' <summary>The reply to master frame f, Nothing for none (a node that is not there, a command it does not know).</summary>
    Private Function Esegui(f As Byte()) As Byte()
        Dim indirizzo = If(f.Length > 5, f(4) * 256 + f(5), 0), memoria = If(f(2) = &HFC, web, proprio)
        Select Case f(3)
            Case &H55 : Return Risposta(67, 2, memoria.Leggi(indirizzo, 64))
            Case &H50 : memoria.Scrivi(indirizzo, f, 6, f.Length - 6) : Return Risposta(3)
            Case &H64, &H69 ' clock [sec?, min, hour, weekday, day, month, year]
                If f(3) = &H69 Then Array.Copy(f, 4, orologio, 0, 7)
                Return Risposta(11, 3, orologio)
            Case &H7D, &H96 : Return Risposta(If(f(3) = &H7D, 10, 3)) ' clock taken, scenario run
            Case &H46 ' node states, block f(4) of 50
                If f(4) = 4 Then Allarmi()
                Return Risposta(53, 2, Enumerable.Range(f(4) * 50, 50).Select(Function(n) Nodo(n).StatoBus))
            Case &H4B : Return Risposta(67, 2, storico.Skip(f(4) * 64).Take(64)) ' log page f(4)
        End Select
        If f(4) <> 251 AndAlso Nodo(f(4)) Is Nothing Then Return Nothing
        Select Case f(3) ' to node f(4)
            Case &HB4 : Return Risposta(72, 7, Nodo(f(4)).Leggi(f(6) * 256 + f(7), f(5)))
            Case &HBE
                For Each n In If(f(4) = 251, Enumerable.Range(0, 250), {CInt(f(4))})
                    Nodo(n).Scrivi(f(6) * 256 + f(7), f, 8, f(5))
                Next
                Return Risposta(9, 7, {CByte(&HC8)})
            Case &H6E ' [node, 1E status | 0A command, node, peripheral, H, L]
                Dim n = Nodo(f(4)), prima = n.Uscite
                If f(5) = &H1E Then Return If(n.Stato(f(7)) Is Nothing, Nothing, Risposta(8, 2, n.Stato(f(7))))
                n.Comanda(f(7), f(8), f(9))
                If n.Uscite <> prima Then Registra(f(4))
                Return Risposta(3)
            Case &HC8 : Return Risposta(38, 5, Nodo(f(4)).Centrale(f(5), True)) ' alarm unit status [node, peripheral, FA, FF]
            Case &HD2 : Return Risposta(9, 7, {CByte(&HC8)}) ' alarm unit user code
        End Select
        Return Nothing
    End Function

    Private Function Nodo(n As Integer) As Scheda
        If n > 249 Then Return Nothing
        If Not nodi.ContainsKey(n) Then nodi(n) = New Scheda
        Return nodi(n)
    End Function

    Private Function Risposta(n As Integer, Optional da As Integer = 0, Optional dati As IEnumerable(Of Byte) = Nothing) As Byte()
        Dim r(n - 1) As Byte
        If dati IsNot Nothing Then dati.ToArray().CopyTo(r, da)
        r(0) = &HFA
        r(1) = CByte(n)
        Return r
    End Function

    ''' <summary>Logs a change of node n's outputs: [status, node, year, month, day, hour, minute, second of the clock].</summary>
    Private Sub Registra(n As Byte)
        If eventi < storico.Length \ 8 Then
            Array.Copy({Nodo(n).Uscite, n, orologio(6), orologio(5), orologio(4), orologio(2), orologio(1), orologio(0)}, 0, storico, eventi * 8, 8)
            eventi += 1
        End If
    End Sub

    ''' <summary>After a poll, the 12-byte frame of each node not at rest.</summary>
    Private Sub Allarmi()
        Dim frames = nodi.Where(Function(n) n.Value.StatoBus <> 0).SelectMany(Function(n) Trama(n.Key)).ToArray()
        If frames.Length > 0 Then Poi(frames, 1000)
    End Sub

    ''' <summary>Node n's unsolicited frame [FA,0C,status,node,...,inputs in use @10].</summary>
    Private Function Trama(n As Integer) As Byte()
        Return Risposta(12, 2, {Nodo(n).StatoBus, CByte(n), 0, 0, 0, 0, 0, 0, CByte(Nodo(n).Esegui({0, 0, &HA})(0) And &HF)})
    End Function

    ''' <summary>"allarme N I" (a line typed on the standard input) trips input I (1-4) of node N, "ripristino N I" restores it; the master sends the node's frame at once.
    ''' "disturbo" puts one stray byte on the line.</summary>
    Public Overrides Sub Digitato(riga As String)
        If riga = "disturbo" Then Poi({CByte(0)}, 0)
        Dim p = riga.Split({" "c}, StringSplitOptions.RemoveEmptyEntries)
        If p.Length <> 3 OrElse Nodo(CInt(p(1))) Is Nothing Then Return
        Dim n = Nodo(CInt(p(1))), m = CByte(1 << (CInt(p(2)) - 1))
        If p(0) = "allarme" Then n.Allarmi = n.Allarmi Or m
        If p(0) = "ripristino" Then n.Allarmi = n.Allarmi And Not m
        Poi(Trama(CInt(p(1))), 0)
    End Sub

End Class
