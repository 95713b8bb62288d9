' Drives the input/output test page of the GSM form, plus the user-grid icons and the connection
' shutdown. Most control events only forward an output number and a field name to
' Modifica_Campi_Out, or a channel and action to Verifica_Connessione. The test, relay and
' analog-read routines send short byte frames over the serial port or over NetStream, chosen from
' Serial_temp(0) or the COM argument, and then read the reply into Var_instring through
' presenza_rs232 or leggi_socket_TCP. The text of Avvia_Stop_Test_Ingressi ("Test" or "Stop")
' serves as the running flag, and stati_off_line = 0 marks an open link. Relay and analog clicks
' act only while both hold, and Chiudi_Connessioni ends that state.
Partial Public Class Form_Gsm
    Inherits System.Windows.Forms.Form

    'variabili per il lampeggio dei pulsanti
    Dim tabella_IN As DataTable  'Utilizzata per tenere sotto controllo lo stato dell'utente ingresso escluso o incluso

    ''' <summary>
    ''' The flag lookup uses index 6, one below the channel number 7 passed on. A true result sends
    ''' audio with mode 0, otherwise the fetch action runs with mode 2, matching the "_2" button;
    ''' the "_1" buttons pass 1.
    ''' </summary>
    Private Sub Button_play7_2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_play7_2.Click  'Invio impuslo attivazione sensore del DAC per il registratore
        If tasto_flash_OFF(6) Then
            Verifica_Connessione("Gsm", "Invia_Audio_Gsm", 7, 0)
        Else
            Verifica_Connessione("Gsm", "Preleva_Audio_Gsm", 7, 2)
        End If

    End Sub


    ''' <summary>
    ''' Same pattern for channel 8 with flag index 7, but this button tests tasto_flash_ON rather
    ''' than tasto_flash_OFF before choosing between send and fetch.
    ''' </summary>
    Private Sub Button_play8_1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_play8_1.Click  'Invio impuslo attivazione sensore del DAC per il registratore
        If tasto_flash_ON(7) Then
            Verifica_Connessione("Gsm", "Invia_Audio_Gsm", 8, 0)
        Else
            Verifica_Connessione("Gsm", "Preleva_Audio_Gsm", 8, 1)
        End If

    End Sub


    Private Sub Button_play8_2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_play8_2.Click  'Invio impuslo attivazione sensore del DAC per il registratore
        If tasto_flash_OFF(7) Then
            Verifica_Connessione("Gsm", "Invia_Audio_Gsm", 8, 0)
        Else
            Verifica_Connessione("Gsm", "Preleva_Audio_Gsm", 8, 2)
        End If

    End Sub

    ''' <summary>
    ''' CheckedChanged fires both when the box becomes checked and when it becomes unchecked, so
    ''' Modifica_Campi_Out(1, "Impulsivo") runs on either transition and must cope with both.
    ''' </summary>
    Private Sub Impuls_1_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Impuls_1.CheckedChanged
        Modifica_Campi_Out(1, "Impulsivo")
    End Sub

    Private Sub ONOF_1_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ONOF_1.CheckedChanged
        Modifica_Campi_Out(1, "Commutata")
    End Sub

    Private Sub Temp_1_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Temp_1.CheckedChanged
        Modifica_Campi_Out(1, "Timer")
    End Sub

    ''' <summary>
    ''' SelectedIndexChanged also fires when the index is set from code, so loading values into
    ''' Timer1 triggers this update as well.
    ''' </summary>
    Private Sub Timer1_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Timer1.SelectedIndexChanged
        Modifica_Campi_Out(1, "Valore-Timer")
    End Sub

    Private Sub Squillo_1_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Squillo_1.CheckedChanged
        Modifica_Campi_Out(1, "Squillo")
    End Sub

    Private Sub Impuls_2_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Impuls_2.CheckedChanged
        Modifica_Campi_Out(2, "Impulsivo")
    End Sub

    Private Sub ONOF_2_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ONOF_2.CheckedChanged
        Modifica_Campi_Out(2, "Commutata")
    End Sub

    Private Sub Temp_2_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Temp_2.CheckedChanged
        Modifica_Campi_Out(2, "Timer")
    End Sub

    Private Sub Timer2_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Timer2.SelectedIndexChanged
        Modifica_Campi_Out(2, "Valore-Timer")
    End Sub

    Private Sub Squillo_2_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Squillo_2.CheckedChanged
        Modifica_Campi_Out(2, "Squillo")
    End Sub

    ''' <summary>
    ''' Besides updating output 2, this checkbox decides in Avvia_Stop_Test_Ingressi_Click whether
    ''' the output 2 button is usable during a test.
    ''' </summary>
    Private Sub Stato_Set_ripeti_rel2_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Stato_Set_ripeti_rel2.CheckedChanged
        Modifica_Campi_Out(2, "Settori")
    End Sub

    ''' <summary>
    ''' The IsHandleCreated guard skips the update when Leave arrives for a control whose window
    ''' handle does not exist, so the field is saved only for a live control.
    ''' </summary>
    Private Sub Testo_OUT_1_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles Testo_OUT_1.Leave
        If Testo_OUT_1.IsHandleCreated Then Modifica_Campi_Out(1, "Nome")
    End Sub

    Private Sub Attiva_Sms1_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles Attiva_Sms1.Leave
        If Attiva_Sms1.IsHandleCreated Then Modifica_Campi_Out(1, "Sms-Comando")
    End Sub

    Private Sub Testo_OUT_2_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles Testo_OUT_2.Leave
        If Testo_OUT_2.IsHandleCreated Then Modifica_Campi_Out(2, "Nome")
    End Sub

    Private Sub Attiva_Sms2_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles Attiva_Sms2.Leave
        If Attiva_Sms3.IsHandleCreated Then Modifica_Campi_Out(2, "Sms-Comando")
    End Sub

    Private Sub Testo_OUT_3_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles Testo_OUT_3.Leave
        If Testo_OUT_3.IsHandleCreated Then Modifica_Campi_Out(3, "Nome")
    End Sub

    Private Sub Attiva_Sms3_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles Attiva_Sms3.Leave
        If Attiva_Sms3.IsHandleCreated Then Modifica_Campi_Out(3, "Sms-Comando")
    End Sub

    Private Sub Testo_OUT_4_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles Testo_Out_4.Leave
        If Testo_Out_4.IsHandleCreated Then Modifica_Campi_Out(4, "Nome")
    End Sub

    Private Sub Attiva_Sms4_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles Attiva_Sms4.Leave
        If Attiva_Sms4.IsHandleCreated Then Modifica_Campi_Out(4, "Sms-Comando")
    End Sub

    ''' <summary>
    ''' Sends a three-byte relay command: byte 0 is &amp;HC8, byte 1 is 3 (the number of bytes
    ''' written), byte 2 is canale + 6, so output 1 sends 7 and output 2 sends 8. It then waits for
    ''' an 18-byte reply.
    ''' </summary>
    Private Sub Attiva_Uscite(ByVal canale As Integer)
        'Inserisco un comando che serve ad attivare i rele
        On Error GoTo gestore_errore_connessione

        ' Only the first three bytes of this 101-byte buffer are written.
        Dim trasmissione_rs(100) As Byte

        ' Both relay buttons are reset to gray before the command, whatever the outcome.
        Attiva_Uscita_1.BackColor = Color.Gray
        Attiva_Uscita_2.BackColor = Color.Gray

        ' The expression parses as (Serial_temp(0) = "TCP") = False, so any value other than
        ' "TCP", including an empty string, takes the serial branch.
        If Serial_temp(0) = "TCP" = False Then 'caso porta RS232
            If porta_rs232.IsOpen = False Then
                porta_rs232.Open()
            End If

            trasmissione_rs(0) = &HC8 'indirizzo nodo
            trasmissione_rs(1) = 3
            trasmissione_rs(2) = canale + 6
            porta_rs232.Write(trasmissione_rs, 0, 3)  'preparo la scrittura sulla  porta seriale.
            ' The reply's first byte must equal 200, which is &HC8, the same value sent as byte 0.
            ' VB's Or evaluates both sides, so presenza_rs232 always runs before Var_instring is
            ' checked. On failure the serial port stays open, while the TCP branch below also
            ' closes the link.
            If presenza_rs232(18, 5) = 0 Or Var_instring(0) <> 200 Then
                MessaggioComunicazione("Connessione non riuscita! Riprovare", True, True, 4000)
                Exit Sub
            End If
        Else 'caso porta TCP
            trasmissione_rs(0) = &HC8 'indirizzo nodo
            trasmissione_rs(1) = 3
            trasmissione_rs(2) = canale + 6
            NetStream.Write(trasmissione_rs, 0, 3)  'preparo la scrittura del dato sulla porta seriale
            If leggi_socket_TCP(18, 2000) = False Or Var_instring(0) <> 200 Then
                MessaggioComunicazione("Connessione non riuscita! Riprovare", True, True, 4000)
                Chiudi_Connessioni()
                Exit Sub
            End If
        End If

        ' A reply with byte 1 = 17 and bytes 0, 2, 15, 16 and 17 all equal to &HC8 hands over to
        ' Test_consol. And does not short-circuit, so all six bytes are read every time.
        If Var_instring(0) = &HC8 And Var_instring(1) = 17 And Var_instring(2) = &HC8 And Var_instring(15) = &HC8 And Var_instring(16) = &HC8 And Var_instring(17) = &HC8 Then
            Test_consol()
        End If

