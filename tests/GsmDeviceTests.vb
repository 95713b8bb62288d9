Imports System.Drawing
Imports System.Net.NetworkInformation
Imports System.Text
Imports WelneRen.DatiDataSetTableAdapters

''' <summary>Form_Gsm's device jobs, driven like a user against the GSM module stand-in on COM7 (or over TCP), in the mode the menu sets (PABX_GSM): what the module received and what came back.</summary>
Public Class GsmDeviceTests
    Implements IDisposable

    ''' <summary>
    ''' Holds the Form_Gsm that Apri creates; one test replaces it partway through.
    ''' </summary>
    Private f As Form_Gsm
    ''' <summary>
    ''' This is the process AvviaDispositivo starts; it stays Nothing when Apri gets no type, and
    ''' Dispose stops it.
    ''' </summary>
    Private modulo As Process

    ''' <summary>Opens the form in modo with a module of type tipo on COM7.</summary>
    Private Sub Apri(modo As String, tipo As String)
        FreshFolder()
        ' A Nothing type starts no process, for tests that need no module on the port.
        If tipo IsNot Nothing Then modulo = AvviaDispositivo(tipo, "COM7")
        ' The mode is set before the form is created and shown, so the form sees it from the
        ' start.
        PABX_GSM = modo
        ' Each test gets a new worker with progress reports and cancellation turned on.
        bw = New System.ComponentModel.BackgroundWorker With {.WorkerReportsProgress = True, .WorkerSupportsCancellation = True}
        f = New Form_Gsm()
        f.Show()
        Attendi(300)
    End Sub

    ''' <summary>
    ''' xUnit calls Dispose after each test, so the shared port, TCP server and client are closed
    ''' before the next test opens them again.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        If porta_rs232 IsNot Nothing Then porta_rs232.Close()
        If Server IsNot Nothing Then Server.Stop()
        If Client IsNot Nothing Then Client.Close()
        ' No null check is needed: every test calls Apri first, and disposing a form a second time
        ' has no effect.
        f.Dispose()
        If modulo IsNot Nothing Then FermaDispositivo(modulo)
    End Sub

    ''' <summary>Goes to the tab that holds c.</summary>
    Private Shared Sub Vai(c As Control)
        ' Every enclosing TabPage is selected in its TabControl, outermost included, so a control
        ' on nested tabs becomes visible.
        Dim p = c.Parent
        Do While p IsNot Nothing
            If TypeOf p Is TabPage Then CType(p.Parent, TabControl).SelectedTab = p
            p = p.Parent
        Loop
    End Sub

    Private Shared Sub Clic(c As Control)
        Vai(c)
        ' Button.PerformClick does nothing for a button that can't be selected, for example one on
        ' a hidden tab page, which is why Vai runs first; controls that are not buttons get
        ' OnClick raised through Evento.
        If TypeOf c Is IButtonControl Then CType(c, IButtonControl).PerformClick() Else Evento(c, "OnClick", EventArgs.Empty)
        Attendi(50)
    End Sub

    ''' <summary>The first device job with no link shows the port list; picking the module connects.</summary>
    Private Sub Collega(b As Button, voce As String)
        ' This click only opens the port list; tests click the same button again to run the job.
        Clic(b)
        Assert.True(f.seriale_setup.Visible)
        ' The list item pairs the port with the name the module reports, for example "COM7 - Gsm
        ' Usb".
        f.seriale_setup.SelectedItem = voce
        Attendi(100)
    End Sub

    ''' <summary>The bytes the module received, as text (AT commands).</summary>
    Private Shared Function Testo(porta As String) As String
        ' Each received entry is hex bytes separated by spaces; all of them are flattened and
        ' decoded as ASCII, so "41 54" gives "AT".
        Return Encoding.ASCII.GetString(Ricevuti(porta).SelectMany(Function(r) r.Split(" "c)).Select(Function(h) Convert.ToByte(h, 16)).ToArray())
    End Function

    Private Shared Function Esa(ParamArray b As Integer()) As String
        ' Each value is written as two uppercase hex digits, for example Esa(7, 200) gives "07
        ' C8", so callers pass single bytes.
        Return String.Join(" ", b.Select(Function(x) x.ToString("X2")))
    End Function

    <Fact>
    Public Sub Orologio_letto_impostato_dal_pc_e_scritto()
        Apri("GSMACCESS", "GS")
        Collega(f.Orario_gsm, "COM7 - Gsm Usb")
        Assert.False(stati_off_line)
        Assert.Equal("Gsm Usb", f.Label_ID_nodo.Text)
        ' The fields are filled from the PC clock and then written to the module; the time box is
        ' cleared before reading, so a value shown afterwards must come from the module.
        Clic(f.Button_ora_day)
        Clic(f.Orario_gsm_modifica)
        f.Ora_gsm.Text = ""
        Clic(f.Orario_gsm)
        ' Weekday counts Sunday as 1, so (Weekday + 5) Mod 7 maps Monday (2) to 0 and Sunday (1)
        ' to 6, matching the form's weekday list.
        Dim giorno = (Weekday(Today) + 5) Mod 7
        Assert.Equal({Format(Now, "HH:mm"), Format(Today, "dd/MM/yyyy"), f.Scegli_settimana.Items(giorno)}, {f.Ora_gsm.Text, f.Data_gsm.Text, f.Settimana.Text})
        Assert.Equal(giorno, f.Scegli_settimana.SelectedIndex)
        ' What was read is written back unchanged.
        Clic(f.Orario_gsm_modifica)
        ' The day byte is the index plus one, for example 1 for Monday, and the year is sent as
        ' its offset from 2000.
        Dim ora = "C8 0A 04 00 " & Esa(Now.Minute, Now.Hour, giorno + 1, Today.Day, Today.Month, Today.Year - 2000)
        ' The first write, the read request and the second write are received in that order, and
        ' the second write is byte for byte the first.
        Assert.Equal({ora, "C8 03 05", ora}, Ricevuti("COM7"))
        Assert.Empty(Messaggi)
    End Sub

    <Fact>
    Public Sub Terminale_invia_i_tasti_e_mostra_le_risposte()
        Apri("GSMACCESS", "GS")
        Collega(f.Button_RS232, "COM7 - Gsm Usb")
        ' The second click starts the terminal: the button turns red and the operator group is
        ' disabled while it runs.
        Clic(f.Button_RS232)
        Assert.Equal(Color.Red, f.Button_RS232.BackColor)
        Assert.False(f.GroupBox_gestori.Enabled)
        ' Each character, the closing carriage return included, goes through the same KeyPress
        ' handler a keystroke would.
        For Each c In "AT+CSQ" & vbCr
            Evento(f.Terminale, "OnKeyPress", New KeyPressEventArgs(c))
        Next
        Attendi(1000, Function() f.Terminale.Text.Contains("OK"))
        Assert.Equal("AT+CSQ" & vbCr, Testo("COM7"))
        ' The terminal shows only the module's reply, not the typed characters.
        Assert.Equal(vbCrLf & "+CSQ: 20,0" & vbCrLf & vbCrLf & "OK" & vbCrLf, f.Terminale.Text)
        FermaDispositivo(modulo) ' the module is unplugged with the terminal on: the program goes on
        Attendi(300)
        ' Stopping still restores the button colour and the operator group after the module has
        ' gone.
        Clic(f.Button_RS232)
        Assert.Equal(Color.Gray, f.Button_RS232.BackColor)
        Assert.True(f.GroupBox_gestori.Enabled)
    End Sub

    <Fact>
    Public Sub Comandi_AT_sim_operatori_segnale_sms_bluetooth()
        Apri("GSMACCESS", "GS")
        Collega(f.Livello, "COM7 - Gsm Usb")
        Clic(f.Livello)
        ' Under the CSQ reply, the first three signal bars light in different colours and the
        ' fourth stays transparent.
        Assert.Equal({Color.Red, Color.Yellow, Color.GreenYellow, Color.Transparent}, {f.Tacca_1.BackColor, f.Tacca_2.BackColor, f.Tacca_3.BackColor, f.Tacca_4.BackColor})
        Vai(f.Pin)
        f.Pin.Text = "1234"
        Clic(f.Button_sblocca_sim)
        Clic(f.ButtonPIN)
        Clic(f.Verifica_pin)
        Clic(f.Lista_Operatori)
        Clic(f.Operatore_usato)
        f.Pin_blutooth.Text = "Cancello"
        Clic(f.Button_associa_blu)
        Clic(f.Button_verifica_blu)
        f.Numero_admin.Text = "3331234567"
        Clic(f.Button_mex_pred)
        ' The AT commands are lowercase, each ends in a carriage return, and they arrive in click
        ' order before the binary frame from Button_mex_pred.
        Dim at = "at+csq" & vbCr & "at+cpin=""1234""" & vbCr & "at+clck=""SC"",0,""1234""" & vbCr & "at+cpin ?" & vbCr & "at+cops=?" & vbCr & "at+cops?" & vbCr & "at+BTHOST=""Cancello""" & vbCr & "at+BTHOST ?" & vbCr
        ' Each AT character arrives as its own entry, so more entries than characters means the
        ' final frame has come too.
        Attendi(5000, Function() Ricevuti("COM7").Length > at.Length AndAlso f.Terminale.Text.EndsWith("+BTHOST: Cancello" & vbCrLf & vbCrLf & "OK" & vbCrLf & vbCrLf & "OK" & vbCrLf))
        ' Fixed-width fields: 10 digits plus 6 FF bytes make 16, and the 45-character text plus 5
        ' FF bytes makes 50.
        Dim sms = Encoding.ASCII.GetBytes("3331234567").Concat(Enumerable.Repeat(CByte(255), 6)).Concat(Encoding.ASCII.GetBytes("GSMDOME Control Registra il numero in rubrica")).Concat(Enumerable.Repeat(CByte(255), 5))
        Assert.Equal(at, Testo("COM7").Substring(0, at.Length))
        ' Skipping one entry per AT character leaves only the frame that carries the number and
        ' the text.
        Assert.Equal("C8 45 03 " & Esa(sms.Select(Function(b) CInt(b)).ToArray()), String.Join(" ", Ricevuti("COM7").Skip(at.Length)))
        Assert.Contains("+CPIN: READY", f.Terminale.Text)
        Assert.Contains("+COPS: (2,""I TIM"",""TIM"",""22201"")", f.Terminale.Text)
        Assert.Contains("+COPS: 0,0,""I TIM""", f.Terminale.Text)
        Assert.Empty(Messaggi)
    End Sub

    <Fact>
    Public Sub Id_e_numero_di_serie_scritti_e_riletti()
        Apri("GSMSIC", "AL")
        Collega(f.Button_Leggi_ID, "COM7 - GsmSic Usb")
        ' The ID is written from one box and read back into another, so the match comes from the
        ' module.
        f.TextBox_ID_App.Text = "5"
        Clic(f.Button_scrivi_ID)
        Clic(f.Button_Leggi_ID)
        Assert.Equal("5", f.TextBox_ID_APP_2.Text)
        f.TextBox_serial.Text = "SN-0042"
        Clic(f.Button_Scrivi_serial)
        f.TextBox_serial.Text = ""
        Clic(f.Button_Leggi_Serial)
        Assert.Equal("SN-0042", f.TextBox_serial.Text)
        ' ID and serial are each padded with FF to 16 bytes: 1 + 15, and 7 ASCII bytes for
        ' "SN-0042" plus 9.
        Assert.Equal({"C8 16 02 FE 40 10 05" & String.Concat(Enumerable.Repeat(" FF", 15)), "C8 06 01 FE 40 40",
                      "C8 16 02 FE 80 10 53 4E 2D 30 30 34 32" & String.Concat(Enumerable.Repeat(" FF", 9)), "C8 06 01 FE 80 40"}, Ricevuti("COM7"))
        Assert.Empty(Messaggi)
    End Sub

    <Fact>
    Public Sub Archivio_eventi_letto()
        Apri("GSMACCESS", "GS")
        Collega(f.Button_ricevi_archivio, "COM7 - Gsm Usb")
        ' This answers the overwrite question shown before the read, which Messaggi records.
        Risposta = MsgBoxResult.Yes
        Clic(f.Button_ricevi_archivio)
        ' The grid's empty new-row placeholder is not counted.
        Assert.Equal(250, f.Lista_Storico_Gsm.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
        ' One read per record at 32000 + i*64, split into high and low bytes: i = 0 gives "7D 00",
        ' and i = 249 gives 47936, "BB 40".
        Assert.Equal(Enumerable.Range(0, 250).Select(Function(i) "C8 06 01 " & Esa((32000 + i * 64) \ 256, (32000 + i * 64) Mod 256) & " 40"), Ricevuti("COM7"))
        Assert.Equal({"Attenzione i dati verranno sovrascritti! Vuoi continuare"}, Messaggi)
    End Sub

    <Fact>
    Public Sub Test_ingressi_uscite_e_analogico()
        Apri("GSMSIC", "AL")
        Collega(f.Avvia_Stop_Test_Ingressi, "COM7 - GsmSic Usb")
        Vai(f.Analogico_1)
        ' Analog channel 1 is turned on before the test starts, so the analog reading is part of
        ' it.
        f.Analogico_1.Checked = True
        Clic(f.Avvia_Stop_Test_Ingressi)
        Assert.Equal("Stop", f.Avvia_Stop_Test_Ingressi.Text)
        Assert.Equal("Presente", f.Label_Presenza_Rete.Text)
        Assert.Equal(Color.Green, f.Spia_2_on.BackColor)
        Clic(f.Attiva_Uscita_1)
        Assert.Equal(Color.Red, f.Attiva_Uscita_1.BackColor)
        Clic(f.Spia_1_on)
        Assert.Equal("0", f.Text_valore_1.Text)
        Clic(f.Avvia_Stop_Test_Ingressi)
        Assert.Equal("Test", f.Avvia_Stop_Test_Ingressi.Text)
        ' Start, output, value request and stop are each sent once, in click order.
        Assert.Equal({"C8 03 0A", "C8 03 07", "C8 04 09 00", "C8 03 0B"}, Ricevuti("COM7"))
        Assert.Empty(Messaggi)
    End Sub

    <Fact>
    Public Sub Configurazione_scritta_e_riletta_uguale()
        Apri("GSMSIC", "AL")
        Collega(f.Scrivi_Profilo, "COM7 - GsmSic Usb")
        ' The queued answer goes to the prompt that Tasto_nuovo raises.
        Risposte.Enqueue("2")
        Clic(f.Tasto_nuovo)
        Clic(f.Button_modifica_utenti)
        ScriviCella(f.Data_Utenti, 0, "Intestazione", "Portineria")
        ScriviCella(f.Data_Utenti, 1, "Intestazione", "Cancello Garage")
        ' This phone number has 16 digits.
        ScriviCella(f.Data_Utenti, 1, "Telefono", "3331234567890123")
        ScriviCella(f.Data_Utenti, 2, "Telefono", "0289123456")
        Clic(f.Tasto_salva)
        Vai(f.Password_1)
        f.Password_1.Text = "123456"
        f.Ricerca_Gestore.SelectedIndex = 1
        Risposta = MsgBoxResult.Yes
        Clic(f.Scrivi_Profilo)
        ' The snapshot is taken from the database right after the configuration has been written
        ' to the module.
        Dim scritta = Tabelle()
        porta_rs232.Close()
        f.Dispose()
        f = New Form_Gsm()
        f.Show()
        Attendi(300)
        ' The new form's database no longer matches the snapshot, so the match after reading can
        ' only come from the module's data.
        Assert.NotEqual(scritta, Tabelle())
        Collega(f.Leggi_Profilo, "COM7 - GsmSic Usb")
        Clic(f.Leggi_Profilo)
        Assert.Equal(scritta, Tabelle())
        ' Both confirmations were shown, in this order, and no others.
        Assert.Equal({"Nessun Utente Amministratore" & vbCr & "Attenzione !! Aggiornamento dati.  Vuoi continuare ?", "Vuoi Leggere i dati !! Vuoi continuare?"}, Messaggi)
    End Sub

    <Fact>
    Public Sub Utenti_scritti_selezionati_e_tutti_poi_riletti()
        Apri("GSMSIC", "AL")
        Collega(f.Button_invio_utenti_tutti, "COM7 - GsmSic Usb")
        Risposte.Enqueue("3")
        Clic(f.Tasto_nuovo)
        f.Data_Utenti.ClearSelection()
        ' Only the cells of rows 1 and 2 are selected, so the selected-users write sends just
        ' those two.
        f.Data_Utenti.Rows(1).Cells("Intestazione").Selected = True
        f.Data_Utenti.Rows(2).Cells("Intestazione").Selected = True
        Risposta = MsgBoxResult.Yes
        Clic(f.Button_invio_utenti_sel)
        Clic(f.Button_invio_utenti_tutti)
        Dim scritti = Tabelle()
        Clic(f.Button_modifica_utenti)
        ScriviCella(f.Data_Utenti, 3, "Intestazione", "Cambiato")
        Clic(f.Tasto_salva)
        Risposta = MsgBoxResult.No ' read without saving a project first
        Clic(f.Button_Utenti_rx)
        ' The read overwrites the "Cambiato" edit and restores what was sent.
        Assert.Equal(scritti, Tabelle())
        ' The first 17 characters are the first six bytes (6 × 3 − 1).
        Dim indirizzi = Ricevuti("COM7").Select(Function(r) r.Substring(0, 17)).ToArray()
        ' The selected rows 1 and 2 go to Esa(32) and Esa(64), that is "20" and "40". All users
        ' take 8 blocks at i*32, and reading takes 4 blocks at i*64, which covers the same 256
        ' bytes.
        Assert.Equal({"C8 26 02 00 20 20", "C8 26 02 00 40 20"}.Concat(Enumerable.Range(0, 8).Select(Function(i) "C8 26 02 00 " & Esa(i * 32) & " 20")).Concat(Enumerable.Range(0, 4).Select(Function(i) "C8 06 01 00 " & Esa(i * 64) & " 40")), indirizzi)

        ' A read stopped after its first block keeps the users.
        Evento(f.Button_Stop_Sistema, "OnClick", EventArgs.Empty)
        Clic(f.Button_Utenti_rx)
        Assert.Equal("Fine Connessione!!! Riprovare", f.Messaggio.Text)
        Assert.Equal(scritti, Tabelle())
    End Sub

    <Fact>
    Public Sub Settori_profilo_inserimento_e_verifica()
        Apri("GSMSIC", "AL")
        Collega(f.Button_Verifica_settori, "COM7 - GsmSic Usb")
        Clic(f.Picture_profilo_S2)
        f.Orario_accessi_set.SelectedIndex = 0
        ' Choosing the first schedule profile stores its ID in sector 2's Profilo, the second row.
        Assert.Equal(New Orario_AccessiTableAdapter().GetData().Rows(0)("ID_Orario_Accessi"), New Sicurezza_SettoriTableAdapter().GetData().Rows(1)("Profilo"))
        Assert.Equal(Color.Orange, f.Button_settore_2.BackColor)
        Clic(f.Button_settore_1)
        Assert.Equal(Color.Green, f.Button_settore_1.BackColor)
        Clic(f.Button_settore_Tutti)
        ' Sector 4 toggled here only: the module still has it armed.
        Clic(f.Button_settore_4)
        ' Verification reads the module's state and repaints all four sector buttons from it.
        Clic(f.Button_Verifica_settori)
        Assert.Equal({Color.Green, Color.Orange, Color.Red, Color.Red}, {f.Button_settore_1.BackColor, f.Button_settore_2.BackColor, f.Button_settore_3.BackColor, f.Button_settore_4.BackColor})
        ' Only the sector command and the verification request reach the module.
        Assert.Equal({"C8 05 10 0C 01", "C8 03 11"}, Ricevuti("COM7"))
        Assert.Empty(Messaggi)
    End Sub

    <Fact>
    Public Sub Periferica_del_bus_assegnata_e_trovata_dalla_scansione()
        Apri("GSMSIC", "AL")
        Collega(f.Button_scrivi_ID, "COM7 - GsmSic Usb")
        f.TextBox_ID_App.Text = "9"
        ' This ID write is the first frame, which the final check skips.
        Clic(f.Button_scrivi_ID)
        Clic(f.PictureBox_1)
        ' Index 2 selects the third keypad type for the peripheral.
        f.Scelta_Tast.SelectedIndex = 2
        Clic(f.Button_invia_id)
        Attendi(5000, Function() f.Messaggio.Text = "PERFERICA OK !!")
        ' The stop is queued on a timer before the scan starts; the timer disposes itself on its
        ' first tick, so it fires once.
        Dim fermo As New Timer With {.Interval = 300, .Enabled = True}
        AddHandler fermo.Tick, Sub()
                                   fermo.Dispose()
                                   f.Stop_scansione.PerformClick()
                               End Sub
        Clic(f.Button_Scan)
        ' Skip(1) drops the ID write made at the start of the test.
        Assert.Equal({"C8 04 14 05", "C8 07 15 00 05 0F 09", "C8 04 14 05", "C8 04 14 05", "C8 04 14 07"}, Ricevuti("COM7").Skip(1))
        Assert.NotNull(f.PictureBox_1.BackgroundImage)
        Assert.Empty(Messaggi)
    End Sub

    <Fact>
    Public Sub Settori_della_password_inviati_alla_tastiera()
        Apri("GSMSIC", "AL")
        Collega(f.Button_Pass_Azioni, "COM7 - GsmSic Usb")
        Clic(f.PictureBox_1)
        f.Scelta_Tast.SelectedIndex = 2
        Vai(f.Pass1_S1)
        ' Only sectors 1 and 3 of password 1 are checked before sending.
        f.Pass1_S1.Checked = True
        f.Pass1_S3.Checked = True
        Clic(f.Button_Pass_Azioni)
        Assert.Equal({"C8 05 17 05 05"}, Ricevuti("COM7"))
        Assert.Equal({"Attenzione !! Aggiornamento dati.  Vuoi continuare ?"}, Messaggi)
    End Sub

    <Fact>
    Public Sub Memoria_del_modulo_azzerata()
        Apri("GSMACCESS", "GS")
        Collega(f.Pulisci_eprom, "COM7 - Gsm Usb")
        Risposta = MsgBoxResult.Yes
        Clic(f.Pulisci_eprom)
        ' 1024 blocks of 64 FF bytes clear 65536 bytes; the address is i*64 split high and low, so
        ' the last block is at "FF C0".
        Assert.Equal(Enumerable.Range(0, 1024).Select(Function(i) "C8 46 02 " & Esa(i * 64 \ 256, i * 64 Mod 256) & " 40" & String.Concat(Enumerable.Repeat(" FF", 64))), Ricevuti("COM7"))
        Assert.Equal("Memoria modulo gsm azzerata !", f.Messaggio.Text)
    End Sub

    <Fact>
    Public Sub Impostazioni_di_rete_salvate()
        Apri("GSMACCESS", Nothing)
        Vai(f.IP_Port)
        f.IP_Port.Text = "8080"
        f.Pin_blutooth.Text = "Portone"
        ' The save button is shown after the edits and hidden once the settings are saved.
        Assert.True(f.Button_salva_rete.Visible)
        Clic(f.Button_salva_rete)
        Assert.False(f.Button_salva_rete.Visible)
        Dim setup = New SetupTableAdapter().GetData()(0)
        ' Porta_lan is compared as text because the form set it from a text box.
        Assert.Equal({"8080", "Portone"}, {CStr(setup.Porta_lan), setup.Nome_Blutooth})
    End Sub

    <Fact>
    Public Sub Messaggio_vocale_assegnato_inviato_e_riprelevato()
        Apri("GSMACCESS", "GS")
        Directory.CreateDirectory("C:/SwCyvirix/Domotecnico/Messaggi")
        ' A 1000-byte sample file is placed where the message picker looks.
        Dim audio = Wav(1000)
        File.WriteAllBytes("C:/SwCyvirix/Domotecnico/Messaggi/Cancello.wav", audio)
        Collega(f.Button_play1_1, "COM7 - Gsm Usb")
        ' The file is given in advance to the dialog that Sel_mex_1_1 opens.
        RispondiFile("C:/SwCyvirix/Domotecnico/Messaggi/Cancello.wav")
        Clic(f.Sel_mex_1_1)
        ' The box shows the file name without its extension once the choice is made.
        Attendi(3000, Function() f.FoniaText1_1.Text <> "")
        Assert.Equal("Cancello", f.FoniaText1_1.Text)
        Risposta = MsgBoxResult.Yes
        Clic(f.Button_play1_1)
        ' The second click fetches the message back into gsm.wav, which must match the file that
        ' was sent.
        Clic(f.Button_play1_1)
        Assert.Equal(audio, File.ReadAllBytes("C:/SwCyvirix/Domotecnico/Messaggi/gsm.wav"))
        Clic(f.Button_play1_1)
        Assert.Equal(audio, File.ReadAllBytes("C:/SwCyvirix/Domotecnico/Messaggi/gsm.wav"))
        ' Only the first six frames are checked.
        Assert.Equal({"C8 03 06", "E6 1E 00 00 00", "E6 1E 01 00 00", "E6 1E 02 00 00", "E6 1E 03 00 00", "E6 28 00 00 00 00"}, Ricevuti("COM7").Take(6))
        Assert.Equal({" Vuoi inviare il messaggio vocale n° 1", " Vuoi Prelevare il messaggio vocale n° 1", " Vuoi Prelevare il messaggio vocale n° 1"}, Messaggi)
    End Sub

    <Fact>
    Public Sub Messaggio_registrato_e_ascoltato()
        Apri("GSMACCESS", Nothing)
        Directory.CreateDirectory("C:/SwCyvirix/Domotecnico/Messaggi")
        File.WriteAllBytes("C:/SwCyvirix/Domotecnico/Messaggi/Personalizzato.wav", Wav(100))
        ' The same path is given with backslashes.
        RispondiFile("C:\SwCyvirix\Domotecnico\Messaggi\Personalizzato.wav")
        Clic(f.Sel_mex_9)
        Attendi(3000, Function() f.Rec.Enabled)
        Clic(f.Rec)
        Assert.Equal("STOP", f.Rec.Text)
        Attendi(1000)
        Clic(f.Rec)
        Dim registrato = File.ReadAllBytes("C:/SwCyvirix/Domotecnico/Messaggi/Personalizzato.wav")
        ' The data size is the file minus its 44-byte header; about one second at 16000 bytes per
        ' second falls in this range.
        Assert.InRange(registrato.Length - 44, 16000, 20000)
        ' In 8-bit PCM, 128 is the zero level.
        Assert.Equal(128, registrato.Last())
        Clic(f.Play)
        Assert.Equal("STOP", f.Play.Text)
        Assert.Empty(Messaggi)
    End Sub

    <Fact>
    Public Sub Apparato_di_altro_tipo_rifiutato()
        Apri("GSMSIC", "GS")
        Collega(f.Button_Verifica_settori, "COM7 - Gsm Usb")
        ' A module of the other type is refused: nothing is sent and the form stays offline.
        Assert.Equal("Apparato non compatibile !!!! ", f.Messaggio.Text)
        Assert.True(stati_off_line)
        Assert.Empty(Ricevuti("COM7"))
        Assert.Empty(Messaggi)
    End Sub

    <Fact>
    Public Sub Senza_risposta_o_con_risposta_corta_nessun_dato()
        Apri("GSMACCESS", "XX")
        ' The module gives no name, so the list item is just "COM7 - ".
        Collega(f.Orario_gsm, "COM7 - ")
        Clic(f.Orario_gsm)
        Assert.Equal("Connessione non riuscita! Riprovare", f.Messaggio.Text)
        ' No byte was read from the silent module.
        Assert.Equal(0, n_read_com)
        ' The port and process are closed before another process takes the same COM7 path.
        porta_rs232.Close()
        FermaDispositivo(modulo)

        ' A module that answers each 3-byte frame with 2 bytes.
        File.WriteAllText("corto.sh", "while [ $(head -c 3 | wc -c) = 3 ]; do sleep 0.05; printf '\310\005'; done")
        ' Clearing modulo keeps Dispose from stopping the process again; this test kills its own
        ' process in Finally.
        modulo = Nothing
        ' socat makes a raw pseudo-terminal linked at COM7, without echo, and runs the script on
        ' it, which stops once fewer than 3 bytes arrive.
        Dim corto = Process.Start(New ProcessStartInfo("socat", "PTY,link=COM7,raw,echo=0 EXEC:""sh corto.sh""") With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Try
            ' The link at COM7 only exists once socat is ready.
            Attendi(2000, Function() File.Exists("COM7"))
            ' The message is cleared so the check below sees only this attempt's result.
            f.Messaggio.Text = ""
            Clic(f.Orario_gsm)
            Assert.Equal("Connessione non riuscita! Riprovare", f.Messaggio.Text)
            ' Both bytes of the short reply were counted as read, and the read still failed.
            Assert.Equal(2, n_read_com)
        Finally
            corto.Kill()
        End Try
        ' The time box keeps its placeholder because no time was decoded.
        Assert.Equal("__:__", f.Ora_gsm.Text)
        Assert.Empty(Messaggi)
    End Sub

    <SoloLoopbackFact>
    Public Sub Tcp_orologio_letto_e_comandi_AT_rifiutati()
        Apri("GSMACCESS", Nothing)
        porta_rs232 = Nothing ' as the program starts: no serial port until one is chosen
        Assert.Equal("127.0.0.1", f.IP_Public.Text) ' from the public-address stand-in that tests/run.sh starts
        ' Choosing the TCP entry leaves the form waiting for a device to connect.
        Collega(f.Orario_gsm, "TCP - App Remoto")
        Assert.Equal("In attesa", f.Label_ID_nodo.Text)
        modulo = AvviaDispositivo("GS", "127.0.0.1:747")
        Attendi(2000, Function() f.Label_ID_nodo.Text = "App Remoto")
        Clic(f.Orario_gsm)
        ' The clock read over TCP returns zeros.
        Assert.Equal({"00:00", "00/00/2000"}, {f.Ora_gsm.Text, f.Data_gsm.Text})
        For Each b In {f.Livello, f.Lista_Operatori, f.Button_verifica_blu, f.Button_RS232}
            f.Messaggio.Text = ""
            Clic(b)
            ' The button name goes into both sides so a failure shows which button was allowed.
            Assert.Equal(b.Name & " Operazione non Consentita da remoto !!!! ", b.Name & " " & f.Messaggio.Text)
        Next
        ' Started and stopped over TCP.
        Clic(f.Avvia_Stop_Test_Ingressi)
        Clic(f.Avvia_Stop_Test_Ingressi)
        Assert.True(f.Esci.Enabled) ' the input test stopped over TCP gives Exit back
        Assert.Equal({"C8 03 05", "C8 03 0A", "C8 03 0B"}, Ricevuti("tcp"))
        Assert.Empty(Messaggi)
        ' This answers the exit confirmation.
        Risposta = MsgBoxResult.Yes
        Clic(f.Esci)
        Assert.True(f.IsDisposed) ' Exit closes the form, with no serial port ever opened
        Assert.Equal("C8 03 0D", Ricevuti("tcp").Last()) ' and the TCP link, so that the next session can listen again
    End Sub

    Private Shared Function Wav(n As Integer) As Byte()
        Using m As New MemoryStream, w As New BinaryWriter(m)
            ' Header for mono 8-bit PCM at 16000 Hz: RIFF size 36 + n, then the fmt chunk and data
            ' size n; n = 1000 gives a 1044-byte file.
            w.Write(Encoding.ASCII.GetBytes("RIFF")) : w.Write(36 + n) : w.Write(Encoding.ASCII.GetBytes("WAVEfmt ")) : w.Write(16) : w.Write(CShort(1)) : w.Write(CShort(1))
            w.Write(16000) : w.Write(16000) : w.Write(CShort(1)) : w.Write(CShort(8)) : w.Write(Encoding.ASCII.GetBytes("data")) : w.Write(n)
            ' The samples count 0 to 255 and repeat, so any changed byte shows in a comparison.
            w.Write(Enumerable.Range(0, n).Select(Function(i) CByte(i Mod 256)).ToArray())
            Return m.ToArray()
        End Using
    End Function

    ''' <summary>The tables the whole configuration holds; times as hh:mm (entry and exit: a module has no empty one, it reads back as 00:00).</summary>
    Private Shared Function Tabelle() As String
        Dim t As New List(Of String)
        For Each d As DataTable In {New PersonaleTableAdapter().Utenti_Gsm_GetDataBy(), New Orario_AccessiTableAdapter().GetData(), New Gsm_IngressiTableAdapter().GetData(), New Sicurezza_IngressiTableAdapter().GetData(),
                                    New Sicurezza_SettoriTableAdapter().GetData(), New Gsm_UsciteTableAdapter().GetData(), New SetupTableAdapter().GetData(), New Gsm_GestoriTableAdapter().GetData(), New Azioni_GsmTableAdapter().GetData(), New Azioni_Gsm_InterneTableAdapter().GetData()}
            For Each r As DataRow In d.Rows
                ' One line per row with the table name and column=value pairs; ID_ columns are
                ' left out because generated keys differ between writing and reading back.
                t.Add(d.TableName & ": " & String.Join("|", d.Columns.Cast(Of DataColumn).Where(Function(c) Not c.ColumnName.StartsWith("ID_")).Select(Function(c) c.ColumnName & "=" & Valore(r, c))))
            Next
        Next
        Return String.Join(vbLf, t)
    End Function

    Private Shared Function Valore(r As DataRow, c As DataColumn) As String
        ' Values that are not dates are trimmed, so padding does not make equal values differ.
        If c.DataType IsNot GetType(Date) Then Return r(c).ToString().Trim()
        If IsDBNull(r(c)) Then Return If(c.ColumnName.EndsWith("_entrata") Or c.ColumnName.EndsWith("_uscita"), "00:00", "")
        ' Only hour and minute are compared; the date part is ignored.
        Return Format(r(c), "HH:mm")
    End Function

End Class

''' <summary>A fact for TCP, which runs only on loopback: in a network namespace with nothing but loopback (unshare -n), where the PC's name resolves to 127.0.0.1. Skipped elsewhere.</summary>
Public Class SoloLoopbackFactAttribute
    Inherits FactAttribute

    Public Sub New()
        ' Any interface other than loopback sets Skip, and xUnit then reports the test as skipped
        ' instead of running it.
        If NetworkInterface.GetAllNetworkInterfaces().Any(Function(n) n.NetworkInterfaceType <> NetworkInterfaceType.Loopback) Then Skip = "TCP runs only in a network namespace with only loopback (unshare -n)"
    End Sub

End Class
