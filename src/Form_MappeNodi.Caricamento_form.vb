' Loads the node-map form. On Load it fills the typed dataset tables through their TableAdapters
' and resets form-level state. It then hides the editing and save controls, binds the two
' time-profile combos to the Orario_Accessi table, places the three action buttons with their
' captions, empties the synoptic combos and finally shows the first time profile.
' Caricamento_Maschera_Orari reads one profile by number and writes its 28 day fields as HH:mm,
' after Abilitazione has cleared them and set their colours and read-only state. Abilitazione
' switches the profile panel between a read-only "Load" view and an editable "Modifica" view. Each
' method traps errors with On Error, shows the message and leaves at Fine, skipping whatever steps
' were left.
Partial Public Class Form_MappeNodi
    Inherits System.Windows.Forms.Form

#Region "FUNZIONI"
    
    ''' <summary>
    ''' Runs once when the form loads, and the order of steps matters. The dataset is filled before
    ''' the combos read from the adapters, and the Orario_accessi handler stays detached until the
    ''' first profile has been drawn. Any error jumps to Errore, shows a message box and exits, so
    ''' the later steps are not run, including the re-attaching of removed handlers.
    ''' </summary>
    Private Sub Form_MappeNodi_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        On Error GoTo Errore
        ' Each Fill replaces the rows of the matching table in DatiDataSet with the current
        ' database contents; a failing query stops the whole load through the error handler.
        Sicurezza_SettoriTableAdapter.Fill(Me.DatiDataSet.Sicurezza_Settori)
        Sicurezza_IngressiTableAdapter.Fill(Me.DatiDataSet.Sicurezza_Ingressi)
        AzioneTableAdapter.Fill(Me.DatiDataSet.Azione)
        PerifericheTableAdapter.Fill(Me.DatiDataSet.Periferiche)
        NodoTableAdapter.Fill(Me.DatiDataSet.Nodo)
        SediTableAdapter.Fill(Me.DatiDataSet.Sedi)
        Azioni_SinotticoTableAdapter.Fill(Me.DatiDataSet.Azioni_Sinottico)
        ScenariTableAdapter.Fill(Me.DatiDataSet.Scenari)
        Orario_AccessiTableAdapter.Fill(Me.DatiDataSet.Orario_Accessi)
        Elenco_ScenariTableAdapter.Fill(Me.DatiDataSet.Elenco_Scenari)
        SetupTableAdapter.Fill(Me.DatiDataSet.Setup)

        Elimina_dati_database("no", Barra_parameter)
        ' Progress is reported only while the background worker is running, so opening the form
        ' outside that worker just skips the progress updates. The values 60, 80 and 100 mark the
        ' stages of this method.
        If bw.IsBusy Then
            bw.ReportProgress(60)
        End If
        ' Lets the message loop run so that pending paints and the progress report are processed
        ' before the next batch of work.
        Application.DoEvents()
        ' GetData returns new tables apart from DatiDataSet, so changes to tabella_nodi or
        ' tabella_sedi do not touch the dataset rows filled above.
        tabella_nodi = NodoTableAdapter.GetData
        tabella_sedi = SediTableAdapter.GetData

        ' Both tables start empty with no columns and are replaced on every load, dropping
        ' whatever a previous opening left in them.
        Tab_DBase_Oraritemporanee = New DataTable    'tabella contenente i profili orari salvati DB
        Tab_Storico_temporanee = New DataTable    'tabella contenente storico 

        Bloccoclik_nodi = False

        Panel_Parametri.Visible = False
        Label_ID_nodo.Text = "---"
        ' The path is built from the process working directory, not from the executable's folder,
        ' so the file must exist under Resources there or the error handler ends the load here.
        Immagine_nodo.Image = Image.FromFile(System.IO.Directory.GetCurrentDirectory() & "/Resources/connessioneoff.gif")
        ' ##############################################################################################
        ' ###########   AZZERAMENTO NODI AGGIORNATI SUL SERIALE AL CARICAMENTO DELLA FORM #############
        ' ##############################################################################################
        Serial_temp(0) = ""
        Serial_temp(1) = ""
        ' ##############################################################################################

        stati_off_line = True

        ' The save, serial setup and receive/transmit controls start hidden, so the form opens
        ' with no save or serial options showing.
        Tasto_salva.Visible = False
        Button_com.Visible = False
        seriale_setup.Visible = False
        Nodi_Abilitati_rx.Visible = False
        Nodi_Abilitati_tx.Visible = False
        Label_app_tx_rx.Visible = False
        ' ******************** sensori orario *******************
        Tasto_salva_accessi.Visible = False
        Button_salva_web.Visible = False
        Button_salva_set.Visible = False
        Panel_set_master.Visible = False
        ButtonChiudiProfiliorario.Visible = False

        Panel_Allarm_room.Visible = False
        ' Centres the hidden panel on the form. Example: a 1300x800 form with a 400x200 panel
        ' gives (1300-400)/2 = 450 and (800-200)/2 = 300. The division yields a Double, which is
        ' converted to Integer when the Point is built, with halves rounded to even.
        Panel_Allarm_room.Location = New Point(((Me.Width - Panel_Allarm_room.Width) / 2), ((Me.Height - Panel_Allarm_room.Height) / 2))

        Messaggio.Text = ""

        ' ***** variabile aggiornamento nention di nodi per la riga sul db *****
        Aggior_Nodi = "LOAD"
        Panel_Allarm_room.Visible = False
        Picture_Maschera.Visible = False

        If bw.IsBusy Then
            bw.ReportProgress(80)
        End If

        Application.DoEvents()


        ' The combo is filled from Orario_Accessi through its own loading properties: LoadingType
        ' 1, the two column names in SourceDataString, then the table itself. SelectedIndex 0
        ' picks the first loaded profile.
        Profilo_Letto.Text = ""         'campo profili letti dal db
        Profilo_Letto.Items.Clear()     'combocomune delle parti dispari in orari
        Profilo_Letto.LoadingType = 1
        Profilo_Letto.SourceDataString = New String() {"Etichetta", "ID_Orario_Accessi"}
        Profilo_Letto.SourceDataTable = Orario_AccessiTableAdapter.GetData
        Profilo_Letto.SelectedIndex = 0

        ' The handler is detached first so that clearing the combo and selecting index 0 do not
        ' fire Orario_accessi_SelectedIndexChanged. The profile is drawn explicitly further down,
        ' and the handler is re-attached right after that.
        RemoveHandler Orario_accessi.SelectedIndexChanged, AddressOf Orario_accessi_SelectedIndexChanged
        Orario_accessi.Text = ""         'campo di profili
        Orario_accessi.Items.Clear()     'combocomune delle parti dispari in orari
        Orario_accessi.LoadingType = 1
        Orario_accessi.SourceDataString = New String() {"Etichetta", "ID_Orario_Accessi"}
        ' A second GetData call gives this combo its own table, read from the database again
        ' rather than shared with Profilo_Letto.
        Orario_accessi.SourceDataTable = Orario_AccessiTableAdapter.GetData
        Orario_accessi.SelectedIndex = 0

        ' ************* TUTTI I BOTTONI *************
        Dim posizione_x As Integer = 1150    ' posizione fissa dal margine sx del pulsante       
        Dim posizione_y As Integer = 620     ' distanza dall'alto
        ' ******** aggiunta sede *************

        Button_nuova_sede.Location = New Point(posizione_x, posizione_y)
        Etichetta_nuova_sede.TextAlign = ContentAlignment.BottomCenter
        Etichetta_nuova_sede.Font = New Font("Century Gothic", 7, FontStyle.Bold)
        Etichetta_nuova_sede.ForeColor = Color.MediumSeaGreen
        ' Centres the caption under its button, 55 pixels lower. Example: a 90-pixel caption under
        ' a 60-pixel button gives 1150 - (90-60)/2 = 1135, at y 675. If the caption is narrower
        ' than the button, the offset turns negative and the caption moves right.
        Etichetta_nuova_sede.Location = New Point(posizione_x - ((Etichetta_nuova_sede.Width - Button_nuova_sede.Width) / 2), (posizione_y + 55))

        ' ******** aggiunta nuovo nodo *************
        posizione_x = posizione_x + 65

        Button_Nuovo_Nodo.Location = New Point(posizione_x, posizione_y)
        Etichetta_Nuovo_Nodo.TextAlign = ContentAlignment.BottomCenter
        Etichetta_Nuovo_Nodo.Font = New Font("Century Gothic", 7, FontStyle.Bold)
        Etichetta_Nuovo_Nodo.ForeColor = Color.Blue
        Etichetta_Nuovo_Nodo.Location = New Point(posizione_x - ((Etichetta_Nuovo_Nodo.Width - Button_Nuovo_Nodo.Width) / 2), (posizione_y + 55))

        ' ******** aggiunta nuovo scenario *************
        posizione_x = posizione_x + 65

        Button_scenari.Location = New Point(posizione_x, posizione_y)
        Etichetta_scenari.TextAlign = ContentAlignment.BottomCenter
        Etichetta_scenari.Font = New Font("Century Gothic", 7, FontStyle.Bold)
        Etichetta_scenari.ForeColor = Color.Green
        Etichetta_scenari.Location = New Point(posizione_x - ((Etichetta_scenari.Width - Button_scenari.Width) / 2), (posizione_y + 55))

        ' ************* SVUOTO LE COMBO DI SINOTTICO CHE SONO PIENE *************

        RemoveHandler Nodo_edit1.SelectedIndexChanged, AddressOf Nodo_edit1_SelectedIndexChanged
        RemoveHandler Periferica_Edit1.SelectedIndexChanged, AddressOf Periferica_Edit1_SelectedIndexChanged
        RemoveHandler Dato_H_Edit1.SelectedIndexChanged, AddressOf Dato_H_Edit1_SelectedIndexChanged
        RemoveHandler Dato_L_Edit1.SelectedIndexChanged, AddressOf Dato_L_Edit1_SelectedIndexChanged
        Periferica_Edit1.Items.Clear()
        Periferica_Edit1.SelectedIndex = -1
        Periferica_Edit1.Text = ""
        ' Periferica, Dato_H and Dato_L start both empty and disabled. Nodo_edit1 is emptied too
        ' but keeps its enabled state.
        Periferica_Edit1.Enabled = False

        Dato_H_Edit1.Items.Clear()
        Dato_H_Edit1.SelectedIndex = -1
        Dato_H_Edit1.Text = ""
        Dato_H_Edit1.Enabled = False

        Dato_L_Edit1.Items.Clear()
        Dato_L_Edit1.SelectedIndex = -1
        Dato_L_Edit1.Text = ""
        Dato_L_Edit1.Enabled = False

        Nodo_edit1.Text = ""
        Nodo_edit1.Items.Clear()
        Nodo_edit1.SelectedIndex = -1
        AddHandler Nodo_edit1.SelectedIndexChanged, AddressOf Nodo_edit1_SelectedIndexChanged
        AddHandler Periferica_Edit1.SelectedIndexChanged, AddressOf Periferica_Edit1_SelectedIndexChanged
        AddHandler Dato_H_Edit1.SelectedIndexChanged, AddressOf Dato_H_Edit1_SelectedIndexChanged
        AddHandler Dato_L_Edit1.SelectedIndexChanged, AddressOf Dato_L_Edit1_SelectedIndexChanged

        Carica_sedi()

        ' Draws the profile selected at index 0, passing its Col2 value as the profile number.
        ' Tipo is passed empty and is not read by Caricamento_Maschera_Orari.
        Caricamento_Maschera_Orari(Orario_accessi.SelectedItem.Col2, "")
        AddHandler Orario_accessi.SelectedIndexChanged, AddressOf Orario_accessi_SelectedIndexChanged
        ' **** si abilita la ricezione da altri thread in modo da visualizzare gli stati app via seriale ****
        Control.CheckForIllegalCrossThreadCalls = False

        If bw.IsBusy Then
            bw.ReportProgress(100)
        End If

        Application.DoEvents()