uscita:
        Exit Sub

gestore_errore_connessione: 'gestione degli errori conness. interrotta o pers. nodo non più disp.
        ' Only runtime errors 5 and 57 close the link through Chiudi_Connessioni; any other error
        ' is just shown. Resume uscita clears the error and leaves through the normal exit.
        If Err.Number = 5 Or Err.Number = 57 Then
            Chiudi_Connessioni()
        Else
            MsgBox(Err.Description)
        End If
        Resume uscita

    End Sub

    ''' <summary>
    ''' Reads one analog input: a four-byte frame with length 4, command 9 and the zero-based
    ''' channel (Canale 1 sends 0). The value comes back in reply bytes 2 (high) and 3 (low).
    ''' </summary>
    Private Sub Leggi_Ingresso_Analogico(ByVal Canale As Integer)
        'Inserisco un comando che serve a legere valore della tensione all'ingresso analogico in un specifico canale. 
        On Error GoTo gestore_errore_connessione

        Dim trasmissione_rs(100) As Byte
        ' The eight text boxes are indexed by Canale - 1, so Canale must be 1 to 8 or the indexing
        ' raises an error that the handler reports.
        Dim input() As TextBox

        input = {Text_valore_1, Text_valore_2, Text_valore_3, Text_valore_4, Text_valore_5, Text_valore_6, Text_valore_7, _
                      Text_valore_8}

        If Serial_temp(0) = "TCP" = False Then 'caso porta RS232
            If porta_rs232.IsOpen = False Then
                porta_rs232.Open()
            End If
            trasmissione_rs(0) = &HC8 'indirizzo nodo
            trasmissione_rs(1) = 4
            trasmissione_rs(2) = 9
            trasmissione_rs(3) = Canale - 1
            porta_rs232.Write(trasmissione_rs, 0, 4)  'preparo la scrittura sulla  porta seriale.
            ' The serial check expects a 4-byte reply, the same count the TCP branch waits for.
            If presenza_rs232(4, 2) = 0 Or Var_instring(0) <> 200 Then
                MessaggioComunicazione("Connessione non riuscita! Riprovare", True, True, 4000)
            End If
        Else 'caso porta TCP
            trasmissione_rs(0) = &HC8 'indirizzo nodo
            trasmissione_rs(1) = 4
            trasmissione_rs(2) = 9
            trasmissione_rs(3) = Canale - 1
            NetStream.Write(trasmissione_rs, 0, 4)  'preparo la scrittura del dato sulla porta seriale
            If leggi_socket_TCP(4, 2000) = False Then
                MessaggioComunicazione("Connessione non riuscita! Riprovare", True, True, 4000)
                Chiudi_Connessioni()
                Exit Sub
            End If
        End If

        ' The box is cleared first so a stale reading never remains next to a new one.
        input(Canale - 1).Text = ""

        ' Example: bytes 2 and 3 equal to 2 and 0 give 2 * 256 + 0 = 512, and 512 * 5 / 1024 =
        ' 2.5. Bytes 3 and 255 give 1023 and about 4.995. Any combined value of 1024 or more is
        ' shown as not analog. "/" yields a Double, so the text can have many decimals.
        If Var_instring(2) * 256 + Var_instring(3) < 1024 Then
            input(Canale - 1).Text = ((Var_instring(2) * 256 + Var_instring(3)) * 5 / 1024).ToString
        Else
            input(Canale - 1).Text = "Ing non Analogico"
        End If

