' Holds the program's shared state and the low-level link code for talking to field nodes over a
' serial port or a TCP connection. init_com or init_TCP opens the link. presenza_rs232_nodo sends
' a four-byte probe and hands off to presenza_rs232, which calls Read_rs232 repeatedly to collect
' the reply one byte at a time into the shared Var_instring buffer. n_read_com counts the bytes
' and time_out_rs232 ends the loop. leggi_socket_TCP fills the same buffer from NetStream,
' Converi_Stringa_Rs232 turns buffer bytes into printable text, Porta_TCP_Close shuts the TCP side
' down, and Immag_Periferiche maps a device type code to an image name.
Imports System.IO.Ports
Imports System.ComponentModel
Imports System.Net
Imports System.Net.Sockets

Partial Module Modulo
    Public n_read_com As Integer
    Public Nodo_selezionato As String                                                                                                           ' stringa che contiene il numero di nodo selezionato
    Public Nodo_descrizione As String                                                                                                           ' descrizione
    Public Percorso_DataBase As String
    Public Comunicazione_maschera As Boolean
    Public time_out_rs232 As Boolean
    Public porta_rs232 As SerialPort
    Public value_rs232 As Integer
    Public Versione_licenza As String
    Public Anomalie_Batteria As Boolean
    Public Anomalie_Rete As Boolean
    Public Anomalie_Tamper As Boolean
    Public stati_off_line As Boolean
    Public Out_Allarme_generale As Boolean
    Public Out_Allarme_manomissione As Boolean
    Public Out_memAllarme_generale As Boolean
    Public Out_memAllarme_manomissione As Boolean
    Public WithEvents bw As BackgroundWorker
    Public Software_Tipo As String

    Public Master_sede As Integer
    Public PABX_GSM As String
    Public Licenza_servizio As String
    Public Utente_servizio As String
    Public Sede_servizio As String
    Public valmax_impronta As Integer
    Public valmin_impronta As Integer
    Public valmax_badge As Integer
    Public valmin_badge As Integer
    Public nome_file_in_uso As String
    Public modifica_database As Boolean
    Public modifica_nodi_set As Boolean
    Public Aggior_Nodi As String
    Public Server As TcpListener
    Public Client As TcpClient
    Public NetStream As NetworkStream
    Public CON_LAN As String
    Public CON_WAN As String
    Public CON_PORT As String
    Public IniziotimeOut_Com As Boolean
    ''' <summary>
    ''' Declared with upper bound 1000, so it holds 1001 bytes (indices 0 to 1000). Read_rs232
    ''' writes it at n_read_com and leggi_socket_TCP writes it from index 0, so each new reply
    ''' overwrites the previous one.
    ''' </summary>
    Public Var_instring(1000) As Byte
    Public Serial_temp(1) As String
    Public Stato_Nodi(249) As Byte
    Public Ingressi_All_stato(63) As Boolean
    Public Ingressi_All_memoria(63) As Boolean
    Public Ingressi_All_esclusi(63) As Boolean
    Public Settori_inseriti(8) As Boolean
    Public FirmwareNO As Boolean
    Public Nodi_allarmati(31) As Byte
    Public Allarme_Nodi(249, 3) As Byte
    Public UtentiMAX As Integer
    Public help_tipo As String
    Public Sub init_com(ID_Seriale As String, BaudRate As Integer)                                                                              ' inizializzo la porta seriale
        ' Any failure while creating, configuring or opening the port jumps to Err_Routine, which
        ' sets stati_off_line to True and shows the error text. The sub returns normally either
        ' way, so callers learn the outcome only from stati_off_line.
        On Error GoTo Err_Routine
Resume_Next_Line:
        stati_off_line = False
        porta_rs232 = New SerialPort
        porta_rs232.PortName = ID_Seriale       '- Set the value that determines the communications port used 
        porta_rs232.BaudRate = BaudRate             '- Set the baud rate 
        porta_rs232.DataBits = 8               '- Set the value of the data bits 
        porta_rs232.Handshake = Handshake.None         '- Set the handshaking 
        porta_rs232.DiscardNull = False          '- Set whether null bytes are ignored when transmitted between the port and the receive 
        porta_rs232.DtrEnable = False         '- Set the value that enables or disables the Data Terminal Ready (DTR) signal 
        porta_rs232.Parity = Parity.None    '- Set the parity checking protocol 
        porta_rs232.ReadBufferSize = 4096  '- Set the size of the SerialPort input buffer 
        ' Each ReadByte in Read_rs232 waits at most 400 ms before raising TimeoutException. With a
        ' time-out budget of 2, a silent node is therefore given up after about 800 ms.
        porta_rs232.ReadTimeout = 400        '- Set the number of milliseconds before a time-out occurs when a read operation does not finish 
        porta_rs232.ReceivedBytesThreshold = 1
        porta_rs232.RtsEnable = False
        porta_rs232.StopBits = StopBits.One
        porta_rs232.WriteBufferSize = 2048
        ' -1 is SerialPort.InfiniteTimeout, so Write blocks until all bytes are handed to the
        ' port.
        porta_rs232.WriteTimeout = -1
        porta_rs232.Open()      '- Open a new SerialPort connection 
Err_Routine_end:
        Exit Sub
Err_Routine:
        stati_off_line = True
        MsgBox(Err.Description)
        Resume Err_Routine_end

    End Sub

    Public Sub init_TCP()
        On Error GoTo Err_Routine
Resume_Next_Line:
        Dim porta As Integer
        Dim ipdigit As IPAddress
        ' An empty port or address returns at once, leaving Server and stati_off_line unchanged.
        If CON_PORT = "" Or CON_LAN = "" Then Exit Sub
        ' Val takes only the leading numeric part of the text, so "5000x" gives port 5000. A
        ' malformed CON_LAN makes IPAddress.Parse raise an error; the handler only shows it and
        ' does not set stati_off_line.
        porta = CInt(Val(CON_PORT))
        ipdigit = IPAddress.Parse(CON_LAN)
        stati_off_line = False
        Server = Nothing
        Server = New System.Net.Sockets.TcpListener(ipdigit, porta)
        ' Only starts listening. It does not accept a connection or assign Client or NetStream,
        ' which leggi_socket_TCP and Porta_TCP_Close use.
        Server.Start()
Err_Routine_end:
        Exit Sub
Err_Routine:

        MsgBox(Err.Description)
        Resume Err_Routine_end

    End Sub

    ''' <summary>
    ''' Waits interval × 100 ms and pumps UI messages after each step so the form stays responsive.
    ''' For example, 5 gives about 500 ms, and zero or a negative value returns immediately.
    ''' </summary>
    Public Sub Pause_100ms(ByVal interval As Integer)
        Dim delayTime As Integer

        For delayTime = 0 To interval - 1 Step 1
            System.Threading.Thread.Sleep(100)
            System.Windows.Forms.Application.DoEvents()
        Next
    End Sub
    ''' <summary>
    ''' Reads one byte per call. A byte is stored at n_read_com and the counter advances; reaching
    ''' indice_max raises time_out_rs232 to end the caller's loop. On a time-out, n_time_out is
    ''' decremented, and because it is ByRef the budget is shared across calls. If some bytes have
    ''' already arrived, a time-out ends the read at once as a gap in the reply. Otherwise the read
    ''' stops only when the budget reaches zero: with 2, the first time-out leaves 1 and waits
    ''' again, and the second leaves 0 and stops.
    ''' </summary>
    Public Sub Read_rs232(ByVal indice_max As Integer, ByRef n_time_out As Integer)        ' Significa che ha letto 4 caratteri e quindi la risposta della scheda è Ok
        Try
            value_rs232 = porta_rs232.ReadByte()
            Var_instring(n_read_com) = value_rs232
            n_read_com += 1
            If n_read_com = indice_max Then time_out_rs232 = True
        Catch ex As System.TimeoutException
            n_time_out -= 1
            If n_read_com > 0 Then time_out_rs232 = True  ''''''Significa che ha un buco all'interno della lettura. Esce con errore
            If n_time_out > 0 Then
            Else
                time_out_rs232 = True
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Resets the counter and flag and empties both port buffers, then calls Read_rs232 until it
    ''' raises time_out_rs232. The result is True only when exactly indice_max bytes were read; a
    ''' gap or an exhausted budget gives False. n_time_out is ByVal here, so Read_rs232 decrements
    ''' this call's copy and not the caller's value.
    ''' </summary>
    Public Function presenza_rs232(ByVal indice_max As Integer, ByVal n_time_out As Integer) As Boolean
        n_read_com = 0
        porta_rs232.DiscardInBuffer()
        porta_rs232.DiscardOutBuffer()
        time_out_rs232 = False
        Do
            Call Read_rs232(indice_max, n_time_out)
            Application.DoEvents()
        Loop While time_out_rs232 = False
        presenza_rs232 = True
        If n_read_com <> indice_max Then presenza_rs232 = False
    End Function
    '4 caratteri il time out master
    Public Function presenza_rs232_nodo(ByVal N_Nodo As Integer) As Boolean
        ' Builds the probe as node number, 4, 10, followed by the XOR of those three bytes. For
        ' node 5: 5 Xor 4 = 1, and 1 Xor 10 = 11, so the frame is 5,4,10,11. A four-byte reply is
        ' expected with a time-out budget of 2. N_Nodo must lie within 0 to 255 to fit the first
        ' byte.
        Dim chk As Byte
        Dim Var_Seriale(100) As Byte
        chk = 0
        Var_Seriale(0) = CType(N_Nodo, Byte)
        Var_Seriale(1) = 4
        Var_Seriale(2) = 10
        For prog = 0 To 2
            chk = chk Xor Var_Seriale(prog)
        Next
        Var_Seriale(3) = chk
        porta_rs232.DiscardInBuffer()
        porta_rs232.Write(Var_Seriale, 0, 4)
        presenza_rs232_nodo = presenza_rs232(4, 2)
    End Function

    ''' <summary>
    ''' Concatenates Var_instring from offset through limite_suf inclusive, keeping only bytes 32 to
    ''' 122 (space through "z"). Other bytes, such as CR or "{", are dropped silently, so bytes
    ''' 65,13,66 give "AB". If offset is greater than limite_suf, the result is "".
    ''' </summary>
    Public Function Converi_Stringa_Rs232(ByVal offset As Integer, ByVal limite_suf As Integer) As String
        Dim conta As Integer
        Converi_Stringa_Rs232 = ""
        For conta = offset To limite_suf
            If Var_instring(conta) > 31 And Var_instring(conta) < 123 Then Converi_Stringa_Rs232 += Chr(Var_instring(conta))
        Next

    End Function
    ''' <summary>
    ''' Polls every 10 ms for up to n_time_out rounds, so 300 allows roughly 3 s plus time spent in
    ''' DoEvents. Each round copies whatever Client.Available reports into Var_instring from index 0
    ''' onward, capped by the space left. The result is True once at least indice_max bytes have
    ''' arrived, and the count may overshoot indice_max. IniziotimeOut_Com stays True while waiting.
    ''' On an error the message is shown, the function returns its default False, and
    ''' IniziotimeOut_Com is left True.
    ''' </summary>
    Public Function leggi_socket_TCP(indice_max As Integer, ByVal n_time_out As Integer) As Boolean
        On Error GoTo Err_Routine
