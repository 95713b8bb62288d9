' Sends one command over the serial port to either a master unit or a single node, and tracks
' which kind of device the user has chosen. seriale_setup_SelectedIndexChanged splits the chosen
' list item into a port name and a device label in Serial_temp. Verifica_Connessione accepts or
' rejects that label and sets Tasto_conn, with Connetti doing the port setup and button state.
' Esegui_Azione_Secca then reads Tasto_conn to choose the frame layout, so Tasto_conn must be set
' before it is called. The methods share Serial_temp, Tasto_conn, Scan_Porte_RS232,
' stati_off_line, Nodo_selezionato and Periferiche_row.
Imports System.Drawing.Printing
Imports System.IO
Imports System.Data.OleDb
Imports System.Drawing
Partial Public Class Form_Mappe
    Inherits System.Windows.Forms.Form

#Region "variabili e costanti"

#End Region

    ''' <summary>
    ''' Every exit, including runtime errors after the message box, passes through uscita, which
    ''' closes the port. If Tasto_conn matches neither case, the port is opened and closed with
    ''' nothing sent.
    ''' </summary>
    Public Sub Esegui_Azione_Secca(ByVal DATO_H As String, ByVal DATO_L As String, ByVal Richiesta As String)
        ' BYTE ESADECIMALE DA INVIARE

        On Error GoTo Errore_Comando
        ' Holds 101 bytes (indices 0 to 100), but no frame written here is longer than 13 bytes.
        Dim comando(100) As Byte

        ' posizione def. nel ciclo del for
        Dim boh As Byte
        Dim ibyte As Integer
        Dim data_L_hi As Integer
        Dim data_L_med As Integer
        Dim data_L_lo As Integer
        Dim DATO_H_val As Byte
        Dim DATO_L_val As Byte

        ' serve nel ciclo for
        Dim conta_seriale As Integer
        Dim tipo_periferica As String

        data_L_hi = 0
        data_L_med = 0
        data_L_lo = 0

        ' ibyte starts as the node number, and CByte below raises an error above 255. The node
        ' branch reuses it as the checksum loop counter, so it no longer holds the node after that
        ' loop.
        ibyte = Nodo_selezionato

        ' The input buffer is cleared so that stale bytes are not read as the reply to this
        ' exchange.
        If porta_rs232.IsOpen = False Then porta_rs232.Open()
        porta_rs232.DiscardInBuffer()
        ' When Periferica_principale returns an empty string, the raw Tipo value is used instead.
        tipo_periferica = Periferica_principale(Periferiche_row("Tipo"))
        If (tipo_periferica = "") Then tipo_periferica = Periferiche_row("Tipo")
        Select Case Tasto_conn
            Case "Test-Master" ' manda comando al master
                comando(0) = 0 ' 0 da definire
                ' A single 0 byte probes the master, and its reply must start with 250 followed by
                ' 3.
                porta_rs232.Write(comando, 0, 1)
                ' attende di ricevere le prime 3 risp. 250 + 3 + lunghezza utile del messaggio rilevato
                If presenza_rs232(3, 10) = False Then
                    Mex_comando.Visible = True
                    Mex_comando.Text = "Comando Errato !!"
                    MessaggioComunicazione("Connessione non riuscita! Riprovare", False, True, 2000)
                    GoTo uscita
                End If

                ' Or evaluates both comparisons, and a mismatch in either byte aborts the command.
                If Var_instring(0) <> 250 Or Var_instring(1) <> 3 Then
                    Mex_comando.Visible = True
                    Mex_comando.Text = "Comando Errato !!"

                    MessaggioComunicazione("Connessione non riuscita! Riprovare", False, True, 2000)
                    GoTo uscita
                End If
                'ok primi 2 caratteri che arrivano
                For conta_seriale = 0 To 100
                    ' Unused positions are filled with 255 before the frames are built.
                    comando(conta_seriale) = 255
                Next conta_seriale

                ' A code change sends an extra 13-byte frame first, and the usual 10-byte command
                ' is sent only if that frame is acknowledged.
                If Richiesta = "CAMBIO-CODICE" Then

                    ' Each pair of characters is packed as two nibbles, so "123456" gives
                    ' 1*16+2=18, 3*16+4=52 and 5*16+6=86, which is 12h 34h 56h. Val gives 0 for a
                    ' letter, so a hex letter becomes 0 rather than its value.
                    If tipo_periferica = "SIC-ELMO" Then
                        data_L_hi = Val(Mid(DATO_L, 1, 1)) * 16
                        data_L_hi = data_L_hi + Val(Mid(DATO_L, 2, 1))

                        data_L_med = Val(Mid(DATO_L, 3, 1)) * 16
                        data_L_med = data_L_med + Val(Mid(DATO_L, 4, 1))

                        data_L_lo = Val(Mid(DATO_L, 5, 1)) * 16
                        data_L_lo = data_L_lo + Val(Mid(DATO_L, 6, 1))
                    End If
                    ' The decimal code is split into three base-256 bytes. For example, 123456
                    ' gives hi=123456\65536=1, then 57920\256=226 for med and 57920 Mod 256=64 for
                    ' lo. A value above 999999 leaves all three bytes at 0.
                    If tipo_periferica = "AKITA-08" Then
                        If Val(DATO_L) <= 999999 Then
                            data_L_hi = Val(DATO_L) \ 65536
                            data_L_med = Val(CDbl(DATO_L) Mod 65536) \ 256
                            data_L_lo = Val(CDbl(DATO_L) Mod 65536) Mod 256 Mod 256
                        End If
                    End If
                    ' The 13-byte frame starts with the fixed bytes 253, 13, 250 and 210. It
                    ' continues with the node, 5, 1, the device number, DATO_H as two bytes and
                    ' the three code bytes. The second byte equals the number of bytes written.
                    comando(0) = 253 ' fisso sempre = 253
                    comando(1) = 13
                    comando(2) = 250 ' fisso sempre a 250
                    comando(3) = 210
                    comando(4) = CByte(ibyte) ' destinatario variabile
                    comando(5) = 5
                    comando(6) = 1                 ' a = 12H, b= 34h
                    comando(7) = Periferiche_row.Numero

                    ' DATO_H is split into high and low bytes, so "300" becomes 1 and 44. A value
                    ' above 65535 overflows the byte and goes to the error handler.
                    comando(8) = Val(DATO_H) \ 256
                    comando(9) = Val(DATO_H) Mod 256

                    comando(10) = data_L_hi
                    comando(11) = data_L_med
                    comando(12) = data_L_lo

                    porta_rs232.DiscardInBuffer()
                    porta_rs232.Write(comando, 0, 13)
                    ' The reply must contain 9 bytes, and only a value of 200 at index 7 counts as
                    ' acceptance.
                    If presenza_rs232(9, 5) = False Then
                        MessaggioComunicazione("Nodo scollegato o non risponde! Riprovare", True, True, 2000)
                        GoTo uscita
                    End If
                    If Var_instring(7) <> 200 Then
                        MessaggioComunicazione("Connessione non riuscita! Riprovare", True, True, 2000)
                        GoTo uscita
                    Else
                        MessaggioComunicazione("Connessione Ok ! Al Nodo " & Format(ibyte, ""), False, True, 2000)
                    End If

                End If

                ' Both bytes are converted according to the device type before the standard
                ' command is built.
                DATO_H_val = converti_dato_h_value(tipo_periferica, DATO_H, DATO_L)
                DATO_L_val = converti_dato_l_value(tipo_periferica, DATO_H, DATO_L)

                ' The frame reuses the buffer. Bytes 10 to 12 keep their earlier values, but only
                ' the first 10 bytes are sent, matching the length byte 10.
                comando(0) = 253
                comando(1) = 10
                comando(2) = 250
                comando(3) = 110
                comando(4) = CByte(ibyte)
                comando(5) = 10
                comando(6) = CByte(ibyte)
                comando(7) = Periferiche_row.Numero
                comando(8) = DATO_H_val
                comando(9) = DATO_L_val
                ' invia tutto il messaggio

                porta_rs232.DiscardInBuffer()
                porta_rs232.Write(comando, 0, 10)
                ' attende di ricevere le prime 3 risp. 250 + 3 + lunghezza utile del messaggio rilevato
                If presenza_rs232(3, 10) = False Then
                    Mex_comando.Visible = True
                    Mex_comando.Text = "Comando Errato !!"
                    MessaggioComunicazione("Connessione interrotta! Riprovare", True, True, 2000)
                    GoTo uscita
                End If
                MessaggioComunicazione("Comando inviato con successo !", False, True, 2000)

            Case "Test-Nodo" ' manda comando al modulo

                ' The node must answer with its own number first and 4 second, otherwise the
                ' command is not sent.
                If presenza_rs232_nodo(Nodo_selezionato) = False Then
                    Mex_comando.Visible = True
                    Mex_comando.Text = "Comando Errato !!"
                    MessaggioComunicazione("Connessione non riuscita! Riprovare", True, True, 2000)
                    GoTo uscita
                End If

                ' (0)=n nodo, (1)=0 scritt nodo 1= scritt. Periferica 2= letta nodo
                If Var_instring(0) <> Nodo_selezionato Or Var_instring(1) <> 4 Then
                    Mex_comando.Visible = True
                    Mex_comando.Text = "Comando Errato !!"

                    MessaggioComunicazione("Il nodo non è stato riconosciuto. Cambiare nodo o riprovare", True, True, 2000)
                    GoTo uscita
                End If

                ' INVIA-SMS sends the numeric values as typed, and a value above 255 overflows
                ' into the error handler. Every other request converts the values by device type.
                If Richiesta = "INVIA-SMS" Then
                    DATO_H_val = Val(DATO_H)
                    DATO_L_val = Val(DATO_L)
                Else
                    DATO_H_val = converti_dato_h_value(tipo_periferica, DATO_H, DATO_L)
                    DATO_L_val = converti_dato_l_value(tipo_periferica, DATO_H, DATO_L)
                End If
                ' Relay nodes use command byte A0h and every other type uses 41h. Both frames are
                ' 8 bytes long.
                If Periferiche_row.Tipo = "REL1NODO" Or Periferiche_row.Tipo = "REL2NODO" Then
                    comando(1) = 8
                    comando(2) = &HA0
                Else
                    comando(1) = 8
                    comando(2) = &H41
                End If

                boh = 0
                ' The frame is node, 8, command, node, device number, H and L, followed by an XOR
                ' of bytes 0 to 6. For node 3, command 41h, device 2, H=1 and L=0, this gives 3
                ' xor 8 xor 65 xor 3 xor 2 xor 1 xor 0 = 74.
                comando(0) = Nodo_selezionato
                comando(3) = Nodo_selezionato
                comando(4) = Periferiche_row.Numero
                comando(5) = DATO_H_val
                comando(6) = DATO_L_val

                For ibyte = 0 To 6
                    boh = boh Xor comando(ibyte)
                Next ibyte
                comando(7) = boh
                porta_rs232.DiscardInBuffer()
                porta_rs232.Write(comando, 0, 8)

                ' attende di ricevere le prime 3 risp. 250 + 3 + lunghezza utile del messaggio rilevato
                If presenza_rs232(3, 5) = False Then
                    Mex_comando.Visible = True
                    Mex_comando.Text = "Comando Errato !!!"
                    MessaggioComunicazione("Connessione interrotta! Riprovare", True, True, 2000)
                    GoTo uscita
                End If
                MessaggioComunicazione("Comando inviato !!!", False, True, 2000)
                ' init campi
                RemoveHandler Dato_H_Edit_Test.SelectedIndexChanged, AddressOf Dato_H_Edit_Test_SelectedIndexChanged
                RemoveHandler Dato_L_Edit_Test.SelectedIndexChanged, AddressOf Dato_L_Edit_Test_SelectedIndexChanged
                Dato_H_Edit_Test.SelectedIndex = -1
                Dato_L_Edit_Test.SelectedIndex = -1
                Label_1_invio_avanz.BackColor = Color.Silver
                Label_1_invio_avanz.Enabled = False

                Label_Parametro2A.Text = "---"
                Label_Parametro2A.ForeColor = Color.Black
                Label_Parametro4A.ForeColor = Color.Black
                Label_Parametro3A.Text = "---"
                Label_Parametro4A.ForeColor = Color.Black
                Label_Parametro4A.Text = "---"
                Label_Parametro5A.Text = ""
                Label_Parametro6A.Text = ""
                AddHandler Dato_H_Edit_Test.SelectedIndexChanged, AddressOf Dato_H_Edit_Test_SelectedIndexChanged
                AddHandler Dato_L_Edit_Test.SelectedIndexChanged, AddressOf Dato_L_Edit_Test_SelectedIndexChanged
        End Select

' Closing the port here means each call reopens it at the start.
uscita:
        If porta_rs232.IsOpen Then porta_rs232.Close()
        Exit Sub

Errore_Comando:
        MsgBox(Err.Description)
        Resume uscita

    End Sub

    ''' <summary>
    ''' The handler detaches itself so that list changes made during the check do not re-enter it,
    ''' and reattaches at Exit_Form on both the normal and the error path. Items are read as "PORT -
    ''' label", so "COM3 - Nodo Usb" gives "COM3" and "Nodo Usb". An item without "-" makes Mid fail
    ''' and goes to the error handler.
    ''' </summary>
    Private Sub seriale_setup_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles seriale_setup.SelectedIndexChanged
        ' effettua la seconda verifica all'avvio
        On Error GoTo Errore_Generico
        RemoveHandler seriale_setup.SelectedIndexChanged, AddressOf seriale_setup_SelectedIndexChanged

        Select Case Scan_Porte_RS232
            Case "Scan porta Master"
                '------------------ Scanner ------------------
                If seriale_setup.SelectedIndex <> -1 Then
                    Serial_temp(0) = Mid(seriale_setup.SelectedItem, 1, InStr(seriale_setup.SelectedItem, "-") - 2)
                    Serial_temp(1) = Mid(seriale_setup.SelectedItem, InStr(seriale_setup.SelectedItem, "-") + 2, Len(seriale_setup.SelectedItem))
                    ' An empty label after the dash is treated as a generic device of the kind
                    ' being scanned.
                    If Scan_Porte_RS232 = "Scan porta Master" And Serial_temp(1) = "" Then Serial_temp(1) = "Master Generico"
                    Verifica_Connessione("Scanner", "Master")
                End If
            Case "Scan porta Nodo"
                '------------------ Scanner ------------------
                If seriale_setup.SelectedIndex <> -1 Then
                    Serial_temp(0) = Mid(seriale_setup.SelectedItem, 1, InStr(seriale_setup.SelectedItem, "-") - 2)
                    Serial_temp(1) = Mid(seriale_setup.SelectedItem, InStr(seriale_setup.SelectedItem, "-") + 2, Len(seriale_setup.SelectedItem))
                    If Scan_Porte_RS232 = "Scan porta Nodo" And Serial_temp(1) = "" Then Serial_temp(1) = "Nodo Generico"
                    Verifica_Connessione("Scanner", "Nodo")
                End If
        End Select

Exit_Form:
        AddHandler seriale_setup.SelectedIndexChanged, AddressOf seriale_setup_SelectedIndexChanged
        Exit Sub

Errore_Generico:
        MsgBox(Err.Description)
        Resume Exit_Form
    End Sub


    ''' <summary>
    ''' When offline with no port chosen, the user is prompted and the port list is filled if it is
    ''' empty. Connetti is then told to show the list and to store the scan mode that routes the
    ''' next selection.
    ''' </summary>
    Private Sub Verifica_Connessione(ByVal Richiesta As String, ByVal tipo As String)
        On Error GoTo Errore_Generico
        If stati_off_line = True And Serial_temp(0) = "" Then
            MessaggioComunicazione("Seleziona un Apparato ! ", False, True, 3000)

            If seriale_setup.Items.Count <= 0 Then
                Prepara_Rotolo_Seriali(seriale_setup, False)
            End If
            Connetti("Scan porta " & Richiesta, False, True)
        Else
            ' An accepted label sets Tasto_conn for Esegui_Azione_Secca. Master accepts Usb, Lan
            ' or Generico, and Nodo accepts Usb or Generico. Any other label goes to Connetti with
            ' ONOFF False, which warns and, when offline, clears Serial_temp.
            Select Case Richiesta
                Case "Master"
                    If Serial_temp(1) = "Master Usb" Or Serial_temp(1) = "Master Lan" Or Serial_temp(1) = "Master Generico" Then
                        If stati_off_line = True Then Connetti("", True, False)
                        Tasto_conn = "Test-Master"
                    Else
                        Connetti("", False, False)
                        GoTo Exit_Form
                    End If
                Case "Nodo"
                    If Serial_temp(1) = "Nodo Usb" Or Serial_temp(1) = "Nodo Generico" Then
                        If stati_off_line = True Then Connetti("", True, False)
                        Tasto_conn = "Test-Nodo"
                    Else
                        Connetti("", False, False)
                        GoTo Exit_Form
                    End If
                Case "Scanner"
                    Select Case tipo
                        Case "Nodo"
                            If Serial_temp(1) = "Nodo Usb" Or Serial_temp(1) = "Nodo Generico" Then
                                If stati_off_line = True Then Connetti("", True, False)
                                Tasto_conn = "Test-Nodo"
                            Else
                                Connetti("", False, False)
                                GoTo Exit_Form
                            End If
                        Case "Master"
                            If Serial_temp(1) = "Master Usb" Or Serial_temp(1) = "Master Lan" Or Serial_temp(1) = "Master Generico" Then
                                If stati_off_line = True Then Connetti("", True, False)
                                Tasto_conn = "Test-Master"
                            Else
                                Connetti("", False, False)
                                GoTo Exit_Form
                            End If
                    End Select

            End Select
            ' Actions are loaded only when online and the caller passed "Test" as tipo.
            If stati_off_line = False AndAlso tipo = "Test" Then
                Carica_Azioni()
            End If
        End If