uscita:
        Exit Sub

gestore_errore_connessione: 'gestione degli errori conness. interrotta o pers. nodo non più disp.
        If Err.Number = 5 Or Err.Number = 57 Then
            Chiudi_Connessioni()
        Else
            MsgBox(Err.Description)
        End If
        Resume uscita

    End Sub

    ''' <summary>
    ''' Starts (tasto = True) or stops the input test. It repaints the eight indicators, then sends
    ''' command 10 to start or 11 to stop on the link named by COM. It expects an 18-byte reply on
    ''' start and a 2-byte reply on stop.
    ''' </summary>
    Private Sub Avvia_Test_Ingressi(ByVal tasto As Boolean, ByVal COM As String)
        'tasto = True avvio del test altrimenti stop.
        On Error GoTo gestore_errore_connessione

        Dim trasmissione_rs(100) As Byte
        Dim input() As TextBox
        Dim output() As Button
        Dim Array_label As New List(Of Label)

        output = {Spia_1_on, Spia_2_on, Spia_3_on, Spia_4_on, Spia_5_on, Spia_6_on, Spia_7_on, Spia_8_on}
        input = {Text_valore_1, Text_valore_2, Text_valore_3, Text_valore_4, Text_valore_5, Text_valore_6, Text_valore_7, _
                     Text_valore_8}

        Array_label.Add(Test_I1)
        Array_label.Add(Test_I2)
        Array_label.Add(Test_I3)
        Array_label.Add(Test_I4)
        Array_label.Add(Test_I5)
        Array_label.Add(Test_I6)
        Array_label.Add(Test_I7)
        Array_label.Add(Test_I8)

        ' tabella_IN must hold at least eight rows with an "Escluso" column. Excluded inputs get a
        ' dark-gray label and a goldenrod indicator, included ones a navy label and a gray
        ' indicator.
        For n As Integer = 0 To 7
            output(n).Text = ""
            input(n).Text = ""
            If tabella_IN.Rows(n).Item("Escluso") = True Then
                Array_label(n).ForeColor = Color.DarkGray
                output(n).BackColor = Color.Goldenrod
            Else
                Array_label(n).ForeColor = Color.Navy
                output(n).BackColor = Color.Gray
            End If
        Next

        Attiva_Uscita_1.BackColor = Color.Gray
        Attiva_Uscita_2.BackColor = Color.Gray

        rx_terminale = False
        ' Esci is disabled here for both start and stop. Only the stop paths below, or
        ' Chiudi_Connessioni, turn it back on.
        Esci.Enabled = False  'durante il test degli ingressi durante la lettura il bottone di uscita è disabilitato

        If COM = "TCP" = False Then 'caso porta RS232

            If porta_rs232.IsOpen = False Then
                porta_rs232.Open()
            End If

            If tasto = True Then ' per avviare la lettura degli ingressi
                Esci.Enabled = False  'durante il test degli ingressi durante la lettura il bottone di uscita è disabilitato
                ' Valore_stop is kept in a field and sent as byte 2 of the frame: 10 starts the
                ' test, 11 stops it.
                Valore_stop = 10
                ' This text change is what the relay and analog click handlers check, so they only
                ' act from here on.
                Avvia_Stop_Test_Ingressi.Text = "Stop"
                Avvia_Stop_Test_Ingressi.ForeColor = Color.Red


                trasmissione_rs(0) = &HC8 'indirizzo nodo
                trasmissione_rs(1) = 3
                trasmissione_rs(2) = Valore_stop

                porta_rs232.Write(trasmissione_rs, 0, 3)  'preparo la scrittura sulla  porta seriale.
                If presenza_rs232(18, 5) = 0 Then
                    MessaggioComunicazione("Connessione non riuscita! Riprovare", True, True, 4000)
                Else
                    ' The same 18-byte reply pattern as in Attiva_Uscite hands control to
                    ' Test_consol. Unlike there, the first byte is not checked separately before
                    ' it.
                    If Var_instring(0) = &HC8 And Var_instring(1) = 17 And Var_instring(2) = &HC8 And Var_instring(15) = &HC8 And Var_instring(16) = &HC8 And Var_instring(17) = &HC8 Then
                        Test_consol()
                    End If
                End If
            Else
                ' Stopping re-enables Esci and sets the button back to "Test" before the stop
                ' frame is sent, so the page leaves test mode even if the reply fails.
                Esci.Enabled = True
                Valore_stop = 11
                Avvia_Stop_Test_Ingressi.Text = "Test"
                Avvia_Stop_Test_Ingressi.ForeColor = Color.Black

                trasmissione_rs(0) = &HC8 'indirizzo nodo
                trasmissione_rs(1) = 3
                trasmissione_rs(2) = Valore_stop

                porta_rs232.Write(trasmissione_rs, 0, 3)  'preparo la scrittura sulla  porta seriale.
                If presenza_rs232(2, 2) = 0 Then
                    MessaggioComunicazione("Connessione non riuscita! Riprovare", True, True, 4000)
                End If
            End If
        Else

            If tasto = True Then ' per avviare la lettura degli ingressi
                Valore_stop = 10
                Avvia_Stop_Test_Ingressi.Text = "Stop"
                Avvia_Stop_Test_Ingressi.ForeColor = Color.Red


                trasmissione_rs(0) = &HC8 'indirizzo nodo
                trasmissione_rs(1) = 3
                trasmissione_rs(2) = Valore_stop

                NetStream.Write(trasmissione_rs, 0, 3)  'preparo la scrittura sulla  porta seriale.
                ' The TCP branch waits up to 2000 for the 18-byte start reply, the same count the
                ' serial branch passes to presenza_rs232.
                If leggi_socket_TCP(18, 2000) = False Then
                    MessaggioComunicazione("Connessione non riuscita! Riprovare", True, True, 4000)
                Else
                    If Var_instring(0) = &HC8 And Var_instring(1) = 17 And Var_instring(2) = &HC8 And Var_instring(15) = &HC8 And Var_instring(16) = &HC8 And Var_instring(17) = &HC8 Then
                        Test_consol()
                    End If
                End If
            Else
                Esci.Enabled = True
                Valore_stop = 11
                Avvia_Stop_Test_Ingressi.Text = "Test"
                Avvia_Stop_Test_Ingressi.ForeColor = Color.Black

                trasmissione_rs(0) = &HC8 'indirizzo nodo
                trasmissione_rs(1) = 3
                trasmissione_rs(2) = Valore_stop

                NetStream.Write(trasmissione_rs, 0, 3)  'preparo la scrittura sulla  porta seriale.
                ' A failed stop reply only shows a message; unlike Attiva_Uscite, the TCP link is
                ' not closed here.
                If leggi_socket_TCP(2, 2000) = False Then
                    MessaggioComunicazione("Connessione non riuscita! Riprovare", True, True, 4000)
                End If
            End If
        End If

uscita:
        Exit Sub

gestore_errore_connessione: 'gestione degli errori conness. interrotta o pers. nodo non più disp.
        If Err.Number = 5 Or Err.Number = 57 Then
            Chiudi_Connessioni()
        Else
            MsgBox(Err.Description)
        End If
        Resume uscita

    End Sub

    ''' <summary>
    ''' The button text decides the action. While it reads "Test", this prepares the page and asks
    ''' Verifica_Connessione to start. Otherwise it clears the network and battery readouts and asks
    ''' it to stop. This handler never changes the text itself; Avvia_Test_Ingressi does.
    ''' </summary>
    Private Sub Avvia_Stop_Test_Ingressi_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Avvia_Stop_Test_Ingressi.Click
        On Error GoTo gestore_errore_connessione

        If Avvia_Stop_Test_Ingressi.Text = "Test" Then

            Attiva_Uscita_1.Enabled = True
            ' When the repeat-sectors box for output 2 is checked, the output 2 button stays
            ' disabled and Label_stato_out2 is shown in its place.
            If Stato_Set_ripeti_rel2.Checked = False Then
                Attiva_Uscita_2.Enabled = True
                Label_stato_out2.Visible = False
            Else
                Attiva_Uscita_2.Enabled = False
                Label_stato_out2.Visible = True
            End If

            If PABX_GSM = "GSMACCESS" Then GroupBox_ingressi.Enabled = False

            ' The configuration groups are disabled for the whole test so settings cannot change
            ' while the device is being polled.
            GroupBox_periferiche.Enabled = False
            GroupBox_settori.Enabled = False
            GroupBox_memorie.Enabled = False
            Button_Verifica_settori.Enabled = False
            Button_settore_Tutti.Enabled = False

            ' The start request is sent only while IniziotimeOut_Com is False. Chiudi_Connessioni
            ' resets that flag on the TCP path.
            If IniziotimeOut_Com = False Then Verifica_Connessione("Gsm", "Test-InOut", 0, 0)

        Else
            Attiva_Uscita_1.Enabled = False
            Attiva_Uscita_2.Enabled = False

            Label_Presenza_Rete.Text = "----"
            Label_Batteria.Text = "----"

            ' The paths are built from the current working directory, not the executable's folder.
            ' A missing image raises an error that the handler shows. Image.FromFile keeps the
            ' file open until the image is disposed.
            PictureBatteria.BackgroundImage = System.Drawing.Image.FromFile(System.IO.Directory.GetCurrentDirectory + "/Resources/BatteriaOFF.png")
            Picture_presa.BackgroundImage = System.Drawing.Image.FromFile(System.IO.Directory.GetCurrentDirectory + "/Resources/presa220OFF.png")

            Verifica_Connessione("Gsm", "Stop-InOut", 0, 0)

            ' The groups are re-enabled only when PABX_GSM is not "GSMACCESS"; for "GSMACCESS"
            ' they keep the state they had during the test.
            If PABX_GSM <> "GSMACCESS" Then
                GroupBox_periferiche.Enabled = True
                Button_Verifica_settori.Enabled = True
                Button_settore_Tutti.Enabled = True
                GroupBox_settori.Enabled = True
                GroupBox_memorie.Enabled = True
                GroupBox_ingressi.Enabled = True
            End If

        End If

