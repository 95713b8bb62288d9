Imports WelneRen.DatiDataSetTableAdapters

''' <summary>Form_Gsm's jobs that need no hardware, driven like a user against a fresh Dati.mdb, in the mode the menu sets (PABX_GSM).</summary>
Public Class GsmTests
    Implements IDisposable

    ''' <summary>
    ''' The form under test; Riapri replaces it and Dispose releases the last one.
    ''' </summary>
    Private f As Form_Gsm

    ''' <summary>
    ''' Each test starts here: FreshFolder comes before the form is opened, while Riapri alone keeps
    ''' whatever data the previous form left.
    ''' </summary>
    Private Sub Apri(modo As String)
        FreshFolder()
        Riapri(modo)
    End Sub

    ''' <summary>The form opened again by the menu on the same Dati.mdb.</summary>
    Private Sub Riapri(modo As String)
        ' Disposes the previous form before a new one takes the field, so only one Form_Gsm is
        ' live per test.
        If f IsNot Nothing Then f.Dispose()
        ' The mode is set before the form is built, because the tabs, enabled groups, UtentiMAX
        ' and help_tipo asserted below differ between GSMACCESS and GSMSIC.
        PABX_GSM = modo
        bw = New System.ComponentModel.BackgroundWorker With {.WorkerReportsProgress = True, .WorkerSupportsCancellation = True}
        f = New Form_Gsm()
        f.Show()
        Attendi(300)
    End Sub

    ''' <summary>
    ''' xUnit builds a new GsmTests for each test and calls Dispose after it, so only the form of
    ''' that test is released here.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        f.Dispose()
    End Sub

    Private Shared Function Personale() As DatiDataSet.PersonaleDataTable
        ' Reads the table again on every call, so assertions see what the form saved to the
        ' database, not rows still pending in its grid.
        Return New PersonaleTableAdapter().GetData()
    End Function

    Private Sub Nuovi(n As Integer)
        ' The count is queued in Risposte before the click so the new-user button gets it as its
        ' answer; Nuovi(2) on a fresh archive gives the Installatore row plus two users.
        Risposte.Enqueue(CStr(n))
        f.Tasto_nuovo.PerformClick()
    End Sub

    Private Shared Function Valori(riga As DataRow, ParamArray colonne() As String) As String()
        ' DBNull becomes "", a Date becomes "HH:mm" (a stored 08:30 reads "08:30"), and anything
        ' else goes through CStr, so Booleans compare as "True" or "False".
        Return colonne.Select(Function(c) If(IsDBNull(riga(c)), "", If(TypeOf riga(c) Is Date, Format(riga(c), "HH:mm"), CStr(riga(c))))).ToArray()
    End Function

    Private Function Interni() As String()
        ' Sorts by the numeric value of Interno_Gsm, with a null extension sorting as 0 and
        ' printed as empty, so a user with no extension reads " Gsm - 2 Telefono". OrderBy is
        ' stable, so it keeps the table order among the 0 keys.
        Return Personale().OrderBy(Function(r) If(r.IsInterno_GsmNull, 0, Val(r.Interno_Gsm))).Select(Function(r) If(r.IsInterno_GsmNull, "", r.Interno_Gsm) & " " & r.Intestazione & " " & If(r.IsTelefonoNull, "", r.Telefono)).ToArray()
    End Function

    Private Shared Function Ingresso(n As Integer) As DatiDataSet.Gsm_IngressiRow
        ' n is 1-based: Ingresso(1) is the first row that GetData returns, read fresh on each
        ' call.
        Return New Gsm_IngressiTableAdapter().GetData()(n - 1)
    End Function

    ''' <summary>A text as the project file writes it: character codes, 255 for the unused places.</summary>
    Private Shared Function Byte_file(testo As String, n As Integer) As String
        ' Pads to n places with character 255, then writes each code followed by "^":
        ' Byte_file("AB", 4) gives "65^66^255^255^".
        Return String.Join("", testo.PadRight(n, ChrW(255)).Select(Function(c) AscW(c) & "^"))
    End Function

    Private Shared Function Nomi(schede As TabControl) As String()
        ' Names come in display order, and pages the mode removes are absent, so the arrays below
        ' check both presence and order.
        Return schede.TabPages.Cast(Of TabPage)().Select(Function(t) t.Name).ToArray()
    End Function

    <Fact>
    Public Sub In_GSMACCESS_niente_settori_ne_periferiche_bus()
        Apri("GSMACCESS")
        ' There is no TabPage6 in GSMACCESS, and the output tabs lack TabPage13.
        Assert.Equal({"TabPage0", "TabPage1", "TabPage4", "TabPage3", "TabPage5"}, Nomi(f.Movimenti))
        Assert.Equal({"TabPage10", "TabPage12"}, Nomi(f.TabControl_OUT))
        Assert.All(New Control() {f.GroupBox_periferiche, f.GroupBox_OUT3, f.GroupBox_OUT4, f.GroupBox_ID, f.GroupBoxMexSer4, f.GroupBoxMexSer20, f.GroupBox_ingressi, f.GroupBox_memorie, f.GroupBox_settori, f.Stato_Set_ripeti_rel2}, Sub(c) Assert.False(c.Enabled))
        Assert.True(f.GroupBoxMexSer3.Enabled)
        f.Movimenti.SelectedTab = f.TabPage5
        Assert.False(f.Button_Verifica_settori.Visible)
        f.Movimenti.SelectedTab = f.TabPage3
        Assert.True(f.Panel_PW_Bluthout.Visible)
        ' UtentiMAX is 1000 here, against 8 in GSMSIC.
        Assert.Equal({"1000", "ACCESS"}, {CStr(UtentiMAX), help_tipo})
        Assert.Empty(Messaggi)
    End Sub

    <Fact>
    Public Sub In_GSMSIC_tutte_le_schede_senza_password_bluetooth()
        Apri("GSMSIC")
        Assert.Equal({"TabPage0", "TabPage6", "TabPage1", "TabPage4", "TabPage3", "TabPage5"}, Nomi(f.Movimenti))
        Assert.Equal({"TabPage10", "TabPage13", "TabPage12"}, Nomi(f.TabControl_OUT))
        Assert.All(New Control() {f.GroupBox_periferiche, f.GroupBox_OUT3, f.GroupBox_ID, f.GroupBoxMexSer20, f.GroupBox_ingressi, f.GroupBox_settori}, Sub(c) Assert.True(c.Enabled))
        f.Movimenti.SelectedTab = f.TabPage5
        Assert.True(f.Button_Verifica_settori.Visible)
        f.Movimenti.SelectedTab = f.TabPage3
        Assert.False(f.Panel_PW_Bluthout.Visible)
        Assert.Equal({"8", "AKITA"}, {CStr(UtentiMAX), help_tipo})
        Assert.Empty(Messaggi)
    End Sub

    <Fact>
    Public Sub Utenti_nuovi_modificati_salvati_eliminati()
        Apri("GSMACCESS")
        Nuovi(2)
        ' The Installatore at extension 0 has an empty phone, and new users are named "Gsm - n"
        ' with "Telefono" as their phone.
        Assert.Equal({"0 Installatore ", "1 Gsm - 1 Telefono", "2 Gsm - 2 Telefono"}, Interni())
        Assert.Equal(3, f.Data_Utenti.Rows.Count)
        Assert.True(f.Data_Utenti.ReadOnly)

        ' The grid is read-only until this button; Tasto_salva writes the edits and makes it
        ' read-only again.
        f.Button_modifica_utenti.PerformClick()
        ScriviCella(f.Data_Utenti, 1, "Telefono", "3331234567")
        ScriviCella(f.Data_Utenti, 1, "Intestazione", "Cancello Garage")
        ScriviCella(f.Data_Utenti, 2, "Interno_Gsm", "7")
        f.Tasto_salva.PerformClick()
        ' The expected name is cut to its first 12 characters, and extension 7 moves that user
        ' after extension 1 in numeric order.
        Assert.Equal({"0 Installatore ", "1 Cancello Gar 3331234567", "7 Gsm - 2 Telefono"}, Interni())
        Assert.False(f.Tasto_salva.Visible)
        Assert.True(f.Data_Utenti.ReadOnly)
        ' Picking the third entry of Telefono_Ricerca moves the grid's current row to index 2.
        f.Telefono_Ricerca.SelectedIndex = 2
        Assert.Equal(2, f.Data_Utenti.CurrentRow.Index)

        ' Yes answers the deletion prompt raised by Tasto_elimina, which deletes the user of the
        ' current row.
        Risposta = MsgBoxResult.Yes
        f.Data_Utenti.CurrentCell = f.Data_Utenti.Rows(1).Cells("Intestazione")
        f.Tasto_elimina.PerformClick()
        Assert.Equal({"0 Installatore ", "7 Gsm - 2 Telefono"}, Interni())
        Assert.Equal(2, f.Data_Utenti.Rows.Count)
        Nuovi(1)
        ' With 7 the highest extension left, the next user gets 8, in both its extension and its
        ' name.
        Assert.Equal("8 Gsm - 8 Telefono", Interni().Last())
    End Sub

    <Fact>
    Public Sub Utenti_i_controlli_rifiutano_telefono_e_posizione_errati()
        Apri("GSMSIC")
        Nuovi(9)
        ' Nine is over GSMSIC's limit of 8, so nothing is added, not even the Installatore row.
        Assert.Empty(Personale())
        Assert.Equal("Max Utenti 8  Inseribili !!!", f.Messaggio.Text)
        ' Three users make extensions 0 to 3; row 1 gets a phone and row 3 is deleted, leaving 0,
        ' 1 and 2 for the checks below.
        Nuovi(3)
        f.Button_modifica_utenti.PerformClick()
        ScriviCella(f.Data_Utenti, 1, "Telefono", "3331234567")
        f.Tasto_salva.PerformClick()
        Risposta = MsgBoxResult.Yes
        f.Data_Utenti.CurrentCell = f.Data_Utenti.Rows(3).Cells("Intestazione")
        f.Tasto_elimina.PerformClick()

        ' Each refused value is put back and the reason shown.
        f.Button_modifica_utenti.PerformClick()
        ScriviCella(f.Data_Utenti, 2, "Telefono", "+39333")
        Assert.Equal("Il telefono non è scritto in un formato corretto!", f.Messaggio.Text)
        ScriviCella(f.Data_Utenti, 2, "Telefono", "3331234567")
        Assert.Equal("Il N.Telefonico esiste in elenco !!!", f.Messaggio.Text)
        ScriviCella(f.Data_Utenti, 2, "Interno_Gsm", "1001")
        Assert.Equal("Numero Interno non compreso tra 0 e 1000 !", f.Messaggio.Text)
        ScriviCella(f.Data_Utenti, 2, "Interno_Gsm", "1")
        Assert.Equal("Numero Interno esistente in elenco!", f.Messaggio.Text)
        ' A number typed twice before saving passes the check against the archive; the save lists it.
        ScriviCella(f.Data_Utenti, 0, "Telefono", "3330000000")
        ScriviCella(f.Data_Utenti, 2, "Telefono", "3330000000")
        f.Tasto_salva.PerformClick()
        Assert.Equal({"0 Installatore 3330000000", "1 Gsm - 1 3331234567", "2 Gsm - 2 3330000000"}, Interni())
        ' The first message is the deletion prompt for row 3; the second is the save's list of the
        ' duplicates, and the save still stores both.
        Assert.Equal({"Vuoi eliminare dall'archivio Telefono-Gsm - 3 ? ?", "Telefoni replicati n° 2" & vbCr & "Tel. 3330000000" & vbCr & "Tel. 3330000000" & vbCr}, Messaggi)

        ' Ok is the answer to the notice that row 0 cannot be deleted; the count of 3 shows
        ' nothing was removed.
        Risposta = MsgBoxResult.Ok
        f.Data_Utenti.CurrentCell = f.Data_Utenti.Rows(0).Cells("Intestazione")
        f.Tasto_elimina.PerformClick()
        Assert.Equal("Utente <0> Di stistema non puoi Eliminare !!!", f.Messaggio.Text)
        Assert.Equal(3, Personale().Count)
    End Sub

    <Fact>
    Public Sub Profili_orari_modificati_salvati_e_assegnati()
        Apri("GSMACCESS")
        ' The form starts on the first profile, so one click shows the second, which is row 1 of
        ' Orario_Accessi.
        f.Button_avanti_prof.PerformClick()
        Assert.Equal("Profilo 2", f.Etichetta_profilo_accessi.Text)
        f.Tasto_modifica_accessi.PerformClick()
        f.Etichetta_profilo_accessi.Text = "Uffici"
        f.Lunedi_accessi_entrata.Text = "08:30"
        f.Lunedi_accessi_uscita.Text = "18:00"
        Risposta = MsgBoxResult.Yes
        f.Tasto_salva_accessi.PerformClick()
        Dim profilo = New Orario_AccessiTableAdapter().GetData()(1)
        ' Fields left blank stay DBNull and so read "", as Martedi_entrata shows.
        Assert.Equal({"Uffici", "08:30", "18:00", ""}, Valori(profilo, "Etichetta", "Lunedi_entrata", "Lunedi_uscita", "Martedi_entrata"))
        Assert.False(f.Tasto_salva_accessi.Visible)
        Assert.True(f.Lunedi_accessi_entrata.ReadOnly)

        ' The last profile ("Disabilitato") stays as it is.
        f.Button_avanti_prof.PerformClick() : f.Button_avanti_prof.PerformClick() : f.Button_avanti_prof.PerformClick()
        f.Tasto_modifica_accessi.PerformClick()
        Assert.Equal(" Profilo Non Modificabile !!! ", f.Messaggio.Text)
        Assert.False(f.Tasto_salva_accessi.Visible)

        Nuovi(1)
        f.Button_modifica_utenti.PerformClick()
        f.Data_Utenti.CurrentCell = f.Data_Utenti.Rows(1).Cells("Telefono")
        ' The profile is chosen by index and applied to the current row with Button_orario; the
        ' save then stores its ID in the user's Orario_Accessi.
        f.Orario_accessi.SelectedIndex = 1
        f.Button_orario.PerformClick()
        f.Tasto_salva.PerformClick()
        Assert.Equal(profilo("ID_Orario_Accessi"), Personale().Single(Function(r) r.Interno_Gsm = "1").Orario_Accessi)
        Assert.Equal("Uffici", f.Data_Utenti.Rows(1).Cells("Etichetta").Value)
        ' Only the profile save asked a question; adding and saving the user raised no prompt.
        Assert.Equal({"Vuoi salvare le modifiche?"}, Messaggi)
    End Sub

    <Fact>
    Public Sub Settori_nomi_e_profili()
        Apri("GSMSIC")
        f.Movimenti.SelectedTab = f.TabPage6
        Dim griglia = f.Sicurezza_settori_tab
        ' Four sectors, one row each.
        Assert.Equal(4, griglia.Rows.Count)
        ScriviCella(griglia, 0, "Descrizione", "Piano terra e garage")
        ' Moving the current cell commits the edit. The stored description is cut to 12
        ' characters, "Piano terra ", and the labels on other tabs follow it.
        griglia.CurrentCell = griglia.Rows(1).Cells("Descrizione")
        Dim settori = New Sicurezza_SettoriTableAdapter().GetData()
        Assert.Equal("Piano terra ", settori(0).Descrizione)
        Assert.Equal({"Piano terra ", "Piano terra "}, {f.Test_S1.Text, f.Settore5_1.Text})

        ' The click on sector 2's picture selects the sector that Orario_accessi_set then gives a
        ' profile; the sector's button turns orange.
        Evento(f.Picture_profilo_S2, "OnClick", EventArgs.Empty)
        f.Orario_accessi_set.SelectedIndex = 1
        Dim profilo2 = New Orario_AccessiTableAdapter().GetData()(1)("ID_Orario_Accessi")
        Assert.Equal(profilo2, New Sicurezza_SettoriTableAdapter().GetData()(1).Profilo)
        Assert.Equal("Profilo 2", griglia.Rows(1).Cells("Etichetta").Value)
        Assert.Equal(Drawing.Color.Orange, f.Button_settore_2.BackColor)
        Assert.Empty(Messaggi)
    End Sub

    <Fact>
    Public Sub Ingressi_destinatari_e_messaggi_salvati_lasciando_il_gruppo()
        Apri("GSMSIC")
        Nuovi(2)
        f.Movimenti.SelectedTab = f.TabPage1
        ' Edits in this group are written when focus leaves a field, so each Focus call below both
        ' moves focus and triggers the save of what came before.
        Assert.True(f.TextBox_Et_1.Focus())
        f.TextBox_Et_1.Text = "Porta"
        f.BAbil_MEXON_1.PerformClick()
        f.Sms_1.Checked = True
        f.Settore1_2.Checked = True
        f.Analogico_1.Checked = True
        Assert.True(f.SmsText1_1.Focus())
        Dim riga = Ingresso(1)
        ' Only sector 2 was checked, so Settore1 stays False.
        Assert.Equal({True, True, True, False}, {riga.Abilita_mex_on, riga.Invio_Mex, riga.Settore2, riga.Settore1})
        Assert.Equal("Analogico", riga.Ingresso_Tipo)
        Assert.Equal("Porta", New Sicurezza_IngressiTableAdapter().GetData()(0).Descrizione)

        ' Message texts.
        f.SmsText1_1.Text = "Aperta"
        f.SmsText1_2.Text = "Porta chiusa"
        Assert.True(f.Telefono1IN_1.Focus())
        riga = Ingresso(1)
        Assert.Equal({"Aperta", "Porta chiusa"}, {riga.Mex_On, riga.Mex_Off})

        ' Recipients by SMS, then by call (the list shows "Nessun Utente" first, then the users by position).
        Dim id = Personale().OrderBy(Function(r) Val(r.Interno_Gsm)).Select(Function(r) r.ID_Personale).ToArray()
        f.Telefono1IN_1.SelectedIndex = 2
        f.Telefono2IN_1.SelectedIndex = 3
        Assert.True(f.TextBox_Et_1.Focus())
        riga = Ingresso(1)
        ' Index 2 is id(1) and index 3 is id(2); the third SMS slot, never set, holds 0.
        Assert.Equal({id(1), id(2), 0}, {riga.Sms1, riga.Sms2, riga.Sms3})
        Assert.True(f.Telefono1IN_1.Focus())
        ' ButtonTEL_1 switches the same combos from SMS to call recipients. Index 3 then fills
        ' Tel1, while Sms1 keeps its earlier value.
        f.ButtonTEL_1.PerformClick()
        f.Telefono1IN_1.SelectedIndex = 3
        Assert.True(f.TextBox_Et_1.Focus())
        riga = Ingresso(1)
        Assert.Equal({id(2), 0, id(1)}, {riga.Tel1, riga.Tel2, riga.Sms1})
        Assert.Empty(Messaggi)
    End Sub

    <Fact>
    Public Sub Uscite_messaggi_di_servizio_periferiche_e_azioni_interne()
        Apri("GSMSIC")
        f.Movimenti.SelectedTab = f.TabPage4
        Assert.True(f.Testo_OUT_1.Focus())
        f.Testo_OUT_1.Text = "Cancello"
        Assert.True(f.Attiva_Sms1.Focus())
        f.Attiva_Sms1.Text = "APRI"
        f.Temp_1.Checked = True
        ' The timer list's eighth entry is stored as "60" in the Timer column.
        f.Timer1.SelectedIndex = 7
        Assert.True(f.Testo_OUT_3.Focus())
        f.Testo_OUT_3.Text = "Luci"
        ' Leaving Testo_OUT_3 writes the third output, which is row 2 of Gsm_Uscite.
        Assert.True(f.Testo_OUT_2.Focus())
        Dim uscite = New Gsm_UsciteTableAdapter().GetData()
        Assert.Equal({"Cancello", "APRI", "Timer", "60"}, Valori(uscite(0), "Nome_Uscita", "Mex_comando", "Uscita_tipo", "Timer"))
        Assert.Equal("Luci", uscite(2).Nome_Uscita)

        f.TabControl_OUT.SelectedTab = f.TabPage12
        Assert.True(f.Text_mexser3.Focus())
        f.Text_mexser3.Text = "Rete assente"
        f.CheckB17.Checked = True
        f.CheckB24.Checked = True
        Assert.True(f.Text_mexser4.Focus())
        Dim servizio = New Azioni_GsmTableAdapter().GetData()(2)
        ' Text_mexser3 is row 2 of Azioni_Gsm. CheckB17 and CheckB24 set Tel1 and Tel8, while Tel2
        ' stays False.
        Assert.Equal({"Rete assente", "True", "False", "True"}, Valori(servizio, "Messaggio", "Tel1", "Tel2", "Tel8"))

        ' A relay module on the fourth bus position, then its second relay on the first SMS command.
        f.TabControl_OUT.SelectedTab = f.TabPage10
        Evento(f.PictureBox_5, "OnClick", EventArgs.Empty)
        Assert.True(f.Scelta_Out.Visible)
        ' Choosing index 3 in Scelta_Out stores "2" in TipoTastiera5 of the single Setup row.
        f.Scelta_Out.SelectedIndex = 3
        Assert.Equal({"2"}, Valori(New SetupTableAdapter().GetData()(0), "TipoTastiera5"))
        f.TabControl_OUT.SelectedTab = f.TabPage13
        Assert.True(f.Text_mexser21.Focus())
        f.Text_mexser21.Text = "Scale"
        f.TextBox1.Text = "LUCE"
        Evento(f.PictureOUT_Bus1, "OnClick", EventArgs.Empty)
        f.Sms_Periferiche.SelectedIndex = 2
        Assert.True(f.Text_mexser22.Focus())
        Dim azione = New Azioni_Gsm_InterneTableAdapter().GetData()(0)
        ' The command name and text come from the two text boxes. Tipo "2" and Periferica "14"
        ' come from the bus picture click and Sms_Periferiche index 2.
        Assert.Equal({"Scale", "LUCE", "2", "14"}, Valori(azione, "Nome_Out", "Messaggio", "Tipo", "Periferica"))
        Assert.Empty(Messaggi)
    End Sub

    <Fact>
    Public Sub Password_tastiere_tempi_e_gestore()
        Apri("GSMSIC")
        f.Movimenti.SelectedTab = f.TabPage6
        f.Password_1.Text = "123456"
        f.Password_2.Text = "12"
        Dim tasto As New KeyPressEventArgs("a"c)
        ' The handler sets a non-digit key's KeyChar to ChrW(0), so it is dropped, and shows the
        ' reason.
        Evento(f.Password_2, "OnKeyPress", tasto)
        Assert.Equal({ChrW(0), "Inserire nel campo Password solo carattari numerici!"}, {tasto.KeyChar, f.Messaggio.Text})
        Assert.True(f.Pass1_S1.Focus())
        f.Pass1_S1.Checked = True
        f.Pass1_S3.Checked = True
        Assert.True(f.Password_2.Focus())
        f.Tempo_uscita.SelectedIndex = 3
        f.Movimenti.SelectedTab = f.TabPage1
        f.Durata_mex.SelectedIndex = 0
        f.Ciclo_mex.SelectedIndex = 2
        Dim setup = New SetupTableAdapter().GetData()(0)
        ' The two-digit Password_2 is not stored, so Password2 stays empty. Switching tabs commits
        ' the audio message choices: index 0 gives 10 and index 2 gives 3.
        Assert.Equal({"123456", "", "20", "0", "20", "10", "3"}, Valori(setup, "Password1", "Password2", "Azione_CodPass1", "Azione_CodPass2", "Tempo_uscita_settori", "Gsm_durata_mex_audio", "Gsm_cicli_chiamata_audio"))
        f.Movimenti.SelectedTab = f.TabPage6
        f.Button_PW1_delete.PerformClick()
        ' The delete button empties Password1 in Setup at once.
        Assert.Equal({""}, Valori(New SetupTableAdapter().GetData()(0), "Password1"))

        ' The operator, then a user made administrator as the operator's administrator number.
        f.Movimenti.SelectedTab = f.TabPage0
        Nuovi(1)
        f.Button_modifica_utenti.PerformClick()
        ScriviCella(f.Data_Utenti, 1, "Telefono", "3331234567")
        f.Data_Utenti.Rows(1).Cells("Amministratore").Value = True
        f.Tasto_salva.PerformClick()
        f.Movimenti.SelectedTab = f.TabPage3
        f.Ricerca_Gestore.SelectedIndex = 1
        ' Picking an operator fills its name and APN.
        Assert.Equal({"TIM", "ibox.tim.it"}, {f.Gestore.Text, f.Text_Apn.Text})
        ' Picking index 1 in Ricerca_Numero stores user 1's phone as the operator's administrator
        ' number and shows that user's name and phone.
        f.Ricerca_Numero.SelectedIndex = 1
        Dim tim = New Gsm_GestoriTableAdapter().GetData()(1)
        ' Setup keeps the operator by its ID_Gestore, not by name.
        Assert.Equal({CStr(tim.ID_Gestore)}, Valori(New SetupTableAdapter().GetData()(0), "Gestore"))
        Assert.Equal({"3331234567"}, Valori(tim, "Numero_Amministratore"))
        Assert.Equal({"Gsm - 1", "3331234567"}, {f.Textnomeam1.Text, f.Texttelam1.Text})
        Assert.Empty(Messaggi)
    End Sub

    <Fact>
    Public Sub Progetto_salvato_e_riaperto()
        Apri("GSMSIC")
        Nuovi(2)
        f.Button_modifica_utenti.PerformClick()
        ScriviCella(f.Data_Utenti, 1, "Telefono", "3331234567")
        f.Tasto_salva.PerformClick()
        f.Button_avanti_prof.PerformClick()
        f.Tasto_modifica_accessi.PerformClick()
        f.Etichetta_profilo_accessi.Text = "Uffici"
        f.Lunedi_accessi_entrata.Text = "08:30"
        f.Lunedi_accessi_uscita.Text = "18:00"
        Risposta = MsgBoxResult.Yes
        f.Tasto_salva_accessi.PerformClick()
        f.Movimenti.SelectedTab = f.TabPage1
        Assert.True(f.TextBox_Et_1.Focus())
        f.TextBox_Et_1.Text = "Porta"
        f.BAbil_MEXON_1.PerformClick()
        Assert.True(f.SmsText1_1.Focus())
        f.SmsText1_1.Text = "Aperta"
        Assert.True(f.Ciclo_mex.Focus())
        f.Movimenti.SelectedTab = f.TabPage6
        f.Password_1.Text = "123456"
        ' The voice texts have no control in these steps, so they are written straight to the
        ' table to check that export and import carry them.
        Sql("UPDATE Gsm_Ingressi SET Fonia_On = 'Benvenuto', Fonia_Off = 'Uscita' WHERE Ingresso = 1")

        f.Button_Esporta_file.PerformClick()
        Assert.True(f.Panel_Progetto.Visible)
        f.Utente_proget.Text = "Rossi"
        f.Applicazione_proget.Text = "Villa"
        RispondiFile("Rossi-Villa.txt")
        f.Button_File.PerformClick()
        Dim righe = File.ReadAllLines("Rossi-Villa.txt")
        ' The header names the mode, GSMCONTROL here and GSMACCESS in a GSMACCESS export, followed
        ' by the user count.
        Assert.Equal({"GSMCONTROL", "UTENTI3"}, righe.Take(2))
        ' The third user line is user 1: extension, then name in 12 places and phone in 16, each
        ' written by Byte_file, and then two fixed fields.
        Assert.Equal("1$" & Byte_file("Gsm - 1", 12) & "$" & Byte_file("3331234567", 16) & "$4^$0^$", righe(3))
        Assert.Contains("ORARIO5", righe)

        ' Opening the form again resets the archive; the project brings it all back.
        Riapri("GSMSIC")
        ' Reopening the form empties Personale, so everything below comes from the file.
        Assert.Empty(Personale())
        RispondiFile("Rossi-Villa.txt")
        f.Button_Importa_file.PerformClick()
        ' The file keeps no profile names and no empty phone: both come back as the import names them.
        Assert.Equal({"0 Installatore Telefono", "1 Gsm - 1 3331234567", "2 Gsm - 2 Telefono"}, Interni())
        Assert.Equal({"Profilo2", "08:30", "18:00"}, Valori(New Orario_AccessiTableAdapter().GetData()(1), "Etichetta", "Lunedi_entrata", "Lunedi_uscita"))
        Assert.Equal({"True", "Aperta", "Benvenuto", "Uscita", "Porta", "123456"}, Valori(Ingresso(1), "Abilita_mex_on", "Mex_On", "Fonia_On", "Fonia_Off").Concat(Valori(New Sicurezza_IngressiTableAdapter().GetData()(0), "Descrizione")).Concat(Valori(New SetupTableAdapter().GetData()(0), "Password1")))
        Assert.Equal({"Rossi", "Villa"}, {f.Utente_proget.Text, f.Applicazione_proget.Text})
        Assert.Equal(3, f.Data_Utenti.Rows.Count)
        ' The messages are the profile save, the save asked by the export, and the confirmation
        ' before loading.
        Assert.Equal({"Vuoi salvare le modifiche?", "SALVA le modifiche?", "Attenzione !!!!! Vuoi Caricare una nuova configurazione ?"}, Messaggi)

        ' A user with no GSM extension, written as "/", comes back with none.
        File.WriteAllLines("Rossi-Villa.txt", righe.Select(Function(r) If(r.StartsWith("2$"), "/" & r.Substring(1), r)))
        RispondiFile("Rossi-Villa.txt")
        f.Button_Importa_file.PerformClick()
        Assert.Equal({"0 Installatore Telefono", " Gsm - 2 Telefono", "1 Gsm - 1 3331234567"}, Interni())

        ' A file that is not a project is refused, and the data stay.
        File.WriteAllLines("altro.txt", {"DOMOCONTROL"})
        RispondiFile("altro.txt")
        f.Button_Importa_file.PerformClick()
        ' A first line other than a project header is refused, and the three users loaded before
        ' stay.
        Assert.Equal("Il file non è Compatibile", Messaggi.Last())
        Assert.Equal(3, Personale().Count)
    End Sub

    <Fact>
    Public Sub Database_azzerato_dopo_il_salvataggio_del_progetto()
        Apri("GSMACCESS")
        Nuovi(2)
        ' Unsaved changes: without saving them first, nothing is reset.
        Risposta = MsgBoxResult.No
        f.Button_azzera_db.PerformClick()
        Assert.Equal(3, Personale().Count)

        Risposta = MsgBoxResult.Yes
        RispondiFile("copia.txt")
        ' Yes saves the project to copia.txt and then resets the archive, which empties both
        ' Personale and the grid.
        f.Button_azzera_db.PerformClick()
        Assert.Empty(Personale())
        Assert.Equal(0, f.Data_Utenti.Rows.Count)
        Assert.Equal({"GSMACCESS", "UTENTI3"}, File.ReadAllLines("copia.txt").Take(2))
        ' Both clicks asked to save, but only the second went on to the reset question.
        Assert.Equal({"SALVA le modifiche?", "SALVA le modifiche?", "Vuoi azzerare il DB alle condizioni di default ?"}, Messaggi)

        ' Saved, then not reset: the data stay.
        Nuovi(2)
        Dim utenti = Personale().Count
        ' The queued Yes answers the save prompt, and then Risposta's No answers the reset
        ' question, so the data are saved but stay.
        RisposteMsgBox.Enqueue(MsgBoxResult.Yes)
        Risposta = MsgBoxResult.No
        RispondiFile("copia.txt")
        f.Button_azzera_db.PerformClick()
        Assert.Equal(utenti, Personale().Count)
        Assert.Equal("Vuoi azzerare il DB alle condizioni di default ?", Messaggi.Last())
    End Sub

    ''' <summary>An old GSMDOME phonebook: 32 lines per user, the name first and the phone two lines below.</summary>
    Private Shared Sub Rubrica_vecchia(nome As String, ParamArray utenti() As String)
        ' Each "name|phone" makes a name line, an empty line, a phone line and 29 "0" lines: 32
        ' per user.
        File.WriteAllLines(nome, utenti.SelectMany(Function(u) {u.Split("|"c)(0), "", u.Split("|"c)(1)}.Concat(Enumerable.Repeat("0", 29))))
    End Sub

    <Fact>
    Public Sub Vecchio_file_convertito_solo_rubrica()
        Apri("GSMACCESS")
        Rubrica_vecchia("vecchio.txt", "Installatore|", "Mario|3331112222", "|3334445555", "Anna|333 444", "Luca|+39333")
        Risposta = MsgBoxResult.Yes
        RispondiFile("vecchio.txt")
        f.Button_converti_oldfile.PerformClick()
        ' The read stops at the first phone that is not all digits.
        Assert.Equal({"0 Installatore ", "1 Mario 3331112222", "2 Inserito - Sms 3334445555"}, Interni())
        Assert.Equal(3, f.Data_Utenti.Rows.Count)

        ' A project file of the new kind is refused.
        File.WriteAllLines("nuovo.txt", {"GSMCONTROL", "UTENTI0"})
        RispondiFile("nuovo.txt")
        f.Button_converti_oldfile.PerformClick()
        ' A file headed GSMCONTROL is refused with its own message, and the three users stay.
        Assert.Equal("Il file è nuova versione GSMCONTROL", Messaggi.Last())
        Assert.Equal(3, Personale().Count)
    End Sub
End Class
