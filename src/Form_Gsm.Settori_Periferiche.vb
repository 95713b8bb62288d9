' Reads the state of four sectors and eight alarm zones from the panel and shows it as icons and
' button colours. It also sends the sectors' on/off choices back and handles the keypad-slot
' peripheral picker. Leggi_Settori sends command &H11 over the serial port or the TCP stream,
' depending on Serial_temp(0), and decodes the reply bytes from Var_instring. It fills
' Settori_inseriti, which Attiva_Settori toggles per sector and Invia_Settori packs into command
' &H10, so a read must come before toggling or sending. PosizionaScelta stores the chosen slot in
' Tastiere_Tasto_Sel, and the Sms_Periferiche handler then uses that slot to update the display
' and save the command.
Imports System.Windows.Forms
Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.IO.Ports
Imports System.Math
Imports System.Net.Sockets


Partial Public Class Form_Gsm
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Sends the three-byte state request, then paints the zone icons, the per-sector output icons
    ''' and the four sector buttons from the reply. It also resets and refills Settori_inseriti,
    ''' which Attiva_Settori and Invia_Settori rely on. Runtime errors 5 and 57 close the
    ''' connections, and any other error is shown in a message box. Both then resume at Fine.
    ''' </summary>
    Private Sub Leggi_Settori()

        On Error GoTo Errore

        ' The array is freshly zeroed on each call. Only the first three bytes are sent.
        Dim Buffer_rs232(100) As Byte                 ' buffer di appoggio

        Dim Settori_button(3) As Button

        ' Eight zone icons, one per bit of the status bytes. Each Settori_PictureN array holds
        ' sector N's four output icons in the order contactor, alarm, voice, SMS.
        Dim Settori_stato_set(7) As PictureBox
        Dim Settori_Picture1(3) As PictureBox
        Dim Settori_Picture2(3) As PictureBox
        Dim Settori_Picture3(3) As PictureBox
        Dim Settori_Picture4(3) As PictureBox

        ' The busy indicator is hidden again only at the end of a successful decode.
        PictureBox_stato.Visible = True
        '...............Caricamento picture............

        Settori_stato_set = New PictureBox() {Me.PictureMeming1, Me.PictureMeming2, Me.PictureMeming3, Me.PictureMeming4, Me.PictureMeming5, Me.PictureMeming6, Me.PictureMeming7, Me.PictureMeming8}
        Settori_Picture1 = New PictureBox() {Me.PictureMemout1_1, Me.PictureMemout2_1, Me.PictureMemout3_1, Me.PictureMemout4_1}
        Settori_Picture2 = New PictureBox() {Me.PictureMemout1_2, Me.PictureMemout2_2, Me.PictureMemout3_2, Me.PictureMemout4_2}
        Settori_Picture3 = New PictureBox() {Me.PictureMemout1_3, Me.PictureMemout2_3, Me.PictureMemout3_3, Me.PictureMemout4_3}
        Settori_Picture4 = New PictureBox() {Me.PictureMemout1_4, Me.PictureMemout2_4, Me.PictureMemout3_4, Me.PictureMemout4_4}
        Settori_button = New Button() {Button_settore_1, Button_settore_2, Button_settore_3, Button_settore_4}

        ' Serial_temp(0) equal to "TCP" picks the network stream; any other value uses
        ' porta_rs232, which is opened on demand and left open afterwards.
        If Serial_temp(0) <> "TCP" Then
            If porta_rs232.IsOpen = False Then
                porta_rs232.Open()
            End If

            ' Frame layout: start byte 200, total length 3, command &H11. The length byte counts
            ' the whole frame, as the 3 passed to Write shows.
            Buffer_rs232(0) = 200                ' inizio linea di comando 200 
            Buffer_rs232(1) = &H3            ' inserisco il numero di byte della stringa
            Buffer_rs232(2) = &H11               ' invio codice per richiedere stato allarme zone
            ' Dropping unread input first keeps leftover bytes from an earlier exchange from being
            ' taken as this reply.
            porta_rs232.DiscardInBuffer()
            porta_rs232.Write(Buffer_rs232, 0, 3)                                    ' scrivo l'intera stringa sulla seriale
            ' The code reads the reply from Var_instring only after this check returns True. On
            ' False the method stops before touching any icon or Settori_inseriti.
            If presenza_rs232(36, 5) = False Then
                MessaggioComunicazione("Connessione non riuscita! Riprovare", True, True, 4000)
                Exit Sub
            End If
        Else
            Buffer_rs232(0) = 200                ' inizio linea di comando 200 
            Buffer_rs232(1) = &H3            ' inserisco il numero di byte della stringa
            Buffer_rs232(2) = &H11               ' invio codice per richiedere stato allarme zone
            ' Same three-byte frame as the serial branch, but here the input is not discarded
            ' first, and a failed reply also closes the connections.
            NetStream.Write(Buffer_rs232, 0, 3)                                    ' scrivo l'intera stringa sulla seriale
            ' Both transports pass 36 as the first argument, while the second argument differs: 5
            ' for serial and 2000 for TCP.
            If leggi_socket_TCP(36, 2000) = False Then
                MessaggioComunicazione("Connessione non riuscita! Riprovare", True, True, 4000)
                Chiudi_Connessioni()
                Exit Sub
            End If
        End If

        ' Single-bit mask that doubles each pass: zone 1 tests 1, zone 3 tests 4, zone 8 tests
        ' 128.
        Dim Settore As Integer = 1
        For I As Integer = 0 To 7
            Settori_stato_set(I).BackColor = Color.Transparent
            ' Alarm in Var_instring(4) wins over the state in Var_instring(3); a zone with neither
            ' bit set gets the OFF icon. Example: byte 4 = &H01 and byte 3 = &H03 give zone 1
            ' AllarmON, zone 2 MANOMON and zones 3 to 8 AllarmOFF.
            If Var_instring(4) And Settore Then
                Settori_stato_set(I).BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/AllarmON.png")
            Else
                If Var_instring(3) And Settore Then
                    Settori_stato_set(I).BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/MANOMON.png")
                Else
                    Settori_stato_set(I).BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/AllarmOFF.png")
                End If
            End If
            Settore = Settore * 2
        Next
        'Stato 3 setobyte1
        'Stato 4 setobyte2
        Dim Profilo_temp As Byte = Var_instring(5) >> 4
        '0 io contattoriout 1 io fonia 2 io sms
        For I As Integer = 0 To 3
            ' Every output icon is first reset to its OFF image, so that ON images left from a
            ' previous read do not persist. The nibble checks below then switch individual icons
            ' ON.
            Select Case I
                Case 0 'ioTOUT
                    Settori_Picture4(I).BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/contattoreOFF.jpg")
                    Settori_Picture3(I).BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/contattoreOFF.jpg")
                    Settori_Picture2(I).BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/contattoreOFF.jpg")
                    Settori_Picture1(I).BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/contattoreOFF.jpg")
                Case 1 'ioALLARM
                    Settori_Picture4(I).BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/AllarmOFF.png")
                    Settori_Picture3(I).BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/AllarmOFF.png")
                    Settori_Picture2(I).BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/AllarmOFF.png")
                    Settori_Picture1(I).BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/AllarmOFF.png")
                Case 2 'ioFONIA
                    Settori_Picture4(I).BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/FoniaOFF.png")
                    Settori_Picture3(I).BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/FoniaOFF.png")
                    Settori_Picture2(I).BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/FoniaOFF.png")
                    Settori_Picture1(I).BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/FoniaOFF.png")
                Case 3 'ioSMS
                    Settori_Picture4(I).BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/SmsOFF.png")
                    Settori_Picture3(I).BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/SmsOFF.png")
                    Settori_Picture2(I).BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/SmsOFF.png")
                    Settori_Picture1(I).BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/SmsOFF.png")
            End Select
        Next

        ' Var_instring(5) high nibble drives sector 4, its low nibble sector 3, and
        ' Var_instring(6) does the same for sectors 2 and 1. Bits &H1, &H2, &H4 and &H8 select
        ' contactor, alarm, voice and SMS. Example: Var_instring(5) = &H5A gives 5 for sector 4
        ' (contactor and voice ON) and A for sector 3 (alarm and SMS ON).
        If Profilo_temp And &H1 Then Settori_Picture4(0).BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/contattoreON.jpg")
        If Profilo_temp And &H2 Then Settori_Picture4(1).BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/AllarmON.png")
        If Profilo_temp And &H4 Then Settori_Picture4(2).BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/FoniaON.png")
        If Profilo_temp And &H8 Then Settori_Picture4(3).BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/SmsON.png")
        Profilo_temp = Var_instring(5) And &HF
        If Profilo_temp And &H1 Then Settori_Picture3(0).BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/contattoreON.jpg")
        If Profilo_temp And &H2 Then Settori_Picture3(1).BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/AllarmON.png")
        If Profilo_temp And &H4 Then Settori_Picture3(2).BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/FoniaON.png")
        If Profilo_temp And &H8 Then Settori_Picture3(3).BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/SmsON.png")

        Profilo_temp = Var_instring(6) >> 4

        If Profilo_temp And &H1 Then Settori_Picture2(0).BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/contattoreON.jpg")
        If Profilo_temp And &H2 Then Settori_Picture2(1).BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/AllarmON.png")
        If Profilo_temp And &H4 Then Settori_Picture2(2).BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/FoniaON.png")
        If Profilo_temp And &H8 Then Settori_Picture2(3).BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/SmsON.png")
        Profilo_temp = Var_instring(6) And &HF
        If Profilo_temp And &H1 Then Settori_Picture1(0).BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/contattoreON.jpg")
        If Profilo_temp And &H2 Then Settori_Picture1(1).BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/AllarmON.png")
        If Profilo_temp And &H4 Then Settori_Picture1(2).BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/FoniaON.png")
        If Profilo_temp And &H8 Then Settori_Picture1(3).BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/SmsON.png")

        'Stato8 setobyte1
        'Stato7 setobyte2
        Settori_inseriti(0) = False
        ' Cleared before decoding so a sector not reported as inserted in this reply is not left
        ' True from an earlier read.
        Settori_inseriti(1) = False
        Settori_inseriti(2) = False
        Settori_inseriti(3) = False
        ' Bits &H1, &H2, &H4 and &H8 of Var_instring(2) mark sectors 1 to 4 as inserted (red).
        ' Otherwise the button is green when the sector's Profilo equals Max_ID_Orario_Accessi, or
        ' orange for any other profile. Only green or red sectors can be toggled by
        ' Attiva_Settori.
        If Var_instring(2) And &H1 Then 'stato inserito
            Settori_inseriti(0) = True
            Settori_button(0).BackColor = Color.Red
            ' With the checkbox ticked, an inserted sector's contactor icon is replaced by the
            ' forced image. Because this runs after the nibble decoding, it overrides any
            ' contactorON set there.
            If Stato_Set_ripeti_rel2.Checked = True Then
                Settori_Picture1(0).BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/cont_forzatoON.jpg")
            End If
        Else
            If Sicurezza_settori_tab.Rows(0).Cells("Profilo").Value = Orario_AccessiTableAdapter.Max_ID_Orario_Accessi Then
                Settori_button(0).BackColor = Color.Green
            Else
                Settori_button(0).BackColor = Color.Orange
            End If
        End If


        ' Same test for sector 2, bit &H2, using its own icon row Settori_Picture2 and table row
        ' 1.
        If Var_instring(2) And &H2 Then 'stato inserito
            Settori_inseriti(1) = True
            Settori_button(1).BackColor = Color.Red
            If Stato_Set_ripeti_rel2.Checked = True Then
                Settori_Picture2(0).BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/cont_forzatoON.jpg")
            End If
        Else
            If Sicurezza_settori_tab.Rows(1).Cells("Profilo").Value = Orario_AccessiTableAdapter.Max_ID_Orario_Accessi Then
                Settori_button(1).BackColor = Color.Green
            Else
                Settori_button(1).BackColor = Color.Orange
            End If
        End If
        ' Sector 3, bit &H4, icon row Settori_Picture3, table row 2.
        If Var_instring(2) And &H4 Then 'stato inserito
            Settori_inseriti(2) = True
            Settori_button(2).BackColor = Color.Red
            If Stato_Set_ripeti_rel2.Checked = True Then
                Settori_Picture3(0).BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/cont_forzatoON.jpg")
            End If
        Else
            If Sicurezza_settori_tab.Rows(2).Cells("Profilo").Value = Orario_AccessiTableAdapter.Max_ID_Orario_Accessi Then
                Settori_button(2).BackColor = Color.Green
            Else
                Settori_button(2).BackColor = Color.Orange
            End If
        End If
        ' Sector 4, bit &H8, icon row Settori_Picture4, table row 3.
        If Var_instring(2) And &H8 Then 'stato inserito
            Settori_inseriti(3) = True
            Settori_button(3).BackColor = Color.Red
            If Stato_Set_ripeti_rel2.Checked = True Then
                Settori_Picture4(0).BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/cont_forzatoON.jpg")
            End If
        Else
            If Sicurezza_settori_tab.Rows(3).Cells("Profilo").Value = Orario_AccessiTableAdapter.Max_ID_Orario_Accessi Then
                Settori_button(3).BackColor = Color.Green
            Else
                Settori_button(3).BackColor = Color.Orange
            End If
        End If

        ' Reached only when the decode finishes; the early Exit Sub paths and the error path skip
        ' it.
        PictureBox_stato.Visible = False

