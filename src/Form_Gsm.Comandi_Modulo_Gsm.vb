' Sends commands to a GSM module over the serial port. The clock commands can also go over a TCP
' stream. Each send routine fills a local byte buffer with a command frame, checks the form's
' inputs first, drops any pending input, then writes only the bytes the command uses. The PIN,
' Bluetooth name, operator list and SMS routines only set rx_terminale around the write and do not
' read the reply here. The signal and clock routines wait through presenza_rs232 or
' leggi_socket_TCP and then decode the reply from Var_instring. The Leave and TextChanged handlers
' at the end pass a slot number to the database save routines or mark the labels as edited.
Imports WelneRen.Modulo
Imports System.Net.Sockets
Partial Public Class Form_Gsm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to True by each of the eight TextBox_Et_n TextChanged handlers below; nothing in this
    ''' file reads it or sets it back to False.
    ''' </summary>
    Dim modifica_etichette_sic As Boolean
    Dim valore As Integer
    ''' <summary>
    ''' Builds one of two PIN frames, chosen by tipo ("Sblocco" or "MemSblocco"), and writes it to
    ''' the serial port. Any other tipo still opens the window and shows the wait message, but sends
    ''' nothing.
    ''' </summary>
    Private Sub Pin_Sblocco(ByVal numero_pin As String, ByVal tipo As String)
        On Error GoTo errore
        Dim Testo(68) As Byte
        Dim x As Integer
        Dim Messaggio As String
        ' Pads the start of the buffer with 255; the bytes actually sent are all overwritten
        ' below, because the write length stops at the closing byte.
        For x = 0 To 40
            Testo(x) = &HFF
        Next
        ' An empty PIN is rejected before the window opens and before the port is touched.
        If Len(numero_pin) = 0 Then
            MessaggioComunicazione("Indicare un numero PIN valido", True, True, 3000)
            Exit Sub
        End If
        ' The window is opened and the wait message shown before validation, so a bad character
        ' found later still leaves both in place.
        Open_Finestra_Button_RS232()
        MessaggioComunicazione("Attendere risposta modulo gsm", True, True, 15000)
        Select Case tipo
            Case "Sblocco"
                ' Fixed nine-byte prefix, then the PIN from offset 9. A 4-digit PIN fills offsets
                ' 9 to 12, puts 34 at 13 and 13 at 14, and the write sends 4 + 11 = 15 bytes.
                Testo(0) = 97 : Testo(1) = 116 : Testo(2) = 43 : Testo(3) = 99 : Testo(4) = 112 : Testo(5) = 105 : Testo(6) = 110 : Testo(7) = 61 : Testo(8) = 34
                For x = 0 To Len(numero_pin) - 1
                    ' Each character's code must lie in 43 to 57, which includes the digits. The
                    ' first character outside that range aborts with a message and nothing is
                    ' written to the port.
                    If Asc(numero_pin.Chars(x)) < 43 Or Asc(numero_pin.Chars(x)) > 57 Then
                        MessaggioComunicazione("Indicare un numero PIN valido", True, True, 3000)
                        GoTo fine
                    Else
                        Testo(x + 9) = Asc(numero_pin.Chars(x))
                    End If
                Next
                ' The two closing bytes sit right after the last PIN character, so their offsets
                ' move with the PIN length.
                Testo(Len(numero_pin) + 9) = 34
                Testo(Len(numero_pin) + 10) = 13
                ' rx_terminale is False while input is discarded and the frame written, and True
                ' afterwards; the reply is not read in this method.
                rx_terminale = False
                If Not porta_rs232.IsOpen Then porta_rs232.Open()
                ' Discarding first means input read after the write cannot include bytes left from
                ' an earlier exchange.
                porta_rs232.DiscardInBuffer()
                porta_rs232.Write(Testo, 0, Len(numero_pin) + 11)
                rx_terminale = True
            Case "MemSblocco"
                ' Fixed 16-byte prefix for this variant; the PIN starts at offset 16 instead of 9.
                Testo(0) = 97 : Testo(1) = 116 : Testo(2) = 43 : Testo(3) = 99 : Testo(4) = 108 : Testo(5) = 99 : Testo(6) = 107 : Testo(7) = 61 : Testo(8) = 34 : Testo(9) = 83 : Testo(10) = 67
                Testo(11) = 34 : Testo(12) = 44 : Testo(13) = 48 : Testo(14) = 44 : Testo(15) = 34
                For x = 0 To Len(numero_pin) - 1
                    If Asc(numero_pin.Chars(x)) < 43 Or Asc(numero_pin.Chars(x)) > 57 Then
                        MessaggioComunicazione("Indicare un numero PIN valido", True, True, 3000)
                        GoTo fine
                    Else
                        Testo(x + 16) = Asc(numero_pin.Chars(x))
                    End If
                Next
                ' For a 4-digit PIN the closing bytes go to 20 and 21, and the write sends 4 + 18
                ' = 22 bytes.
                Testo(Len(numero_pin) + 16) = 34
                Testo(Len(numero_pin) + 17) = 13
                rx_terminale = False
                If Not porta_rs232.IsOpen Then porta_rs232.Open()
                porta_rs232.DiscardInBuffer()
                porta_rs232.Write(Testo, 0, Len(numero_pin) + 18)
                rx_terminale = True
        End Select
        Exit Sub
' Any runtime error, such as the port failing to open, shows its description and then exits
' through fine.
errore:
        MsgBox(Err.Description)
        Resume fine
fine:
    End Sub
    ''' <summary>
    ''' Sends a fixed 10-byte query frame over serial and leaves the reply to be read outside this
    ''' method; there is no input to check.
    ''' </summary>
    Private Sub Pin_verifica()
        On Error GoTo errore
        Dim Testo(100) As Byte
        Open_Finestra_Button_RS232()
        MessaggioComunicazione("Attendere risposta modulo gsm", False, True, 5000)
        Testo(0) = 97 : Testo(1) = 116 : Testo(2) = 43 : Testo(3) = 99 : Testo(4) = 112 : Testo(5) = 105 : Testo(6) = 110 : Testo(7) = 32 : Testo(8) = 63 : Testo(9) = 13
        rx_terminale = False
        If Not porta_rs232.IsOpen Then porta_rs232.Open()
        porta_rs232.DiscardInBuffer()
        porta_rs232.Write(Testo, 0, 10)
        rx_terminale = True
fine:
        Exit Sub
errore:
        MsgBox(Err.Description)
        Resume fine
    End Sub
    ''' <summary>
    ''' Richiesta "Leggi" sends a fixed 12-byte query. "Scrivi" sends a frame that carries the text
    ''' of Pin_blutooth. Any other value does nothing.
    ''' </summary>
    Private Sub Nome_Blutooth(Richiesta As String)
        On Error GoTo errore
        Dim Testo(100) As Byte
        Dim x As Integer
        Dim Messaggio As String
        Dim conta_lettera As Integer = 0
        If Richiesta = "Leggi" Then
            Open_Finestra_Button_RS232()
            MessaggioComunicazione("Attendere risposta modulo gsm", False, True, 5000)
            Testo(0) = 97 : Testo(1) = 116 : Testo(2) = 43 : Testo(3) = 66 : Testo(4) = 84 : Testo(5) = 72 : Testo(6) = 79 : Testo(7) = 83 : Testo(8) = 84 : Testo(9) = 32 : Testo(10) = 63 : Testo(11) = 13
            rx_terminale = False
            If Not porta_rs232.IsOpen Then porta_rs232.Open()
            porta_rs232.DiscardInBuffer()
            porta_rs232.Write(Testo, 0, 12)
            rx_terminale = True
        End If
        If Richiesta = "Scrivi" Then
            For x = 0 To 25
                Testo(x) = &HFF
            Next
            ' An empty name is rejected before the window opens or anything is sent.
            If Len(Pin_blutooth.Text) = 0 Then
                MessaggioComunicazione("Nome dispositivo Blutooth non valido", True, True, 3000)
                Exit Sub
            End If
            ' Characters are copied from offset 11 without any range check. conta_lettera ends
            ' equal to the text length.
            For x = 0 To Len(Pin_blutooth.Text) - 1
                Testo(x + 11) = Asc(Pin_blutooth.Text.Chars(x))
                conta_lettera = conta_lettera + 1
            Next
            Open_Finestra_Button_RS232()
            MessaggioComunicazione("Attendere risposta modulo gsm", False, True, 5000)
            Testo(0) = 97 : Testo(1) = 116 : Testo(2) = 43 : Testo(3) = 66 : Testo(4) = 84 : Testo(5) = 72 : Testo(6) = 79 : Testo(7) = 83 : Testo(8) = 84 : Testo(9) = 61 : Testo(10) = 34
            ' The closing bytes follow the name. A 5-character name fills 11 to 15, puts 34 at 16
            ' and 13 at 17, and the write sends 13 + 5 = 18 bytes.
            Testo(11 + conta_lettera) = 34 : Testo(12 + conta_lettera) = 13
            rx_terminale = False
            If Not porta_rs232.IsOpen Then porta_rs232.Open()
            porta_rs232.DiscardInBuffer()
            porta_rs232.Write(Testo, 0, 13 + conta_lettera)
            rx_terminale = True
        End If
fine:
        Exit Sub
errore:
        MsgBox(Err.Description)
        Resume fine
    End Sub
    ''' <summary>
    ''' Sends a fixed 10-byte query in the same way as Pin_verifica. The only difference is the
    ''' content of the prefix.
    ''' </summary>
    Private Sub Lista_Gestori()
        On Error GoTo errore
        Dim Testo(100) As Byte
        Open_Finestra_Button_RS232()
        MessaggioComunicazione("Attendere risposta modulo gsm", False, True, 5000)
        Testo(0) = 97 : Testo(1) = 116 : Testo(2) = 43 : Testo(3) = 99 : Testo(4) = 111 : Testo(5) = 112 : Testo(6) = 115 : Testo(7) = 61 : Testo(8) = 63 : Testo(9) = 13
        rx_terminale = False
        If Not porta_rs232.IsOpen Then porta_rs232.Open()
        porta_rs232.DiscardInBuffer()
        porta_rs232.Write(Testo, 0, 10)
        rx_terminale = True
fine:
        Exit Sub
errore:
        MsgBox(Err.Description)
        Resume fine
    End Sub
    ''' <summary>
    ''' Sends a fixed-length 69-byte frame: a three-byte header, the recipient from offset 3, and
    ''' the text from offset 19. Unused bytes stay at 255.
    ''' </summary>
    Private Sub Spedisci_Sms(ByVal numero_destrinatario As String, ByVal testo_messaggio As String)
        On Error GoTo errore
        Dim Testo(68) As Byte
        Dim x As Integer
        Dim Messaggio As String
        ' All 69 bytes are padded with 255 because the whole buffer is always written, not only
        ' the filled part.
        For x = 0 To 68
            Testo(x) = &HFF
        Next
        If Len(numero_destrinatario) = 0 Then
            MessaggioComunicazione("Indicare un numero di telefono valido", True, True, 3000)
            Exit Sub
        End If
        ' The 50-character limit keeps the text inside the buffer: 50 characters starting at
        ' offset 19 end at offset 68, the last index.
        If Len(testo_messaggio) > 50 Then
            MessaggioComunicazione("Il testo non può superare 50 caratteri", True, True, 3000)
            Exit Sub
        End If
        Open_Finestra_Button_RS232()
        MessaggioComunicazione("Attendere risposta modulo gsm", False, True, 15000)
        ' Header bytes 200, 69, 3. The second byte equals the frame length that is written below.
        Testo(0) = 200 : Testo(1) = 69 : Testo(2) = 3
        ' Same 43-to-57 character rule as the PIN. One bad character shows the message and skips
        ' the write.
        For x = 0 To Len(numero_destrinatario) - 1
            If Asc(numero_destrinatario.Chars(x)) < 43 Or Asc(numero_destrinatario.Chars(x)) > 57 Then
                MessaggioComunicazione("Indicare un numero di telefono valido", True, True, 3000)
                GoTo fine
            Else
                Testo(x + 3) = Asc(numero_destrinatario.Chars(x))
            End If
        Next
        ' Message characters are copied without a range check. Asc is applied to each character in
        ' turn.
        For x = 0 To Len(testo_messaggio) - 1
            Testo(x + 19) = Asc(testo_messaggio.Chars(x))
        Next
        rx_terminale = False
        If Not porta_rs232.IsOpen Then porta_rs232.Open()
        porta_rs232.DiscardInBuffer()
        ' Always writes 69 bytes, whatever the lengths of the number and the text.
        porta_rs232.Write(Testo, 0, 69)
        rx_terminale = True
        Exit Sub
errore:
        MsgBox(Err.Description)
        Resume fine
fine:
    End Sub
    ''' <summary>
    ''' Sends a 7-byte query, waits for the reply, checks its fixed header, and turns the number in
    ''' it into one to five coloured bars plus a message. The local valore is separate from the form
    ''' field of the same name.
    ''' </summary>
    Private Sub Segnale_Livello()
        On Error GoTo errore
        Dim Testo(180) As Byte
        Dim x As Integer
        Dim Messaggio As String
        Dim valore As Integer
        Testo(0) = 97 : Testo(1) = 116 : Testo(2) = 43 : Testo(3) = 99 : Testo(4) = 115 : Testo(5) = 113 : Testo(6) = 13
        If Not porta_rs232.IsOpen Then porta_rs232.Open()
        porta_rs232.DiscardInBuffer()
        porta_rs232.Write(Testo, 0, 7)
        ' presenza_rs232 is called with 12 and 2 and is expected to fill Var_instring. False means
        ' no usable reply, so the bars are left unchanged.
        If presenza_rs232(12, 2) = False Then
            Messaggio = "Connessione non riuscita! Riprovare"
            MessaggioComunicazione(Messaggio, True, True, 3000)
            Exit Sub
        End If
        ' Reply bytes 2 to 7 must match six fixed values and byte 8 must be a digit code (48 to
        ' 57). Any mismatch is reported as a failed connection.
        If Var_instring(2) <> 43 Or Var_instring(3) <> 67 Or Var_instring(4) <> 83 Or Var_instring(5) <> 81 Or Var_instring(6) <> 58 Or Var_instring(7) <> 32 _
        Or (Var_instring(8) < 48 Or Var_instring(8) > 57) Then
            Messaggio = "Connessione non riuscita! Riprovare"
            MessaggioComunicazione(Messaggio, True, True, 3000)
            Exit Sub
        Else
            ' One or two ASCII digits become an integer. Bytes 50 then 53 give 2 * 10 + 5 = 25,
            ' which lights four bars. If byte 9 is not a digit, only byte 8 counts, so 50 gives 2.
            valore = Var_instring(8) - 48
            If Var_instring(9) >= 48 And Var_instring(9) <= 57 Then valore = valore * 10 + (Var_instring(9) - 48)
            ' All bars are cleared first, so the "no signal" case leaves every bar transparent.
            Tacca_1.BackColor = Color.Transparent
            Tacca_2.BackColor = Color.Transparent
            Tacca_3.BackColor = Color.Transparent
            Tacca_4.BackColor = Color.Transparent
            Tacca_5.BackColor = Color.Transparent
            ' 3 to 9 lights one bar, 10 to 16 two, 17 to 23 three, 24 to 30 four, and above 30 all
            ' five, except 99, which reports no signal.
            Select Case valore
                Case Is < 3, 99
                    MessaggioComunicazione("Segnale assente", False, True, 3000)
                Case 3 To 9
                    Tacca_1.BackColor = Color.Red
                    Tacca_2.BackColor = Color.Transparent
                    Tacca_3.BackColor = Color.Transparent
                    Tacca_4.BackColor = Color.Transparent
                    Tacca_5.BackColor = Color.Transparent
                    MessaggioComunicazione("Livello segnale scadente", False, True, 3000)
                Case 10 To 16
                    Tacca_1.BackColor = Color.Red
                    Tacca_2.BackColor = Color.Yellow
                    Tacca_3.BackColor = Color.Transparent
                    Tacca_4.BackColor = Color.Transparent
                    Tacca_5.BackColor = Color.Transparent
                    MessaggioComunicazione("Livello segnale medio", False, True, 3000)
                Case 17 To 23
                    Tacca_1.BackColor = Color.Red
                    Tacca_2.BackColor = Color.Yellow
                    Tacca_3.BackColor = Color.GreenYellow
                    Tacca_4.BackColor = Color.Transparent
                    Tacca_5.BackColor = Color.Transparent
                    MessaggioComunicazione("Livello segnale discreto", False, True, 3000)
                Case 24 To 30
                    Tacca_1.BackColor = Color.Red
                    Tacca_2.BackColor = Color.Yellow
                    Tacca_3.BackColor = Color.GreenYellow
                    Tacca_4.BackColor = Color.Blue
                    Tacca_5.BackColor = Color.Transparent
                    MessaggioComunicazione("Livello segnale buono", False, True, 3000)
                Case Is > 30
                    Tacca_1.BackColor = Color.Red
                    Tacca_2.BackColor = Color.Yellow
                    Tacca_3.BackColor = Color.GreenYellow
                    Tacca_4.BackColor = Color.Blue
                    Tacca_5.BackColor = Color.BlueViolet
                    MessaggioComunicazione("Livello segnale ottimo", False, True, 3000)
            End Select
        End If
        Exit Sub
