''' <summary>Form_Programmatore's jobs driven like a user, against a fresh Dati.mdb and, where the job needs the hardware, the badge programmer stand-in on COM7 (a fresh one: no service card, blank badge and remote).</summary>
Public Class ProgrammatoreTests
    Implements IDisposable

    Private f As Form_Programmatore
    ''' <summary>
    ''' Started only for tests that need the programmer; Dispose stops it.
    ''' </summary>
    Private dispositivo As Process

    Private Sub Apri(Optional programmatore As Boolean = True)
        ' FreshFolder runs first because AvviaDispositivo starts the device in the current
        ' directory, where COM7 and its COM7.log must live.
        FreshFolder()
        If programmatore Then dispositivo = AvviaDispositivo("PR", "COM7")
        f = New Form_Programmatore()
        f.Show()
        Attendi(200)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        f.Dispose()
        ' porta_rs232 is shared module state, so a port left open here would still be open in the
        ' next test.
        If porta_rs232 IsNot Nothing Then porta_rs232.Close()
        If dispositivo IsNot Nothing Then FermaDispositivo(dispositivo)
    End Sub

    ''' <summary>A hardware button while off line brings up the port list; choosing the programmer connects.</summary>
    Private Shared Sub Collega(f As Form_Programmatore)
        ' Off line, this button shows the port list; setting SelectedItem then runs the connection
        ' handler at once.
        f.Programma_badge_leggi.PerformClick()
        f.seriale_setup.SelectedItem = "COM7 - Programmatore"
    End Sub

    Private Shared Function Impianti() As DatiDataSet.ImpiantiDataTable
        Return New DatiDataSetTableAdapters.ImpiantiTableAdapter().GetData()
    End Function

    <Fact>
    Public Sub Archivio_impianti_nuovo_modifica_salva()
        Apri(False)
        ' Yes answers every save confirmation until Risposta changes.
        Risposta = MsgBoxResult.Yes
        f.Tasto_nuovo.PerformClick()
        f.Testo_Impianto.Text = "Villa Rossi"
        f.Testo_Localita.Text = "Roma"
        f.Testo_Installatore.Text = "Bianchi"
        f.Testo_Codice.Text = "1234"
        f.Tasto_salva.PerformClick()
        Assert.Equal("Villa Rossi", Impianti().Single().Impianto)
        Assert.Equal(1, f.Ricerca_impianti.Items.Count)

        f.Tasto_modifica.PerformClick()
        f.Testo_Localita.Text = "Milano"
        f.Tasto_salva.PerformClick()
        Dim riga = Impianti().Single()
        Assert.Equal({"Villa Rossi", "Milano", "Bianchi", "1234"}, {riga.Impianto, riga.Localita, riga.Installatore, CStr(riga.Codice)})
        Assert.Equal({"Vuoi salvare il nuovo dato?", "Vuoi salvare le modifiche?"}, Messaggi)
        ' After a save the save button is hidden again.
        Assert.False(f.Tasto_salva.Visible)

        ' A new site not saved shows the first site again.
        f.Tasto_nuovo.PerformClick()
        ' No refuses to save the new site, and the form goes back to the first site; its ID is
        ' checked against the saved row's.
        Risposta = MsgBoxResult.No
        f.Tasto_salva.PerformClick()
        Assert.Equal({"Villa Rossi", CStr(riga.ID_Impianti)}, {f.Testo_Impianto.Text, f.TextBox_ID_Impianto.Text})
    End Sub

    <Fact>
    Public Sub Esporta_e_importa_il_backup_CardService()
        Apri(False)
        ' Written with sqlite3 directly, so the form's own list is not involved in setting up the
        ' data.
        Sql("INSERT INTO Impianti (Impianto, Localita, Codice, Installatore) VALUES ('Villa Rossi', 'Roma', 1234, 'Bianchi')")
        Risposta = MsgBoxResult.Yes
        f.Button_Esporta_file.PerformClick()
        ' Registered before the click, because the file dialog opens modally inside Button_File's
        ' handler and only the timer can answer it.
        RispondiFile("backup.txt")
        f.Button_File.PerformClick()
        Dim righe = File.ReadAllLines("backup.txt")
        ' Fields are joined by "^$" with a trailing separator; the fourth line is the one the
        ' import later shows after "CardService-Backup ".
        Assert.Equal({"PROGRAM", "IMPIANTI1", "1^$Villa Rossi^$Roma^$Bianchi^$1234^$"}, righe.Take(3))
        Assert.Equal(4, righe.Length)

        ' Import merges: the site comes back once it is gone, and is not added twice.
        Sql("DELETE FROM Impianti")
        RispondiFile("backup.txt")
        f.Button_Importa_file.PerformClick()
        Assert.Equal("CardService-Backup " & righe(3), f.Label_progetto.Text)
        RispondiFile("backup.txt")
        f.Button_Importa_file.PerformClick()
        Dim riga = Impianti().Single()
        Assert.Equal({"Villa Rossi", "Roma", "Bianchi", "1234"}, {riga.Impianto, riga.Localita, riga.Installatore, CStr(riga.Codice)})
        ' The first import reports one update and the second reports none, and Single above shows
        ' the second import added no duplicate.
        Assert.Contains("Applicativi !!! Caricati n° 1 Aggiornati 1", Messaggi)
        Assert.Contains("Applicativi !!! Caricati n° 1 Aggiornati 0", Messaggi)
    End Sub

    <Fact>
    Public Sub Collegamento_dalla_lista_delle_porte()
        Apri()
        f.Programma_badge_leggi.PerformClick()
        Assert.Equal("Nessun Apparato Selezionato !!! ", f.Messaggio.Text)
        Assert.True(f.seriale_setup.Visible)
        Assert.Equal({"TCP - App Remoto", "COM7 - Programmatore"}, f.seriale_setup.Items.Cast(Of String)())

        ' Choosing the TCP entry is refused and the form stays off line.
        f.seriale_setup.SelectedItem = "TCP - App Remoto"
        Assert.Equal("Apparato non compatibile !!!! ", f.Messaggio.Text)
        Assert.True(stati_off_line)

        f.Programma_badge_leggi.PerformClick()
        f.seriale_setup.SelectedItem = "COM7 - Programmatore"
        Assert.False(stati_off_line)
        Assert.True(porta_rs232.IsOpen)
        Assert.Equal("Programmatore", f.Label_ID_nodo.Text)
        Assert.False(f.seriale_setup.Visible)

        ' The link image closes the link: the next job asks for the port again.
        Evento(f.Immagine_nodo, "OnClick", EventArgs.Empty)
        f.Programma_badge_leggi.PerformClick()
        Assert.Equal("Nessun Apparato Selezionato !!! ", f.Messaggio.Text)
        Assert.True(f.seriale_setup.Visible)
    End Sub

    <Fact>
    Public Sub Carica_CardService_rifiuta_una_card_non_di_servizio()
        Apri()
        Collega(f)
        f.Button_cardser_app1c.PerformClick()
        Assert.Equal("CardService non riconosciuta !", f.Messaggio.Text)
        Assert.Equal("", f.App_code1c.Text)
        ' One exchange is sent, then the port is closed once the card is refused.
        Assert.Equal({"02 D2", "02 C8"}, Ricevuti("COM7"))
        Assert.False(porta_rs232.IsOpen)
    End Sub

    <Fact>
    Public Sub Lettura_di_badge_e_telecomando_mai_inizializzati()
        Apri()
        Collega(f)
        f.Programma_badge_leggi.PerformClick()
        Assert.Equal("TAG mai inizializato contatta il fornitore !", f.Messaggio.Text)
        ' A blank badge leaves the serial shown as dashes.
        Assert.Equal("-----", f.Badge_serial.Text)

        f.TabControl_supporti.SelectedTab = f.TabPage2
        f.Programma_Tel_Leggi.PerformClick()
        Assert.Equal("Telecomando mai inizializato contatta il fornitore !", f.Messaggio.Text)
        Assert.Equal("-----", f.Tele_serial.Text)
        ' The log keeps adding frames, so both reads show up in order.
        Assert.Equal({"02 D2", "02 C8", "02 E6", "02 C8"}, Ricevuti("COM7"))
    End Sub

    <Fact>
    Public Sub Scrittura_e_azzeramento_rifiutati_senza_dati_e_senza_CardService()
        Apri()
        Collega(f)
        f.Programma_badge_leggi.PerformClick()
        f.Button_modifica_tag.PerformClick()
        Assert.Equal("Nessun Dato letto !!! ", f.Messaggio.Text)
        Assert.False(f.Panel_scrivi.Visible)
        Assert.False(f.Button_Azzera_card_nel5.Enabled)

        ' A slot's clear button, as a read of a programmed badge would leave it, still needs the service card.
        f.Button_Azzera_card_nel5.Enabled = True
        f.Button_Azzera_card_nel5.PerformClick()
        Assert.Equal("Nessuna CARDService Inserita !!!", f.Messaggio.Text)

        f.TabControl_supporti.SelectedTab = f.TabPage2
        f.Programma_Tel_Leggi.PerformClick()
        f.Button_mod_tel.PerformClick()
        Assert.Equal("Nessun Dato letto !!! ", f.Messaggio.Text)
        Assert.False(f.Panel_scrivitel.Visible)
        ' No frame starting with 0E 64 (the prefix of the write frame sent in the Nuovo test) or
        ' with 09 F0 reached the device.
        Assert.DoesNotContain(Ricevuti("COM7"), Function(r) r.StartsWith("0E 64") OrElse r.StartsWith("09 F0"))
    End Sub

    <Fact>
    Public Sub Gli_azzeramenti_admin_rifiutano_una_password_errata()
        Apri()
        Collega(f)
        ' Typed straight into the password boxes: a blank badge or remote never gets the form to show them.
        f.TextBox_pwb.Text = "sbagliata"
        f.TextBox_pwt.Text = "sbagliata"
        Attendi(300)
        Assert.Empty(Ricevuti("COM7"))
        Assert.True(porta_rs232.IsOpen)
    End Sub

    <Fact>
    Public Sub Nuovo_scrive_il_primo_blocco_ma_il_badge_resta_mai_inizializzato()
        Apri()
        Collega(f)
        f.Button_nuovo.PerformClick()
        Assert.Equal("Card Serializzata !!!!", f.Messaggio.Text)
        Assert.Equal({"1200"}, Messaggi)
        ' Waits up to 1 s for the third frame, which can reach the log after the click has
        ' returned.
        Attendi(1000, Function() Ricevuti("COM7").Length = 3)
        Assert.Equal({"02 D2", "0E 64 01 01 01 01 19 B5 57 D9 04 B0 04 B0", "02 C8"}, Ricevuti("COM7"))

        f.Programma_badge_leggi.PerformClick()
        Assert.Equal("TAG mai inizializato contatta il fornitore !", f.Messaggio.Text)
    End Sub

    <Fact>
    Public Sub Stop_ferma_la_lettura_in_corso()
        Apri()
        Collega(f)
        ' Stop is pressed while the read waits for the programmer's answer.
        AddHandler f.Stop_prog.VisibleChanged, Sub()
                                                  ' Stop_prog becomes visible while the read waits;
                                                  ' BeginInvoke queues the click so that it runs from
                                                  ' the read's wait loop instead of inside this
                                                  ' handler.
                                                  If f.Stop_prog.Visible Then f.BeginInvoke(New Action(AddressOf f.Stop_prog.PerformClick))
                                              End Sub
        f.Programma_badge_leggi.PerformClick()
        Assert.Equal({"02 D2", "02 C8"}, Ricevuti("COM7"))
        Assert.Equal("Avvicinare un TAG al programmatore!", f.Messaggio.Text)
        Assert.False(f.Stop_prog.Visible)
        Assert.False(porta_rs232.IsOpen)
        ' Stopping the read brings up no message box.
        Assert.Empty(Messaggi)
    End Sub

End Class