Resume_Next_Line:
        Dim timeOout As Integer
        Dim indice_max_eff As Integer
        Dim Var_locale(1000) As Byte
        Dim n_letti As Integer

        IniziotimeOut_Com = True
        timeOout = 0
        indice_max_eff = 0
        Do
            System.Threading.Thread.Sleep(10)
            System.Windows.Forms.Application.DoEvents()
            If Client.Available > 0 And indice_max_eff < Var_instring.Length Then
                n_letti = NetStream.Read(Var_instring, indice_max_eff, Math.Min(Client.Available, Var_instring.Length - indice_max_eff))
                indice_max_eff += n_letti
            End If
            timeOout += 1
        Loop Until timeOout >= n_time_out Or indice_max_eff >= indice_max
        leggi_socket_TCP = False

        If indice_max_eff >= indice_max Then leggi_socket_TCP = True
        IniziotimeOut_Com = False
Err_Routine_end:
        Exit Function
Err_Routine:

        MsgBox(Err.Description)
        Resume Err_Routine_end
    End Function

    Public Sub Porta_TCP_Close()
        On Error GoTo Err_Routine
Resume_Next_Line:
        ' Only the first three bytes (200, 3, 13) are sent as the closing frame before the client
        ' socket is closed. The listener is then stopped, and both references end as Nothing.
        Dim Var_chiusura(5) As Byte
        If Not IsNothing(Client) Then
            Var_chiusura(0) = 200
            Var_chiusura(1) = 3
            Var_chiusura(2) = 13
            NetStream.Write(Var_chiusura, 0, 3)
            Client.Client.Close()
            Client.Close()
            Client = Nothing
        End If

        If Not Server Is Nothing Then
            Server.Stop()
            Server.Server.Close()
            Server = Nothing
        End If