' Single exit point: the normal path falls through to here, and the error path resumes here.
Fine:
        Exit Sub

Errore:
        ' Resume Fine clears the error and continues at Fine, so the exception never reaches the
        ' caller.
        MsgBox(Err.Description)
        Resume Fine

    End Sub

    ' **** CARICA NELLA MASCHERA I CAMPI DEL FORM *****
    Private Sub Caricamento_Maschera_Orari(ByVal Profilo As Integer, ByVal Tipo As String)

        Dim Dati As DataTable
        On Error GoTo Errore

        ' Clears all 29 profile fields and sets the read-only Load view before reading. A missing
        ' row or a DBNull column therefore leaves that field blank instead of showing the previous
        ' profile's value.
        Abilitazione(True, "Load", "Orario")

        Lista_profili_orari.Visible = False

        ' Only the first returned row is used; with no rows, every field stays blank from
        ' Abilitazione. Each non-null time is written with the 24-hour HH:mm format, so a time of
        ' 8:30 shows as "08:30" and 14:05 as "14:05", with seconds dropped.
        Dati = Orario_AccessiTableAdapter.AccessiorarioGetData(Profilo)
        If Dati.Rows.Count > 0 Then
            ' ***** INTESTAZIONE *****
            If IsDBNull(Dati.Rows(0).Item("Etichetta")) = False Then Etichetta_profilo_accessi.Text = Dati.Rows(0).Item("Etichetta")
            ' ***** LUNEDI *****
            If IsDBNull(Dati.Rows(0).Item("Lunedi_entrata")) = False Then Lunedi_accessi_entrata.Text = Format(Dati.Rows(0).Item("Lunedi_entrata"), "HH:mm")
            If IsDBNull(Dati.Rows(0).Item("Lunedi_pausa")) = False Then Lunedi_accessi_pausa.Text = Format(Dati.Rows(0).Item("Lunedi_pausa"), "HH:mm")
            If IsDBNull(Dati.Rows(0).Item("Lunedi_rientro")) = False Then Lunedi_accessi_rientro.Text = Format(Dati.Rows(0).Item("Lunedi_rientro"), "HH:mm")
            If IsDBNull(Dati.Rows(0).Item("Lunedi_uscita")) = False Then Lunedi_accessi_uscita.Text = Format(Dati.Rows(0).Item("Lunedi_uscita"), "HH:mm")
            ' ***** MARTEDI *****
            If IsDBNull(Dati.Rows(0).Item("Martedi_entrata")) = False Then Martedi_accessi_entrata.Text = Format(Dati.Rows(0).Item("Martedi_entrata"), "HH:mm")
            If IsDBNull(Dati.Rows(0).Item("Martedi_pausa")) = False Then Martedi_accessi_pausa.Text = Format(Dati.Rows(0).Item("Martedi_pausa"), "HH:mm")
            If IsDBNull(Dati.Rows(0).Item("Martedi_rientro")) = False Then Martedi_accessi_rientro.Text = Format(Dati.Rows(0).Item("Martedi_rientro"), "HH:mm")
            If IsDBNull(Dati.Rows(0).Item("Martedi_uscita")) = False Then Martedi_accessi_uscita.Text = Format(Dati.Rows(0).Item("Martedi_uscita"), "HH:mm")
            ' ***** MERCOLEDI *****
            If IsDBNull(Dati.Rows(0).Item("Mercoledi_entrata")) = False Then Mercoledi_accessi_entrata.Text = Format(Dati.Rows(0).Item("Mercoledi_entrata"), "HH:mm")
            If IsDBNull(Dati.Rows(0).Item("Mercoledi_pausa")) = False Then Mercoledi_accessi_pausa.Text = Format(Dati.Rows(0).Item("Mercoledi_pausa"), "HH:mm")
            If IsDBNull(Dati.Rows(0).Item("Mercoledi_rientro")) = False Then Mercoledi_accessi_rientro.Text = Format(Dati.Rows(0).Item("Mercoledi_rientro"), "HH:mm")
            If IsDBNull(Dati.Rows(0).Item("Mercoledi_uscita")) = False Then Mercoledi_accessi_uscita.Text = Format(Dati.Rows(0).Item("Mercoledi_uscita"), "HH:mm")
            ' ***** GIOVEDI *****
            If IsDBNull(Dati.Rows(0).Item("Giovedi_entrata")) = False Then Giovedi_accessi_entrata.Text = Format(Dati.Rows(0).Item("Giovedi_entrata"), "HH:mm")
            If IsDBNull(Dati.Rows(0).Item("Giovedi_pausa")) = False Then Giovedi_accessi_pausa.Text = Format(Dati.Rows(0).Item("Giovedi_pausa"), "HH:mm")
            If IsDBNull(Dati.Rows(0).Item("Giovedi_rientro")) = False Then Giovedi_accessi_rientro.Text = Format(Dati.Rows(0).Item("Giovedi_rientro"), "HH:mm")
            If IsDBNull(Dati.Rows(0).Item("Giovedi_uscita")) = False Then Giovedi_accessi_uscita.Text = Format(Dati.Rows(0).Item("Giovedi_uscita"), "HH:mm")
            ' ***** VENERDI *****
            If IsDBNull(Dati.Rows(0).Item("Venerdi_entrata")) = False Then Venerdi_accessi_entrata.Text = Format(Dati.Rows(0).Item("Venerdi_entrata"), "HH:mm")
            If IsDBNull(Dati.Rows(0).Item("Venerdi_pausa")) = False Then Venerdi_accessi_pausa.Text = Format(Dati.Rows(0).Item("Venerdi_pausa"), "HH:mm")
            If IsDBNull(Dati.Rows(0).Item("Venerdi_rientro")) = False Then Venerdi_accessi_rientro.Text = Format(Dati.Rows(0).Item("Venerdi_rientro"), "HH:mm")
            If IsDBNull(Dati.Rows(0).Item("Venerdi_uscita")) = False Then Venerdi_accessi_uscita.Text = Format(Dati.Rows(0).Item("Venerdi_uscita"), "HH:mm")
            ' ***** SABATO *****
            If IsDBNull(Dati.Rows(0).Item("Sabato_entrata")) = False Then Sabato_accessi_entrata.Text = Format(Dati.Rows(0).Item("Sabato_entrata"), "HH:mm")
            If IsDBNull(Dati.Rows(0).Item("Sabato_pausa")) = False Then Sabato_accessi_pausa.Text = Format(Dati.Rows(0).Item("Sabato_pausa"), "HH:mm")
            If IsDBNull(Dati.Rows(0).Item("Sabato_rientro")) = False Then Sabato_accessi_rientro.Text = Format(Dati.Rows(0).Item("Sabato_rientro"), "HH:mm")
            If IsDBNull(Dati.Rows(0).Item("Sabato_uscita")) = False Then Sabato_accessi_uscita.Text = Format(Dati.Rows(0).Item("Sabato_uscita"), "HH:mm")
            ' ***** DOMENICA *****
            If IsDBNull(Dati.Rows(0).Item("Domenica_entrata")) = False Then Domenica_accessi_entrata.Text = Format(Dati.Rows(0).Item("Domenica_entrata"), "HH:mm")
            If IsDBNull(Dati.Rows(0).Item("Domenica_pausa")) = False Then Domenica_accessi_pausa.Text = Format(Dati.Rows(0).Item("Domenica_pausa"), "HH:mm")
            If IsDBNull(Dati.Rows(0).Item("Domenica_rientro")) = False Then Domenica_accessi_rientro.Text = Format(Dati.Rows(0).Item("Domenica_rientro"), "HH:mm")
            If IsDBNull(Dati.Rows(0).Item("Domenica_uscita")) = False Then Domenica_accessi_uscita.Text = Format(Dati.Rows(0).Item("Domenica_uscita"), "HH:mm")
        End If