Exit_Form:
        Exit Sub
Errore_Generico:
        MsgBox(Err.Description)
        Resume Exit_Form
    End Sub
    ''' <summary>
    ''' With ONOFF True and offline, the port name and 38400 are passed to init_com, Rotolo sets
    ''' whether the port list and its button are visible, and only Button_test stays enabled. With
    ''' ONOFF False, Richiesta is stored as the scan mode.
    ''' </summary>
    Private Sub Connetti(ByVal Richiesta As String, ByVal ONOFF As Boolean, ByVal Rotolo As Boolean)
        On Error GoTo Errore_Generico
        If ONOFF = True Then
            If stati_off_line = True Then
                If Serial_temp(0) <> "" Then init_com(Serial_temp(0), 38400)
                Button_com.Visible = Rotolo
                seriale_setup.Visible = Rotolo
                ' The image is loaded from a path relative to the current directory, and a missing
                ' file is reported by the error handler.
                Immagine_nodo.Image = Image.FromFile(Directory.GetCurrentDirectory() & "/Resources/connessione.gif")
                Button_test_master.Enabled = False
                Button_test_nodo.Enabled = False
                Button_test.Enabled = True
                ' The button colours and node label show which kind of device is connected, and a
                ' node label includes the selected node number.
                If Serial_temp(1) = "Nodo Usb" Or Serial_temp(1) = "Nodo Generico" Then
                    Button_test_nodo.BackColor = Color.Teal
                    Button_test_master.BackColor = Color.Silver
                    Label_ID_nodo.Text = Serial_temp(1) & " - " & Nodo_selezionato
                End If

                If Serial_temp(1) = "Master Usb" Or Serial_temp(1) = "Master Lan" Or Serial_temp(1) = "Master Generico" Then
                    Button_test_nodo.BackColor = Color.Silver
                    Button_test_master.BackColor = Color.CornflowerBlue
                    Label_ID_nodo.Text = Serial_temp(1)
                End If
            End If
        Else
            If Serial_temp(0) <> "" Then MessaggioComunicazione("Apparato non compatibile !!!! ", True, True, 3000)
            ' A rejection passes "" here, so seriale_setup_SelectedIndexChanged ignores list
            ' changes until a scan mode is set again.
            Scan_Porte_RS232 = Richiesta
            Button_com.Visible = Rotolo
            seriale_setup.Visible = Rotolo
            If stati_off_line = True Then
                Serial_temp(0) = ""
                Serial_temp(1) = ""
            End If

        End If
Exit_Form:

        Exit Sub
Errore_Generico:
        MsgBox(Err.Description)
        Resume Exit_Form


    End Sub
End Class