errore:
        MsgBox(Err.Description)
        Resume fine
fine:
    End Sub

    ''' <summary>
    ''' Reads the module clock over serial, or over NetStream when COM is "TCP". It sends a 3-byte
    ''' request, waits for the reply, then writes time, date and weekday into the form's fields. The
    ''' progress bar is shown during the exchange and hidden on every exit.
    ''' </summary>
    Private Sub Leggi_orario(ByVal COM As String)
        On Error GoTo errore
        Dim Testo(100) As Byte
        Dim Messaggio, minuto, ora, giorno, mese, anno_corrente As String
        Dim colore As Integer
        Dim giorno_settimana As String = "Lunedi"

        ' The port is opened only on the serial path; the TCP path assumes NetStream is already
        ' usable.
        If COM <> "TCP" Then If Not porta_rs232.IsOpen Then porta_rs232.Open()
        Barra.Value = 0 : Barra.Visible = True
        ' Request frame 200, 3, 5. It is the same on both paths.
        Testo(0) = 200 : Testo(1) = 3 : Testo(2) = 5
        If COM <> "TCP" Then
            porta_rs232.DiscardInBuffer()
            porta_rs232.Write(Testo, 0, 3)
            If presenza_rs232(9, 2) = False Then
                Messaggio = "Connessione non riuscita! Riprovare"
                MessaggioComunicazione(Messaggio, True, True, 3000)
                GoTo fine
            End If
        Else
            NetStream.Write(Testo, 0, 3)
            ' leggi_socket_TCP gets 9 and 2000, while the serial path uses presenza_rs232 with 9
            ' and 2. Both are expected to leave the reply in Var_instring.
            If leggi_socket_TCP(9, 2000) = False Then
                Messaggio = "Connessione non riuscita! Riprovare"
                MessaggioComunicazione(Messaggio, True, True, 3000)
                GoTo fine
            End If
        End If

        ' Byte 4 is shown before the colon and byte 3 after it, each padded to two digits: 9 and 5
        ' give "09:05".
        minuto = ""
        If Var_instring(4) < 10 Then
            minuto = "0" & Var_instring(4).ToString & ":"
        Else
            minuto = Var_instring(4).ToString & ":"
        End If
        If Var_instring(3) < 10 Then
            minuto = minuto & "0" & Var_instring(3).ToString
        Else
            minuto = minuto & Var_instring(3).ToString
        End If
        ' Weekday byte 1 to 7 is looked up by name. Any other value keeps the initial "Lunedi".
        Select Case Var_instring(5)
            Case 1
                giorno_settimana = "Lunedi"
            Case 2
                giorno_settimana = "Martedi"
            Case 3
                giorno_settimana = "Mercoledi"
            Case 4
                giorno_settimana = "Giovedi"
            Case 5
                giorno_settimana = "Venerdi"
            Case 6
                giorno_settimana = "Sabato"
            Case 7
                giorno_settimana = "Domenica"
        End Select
        ' The date is built as byte 6, byte 7, then the year, each padded to two digits. Bytes 3,
        ' 12 and 24 give "03/12/2024".
        giorno = ""
        If Var_instring(6) < 10 Then
            giorno = "0" & Var_instring(6).ToString & "/"
        Else
            giorno = Var_instring(6).ToString & "/"
        End If
        If Var_instring(7) < 10 Then
            giorno = giorno & "0" & Var_instring(7).ToString & "/"
        Else
            giorno = giorno & Var_instring(7).ToString & "/"
        End If
        ' The year byte gets a "200" prefix below 10 and a "20" prefix otherwise: 7 becomes "2007"
        ' and 15 becomes "2015".
        If Var_instring(8) < 10 Then
            giorno = giorno & "200" & Var_instring(8).ToString
        Else
            giorno = giorno & "20" & Var_instring(8).ToString
        End If
        Ora_gsm.Text = "" : Data_gsm.Text = "" : Scegli_settimana.Text = "" : Settimana.Text = ""
        Ora_gsm.Text = minuto : Data_gsm.Text = giorno : Settimana.Text = giorno_settimana
        ' The handler is detached while SelectedIndex is set, so it cannot overwrite
        ' Settimana.Text, which was already set from the lookup above. A weekday byte of 1 selects
        ' index 0.
        RemoveHandler Scegli_settimana.SelectedIndexChanged, AddressOf Scegli_settimana_SelectedIndexChanged
        Scegli_settimana.SelectedIndex = Var_instring(5) - 1
        AddHandler Scegli_settimana.SelectedIndexChanged, AddressOf Scegli_settimana_SelectedIndexChanged
        ' The bar is turned green and filled to 100 only on a successful read. Failures jump
        ' straight to fine.
        ChangeProgBarColor(Barra, ProgressBarColor.Green)
        Aggiorna_Barra(Barra, 0, 100, 100, 100)
' Reached from success, from a failed wait and from the error handler, so the bar is always hidden
' again.
fine:
        Barra.Visible = False
        Exit Sub
errore:
        ' Error numbers 5 and 57 call Chiudi_Connessioni. Any other error only shows its
        ' description.
        If Err.Number = 5 Or Err.Number = 57 Then
            Chiudi_Connessioni()
        Else
            MsgBox(Err.Description)
        End If
        Resume fine
    End Sub
    ''' <summary>
    ''' Checks the time, date and weekday fields, packs them into a 10-byte frame, and sends it over
    ''' serial or NetStream. It waits for a reply and shows "Modifica OK" only if one arrives.
    ''' </summary>
    Private Sub Salva_orario(ByVal COM As String)
        On Error GoTo errore
        Dim Testo(100) As Byte
        Dim Messaggio, data As String
        Dim minuto, ora, giorno_mese, giorno_settimana, mese As Byte
        Dim anno_iniziale, anno As Integer
        Dim giorno_corrente, i As Integer
        Dim gg, nn, aa As String
        ' Rejects hours above 23, minutes above 59, and text shorter than 5 characters. "25:00"
        ' fails on the hour and "9:30" fails on the length.
        If Val(Mid(Ora_gsm.Text, 1, 2)) > 23 Or Val(Mid(Ora_gsm.Text, 4, 2)) > 59 Or Len(Ora_gsm.Text) < 5 Then
            Messaggio = "Immettere un valore valido per il campo orario"
            MessaggioComunicazione(Messaggio, True, True, 3000)
            Exit Sub
        End If
        ' TryParse only checks that the date text parses; the parsed value is discarded and CDate
        ' converts the text again below.
        If Not DateTime.TryParse(Data_gsm.Text, New DateTime) Then
            Messaggio = "Immettere un valore valido per il data"
            MessaggioComunicazione(Messaggio, True, True, 3000)
            Exit Sub
        End If
        ' -1 means no weekday is chosen in the list.
        If Scegli_settimana.SelectedIndex = -1 Then
            Messaggio = "Immettere un valore valido per il giorno della settimana"
            MessaggioComunicazione(Messaggio, True, True, 3000)
            Exit Sub
        End If
        If COM <> "TCP" Then If Not porta_rs232.IsOpen Then porta_rs232.Open()
        ' minuto receives the hour and ora receives the minute. Byte 4 below carries ora and byte
        ' 5 carries minuto.
        minuto = Hour(CDate(Ora_gsm.Text))
        ora = Minute(CDate(Ora_gsm.Text))
        giorno_mese = CDate(Data_gsm.Text).Day
        ' The list index is stored 1-based, matching the 1 to 7 weekday byte that Leggi_orario
        ' decodes.
        giorno_settimana = Scegli_settimana.SelectedIndex + 1
        mese = Month(CDate(Data_gsm.Text))
        anno = Year(CDate(Data_gsm.Text))
        ' The year is sent as an offset from 2000: 2015 becomes 15, and any year before 2000
        ' becomes 0.
        If anno >= 2000 Then
            anno = anno - 2000
        Else
            anno = 0
        End If
        ' Header 200, 10, 4, then 0 at byte 3, followed by the time, weekday, day, month and year
        ' bytes. The write sends all 10 bytes.
        Testo(0) = 200 : Testo(1) = 10 : Testo(2) = 4 : Testo(3) = 0 : Testo(4) = ora : Testo(5) = minuto : Testo(6) = giorno_settimana : Testo(7) = giorno_mese : Testo(8) = mese : Testo(9) = anno
        If COM <> "TCP" Then
            porta_rs232.DiscardInBuffer()
            porta_rs232.Write(Testo, 0, 10)
            If presenza_rs232(9, 2) = False Then
                Messaggio = "Connessione non riuscita! Riprovare"
                MessaggioComunicazione(Messaggio, True, True, 3000)
                GoTo fine
            End If
        Else
            NetStream.Write(Testo, 0, 10)
            If leggi_socket_TCP(9, 2000) = False Then
                Messaggio = "Connessione non riuscita! Riprovare"
                MessaggioComunicazione(Messaggio, True, True, 3000)
                GoTo fine
            End If

        End If
        MessaggioComunicazione("Modifica OK !!! ", False, True, 3000)
fine:
        Exit Sub
errore:
        ' Same error routing as Leggi_orario: 5 and 57 close the connections, and any other error
        ' is shown.
        If Err.Number = 5 Or Err.Number = 57 Then
            Chiudi_Connessioni()
        Else
            MsgBox(Err.Description)
        End If
        Resume fine


    End Sub
    ''' <summary>
    ''' Copies the chosen weekday text into Settimana. Leggi_orario detaches this handler while it
    ''' sets the selection from the device.
    ''' </summary>
    Private Sub Scegli_settimana_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Scegli_settimana.SelectedIndexChanged
        Settimana.Text = Scegli_settimana.SelectedItem
    End Sub

#Region "--------------------------------- Procedure per messaggio 30 orologi gsm  -----------------------------"
    ''' <summary>
    ''' Leaving group box n, for n from 1 to 20, saves that slot through
    ''' Salva_Database_MexService(n).
    ''' </summary>
    Private Sub GroupBoxMexSer1_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBoxMexSer1.Leave
        Salva_Database_MexService(1)
    End Sub
    Private Sub GroupBoxMexSer2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBoxMexSer2.Leave
        Salva_Database_MexService(2)
    End Sub
    Private Sub GroupBoxMexSer3_leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBoxMexSer3.Leave
        Salva_Database_MexService(3)
    End Sub
    Private Sub GroupBoxMexSer4_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBoxMexSer4.Leave
        Salva_Database_MexService(4)
    End Sub
    Private Sub GroupBoxMexSer5_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBoxMexSer5.Leave
        Salva_Database_MexService(5)
    End Sub
    Private Sub GroupBoxMexSer6_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBoxMexSer6.Leave
        Salva_Database_MexService(6)
    End Sub
    Private Sub GroupBoxMexSer7_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBoxMexSer7.Leave
        Salva_Database_MexService(7)
    End Sub
    Private Sub GroupBoxMexSer8_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBoxMexSer8.Leave
        Salva_Database_MexService(8)
    End Sub
    Private Sub GroupBoxMexSer9_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBoxMexSer9.Leave
        Salva_Database_MexService(9)
    End Sub
    Private Sub GroupBoxMexSer10_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBoxMexSer10.Leave
        Salva_Database_MexService(10)
    End Sub
    Private Sub GroupBoxMexSer11_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBoxMexSer11.Leave
        Salva_Database_MexService(11)
    End Sub
    Private Sub GroupBoxMexSer12_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBoxMexSer12.Leave
        Salva_Database_MexService(12)
    End Sub
    Private Sub GroupBoxMexSer13_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBoxMexSer13.Leave
        Salva_Database_MexService(13)
    End Sub
    Private Sub GroupBoxMexSer14_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBoxMexSer14.Leave
        Salva_Database_MexService(14)
    End Sub
    Private Sub GroupBoxMexSer15_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBoxMexSer15.Leave
        Salva_Database_MexService(15)
    End Sub
    Private Sub GroupBoxMexSer16_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBoxMexSer16.Leave
        Salva_Database_MexService(16)
    End Sub
    Private Sub GroupBoxMexSer17_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBoxMexSer17.Leave
        Salva_Database_MexService(17)
    End Sub
    Private Sub GroupBoxMexSer18_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBoxMexSer18.Leave
        Salva_Database_MexService(18)
    End Sub

    Private Sub GroupBoxMexSer19_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBoxMexSer19.Leave
        Salva_Database_MexService(19)
    End Sub

    Private Sub GroupBoxMexSer20_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBoxMexSer20.Leave
        Salva_Database_MexService(20)
    End Sub
    ''' <summary>
    ''' Boxes 21 to 30 map to Salva_Database_MexAzioni slots 1 to 10, with fixed 0, 0, "SMS"
    ''' arguments. Box 25, for example, saves slot 5.
    ''' </summary>
    Private Sub GroupBoxMexSer21_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBoxMexSer21.Leave
        Salva_Database_MexAzioni(1, 0, 0, "SMS")
    End Sub
    Private Sub GroupBoxMexSer22_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBoxMexSer22.Leave
        Salva_Database_MexAzioni(2, 0, 0, "SMS")
    End Sub
    Private Sub GroupBoxMexSer23_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBoxMexSer23.Leave
        Salva_Database_MexAzioni(3, 0, 0, "SMS")
    End Sub
    Private Sub GroupBoxMexSer24_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBoxMexSer24.Leave
        Salva_Database_MexAzioni(4, 0, 0, "SMS")
    End Sub
    Private Sub GroupBoxMexSer25_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBoxMexSer25.Leave
        Salva_Database_MexAzioni(5, 0, 0, "SMS")
    End Sub
    Private Sub GroupBoxMexSer26_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBoxMexSer26.Leave
        Salva_Database_MexAzioni(6, 0, 0, "SMS")
    End Sub
    Private Sub GroupBoxMexSer27_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBoxMexSer27.Leave
        Salva_Database_MexAzioni(7, 0, 0, "SMS")
    End Sub
    Private Sub GroupBoxMexSer28_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBoxMexSer28.Leave
        Salva_Database_MexAzioni(8, 0, 0, "SMS")
    End Sub
    Private Sub GroupBoxMexSer29_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBoxMexSer29.Leave
        Salva_Database_MexAzioni(9, 0, 0, "SMS")
    End Sub
    Private Sub GroupBoxMexSer30_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBoxMexSer30.Leave
        Salva_Database_MexAzioni(10, 0, 0, "SMS")
    End Sub
#End Region

#Region "------ Procedura per gestione interfaccia Etichette e Ruberiche telefoniche Gsm (Scheda SIC) -----------"

    ''' <summary>
    ''' Leaving GroupBox1 to GroupBox8 saves input n with the "INGRESSI" kind.
    ''' </summary>
    Private Sub GroupBox1_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.Leave
        Salva_Database_Ingressi(1, "INGRESSI")
    End Sub
    Private Sub GroupBox2_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox2.Leave
        Salva_Database_Ingressi(2, "INGRESSI")
    End Sub
    Private Sub GroupBox3_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox3.Leave
        Salva_Database_Ingressi(3, "INGRESSI")
    End Sub
    Private Sub GroupBox4_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox4.Leave
        Salva_Database_Ingressi(4, "INGRESSI")
    End Sub
    Private Sub GroupBox5_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox5.Leave
        Salva_Database_Ingressi(5, "INGRESSI")
    End Sub
    Private Sub GroupBox6_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox6.Leave
        Salva_Database_Ingressi(6, "INGRESSI")
    End Sub
    Private Sub GroupBox7_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox7.Leave
        Salva_Database_Ingressi(7, "INGRESSI")
    End Sub
    Private Sub GroupBox8_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox8.Leave
        Salva_Database_Ingressi(8, "INGRESSI")
    End Sub

    ''' <summary>
    ''' Any edit to a label text box raises modifica_etichette_sic.
    ''' </summary>
    Private Sub TextBox_Et_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox_Et_1.TextChanged
        modifica_etichette_sic = True
    End Sub
    Private Sub TextBox_Et_2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox_Et_2.TextChanged
        modifica_etichette_sic = True
    End Sub
    Private Sub TextBox_Et_3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox_Et_3.TextChanged
        modifica_etichette_sic = True
    End Sub
    Private Sub TextBox_Et_4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox_Et_4.TextChanged
        modifica_etichette_sic = True
    End Sub
    Private Sub TextBox_Et_5_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox_Et_5.TextChanged
        modifica_etichette_sic = True
    End Sub
    Private Sub TextBox_Et_6_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox_Et_6.TextChanged
        modifica_etichette_sic = True
    End Sub
    Private Sub TextBox_Et_7_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox_Et_7.TextChanged
        modifica_etichette_sic = True
    End Sub
    Private Sub TextBox_Et_8_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox_Et_8.TextChanged
        modifica_etichette_sic = True
    End Sub
    ''' <summary>
    ''' UtentiSMS is indexed from 0 while the saved slot is 1-based. A True entry saves as "SMS",
    ''' otherwise the slot saves as "FONIA".
    ''' </summary>
    Private Sub GroupBox_RUB_1_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox_RUB_1.Leave
        If UtentiSMS(0) = True Then
            Salva_Database_Ingressi(1, "SMS")
        Else
            Salva_Database_Ingressi(1, "FONIA")
        End If
    End Sub
    Private Sub GroupBox_RUB_2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBox_RUB_2.Leave
        If UtentiSMS(1) = True Then
            Salva_Database_Ingressi(2, "SMS")
        Else
            Salva_Database_Ingressi(2, "FONIA")
        End If
    End Sub
    Private Sub GroupBox_RUB_3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBox_RUB_3.Leave
        If UtentiSMS(2) = True Then
            Salva_Database_Ingressi(3, "SMS")
        Else
            Salva_Database_Ingressi(3, "FONIA")
        End If
    End Sub
    Private Sub GroupBox_RUB_4_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBox_RUB_4.Leave
        If UtentiSMS(3) = True Then
            Salva_Database_Ingressi(4, "SMS")
        Else
            Salva_Database_Ingressi(4, "FONIA")
        End If
    End Sub
    Private Sub GroupBox_RUB_5_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBox_RUB_5.Leave
        If UtentiSMS(4) = True Then
            Salva_Database_Ingressi(5, "SMS")
        Else
            Salva_Database_Ingressi(5, "FONIA")
        End If
    End Sub
#End Region

End Class