Fine:
        Exit Sub

Errore:
        ' Errors 5 and 57 tear the connection down without a message. Everything else is reported
        ' and the sub ends through Fine.
        If Err().Number = 5 Or Err().Number = 57 Then
            Chiudi_Connessioni()
        Else
            MsgBox(Err.Description)
        End If
        Resume Fine
    End Sub

    ''' <summary>
    ''' Builds and sends the five-byte command &amp;H10 from Settori_inseriti, then disables
    ''' Button_settore_Tutti on success. Fine always closes an open serial port, including after
    ''' errors or a failed reply, whereas the TCP stream is closed only on failure.
    ''' </summary>
    Private Sub Invia_Settori()


        On Error GoTo Errore

        Dim Buffer_rs232(100) As Byte                 ' buffer di appoggio
        '.....................controllo connessione 
        PictureBox_stato.Visible = True
        ' Only the serial port is opened here. The TCP path assumes NetStream is already
        ' connected.
        If Serial_temp(0) <> "TCP" Then If porta_rs232.IsOpen = False Then porta_rs232.Open()

        ' Frame: start byte 200, length 5, command &H10, then two sector masks in bytes 3 and 4.
        Buffer_rs232(0) = 200                ' COMANDO 200
        Buffer_rs232(1) = &H5            ' inserisco il numero di byte della stringa
        Buffer_rs232(2) = &H10               ' invio codice per trasmettere setting profilo

        ' Byte 3 collects the sectors to turn on and byte 4, below, the ones to turn off. Only
        ' sectors whose Profilo equals Max_ID_Orario_Accessi appear in either, so other sectors
        ' are left out of both masks. Example: sectors 1 and 3 qualify, 1 is inserted and 3 is
        ' not, giving byte 3 = &H1 and byte 4 = &H4.
        If Sicurezza_settori_tab.Rows(0).Cells("Profilo").Value = Orario_AccessiTableAdapter.Max_ID_Orario_Accessi Then If Settori_inseriti(0) = True Then Buffer_rs232(3) = Buffer_rs232(3) Or &H1
        If Sicurezza_settori_tab.Rows(1).Cells("Profilo").Value = Orario_AccessiTableAdapter.Max_ID_Orario_Accessi Then If Settori_inseriti(1) = True Then Buffer_rs232(3) = Buffer_rs232(3) Or &H2
        If Sicurezza_settori_tab.Rows(2).Cells("Profilo").Value = Orario_AccessiTableAdapter.Max_ID_Orario_Accessi Then If Settori_inseriti(2) = True Then Buffer_rs232(3) = Buffer_rs232(3) Or &H4
        If Sicurezza_settori_tab.Rows(3).Cells("Profilo").Value = Orario_AccessiTableAdapter.Max_ID_Orario_Accessi Then If Settori_inseriti(3) = True Then Buffer_rs232(3) = Buffer_rs232(3) Or &H8

        ' Each qualifying sector sets its bit in exactly one of the two bytes, so the masks never
        ' overlap.
        If Sicurezza_settori_tab.Rows(0).Cells("Profilo").Value = Orario_AccessiTableAdapter.Max_ID_Orario_Accessi Then If Settori_inseriti(0) = False Then Buffer_rs232(4) = Buffer_rs232(4) Or &H1
        If Sicurezza_settori_tab.Rows(1).Cells("Profilo").Value = Orario_AccessiTableAdapter.Max_ID_Orario_Accessi Then If Settori_inseriti(1) = False Then Buffer_rs232(4) = Buffer_rs232(4) Or &H2
        If Sicurezza_settori_tab.Rows(2).Cells("Profilo").Value = Orario_AccessiTableAdapter.Max_ID_Orario_Accessi Then If Settori_inseriti(2) = False Then Buffer_rs232(4) = Buffer_rs232(4) Or &H4
        If Sicurezza_settori_tab.Rows(3).Cells("Profilo").Value = Orario_AccessiTableAdapter.Max_ID_Orario_Accessi Then If Settori_inseriti(3) = False Then Buffer_rs232(4) = Buffer_rs232(4) Or &H8


        If Serial_temp(0) <> "TCP" Then
            porta_rs232.Write(Buffer_rs232, 0, 5)                                                                ' scrivo l'intera stringa sulla seriale 
            ' Both transports expect a reply with 2 as the first argument. A serial failure jumps
            ' to Fine without calling Chiudi_Connessioni.
            If presenza_rs232(2, 5) = False Then
                MessaggioComunicazione("Connessione non riuscita! Riprovare", True, True, 4000)
                GoTo Fine
            End If
        Else
            NetStream.Write(Buffer_rs232, 0, 5)
            If leggi_socket_TCP(2, 2000) = False Then
                MessaggioComunicazione("Connessione non riuscita! Riprovare", True, True, 4000)
                Chiudi_Connessioni()
                GoTo Fine
            End If
        End If


        ' Disabled only after a confirmed send. Attiva_Settori re-enables it when the user toggles
        ' a sector again.
        Button_settore_Tutti.Enabled = False

        PictureBox_stato.Visible = False

Fine:
        ' Runs on every exit through Fine, including success, failed reply and error paths. The
        ' serial port opened above is therefore closed each time.
        If Serial_temp(0) <> "TCP" Then
            If porta_rs232.IsOpen = True Then porta_rs232.Close() ' chiudo porta rs232
        End If

        Exit Sub
Errore:
        ' Same error policy as Leggi_Settori: errors 5 and 57 close the connections, and any other
        ' error is shown.
        If Err().Number = 5 Or Err().Number = 57 Then
            Chiudi_Connessioni()
        Else
            MsgBox(Err.Description)
        End If
        Resume Fine
    End Sub

    ''' <summary>
    ''' Canale is 1-based (1 to 4). It flips the local inserted flag and colour of one sector
    ''' without talking to the panel; the change reaches the panel only through Invia_Settori. A
    ''' Canale outside 1 to 4 raises an index error, which is shown and ends the call.
    ''' </summary>
    Private Sub Attiva_Settori(ByVal Canale As Integer)
        On Error GoTo Errore
        Dim Settori_button(3) As Button
        Settori_button = New Button() {Button_settore_1, Button_settore_2, Button_settore_3, Button_settore_4}
        ' Sectors with another profile are ignored entirely: no toggle, no colour change, and the
        ' send button stays as it was.
        If Sicurezza_settori_tab.Rows(Canale - 1).Cells("Profilo").Value = Orario_AccessiTableAdapter.Max_ID_Orario_Accessi Then
            If Settori_inseriti(Canale - 1) = False Then
                Settori_inseriti(Canale - 1) = True
                Settori_button(Canale - 1).BackColor = Color.Red
            Else
                Settori_inseriti(Canale - 1) = False
                Settori_button(Canale - 1).BackColor = Color.Green
            End If
            ' Enables sending the pending change; Invia_Settori disables it again after a
            ' successful send.
            Button_settore_Tutti.Enabled = True
        End If