Fine:
        Exit Sub

Errore:
        MsgBox(Err.Description)
        Resume Fine
    End Sub

    ' **** Mette la maschera uploadata dal db in modalità visualizzazione, inserimento, modifica ****
    Public Sub Abilitazione(ByVal Pulisci As Boolean, ByVal Parametro As String, ByVal Menu As String)
        ' Colours and the write flag are chosen per Parametro, then applied to every field in one
        ' pass. If Parametro is neither "Load" nor "Modifica", these locals keep their defaults,
        ' Color.Empty and False. The fields then get default back colours and become editable.
        Dim colore_testo As Color
        Dim colore_testo_etich As Color
        Dim colore_campo_domenica As Color
        Dim Scrittura_consentita As Boolean

        On Error GoTo Errore

        ' Only Menu "Orario" is handled; any other value leaves the form unchanged.
        Select Case Menu

            ' *************************************************
            ' *********** MENU ORA LEGALE - ORARI TEMP  *******
            ' *************************************************
            Case "Orario"

                ' Pulisci True blanks the label and the 28 day fields (Monday to Sunday, four
                ' times each). With False, the current text is kept and only appearance and
                ' editability change.
                If Pulisci = True Then
                    Etichetta_profilo_accessi.Text = ""
                    Lunedi_accessi_entrata.Text = ""
                    Lunedi_accessi_pausa.Text = ""
                    Lunedi_accessi_rientro.Text = ""
                    Lunedi_accessi_uscita.Text = ""
                    Martedi_accessi_entrata.Text = ""
                    Martedi_accessi_pausa.Text = ""
                    Martedi_accessi_rientro.Text = ""
                    Martedi_accessi_uscita.Text = ""
                    Mercoledi_accessi_entrata.Text = ""
                    Mercoledi_accessi_pausa.Text = ""
                    Mercoledi_accessi_rientro.Text = ""
                    Mercoledi_accessi_uscita.Text = ""
                    Giovedi_accessi_entrata.Text = ""
                    Giovedi_accessi_pausa.Text = ""
                    Giovedi_accessi_rientro.Text = ""
                    Giovedi_accessi_uscita.Text = ""
                    Venerdi_accessi_entrata.Text = ""
                    Venerdi_accessi_pausa.Text = ""
                    Venerdi_accessi_rientro.Text = ""
                    Venerdi_accessi_uscita.Text = ""
                    Sabato_accessi_entrata.Text = ""
                    Sabato_accessi_pausa.Text = ""
                    Sabato_accessi_rientro.Text = ""
                    Sabato_accessi_uscita.Text = ""
                    Domenica_accessi_entrata.Text = ""
                    Domenica_accessi_pausa.Text = ""
                    Domenica_accessi_rientro.Text = ""
                    Domenica_accessi_uscita.Text = ""
                End If

                Select Case Parametro

                    ' View state: save hidden, edit button and profile combo enabled, fields
                    ' read-only.
                    Case "Load"
                        Tasto_salva_accessi.Visible = False
                        Tasto_modifica_accessi.Enabled = True
                        Orario_accessi.Enabled = True
                        colore_testo = Color.White
                        colore_testo_etich = Color.LightGray
                        colore_campo_domenica = Color.LightPink
                        Scrittura_consentita = True

                    ' Edit state: save shown, and the edit button and profile combo are disabled
                    ' so another profile cannot be picked mid-edit; the fields become writable.
                    Case "Modifica"
                        Tasto_salva_accessi.Visible = True
                        Tasto_modifica_accessi.Enabled = False
                        Orario_accessi.Enabled = False
                        colore_testo = Color.Beige
                        colore_testo_etich = Color.Beige
                        colore_campo_domenica = Color.Aqua
                        Scrittura_consentita = False
                End Select

                Etichetta_profilo_accessi.BackColor = colore_testo_etich
                Lunedi_accessi_entrata.BackColor = colore_testo
                Lunedi_accessi_pausa.BackColor = colore_testo
                Lunedi_accessi_rientro.BackColor = colore_testo
                Lunedi_accessi_uscita.BackColor = colore_testo
                Martedi_accessi_entrata.BackColor = colore_testo
                Martedi_accessi_pausa.BackColor = colore_testo
                Martedi_accessi_rientro.BackColor = colore_testo
                Martedi_accessi_uscita.BackColor = colore_testo
                Mercoledi_accessi_entrata.BackColor = colore_testo
                Mercoledi_accessi_pausa.BackColor = colore_testo
                Mercoledi_accessi_rientro.BackColor = colore_testo
                Mercoledi_accessi_uscita.BackColor = colore_testo
                Giovedi_accessi_entrata.BackColor = colore_testo
                Giovedi_accessi_pausa.BackColor = colore_testo
                Giovedi_accessi_rientro.BackColor = colore_testo
                Giovedi_accessi_uscita.BackColor = colore_testo
                Venerdi_accessi_entrata.BackColor = colore_testo
                Venerdi_accessi_pausa.BackColor = colore_testo
                Venerdi_accessi_rientro.BackColor = colore_testo
                Venerdi_accessi_uscita.BackColor = colore_testo
                Sabato_accessi_entrata.BackColor = colore_testo
                Sabato_accessi_pausa.BackColor = colore_testo
                Sabato_accessi_rientro.BackColor = colore_testo
                Sabato_accessi_uscita.BackColor = colore_testo

                ' Sunday fields take their own colour, pink in view mode and aqua in edit mode,
                ' setting them apart from the other six days.
                Domenica_accessi_entrata.BackColor = colore_campo_domenica
                Domenica_accessi_pausa.BackColor = colore_campo_domenica
                Domenica_accessi_rientro.BackColor = colore_campo_domenica
                Domenica_accessi_uscita.BackColor = colore_campo_domenica

                ' Scrittura_consentita is assigned straight to ReadOnly: True in "Load" locks
                ' every field, and False in "Modifica" unlocks them.
                Etichetta_profilo_accessi.ReadOnly = Scrittura_consentita
                Lunedi_accessi_entrata.ReadOnly = Scrittura_consentita
                Lunedi_accessi_pausa.ReadOnly = Scrittura_consentita
                Lunedi_accessi_rientro.ReadOnly = Scrittura_consentita
                Lunedi_accessi_uscita.ReadOnly = Scrittura_consentita
                Martedi_accessi_entrata.ReadOnly = Scrittura_consentita
                Martedi_accessi_pausa.ReadOnly = Scrittura_consentita
                Martedi_accessi_rientro.ReadOnly = Scrittura_consentita
                Martedi_accessi_uscita.ReadOnly = Scrittura_consentita
                Mercoledi_accessi_entrata.ReadOnly = Scrittura_consentita
                Mercoledi_accessi_pausa.ReadOnly = Scrittura_consentita
                Mercoledi_accessi_rientro.ReadOnly = Scrittura_consentita
                Mercoledi_accessi_uscita.ReadOnly = Scrittura_consentita
                Giovedi_accessi_entrata.ReadOnly = Scrittura_consentita
                Giovedi_accessi_pausa.ReadOnly = Scrittura_consentita
                Giovedi_accessi_rientro.ReadOnly = Scrittura_consentita
                Giovedi_accessi_uscita.ReadOnly = Scrittura_consentita
                Venerdi_accessi_entrata.ReadOnly = Scrittura_consentita
                Venerdi_accessi_pausa.ReadOnly = Scrittura_consentita
                Venerdi_accessi_rientro.ReadOnly = Scrittura_consentita
                Venerdi_accessi_uscita.ReadOnly = Scrittura_consentita
                Sabato_accessi_entrata.ReadOnly = Scrittura_consentita
                Sabato_accessi_pausa.ReadOnly = Scrittura_consentita
                Sabato_accessi_rientro.ReadOnly = Scrittura_consentita
                Sabato_accessi_uscita.ReadOnly = Scrittura_consentita
                Domenica_accessi_entrata.ReadOnly = Scrittura_consentita
                Domenica_accessi_pausa.ReadOnly = Scrittura_consentita
                Domenica_accessi_rientro.ReadOnly = Scrittura_consentita
                Domenica_accessi_uscita.ReadOnly = Scrittura_consentita

        End Select

Fine:
        Exit Sub

Errore:
        MsgBox(Err.Description)
        Resume Fine

    End Sub


#End Region

End Class