uscita:
        Exit Sub

' Any error here is only shown; the connection is not closed as in the communication routines.
gestore_errore_connessione:
        MsgBox(Err.Description)
        Resume uscita

    End Sub

    Private Sub Attiva_Uscita_1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Attiva_Uscita_1.Click
        ' Acts only with an open link and a running test. Once Chiudi_Connessioni sets
        ' stati_off_line to 1, the click does nothing.
        If stati_off_line = 0 And Avvia_Stop_Test_Ingressi.Text = "Stop" Then Attiva_Uscite(1)
    End Sub

    Private Sub Attiva_Uscita_2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Attiva_Uscita_2.Click
        If stati_off_line = 0 And Avvia_Stop_Test_Ingressi.Text = "Stop" Then Attiva_Uscite(2)
    End Sub

    Private Sub Spia_1_on_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Spia_1_on.Click
        ' Each indicator click reads the analog value of its own channel, 1 to 8, into the
        ' matching text box.
        If stati_off_line = 0 And Avvia_Stop_Test_Ingressi.Text = "Stop" Then Leggi_Ingresso_Analogico(1)
    End Sub

    Private Sub Spia_2_on_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Spia_2_on.Click
        If stati_off_line = 0 And Avvia_Stop_Test_Ingressi.Text = "Stop" Then Leggi_Ingresso_Analogico(2)
    End Sub

    Private Sub Spia_3_on_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Spia_3_on.Click
        If stati_off_line = 0 And Avvia_Stop_Test_Ingressi.Text = "Stop" Then Leggi_Ingresso_Analogico(3)
    End Sub

    Private Sub Spia_4_on_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Spia_4_on.Click
        If stati_off_line = 0 And Avvia_Stop_Test_Ingressi.Text = "Stop" Then Leggi_Ingresso_Analogico(4)
    End Sub

    Private Sub Spia_5_on_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Spia_5_on.Click
        If stati_off_line = 0 And Avvia_Stop_Test_Ingressi.Text = "Stop" Then Leggi_Ingresso_Analogico(5)
    End Sub

    Private Sub Spia_6_on_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Spia_6_on.Click
        If stati_off_line = 0 And Avvia_Stop_Test_Ingressi.Text = "Stop" Then Leggi_Ingresso_Analogico(6)
    End Sub

    Private Sub Spia_7_on_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Spia_7_on.Click
        If stati_off_line = 0 And Avvia_Stop_Test_Ingressi.Text = "Stop" Then Leggi_Ingresso_Analogico(7)
    End Sub

    Private Sub Spia_8_on_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Spia_8_on.Click
        If stati_off_line = 0 And Avvia_Stop_Test_Ingressi.Text = "Stop" Then Leggi_Ingresso_Analogico(8)
    End Sub

    ''' <summary>
    ''' Picks the icon for the "Immagine" column. Administrators get the user icon. For others, a
    ''' DBNull Interno_Gsm gets the scenario icon, 0 the gears icon, and any other value the GSM
    ''' icon. CellFormatting runs on each repaint of the cell, so the image file is loaded from disk
    ''' each time.
    ''' </summary>
    Private Sub Data_Utenti_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles Data_Utenti.CellFormatting
        On Error GoTo gestore_errore
        If Data_Utenti.Columns(e.ColumnIndex).Name = "Immagine" Then
            If Data_Utenti.Rows(e.RowIndex).Cells("Amministratore").Value = True Then
                e.Value = System.Drawing.Image.FromFile(System.IO.Directory.GetCurrentDirectory + "/Resources/S-Utente.png")
            Else       'utente non amministratore 
                If Not IsDBNull(Data_Utenti.Rows(e.RowIndex).Cells("Interno_Gsm").Value) Then
                    If Data_Utenti.Rows(e.RowIndex).Cells("Interno_Gsm").Value = 0 Then 'riconoscimento automatico da remoto
                        e.Value = System.Drawing.Image.FromFile(System.IO.Directory.GetCurrentDirectory + "/Resources/S-INGRANAGGI.png")
                    Else       'sblocco da remoto con sms
                        e.Value = System.Drawing.Image.FromFile(System.IO.Directory.GetCurrentDirectory + "/Resources/S-GSM.png")
                    End If
                Else       'SCENARIO
                    e.Value = System.Drawing.Image.FromFile(System.IO.Directory.GetCurrentDirectory + "/Resources/S-SCENARI.png")
                End If
            End If
        End If