Err_Routine_end:
        Exit Sub
Err_Routine:

        ' The error path repeats the cleanup without sending the closing frame, so whatever is
        ' still open is released.
        If Not IsNothing(Client) Then
            Client.Client.Close()
            Client.Close()
            Client = Nothing
        End If
        If Not Server Is Nothing Then
            Server.Stop()
            Server.Server.Close()
            Server = Nothing
        End If

        Resume Err_Routine_end
    End Sub

    ''' <summary>
    ''' Maps a device type code to an image name by exact match. Sub-item codes ending in -I1
    ''' through -I8, plus AUT-PS-A2 and SIC-ELMO-I, all map to "Pulsante", several base codes share
    ''' one image, and any unknown code gives "GENERICA".
    ''' </summary>
    Public Function Immag_Periferiche(ByVal tipo As String) As String
        On Error GoTo Immag_Periferiche_Err
Immag_Periferiche_Start:

        'Area delle Variabili interne alla Funzione
        '  tipo=tipo di dispositivo

        'Variabili in Uscita
        '  Immag_Periferiche=percorso allineamento immagine

        Select Case tipo
            Case "REL1NODO", "REL2NODO"
                Immag_Periferiche = "NODO"

            Case "REL-08-I1", "REL-08-I2", "REL-08-I3", "REL-08-I4", "REL-08-I5", "REL-08-I6", "REL-08-I7", _
             "REL-08-I8"
                Immag_Periferiche = "Pulsante"

            Case "REL-04-I1", "REL-04-I2", "REL-04-I3"
                Immag_Periferiche = "Pulsante"

            Case "AUT-TAP-I1", "AUT-TAP-I2", "AUT-PS-A2"

                Immag_Periferiche = "Pulsante"

            Case "REL-02-I1", "REL-02-I2"

                Immag_Periferiche = "Pulsante"

            Case "REL-02"
                Immag_Periferiche = "REL2"

            Case "REL-04"
                Immag_Periferiche = "REL4-8"

            Case "REL-08"
                Immag_Periferiche = "REL4-8"

            Case "LUX-02"
                Immag_Periferiche = "LUX"

            Case "LUX-DIM"
                Immag_Periferiche = "LUX"

            Case "IN-06"
                Immag_Periferiche = "INPUT"

            Case "AUT-TAP"
                Immag_Periferiche = "AUT"

            Case "AUT-PS"
                Immag_Periferiche = "AUT"

            Case "CLIMA-03"
                Immag_Periferiche = "CLIMA"

            Case "GRADO"
                Immag_Periferiche = "GRADO"

            Case "LUX-IR"
                Immag_Periferiche = "LUXIR"

            Case "LUX-IR-S0"
                Immag_Periferiche = "LUXIRGIORNO"

            Case "LUX-IR-S1"
                Immag_Periferiche = "LUXIRNOTTE"

            Case "LUX-IR-S2"
                Immag_Periferiche = "LUXIRPIR"

            Case "LUX-IR-S3"
                Immag_Periferiche = "Porta"

            Case "ACCESS"
                Immag_Periferiche = "ACCESSI"

            Case "LP-TAS"
                Immag_Periferiche = "TASCA"

            Case "LP-TASSC"
                Immag_Periferiche = "TASCAS"

            Case "IRIDE"
                Immag_Periferiche = "IRIDES"

            Case "LP-COD"
                Immag_Periferiche = "COD"

            Case "SIC-ELMO-C", "AKITA08"
                Immag_Periferiche = "SIRENA"

            Case "SIC-ELMO-I"

                Immag_Periferiche = "Pulsante"

            Case "PABX-U"
                Immag_Periferiche = "PBX"

            Case "PABX", "GSMVOX"
                Immag_Periferiche = "Inter"

            Case "GSM-SMS", "AKITA08-SMS"
                Immag_Periferiche = "Sms"

            Case "GSM-U"
                Immag_Periferiche = "GSM"

            Case "AKITA08-U"

                Immag_Periferiche = "Allarm"

            Case "F-PRINT"
                Immag_Periferiche = "F-PRINT"

            Case "IN05-TC"
                Immag_Periferiche = "IN05"

            Case "LET03-TC"
                Immag_Periferiche = "LET03"

            Case "LET06-TC"
                Immag_Periferiche = "LET06"

            Case "LPE-TAG"
                Immag_Periferiche = "LPE"

            Case "LPI-TAG"
                Immag_Periferiche = "LPEI"

            Case "LPE-TAG-I1", "LPI-TAG-I1", "LET03-TC-I1", "LET06-TC-I1"
                Immag_Periferiche = "Pulsante"

            Case Else
                Immag_Periferiche = "GENERICA"

        End Select

Immag_Periferiche_End:

        Exit Function

        'Gestione del codice riservato agli errori
Immag_Periferiche_Err:

        MsgBox(Err.Description)
        Resume Immag_Periferiche_End
    End Function

End Module