Fine:
        Exit Sub
Errore:
        MsgBox(Err.Description)
        Resume Fine
    End Sub

    ''' <summary>
    ''' Leaving any of the four keypad group boxes runs the same Modifica_Campi_AzioniPass routine.
    ''' </summary>
    Private Sub GroupBox_tas1_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox_tas1.Leave
        Modifica_Campi_AzioniPass()
    End Sub

    Private Sub GroupBox_tast2_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox_tast2.Leave
        Modifica_Campi_AzioniPass()
    End Sub

    Private Sub GroupBox_tast3_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox_tast3.Leave
        Modifica_Campi_AzioniPass()
    End Sub

    Private Sub GroupBox_tast4_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox_tast4.Leave
        Modifica_Campi_AzioniPass()
    End Sub

    ''' <summary>
    ''' The ten bus pictures map to zero-based slots 0 to 9 via PosizionaScelta.
    ''' </summary>
    Private Sub PictureOUT_Bus1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureOUT_Bus1.Click
        PosizionaScelta(0)

    End Sub

    Private Sub PictureOUT_Bus2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureOUT_Bus2.Click
        PosizionaScelta(1)
    End Sub

    Private Sub PictureOUT_Bus3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureOUT_Bus3.Click
        PosizionaScelta(2)
    End Sub

    Private Sub PictureOUT_Bus4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureOUT_Bus4.Click
        PosizionaScelta(3)
    End Sub

    Private Sub PictureOUT_Bus5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureOUT_Bus5.Click
        PosizionaScelta(4)
    End Sub

    Private Sub PictureOUT_Bus6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureOUT_Bus6.Click
        PosizionaScelta(5)

    End Sub

    Private Sub PictureOUT_Bus7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureOUT_Bus7.Click
        PosizionaScelta(6)

    End Sub

    Private Sub PictureOUT_Bus8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureOUT_Bus8.Click
        PosizionaScelta(7)

    End Sub

    Private Sub PictureOUT_Bus9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureOUT_Bus9.Click
        PosizionaScelta(8)

    End Sub

    Private Sub PictureOUT_Bus10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureOUT_Bus10.Click
        PosizionaScelta(9)

    End Sub

    ''' <summary>
    ''' Moves the Sms_Periferiche picker and its label beside the chosen slot and records the slot
    ''' in Tastiere_Tasto_Sel for the selection handler. Rows are 47 pixels apart from y = 33: slot
    ''' 0 sits at 33, slot 9 at 456, and the label 3 pixels lower.
    ''' </summary>
    Private Sub PosizionaScelta(ByVal Tastosel As Integer)
        On Error GoTo Errore
        Dim Pos_y As Integer

        Pos_y = Tastosel * 47 + 33
        Sms_Periferiche.Location = New System.Drawing.Point(829, Pos_y)
        Label_Parametri.Location = New System.Drawing.Point(849, Pos_y + 3)
        Tastiere_Tasto_Sel = Tastosel
        ' The handler is detached while the selection is cleared, so the reset to -1 does not run
        ' it. If it did run, it would stop at its -1 check anyway.
        RemoveHandler Sms_Periferiche.SelectedIndexChanged, AddressOf Sms_Periferiche_SelectedIndexChanged
        Sms_Periferiche.SelectedIndex = -1
        AddHandler Sms_Periferiche.SelectedIndexChanged, AddressOf Sms_Periferiche_SelectedIndexChanged

Fine:
        Exit Sub
Errore:
        MsgBox(Err.Description)
        Resume Fine
    End Sub

    ''' <summary>
    ''' Applies the picked peripheral to slot Tastiere_Tasto_Sel. It sets that slot's picture,
    ''' command-hint text and description, then saves the choice through Salva_Database_MexAzioni.
    ''' PosizionaScelta must have set the slot first.
    ''' </summary>
    Private Sub Sms_Periferiche_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles Sms_Periferiche.SelectedIndexChanged
        On Error GoTo Errore
        '....................visualizzazione comando applicato ed immagine 
        Dim PictureOut_tastiera(9) As PictureBox
        Dim Textperif(9) As TextBox
        Dim TextDatoH(9) As TextBox
        PictureOut_tastiera = New PictureBox() {PictureOUT_Bus1, PictureOUT_Bus2, PictureOUT_Bus3, PictureOUT_Bus4, PictureOUT_Bus5, PictureOUT_Bus6, PictureOUT_Bus7, PictureOUT_Bus8, PictureOUT_Bus9, PictureOUT_Bus10}
        Textperif = New TextBox() {TextPerif1, TextPerif2, TextPerif3, TextPerif4, TextPerif5, TextPerif6, TextPerif7, TextPerif8, TextPerif9, TextPerif10}
        TextDatoH = New TextBox() {Text_DatoH1, Text_DatoH2, Text_DatoH3, Text_DatoH4, Text_DatoH5, Text_DatoH6, Text_DatoH7, Text_DatoH8, Text_DatoH9, Text_DatoH10}

        ' -1 means nothing is selected, which is also the state PosizionaScelta leaves behind.
        ' Nothing is drawn or saved then.
        If Sms_Periferiche.SelectedIndex = -1 Then
            Exit Sub
        End If
        ' Index 0 shows the message image with "-" in both text boxes. It still reaches the save
        ' below, using item 0's columns.
        If Sms_Periferiche.SelectedIndex = 0 Then
            PictureOut_tastiera(Tastiere_Tasto_Sel).BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/Messaggio.bmp")
            TextDatoH(Tastiere_Tasto_Sel).Text = "-"
            Textperif(Tastiere_Tasto_Sel).Text = "-"
        Else
            ' Col2 selects the icon and the list of accepted commands. REL-02 and REL-04 share one
            ' entry, and CLIMA-03 and GRADO share the climate icon, with GRADO adding PRG. Any
            ' other type leaves the picture and hint text unchanged, but the description and save
            ' still run.
            Select Case Sms_Periferiche.SelectedItem.Col2
                Case "REL-02", "REL-04"
                    PictureOut_tastiera(Tastiere_Tasto_Sel).BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/S-INGRANAGGI.png")
                    TextDatoH(Tastiere_Tasto_Sel).Text = "(ON)(OFF)(T0.1.2.3.4)(SET)"
                Case "AUT-TAP"
                    PictureOut_tastiera(Tastiere_Tasto_Sel).BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/S-AUTOMAZIONE.png")
                    TextDatoH(Tastiere_Tasto_Sel).Text = "(APR)(CHI)(APT)(CHT)(SET) "
                Case "CLIMA-03"
                    PictureOut_tastiera(Tastiere_Tasto_Sel).BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/S-CLIMA.png")
                    TextDatoH(Tastiere_Tasto_Sel).Text = "(OFF)(AUT)(T18....30)(SET) "
                Case "GRADO"
                    PictureOut_tastiera(Tastiere_Tasto_Sel).BackgroundImage = Image.FromFile(System.IO.Directory.GetCurrentDirectory & "/Resources/S-CLIMA.png")
                    TextDatoH(Tastiere_Tasto_Sel).Text = "(OFF)(AUT)(PRG)(T18....30)(SET) "
            End Select
            ' The description shows Col1 and Col2, then "U-" with Col3 and "ID-" with Col4.
            Textperif(Tastiere_Tasto_Sel).Text = Sms_Periferiche.SelectedItem.Col1 & "    " & Sms_Periferiche.SelectedItem.Col2 & "  U-" & Format(Sms_Periferiche.SelectedItem.Col3, "") & "    ID-" & Format(Sms_Periferiche.SelectedItem.Col4, "")
        End If
        ' The slot is stored 1-based, so slot 0 is saved as 1. Col2 is converted by
        ' converti_tipo_periferica_value and Col4 goes through Val and CInt. A non-numeric Col4
        ' therefore becomes 0 instead of raising an error.
        Salva_Database_MexAzioni((Tastiere_Tasto_Sel + 1), converti_tipo_periferica_value(Sms_Periferiche.SelectedItem.Col2), CInt(Val(Sms_Periferiche.SelectedItem.Col4)), "COMANDO")

Fine:
        Exit Sub
Errore:
        MsgBox(Err.Description)
        Resume Fine
    End Sub

    ''' <summary>
    ''' Each of these four handlers calls Verifica_Connessione with "Gsm", "Set-Tastiere" and the
    ''' zero-based button index in both numeric arguments. Button 1 passes 0 and 0, and button 4
    ''' passes 3 and 3.
    ''' </summary>
    Private Sub Button_periferica_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Verifica_Connessione("Gsm", "Set-Tastiere", 0, 0)
    End Sub

    Private Sub Button_periferica_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Verifica_Connessione("Gsm", "Set-Tastiere", 1, 1)
    End Sub

    Private Sub Button_periferica_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Verifica_Connessione("Gsm", "Set-Tastiere", 2, 2)
    End Sub

    Private Sub Button_periferica_4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Verifica_Connessione("Gsm", "Set-Tastiere", 3, 3)
    End Sub


End Class