uscita:
        Exit Sub
gestore_errore:
        MsgBox(Err.Description)
        Resume uscita
    End Sub

    Private Sub Tasto_salva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tasto_salva.Click
        Salva_Database_utenti()
    End Sub

    ''' <summary>
    ''' Clicking the node image is the manual way to drop the current connection.
    ''' </summary>
    Private Sub Immagine_nodo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Immagine_nodo.Click
        Chiudi_Connessioni()
    End Sub

    'chiusura di tutti i canali di comunicazione
    Private Sub Chiudi_Connessioni()
        ' Acts only while stati_off_line = 0 and then sets it to 1, so a second call does nothing.
        ' Every path that calls it on a failed exchange relies on this.
        On Error GoTo gestore_errore

        If stati_off_line = 0 Then 'condizioni aperto 

            ' On TCP the search timer is stopped and IniziotimeOut_Com is reset, which lets the
            ' next test start call Verifica_Connessione again.
            If Serial_temp(0) = "TCP" Then
                Porta_TCP_Close()
                Timer_ricerca_TCP.Enabled = False
                IniziotimeOut_Com = False
            Else
                If porta_rs232.IsOpen = True Then
                    porta_rs232.Close()
                End If
            End If

            Label_ID_nodo.Text = "---"
            Immagine_nodo.Image = System.Drawing.Image.FromFile(System.IO.Directory.GetCurrentDirectory + "/Resources/connessioneoff.gif")
            ' Clearing Serial_temp means later checks of Serial_temp(0) = "TCP" are false until a
            ' new connection sets it again.
            Serial_temp(0) = ""
            Serial_temp(1) = ""
            stati_off_line = 1
            Esci.Enabled = True
        End If
uscita:
        Exit Sub

gestore_errore:
        MsgBox(Err.Description)
        Resume uscita
    End Sub

End Class
