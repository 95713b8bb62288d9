' Device stand-in: the GSM module (Gsm Usb GS, GsmSic Usb AL; "App Remoto" over TCP). Frames [200,len,cmd,...]
' (len = all its bytes) act on a 64 KiB memory; [230,cmd,UP,HI,LO(,n)] on the voice flash; other bytes are AT command
' lines ended by CR. Memory and flash start erased (255); no peripheral is on the bus.
Public Class Gsm
    Inherits Famiglia

    Private ReadOnly memoria As Byte() = Enumerable.Repeat(CByte(255), &H10000).ToArray()
    Private ReadOnly flash As Byte() = Enumerable.Repeat(CByte(255), &H1000000).ToArray()
    Private ReadOnly orologio(6) As Byte ' seconds, minute, hour, weekday, day, month, year - 2000
    Private ReadOnly uscite(1) As Byte
    Private ReadOnly bus As New Dictionary(Of Byte, Byte) ' peripheral ID -> type
    Private inseriti As Byte ' armed sectors, one bit each
    Private nomeBT As String = ""
    Private linea As String = ""
    Private inizioVoce, scritto, fineVoce As Integer ' file being written to flash: start, next address, end
    Private letto As Integer = -1 ' next flash address sent on a single byte 10, -1 when no file is being fetched

    Public Overrides Function Rispondi(frame As List(Of Byte)) As Byte()
        Dim f = frame.ToArray()
        If scritto < fineVoce Then
            If f.Length < Math.Min(256, fineVoce - scritto) Then Return Nothing
            f.CopyTo(flash, scritto)
            scritto += f.Length
            ' A file that fills its first block gets its length from its WAV header (RIFF size + 8).
            If fineVoce = Integer.MaxValue Then fineVoce = inizioVoce + BitConverter.ToInt32(flash, inizioVoce + 4) + 8
            If f.Length < 256 Then Return {}
            Return {230}
        End If
        If f(0) = 10 AndAlso letto >= 0 Then
            letto += 256
            Return Blocco(flash, letto - 256, 256)
        End If
        Select Case f(0)
            Case 200
                If f.Length < 3 OrElse f.Length < f(1) Then Return Nothing
                letto = -1
                Return Comando(f)
            Case 230
                If f.Length < 2 OrElse f.Length < If(f(1) = 30, 5, 6) Then Return Nothing
                Dim indirizzo = f(2) * 65536 + f(3) * 256 + f(4)
                letto = -1
                Select Case f(1)
                    Case 30 : For i = indirizzo To indirizzo + &HFFFF : flash(i) = 255 : Next
                    Case 40
                        inizioVoce = indirizzo : scritto = indirizzo
                        fineVoce = If(f(5) > 0, indirizzo + f(5), Integer.MaxValue)
                        Return {230}
                    Case 20
                        letto = indirizzo + f(5)
                        Return Blocco(flash, indirizzo, f(5))
                End Select
                Return {230, f(1)}
        End Select
        Return RigaAT(f(0))
    End Function

    Private Function Comando(f As Byte()) As Byte()
        Select Case f(2)
            Case 1 : Return Risposta(1, Blocco(memoria, f(3) * 256 + f(4), f(5)))
            Case 2
                Array.Copy(f, 6, memoria, f(3) * 256 + f(4), f(5))
                Return {200, 2, 0}
            Case 3 : Return Ascii(vbCrLf & "OK" & vbCrLf) ' SMS [200,69,3,number(16),text(50)]: sent
            Case 4
                Array.Copy(f, 3, orologio, 0, 7)
                Return Risposta(4, orologio)
            Case 5 : Return Risposta(5, orologio)
            Case 7, 8
                uscite(f(2) - 7) = CByte(uscite(f(2) - 7) Xor 1)
                Return Stato()
            Case 9 : Return {200, 9, 0, 0} ' analog input f(3): 0 V
            Case 10 : Return Stato() ' I/O test start
            Case 11 : Return {200, 11}
            Case &H10
                inseriti = (inseriti Or f(3)) And Not f(4)
                Return {200, &H10}
            Case &H11 : Return Risposta(&H11, {inseriti}.Concat(New Byte(32) {}).ToArray())
            Case 20 : If bus.ContainsKey(f(3)) Then Return {200, 20, bus(f(3))}
            Case 21 : If f(3) = 0 Then bus(f(4)) = f(5) Else bus.Remove(f(3)) ' assign ID f(4) of type f(5); reset ID f(3)
            Case 23 : Return {200, 23}
        End Select
        Return {} ' 6 voice flash on, 13 TCP close, 20 with no peripheral, 21
    End Function

    ' I/O test frame: C8 11 C8, inputs 1-8 at rest, outputs 1-2, mains and battery fine, C8 C8 C8.
    Private Function Stato() As Byte()
        Return Risposta(&H11, {200, 0, 0, 0, 0, 0, 0, 0, 0, uscite(0), uscite(1), 0, 0, 200, 200, 200})
    End Function

    Private Function RigaAT(b As Byte) As Byte()
        If b <> 13 Then linea &= ChrW(b) : Return {}
        Dim testo = linea.Trim(ChrW(10), " "c), comando = testo.ToUpperInvariant().Replace(" ", "")
        linea = ""
        If comando = "" Then Return {}
        If comando.Contains("=") AndAlso Not comando.EndsWith("=?") Then comando = comando.Remove(comando.IndexOf("="c) + 1)
        Dim risposta As String
        Select Case comando
            Case "AT", "AT+CPIN=", "AT+CLCK=" : risposta = ""
            Case "AT+BTHOST=" : nomeBT = testo.Substring(testo.IndexOf("="c) + 1).Trim(""""c) : risposta = ""
            Case "AT+BTHOST?" : risposta = "+BTHOST: " & nomeBT
            Case "AT+CSQ" : risposta = "+CSQ: 20,0"
            Case "AT+CPIN?" : risposta = "+CPIN: READY"
            Case "AT+COPS?" : risposta = "+COPS: 0,0,""I TIM"""
            Case "AT+COPS=?" : risposta = "+COPS: (2,""I TIM"",""TIM"",""22201""),(1,""vodafone IT"",""voda IT"",""22210""),,(0-4),(0-2)"
            Case Else : Return Ascii(vbCrLf & "ERROR" & vbCrLf)
        End Select
        Return Ascii(If(risposta = "", "", vbCrLf & risposta & vbCrLf) & vbCrLf & "OK" & vbCrLf)
    End Function

    Private Shared Function Risposta(comando As Byte, dati As Byte()) As Byte()
        Return New Byte() {200, comando}.Concat(dati).ToArray()
    End Function

    Private Shared Function Blocco(origine As Byte(), inizio As Integer, lunghezza As Integer) As Byte()
        Return New ArraySegment(Of Byte)(origine, inizio, lunghezza).ToArray()
    End Function

    Private Shared Function Ascii(testo As String) As Byte()
        Return Text.Encoding.ASCII.GetBytes(testo)
    End Function

End Class
