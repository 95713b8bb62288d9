Imports WelneRen.DatiDataSetTableAdapters

''' <summary>The bus jobs of Form_MappeNodi, Form_Mappe and Form_Scenari, run from the forms against the master and node
''' stand-ins as a user runs them, in the Italian settings the program is made for.</summary>
Public Class BusTests
    Implements IDisposable

    Private dispositivo As Process
    ''' <summary>
    ''' Every form opened through Apri or Mappe, so Dispose can close them all. Tests also search it
    ''' for the Form_MappeNodi that a helper opened.
    ''' </summary>
    Private ReadOnly aperte As New List(Of Form)

    ''' <summary>
    ''' Runs before every test, so each test starts in a fresh folder.
    ''' </summary>
    Public Sub New()
        FreshFolder()
        bw = New ComponentModel.BackgroundWorker()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        aperte.ForEach(Sub(f) f.Dispose())
        If porta_rs232 IsNot Nothing AndAlso porta_rs232.IsOpen Then porta_rs232.Close()
        If dispositivo IsNot Nothing Then FermaDispositivo(dispositivo)
    End Sub

    ''' <summary>Shows a new form of type T; the first call also starts the stand-in of type tipo on COM7.</summary>
    Private Function Apri(Of T As {Form, New})(Optional tipo As String = Nothing) As T
        If tipo IsNot Nothing Then dispositivo = AvviaDispositivo(tipo, "COM7")
        Dim f As New T()
        aperte.Add(f)
        f.Show()
        ' Pauses 300 ms after Show before the caller touches the form.
        Attendi(300)
        Return f
    End Function

    ''' <summary>Form_MappeNodi with node 1 made in site 1 and its icon clicked.</summary>
    Private Function Mappa(tipo As String) As Form_MappeNodi
        ' Site 1 is set before the form is built, so the node made next belongs to site 1.
        Master_sede = 1
        Dim f = Apri(Of Form_MappeNodi)(tipo)
        ' Creates node 1. Its icon is the control Pictur_nodo1, clicked through Clicca so that it
        ' is the active control when the handler runs.
        f.Button_Nuovo_Nodo.PerformClick()
        Clicca(CType(f.Controls("Pictur_nodo1"), Button))
        Return f
    End Function

    ''' <summary>Form_MappeNodi with node 1, site 1 clicked and its parameters window open on the Set Master tab, connected to the
    ''' stand-in as a user does: the master clock is asked for, the port list shows, the stand-in's port is picked.</summary>
    Private Function Sede(tipo As String) As Form_MappeNodi
        Dim f = Mappa(tipo)
        ' Selects site 1, then opens the Set Master tab, TabPage6.
        f.Master_sede_1.PerformClick()
        Parametri(f, f.TabPage6)
        ' Passes ancora False: reading the master clock only serves to reach the port list and
        ' pick COM7, so the read is not run a second time.
        Esegui(f.seriale_setup, Sub() f.Leggi_orario_master.PerformClick(), False)
        Return f
    End Function

    ''' <summary>The parameters window of the selected node or site, on tab pagina.</summary>
    Private Shared Sub Parametri(f As Form_MappeNodi, pagina As TabPage)
        f.Button_Parametri.PerformClick()
        f.TabControl_SET.SelectedTab = pagina
        Attendi(100)
    End Sub

    ''' <summary>Clicks a control whose handler looks at the active control.</summary>
    Private Shared Sub Clicca(c As Control)
        c.Select()
        ' Buttons have a public PerformClick. Other controls only have the protected OnClick, so
        ' that method is reached by name through Evento.
        If TypeOf c Is Button Then CType(c, Button).PerformClick() Else Evento(c, "OnClick", EventArgs.Empty)
        Attendi(100)
    End Sub

    ''' <summary>Runs a job as a user does the first time: it asks for a device and shows the port list, the user picks the
    ''' stand-in's port there and (ancora) starts the job again.</summary>
    Private Shared Sub Esegui(lista As ComboBox, lavoro As Action, Optional ancora As Boolean = True)
        lavoro()
        ' Items are turned into strings because the list may hold any object. The first item whose
        ' text starts with "COM7" is taken.
        Dim voce = lista.Items.Cast(Of Object).Select(Function(v) v.ToString()).FirstOrDefault(Function(v) v.StartsWith("COM7"))
        ' If the list never appeared, or does not offer COM7, the job has run once and nothing is
        ' picked.
        If Not lista.Visible OrElse voce Is Nothing Then Return
        lista.SelectedItem = voce
        Attendi(100)
        ' With ancora set, the job runs a second time now that the port is chosen. Without it, the
        ' caller goes on by itself.
        If ancora Then lavoro()
    End Sub

    ''' <summary>Picks item indice of a device list of the parameters window (Master, WebServer, all nodes, node...).</summary>
    Private Shared Sub Scegli(bottone As Button, lista As ComboBox, indice As Integer)
        bottone.PerformClick()
        ' What an index means depends on the list. In these tests Nodi_Abilitati_tx index 0 is the
        ' master and index 3 is node 1, and Nodi_Abilitati_rx index 2 reads node 1.
        lista.SelectedIndex = indice
        Attendi(100)
    End Sub

    Private Shared Function Griglia(g As DataGridView, colonna As String) As String()
        ' Reads the DataTable bound to the grid, not its cells, so hidden columns can be read too
        ' and rows come in table order. The CType fails if DataSource is not a DataTable.
        Return CType(g.DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(r) r(colonna).ToString()).ToArray()
    End Function

    ''' <summary>Node 1 gets a REL-02 (IDs 1-4) and an alarm unit (IDs 5-8, SIC-ELMO unless told), with one action on relay 1, as Form_Mappe saves them.</summary>
    Private Shared Sub Periferiche(Optional ingressi As String = "SIC-ELMO-I", Optional centrale As String = "SIC-ELMO-C")
        Dim ds As New DatiDataSet(), periferiche As New PerifericheTableAdapter(), azioni As New AzioneTableAdapter()
        ' Turns node number "1" into the node's database ID, which is what the Nodo column of
        ' Periferiche holds.
        Dim nodo = New NodoTableAdapter().RestituisceID_NODO("1")
        For Each p In {({1, "REL-02", "Luce sala grande"}), ({2, "REL-02", "Luce cucina"}), ({3, "REL-02-I1", "Pulsante 1"}), ({4, "REL-02-I2", "Pulsante 2"}),
                       ({5, ingressi, "Centrale"}), ({6, ingressi, "Centrale"}), ({7, ingressi, "Centrale"}), ({8, centrale, "Centrale"})}
            ' Peripherals 1 to 4 get Attuatore 1 and 5 to 8 get 5. For example, p(0)=6 gives 5,
            ' and Posizione_X 600 spaces the icons 100 apart.
            Riga(ds.Periferiche, "Nodo", nodo, "Numero", p(0), "Tipo", p(1), "Descrizione", p(2), "Attuatore", If(CInt(p(0)) < 5, 1, 5), "Posizione_X", 100 * CInt(p(0)), "Posizione_Y", 100)
        Next
        ' Saved before the action, because the action row needs the database ID of peripheral 1,
        ' which exists only after this Update.
        periferiche.Update(ds.Periferiche)
        ' Nodo and Periferica hold numbers (node 1, peripheral 1), while ID_Periferica holds the
        ' database ID just looked up.
        Riga(ds.Azione, "Nodo", 1, "Periferica", 1, "Dato_H", "RL ON/OFF", "Dato_L", "00:05", "ID_Periferica", periferiche.Periferiche_Presenti_Nodo_Numero(nodo, 1))
        azioni.Update(ds.Azione)
    End Sub

    ''' <summary>Node 1 as the database holds it: its parameters, its peripherals and their actions.</summary>
    Private Shared Function Archivio() As String()
        Dim nodo = New NodoTableAdapter().EstraiParametroNodo("1").Rows(0)
        Dim periferiche = New PerifericheTableAdapter().Periferiche_Presenti_Nodo(CInt(nodo("ID_Nodo"))).Rows.Cast(Of DataRow)
        ' The first entry is seven node fields joined by "/". Next come the peripherals ordered by
        ' Numero, for example "1/REL-02/Luce sala grande/1", then every action row. Comparing two
        ' such arrays shows whether a write and a read left the database unchanged.
        Return {String.Join("/", "Descrizione Tipo_Nodo A_In1 A_In2 Allarme_1 Allarme_4 Out_2".Split(" "c).Select(Function(c) nodo(c).ToString()))}.Concat(
            periferiche.OrderBy(Function(p) p("Numero")).Select(Function(p) String.Join("/", p("Numero"), p("Tipo"), p("Descrizione"), p("Attuatore")))).Concat(
            New AzioneTableAdapter().GetData().Rows.Cast(Of DataRow).Select(Function(a) String.Join("/", a("Nodo"), a("Periferica"), a("Dato_H"), a("Dato_L")))).ToArray()
    End Function

    <Fact>
    Public Sub Un_nodo_scritto_da_Form_MappeNodi_si_rilegge_uguale()
        Dim f = Mappa("ND")
        Periferiche()
        Sql("UPDATE Nodo SET Descrizione = 'Ingresso', A_In2 = 1")
        Dim scritto = Archivio()
        ' Answers Yes in advance to the confirmation questions the job asks.
        Risposta = MsgBoxResult.Yes
        Esegui(f.seriale_setup, Sub() f.Button_Scrivi_generale.PerformClick())
        Assert.Equal(260, Ricevuti("COM7").Length) ' probe, name, inputs, 250 peripheral slots, 6 labels, end
        ' The third frame of the write.
        Assert.Equal("01 05 1B 02 1D", Ricevuti("COM7")(2))

        ' Reading back overwrites the database from the node. It must give the same Archivio as
        ' before the write.
        Esegui(f.seriale_setup, Sub() f.Button_Leggi_generale.PerformClick())
        Assert.Equal(scritto, Archivio())
        Assert.Equal("Connessione riuscita! OK ", f.Messaggio.Text)
    End Sub

    <Fact>
    Public Sub Il_set_del_nodo_la_card_di_servizio_e_il_nuovo_ID_vanno_al_nodo_e_si_rileggono()
        Dim f = Mappa("ND")
        Risposta = MsgBoxResult.Yes
        Parametri(f, f.TabPage2)
        ' The new label must come back from the node in the name frame that is checked at the end.
        f.Nodo_etichetta.Text = "Ingresso"
        f.All_Button2.PerformClick()
        f.Button_salva_set.PerformClick()
        Esegui(f.seriale_setup, Sub() f.Invia_Dati.PerformClick())
        ' The card is written as 1234 and the field is cleared. Only the read that follows can
        ' refill it from the node.
        f.Seriale_card.Text = "1234"
        f.Button_scrivi_cardservice.PerformClick()
        f.Seriale_card.Text = ""
        f.Ricevi_Dati.PerformClick()
        Assert.Equal({"1", "1234"}, {f.TextBox_ID_Nodo.Text, f.Seriale_card.Text})
        f.TextBox_ID_Nodo.Text = "7"
        f.Button_ID_Nodo.PerformClick()
        ' The first three frames must come in this order. The card frame may come anywhere, and
        ' the frame for the new ID 7 must be the last one sent.
        Assert.Equal({"01 04 0A 0F", "01 14 19 49 6E 67 72 65 73 73 6F FF FF FF FF FF FF FF FF 34", "01 05 1B 02 1D"}, Ricevuti("COM7").Take(3))
        Assert.Contains(Ricevuti("COM7"), Function(r) r.StartsWith("01 09 82 02 03 00 04 D2"))
        Assert.Equal("01 05 96 07 95", Ricevuti("COM7").Last())
    End Sub

    <Fact>
    Public Sub Gli_orologi_di_nodo_e_master_rendono_l_ora_impostata()
        Dim f = Mappa("ND")
        Parametri(f, f.TabPage2)
        f.Button_ora_day.PerformClick()
        ' The date is changed after the button filled it, so the read-back can only match if the
        ' node kept what was set.
        f.Data.Text = "28/02/2026"
        Dim ora = f.Ora.Text, data = f.Data.Text
        Esegui(f.seriale_setup, Sub() f.Leggi_orario.PerformClick())
        ' A second click after Esegui. The node must still hand back the set time and date, and
        ' the button must end on "Time".
        f.Leggi_orario.PerformClick()
        Assert.Equal({ora, data, "Time"}, {f.Ora.Text, f.Data.Text, f.Leggi_orario.Text})
        Assert.Equal("01 04 5A 5F", Ricevuti("COM7").Last())
        FermaDispositivo(dispositivo)

        f = Sede("MS")
        f.Button_ora_day_master.PerformClick()
        f.Data_Master.Text = data
        f.Leggi_orario_master.PerformClick()
        f.Leggi_orario_master.PerformClick()
        Assert.Equal({ora, data}, {f.Ora_Master.Text, f.Data_Master.Text})
        ' Left(r, 11) keeps the first four bytes, "FD 0B FA 69" being 4×3−1 = 11 characters. A
        ' short frame such as "00" is kept whole.
        Assert.Equal({"FD 0B FA 69", "FD 04 FA 7D", "00", "FD 04 FA 64"}, Ricevuti("COM7").Skip(Ricevuti("COM7").Length - 4).Select(Function(r) Left(r, 11)))
    End Sub

    ''' <summary>Sinottico entry and scenario 1 ("Notte", switching relay 1 of node 1) of site 1, as the forms save them.</summary>
    Private Shared Sub SinotticoEScenario(ParamArray nodiApp() As Integer)
        For Each n In nodiApp
            ' Adds one row per value of nodiApp, all for peripheral 251 of node 1 and differing
            ' only in N_Nodo_App. Called with no values, it adds no sinottico row. The
            ' INSERT…SELECT adds one row for each Periferiche row numbered 251.
            Sql("INSERT INTO Azioni_Sinottico (Nodo, Periferica, Password, Abilita_Badge, Classe, ID_Periferica, N_Nodo_App) SELECT 1, 251, 1, 0, 'Luce', ID_Periferiche, " & n & " FROM Periferiche WHERE Numero = 251")
        Next
        ' Reuses the lowest-ID Scenari row rather than adding one. If Scenari is empty, nothing is
        ' updated, and MIN yields NULL for the INSERT below.
        Sql("UPDATE Scenari SET Descrizione = 'Notte', Tipo = 'Luce', Sede = 1 WHERE ID_Scenari = (SELECT MIN(ID_Scenari) FROM Scenari)")
        Sql("INSERT INTO Elenco_Scenari (Nodo, Periferica, Dato_H, Dato_L, ID_Scenario) SELECT 1, 251, 'RL ON', '---', MIN(ID_Scenari) FROM Scenari")
    End Sub

    <Fact>
    Public Sub Profili_abilitati_e_disabilitati_si_rileggono_nella_lista_utenti()
        Dim f = Mappa("ND")
        Risposta = MsgBoxResult.Yes
        Parametri(f, f.TabPage2)
        f.TextBox_n_profilo.Text = "5"
        f.TextBox_password.Text = "1234"
        f.CheckBox_Accessi.Checked = True
        Esegui(f.seriale_setup, Sub() f.Button_abilita_profilo.PerformClick())
        f.TabControl_SET.SelectedTab = f.TabPage3
        f.Ricevi_Dati.PerformClick()
        ' A function rather than a row, so every call reads the DataSource as it stands after the
        ' latest read. Row index 4 holds profile 5.
        Dim profilo5 = Function() CType(f.Lista_badge.DataSource, DataTable).Rows(4)
        Assert.Equal({"5", " 1234", "Accessi/----", "Illimitato"}, {"Numero_Profilo", "Tipo", "Tipo2", "Campo2"}.Select(Function(c) profilo5()(c).ToString()))

        f.TabControl_SET.SelectedTab = f.TabPage2
        f.TextBox_n_profilo.Text = "5"
        f.Button_disabilita_profilo.PerformClick()
        f.TabControl_SET.SelectedTab = f.TabPage3
        f.Ricevi_Dati.PerformClick()
        Assert.Equal({"----", "Disabilitato"}, {profilo5()("Tipo").ToString(), profilo5()("Campo2").ToString()})
        ' The list is read twice, but the icon column must be added only once.
        Assert.Single(f.Lista_badge.Columns.Cast(Of DataGridViewColumn)(), Function(c) c.Name = "Classe_imag") ' two reads, one icon column
        ' 1+2+1+250+1+1+1+250 = 507 frames in all, two blocks of 250 among them.
        Assert.Equal(1 + 2 + 1 + 250 + 1 + 1 + 1 + 250, Ricevuti("COM7").Length)
    End Sub

    <Fact>
    Public Sub Le_fasce_orarie_scritte_nel_nodo_si_rileggono()
        Dim f = Mappa("ND")
        Risposta = MsgBoxResult.Yes
        Parametri(f, f.TabPage4)
        Esegui(f.seriale_setup, Sub() f.Invia_Dati.PerformClick())
        f.Ricevi_Dati.PerformClick()
        ' The first row is the title row. The days follow, beginning with Monday, and the tenth
        ' row, index 9, shows the unset "__:__".
        Assert.Equal({"Proflo ID 1", "Lunedi", "Martedi"}, Griglia(f.Lista_profili_orari, "Numero_Profilo").Take(3))
        Assert.Equal({"", "00:00", "00:00"}, Griglia(f.Lista_profili_orari, "Entrata1").Take(3))
        Assert.Equal({"", "23:59", "23:59"}, Griglia(f.Lista_profili_orari, "Uscita2").Take(3))
        Assert.Equal("__:__", Griglia(f.Lista_profili_orari, "Entrata1")(9))

        ' A Forms Timer ticks on the UI thread, so it only runs while the users' read lets
        ' messages through. It waits for the progress bar to show progress, so the click lands
        ' mid-read, and it disposes itself so the click happens once.
        Dim t As New Timer With {.Interval = 50, .Enabled = True} ' a second time-slot read, clicked while the users are being read
        AddHandler t.Tick, Sub()
                               If Not f.Barra_par.Visible OrElse f.Barra_par.Value = 0 Then Return
                               t.Dispose()
                               f.TabControl_SET.SelectedTab = f.TabPage4
                               f.Ricevi_Dati.PerformClick()
                           End Sub
        f.TabControl_SET.SelectedTab = f.TabPage3
        f.Ricevi_Dati.PerformClick()
        Assert.Equal(3, Messaggi.Where(Function(m) m.StartsWith("ATTENZIONE")).Count()) ' the first read, the users, the second read
        ' None of the messages may name the column Numero_Profilo.
        Assert.DoesNotContain(Messaggi, Function(m) m.Contains("Numero_Profilo"))
    End Sub

    <Fact>
    Public Sub Sinottico_e_scenari_scritti_nel_nodo_si_rileggono()
        Dim f = Mappa("ND")
        SinotticoEScenario(1)
        Risposta = MsgBoxResult.Yes
        Parametri(f, f.TabPage1)
        Esegui(f.seriale_setup, Sub() f.Invia_Dati.PerformClick())
        f.Ricevi_Dati.PerformClick()
        ' Descrizione is trimmed, so padding in the stored text does not matter. Password and
        ' Abilita_Badge come back as True and False.
        Assert.Equal({"Out 1/1/251/Luce/True/False"}, CType(f.Lista_Periferiche_Sinottico.DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(r) String.Join("/", r("Descrizione").ToString().Trim(), r("Nodo"), r("Periferica"), r("Classe"), r("Password"), r("Abilita_Badge"))))

        f.TabControl_SET.SelectedTab = f.TabPage5
        f.Invia_Dati.PerformClick()
        f.Ricevi_Dati.PerformClick()
        Assert.Equal({"Notte", "Out 1"}, Griglia(f.Lista_Scenario, "Descrizione")) ' the scenario, then its action
        ' 1+50+1+50+1+40+1+40 = 184 frames: a write and a read of the sinottico tab, then a write
        ' and a read of the scenario tab.
        Assert.Equal(1 + 50 + 1 + 50 + 1 + 40 + 1 + 40, Ricevuti("COM7").Length)

        ' The archived scenario shows its password on and its badge off.
        Sql("UPDATE Scenari SET Password = 1 WHERE Descrizione = 'Notte'")
        ' Loads the scenarios from the database, not from the node. A Password of 1 shows as
        ' "PASS-ATTIVA" and the badge column is left empty.
        f.Button_scen_archiviati.PerformClick()
        Assert.Equal({"Notte", "PASS-ATTIVA", ""}, {Griglia(f.Lista_Scenario, "Descrizione")(0), Griglia(f.Lista_Scenario, "Campo1")(0), Griglia(f.Lista_Scenario, "Abilita_Badge")(0)})
        Assert.Single(f.Lista_Scenario.Columns.Cast(Of DataGridViewColumn)(), Function(c) c.Name = "Classe_imag") ' two loads, one icon column
    End Sub

    <Fact>
    Public Sub Gli_archivi_azzerati_e_l_archivio_letto_dal_nodo()
        Dim f = Mappa("ND")
        Risposta = MsgBoxResult.Yes
        Parametri(f, f.TabPage2)
        Esegui(f.seriale_setup, Sub() f.Button_azzera_Archivi.PerformClick())
        Assert.Equal("Memoria Azzerata !!", f.Messaggio.Text)
        ' 1+250+5+250+40+50+150+6+1 = 753 frames for a reset.
        Assert.Equal(1 + 250 + 5 + 250 + 40 + 50 + 150 + 6 + 1, Ricevuti("COM7").Length)
        f.TabControl_SET.SelectedTab = f.TabPage7
        f.Ricevi_Dati.PerformClick()
        ' Chars 12–16 of a frame are its fifth and sixth bytes. The 250 history reads must ask, in
        ' order, for &HC000 + 64·p: p=0 gives "C0 00", p=1 gives "C0 40", p=249 gives "FE 40".
        Assert.Equal(Enumerable.Range(0, 250).Select(Function(p) (&HC000 + p * 64).ToString("X4").Insert(2, " ")), Ricevuti("COM7").Skip(Ricevuti("COM7").Length - 250).Select(Function(r) r.Substring(12, 5)))
        Assert.Equal({"N"}, Griglia(f.Lista_storico, "Numero_Movimento")) ' the title row only: a blank node has no movements
    End Sub

    <Fact>
    Public Sub Sinottico_e_scenari_vanno_al_master_e_ai_nodi_dietro_di_lui_e_si_rileggono()
        Dim f = Sede("MS")
        ' Two sinottico rows for peripheral 251, with N_Nodo_App 250 and 1.
        SinotticoEScenario(250, 1)
        Risposta = MsgBoxResult.Yes
        Dim sinottico = Function() CType(f.Lista_Periferiche_Sinottico.DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(r) String.Join("/", r("Descrizione").ToString().Trim(), r("Nodo"), r("Periferica"), r("Classe")))
        f.TabControl_SET.SelectedTab = f.TabPage1
        f.Button_Sinottico_archivio.PerformClick()
        Scegli(f.Invia_Dati, f.Nodi_Abilitati_tx, 0) ' Master
        Scegli(f.Invia_Dati, f.Nodi_Abilitati_tx, 3) ' node 1
        Scegli(f.Ricevi_Dati, f.Nodi_Abilitati_rx, 0)
        ' The master's list must hold at least these entries. Other entries, such as those of the
        ' other alarms, may come too.
        Assert.Subset(sinottico().ToHashSet(), New HashSet(Of String) From {"Out 1/1/251/Luce", "Nodo - 1///Azioni-Scen", "Allarme 4///Azioni-Scen"})
        Scegli(f.Ricevi_Dati, f.Nodi_Abilitati_rx, 2)
        Assert.Equal({"Out 1/1/251/Luce"}, sinottico())
        Assert.Equal("Lista SINOTTICO dal - NODO 1", f.Label_sinottico.Text)
        ' After two reads there must be exactly three columns whose names end in "_imag".
        Assert.Equal(3, f.Lista_Periferiche_Sinottico.Columns.Cast(Of DataGridViewColumn).Count(Function(c) c.Name.EndsWith("_imag"))) ' the icon columns, once after two reads

        f.TabControl_SET.SelectedTab = f.TabPage5
        Scegli(f.Invia_Dati, f.Nodi_Abilitati_tx, 0)
        Scegli(f.Invia_Dati, f.Nodi_Abilitati_tx, 3)
        Scegli(f.Ricevi_Dati, f.Nodi_Abilitati_rx, 0)
        Assert.Equal({"Notte", "Out 1"}, Griglia(f.Lista_Scenario, "Descrizione"))
        ' Clearing the grid means that only a fresh read from node 1 can fill it again.
        f.Lista_Scenario.DataSource = Nothing
        Scegli(f.Ricevi_Dati, f.Nodi_Abilitati_rx, 2)
        Assert.Equal({"Notte", "Out 1"}, Griglia(f.Lista_Scenario, "Descrizione"))
        Assert.Contains(Ricevuti("COM7"), Function(r) r.StartsWith("FD 48 FA BE 01 40 5A 80")) ' scenario 1 to node 1 through the master

        ' Twenty nodes all go to the master, and a label longer than its 16 bytes is cut.
        Sql("WITH RECURSIVE n(i) AS (SELECT 2 UNION ALL SELECT i + 1 FROM n WHERE i < 20) INSERT INTO Nodo (Numero, Descrizione, Sedi) SELECT i, 'Nodo - ' || i, 1 FROM n")
        ' An 18-character label, two characters longer than the 16 that fit.
        Sql("UPDATE Nodo SET Allarme_4 = 'Allarme di prova 4' WHERE Numero = 1")
        f.TabControl_SET.SelectedTab = f.TabPage1
        Scegli(f.Invia_Dati, f.Nodi_Abilitati_tx, 0)
        Dim trame = Ricevuti("COM7")
        ' The first 6 bytes take 18 characters, and 20 bytes take 20×3−1 = 59, so nodes 1 to 20
        ' must follow the header as the bytes 01 to 14.
        Assert.Equal(String.Join(" ", Enumerable.Range(1, 20).Select(Function(n) n.ToString("X2"))), trame.Last(Function(r) r.StartsWith("FD 46 FA 50 7C C0")).Substring(18, 59))
        ' From char 162, the 55th byte on, the frame must end with the first 16 characters
        ' "Allarme di prova", without " 4".
        Assert.Equal(String.Join(" ", "Allarme di prova".Select(Function(c) AscW(c).ToString("X2"))), trame.Last(Function(r) r.StartsWith("FD 46 FA 50 89 80")).Substring(162))
    End Sub

    ''' <summary>Form_Mappe of node 1, opened from Form_MappeNodi's "Periferiche" button.</summary>
    Private Function Mappe(f As Form_MappeNodi) As Form_Mappe
        f.Button_Aggiorna.PerformClick()
        ' The button opens Form_Mappe itself, so the form is found among the open forms, and First
        ' fails if none opened. It is added to aperte so Dispose closes it.
        Dim m = Application.OpenForms.OfType(Of Form_Mappe)().First()
        aperte.Add(m)
        Attendi(300)
        Return m
    End Function

    ''' <summary>Clicks the map icon of peripheral numero of node 1.</summary>
    Private Shared Sub Icona(m As Form_Mappe, numero As Integer)
        ' The icon is named "Icona" plus the peripheral's database ID, not its number, so the ID
        ' is looked up from node 1 and numero.
        Dim c = m.Controls("Icona" & New PerifericheTableAdapter().Periferiche_Presenti_Nodo_Numero(New NodoTableAdapter().RestituisceID_NODO("1"), numero).ToString())
        c.Select()
        ' The map handles the mouse-down of a left click, which is reached through the protected
        ' OnMouseDown.
        Evento(c, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
        Attendi(100)
    End Sub

    ''' <summary>Form_Mappe of node 1 with peripheral numero tested through the master: its icon clicked, the master test asked
    ''' for, the port picked in the list, the test pressed.</summary>
    Private Function ProvaDalMaster(numero As Integer) As Form_Mappe
        Dim f = Mappa("MS")
        Periferiche()
        Dim m = Mappe(f)
        Icona(m, numero)
        ' With ancora False, the master test click only leads to the port pick. The test is
        ' started by the separate click on Button_test.
        Esegui(m.seriale_setup, Sub() m.Button_test_master.PerformClick(), False)
        m.Button_test.PerformClick()
        Return m
    End Function

    ''' <summary>Form_Mappe of node 1, written to the node stand-in, in test mode on peripheral numero.</summary>
    Private Function ProvaDalNodo(numero As Integer) As Form_Mappe
        Dim f = Mappa("ND")
        Periferiche()
        Risposta = MsgBoxResult.Yes
        Esegui(f.seriale_setup, Sub() f.Button_Scrivi_generale.PerformClick())
        Dim m = Mappe(f)
        Icona(m, numero)
        m.Button_test.PerformClick()
        Return m
    End Function

    ''' <summary>Switches relay 1 of node 1 on from Form_Mappe through the master.</summary>
    Private Function AccendiRelè() As Form_Mappe
        ' Relay 1 of node 1 is tested as peripheral 251 through the master.
        Dim m = ProvaDalMaster(251)
        m.Dato_H_Edit_Test.SelectedIndex = 0 ' RL ON
        Clicca(m.Label_1_invio_avanz)
        Return m
    End Function

    <Fact>
    Public Sub Stato_e_comandi_di_una_periferica_dal_nodo()
        Dim m = ProvaDalNodo(1)
        m.Ricevi_invia_periferiche.PerformClick()
        Assert.Equal({"Tipo: REL-02", "Connessione riuscita! OK "}, {m.Label_Parametro2A.Text, m.Messaggio.Text})
        m.Dato_H_Edit_Test.SelectedIndex = 1 ' RL OFF
        Clicca(m.Label_1_invio_avanz)
        Assert.Equal("Comando inviato !!!", m.Messaggio.Text)
        ' The last three frames.
        Assert.Equal({"01 05 6E 01 6B", "01 04 0A 0F", "01 08 41 01 01 02 FF B5"}, Ricevuti("COM7").Skip(Ricevuti("COM7").Length - 3))
    End Sub

    <Fact>
    Public Sub Stato_e_comandi_di_un_relè_dal_master()
        Dim m = AccendiRelè()
        Attendi(4100) ' the form takes no new reading for 4 s
        m.Ricevi_invia_periferiche.PerformClick()
        Assert.Equal({"Tipo: REL1NODO", "Relè - 1 Acceso"}, {m.Label_Parametro2A.Text, m.Label_Parametro3A.Text})
        Assert.Equal({"FD 0A FA 6E 01 0A 01 FB 01 FF", "00", "FD 0A FA 6E 01 1E 01 FB FA FF"}, Ricevuti("COM7").Skip(Ricevuti("COM7").Length - 3))
    End Sub

    <Fact>
    Public Sub Lo_storico_del_master_registra_il_relè_acceso()
        AccendiRelè()
        ' The Form_MappeNodi that Mappa opened inside AccendiRelè.
        Dim f = aperte.OfType(Of Form_MappeNodi)().First()
        f.Master_sede_1.PerformClick()
        Risposta = MsgBoxResult.Yes
        Parametri(f, f.TabPage7)
        Scegli(f.Ricevi_Dati, f.Nodi_Abilitati_rx, 0)
        ' Row 0 is the title row, so row 1 is the first movement.
        Dim movimento = CType(f.Lista_storico.DataSource, DataTable).Rows(1)
        Assert.Equal({"1", "00/00/2000", "Out 1", "1", "Nodo - 1"}, {"Numero_Movimento", "Data", "Campo6", "Nodo", "Descrizione"}.Select(Function(c) movimento(c).ToString()))
        ' The master's history is asked for in 125 frames.
        Assert.Equal(125, Ricevuti("COM7").Count(Function(r) r.StartsWith("FD 05 FA 4B")))
    End Sub

    <Fact>
    Public Sub Il_test_dal_vivo_legge_gli_stati_e_le_trame_del_master()
        AccendiRelè()
        Dim f = aperte.OfType(Of Form_MappeNodi)().First()
        f.Master_sede_1.PerformClick()
        f.Button_test_nodi.PerformClick()
        Attendi(3000, Function() File.ReadAllText("COM7.log").Contains("> FA 0C"))
        Attendi(1500)
        Assert.Equal({1, 0}, {Stato_Nodi(1), Stato_Nodi(2)}) ' relay 1 of node 1 on, node 2 at rest
        Assert.Contains("> FA 0C 01 01 00 00 00 00 00 00 0F 00", File.ReadAllLines("COM7.log"))
        Assert.Equal(5, Ricevuti("COM7").Count(Function(r) r.StartsWith("FD 05 FA 46")))
        dispositivo.StandardInput.WriteLine("disturbo") ' a stray byte on the line
        dispositivo.StandardInput.WriteLine("allarme 1 2") ' input 2 of node 1 trips
        ' Waits for the alarm panel to turn blue, then checks which node and alarm it names.
        Attendi(3000, Function() f.Panel_allarmi.BackColor = Drawing.Color.Blue)
        Assert.Equal({"Nodo - 1", "Allarme 2"}, {f.Testo_allarme_nodo.Text, f.Testo_allarme_tipo.Text})
        dispositivo.StandardInput.WriteLine("ripristino 1 2")
        Attendi(3000, Function() f.Panel_allarmi.BackColor = Drawing.Color.Gainsboro)
        Assert.Equal(Drawing.Color.Gainsboro, f.Panel_allarmi.BackColor)
        f.Master_sede_1.PerformClick() ' the site's panel again, to stop the test
        f.Button_test_nodi.PerformClick()
    End Sub

    <Fact>
    Public Sub Il_pannello_della_centrale_esclude_ingressi_inserisce_settori_e_cambia_codici()
        Dim m = ProvaDalMaster(8)
        Assert.Equal({"ELIOS", "True"}, {m.Centrale_tipo.Text, m.Panel_Allarmi.Visible.ToString()})
        ' Input 3 on the panel is index 2 of Ingressi_All_esclusi, and sector S2 is index 1 of
        ' Settori_inseriti, so both arrays count from zero.
        Clicca(m.Panel_Allarmi.Controls("Stato_ingresso3"))
        Clicca(m.GroupBox_area_1.Controls("Stato_insS2"))
        Attendi(4100)
        m.Ricevi_invia_allarmi.PerformClick()
        Assert.Equal({True, True, False}, {Ingressi_All_esclusi(2), Settori_inseriti(1), Settori_inseriti(0)})
        Clicca(m.PictureBox_chiave_sic)
        m.TextBox_pwb.Text = "123456"
        m.ComboBox_utente_sic.SelectedIndex = 0
        Assert.Equal({"FD 0A FA 6E 01 0A 01 08 06 03", "FD 0A FA 6E 01 0A 01 08 02 02"}, Ricevuti("COM7").Where(Function(r) r.StartsWith("FD 0A FA 6E")).Take(2))
        ' The six digits "123456" must appear in the frame as the bytes 12 34 56.
        Assert.Contains("FD 0D FA D2 01 05 01 08 00 01 12 34 56", Ricevuti("COM7"))
    End Sub

    <Fact>
    Public Sub Gli_strumenti_ID_trovano_resettano_e_riassegnano_una_periferica()
        Dim m = ProvaDalNodo(2)
        m.Rileva_Periferiche.PerformClick()
        m.Reset_ID_Periferica.PerformClick()
        m.Rileva_Periferiche.PerformClick()
        m.Cambia_ID_Periferica.PerformClick()
        ' Waits up to 8 s for the form's ID assignment timer to stop before detecting again.
        Attendi(8000, Function() Not m.Timer_Assegna_ID_Periferiche.Enabled)
        m.Rileva_Periferiche.PerformClick()
        ' From the third message on: the reset peripheral shows the factory default, and after
        ' reassignment ID 2 is not found.
        Assert.Equal({"ID default di Fabbrica ", "Periferica REL-02 ID 2     Non trovata !!"}, Messaggi.Skip(2))
        ' Two ID frames: the reset first, then the reassignment.
        Assert.Equal({"01 06 78 02 00 7D", "01 06 78 00 02 7D"}, Ricevuti("COM7").Where(Function(r) r.StartsWith("01 06 78")))
        Assert.Equal("> 01 05 01 01 04", File.ReadAllLines("COM7.log").Last()) ' REL-02 of group 1 back at ID 2
    End Sub

    <Fact>
    Public Sub Il_test_di_uno_scenario_va_al_master_e_al_nodo()
        Sede("MS")
        ' No arguments: only scenario 1, with no sinottico rows.
        SinotticoEScenario()
        Dim s = Apri(Of Form_Scenari)()
        Clicca(CType(s.Controls("Button_tipo1"), Button))
        ' Through the master, the scenario test sends only these two frames.
        Assert.Equal({"00", "FD 05 FA 96 00"}, Ricevuti("COM7"))
        Assert.Equal("Comando inviato con successo !", s.Messaggio.Text)
        FermaDispositivo(dispositivo)
        Dim f = Mappa("ND")
        SinotticoEScenario()
        Esegui(f.seriale_setup, Sub() f.Button_Leggi_generale.PerformClick(), False)
        s = Apri(Of Form_Scenari)()
        Clicca(CType(s.Controls("Button_tipo1"), Button))
        Assert.Equal({"01 04 0A 0F", "01 0B B4 00 00 00 00 01 FF FF BF"}, Ricevuti("COM7").Skip(Ricevuti("COM7").Length - 2))
        Assert.Equal("Comando inviato con successo !", s.Messaggio.Text)
    End Sub

    <Fact>
    Public Sub Senza_risposta_il_nodo_non_perde_l_archivio()
        Dim f = Mappa("XX")
        Periferiche()
        Dim prima = Archivio()
        Risposta = MsgBoxResult.Yes
        Esegui(f.seriale_setup, Sub() f.Button_Leggi_generale.PerformClick())
        ' The failed read must leave the default label "Nodo Generico - 1" and the database as it
        ' was.
        Assert.Equal({"Connessione non riuscita! Riprovare", "Nodo Generico - 1"}, {f.Messaggio.Text, f.Label_ID_nodo.Text})
        Assert.Equal(prima, Archivio())
    End Sub

    <Fact>
    Public Sub Una_risposta_corta_della_centrale_e_un_errore()
        Dim f = Mappa("ND")
        Periferiche("LUX-DIM", "LUX-DIM")
        Risposta = MsgBoxResult.Yes
        Esegui(f.seriale_setup, Sub() f.Button_Scrivi_generale.PerformClick())
        Sql("UPDATE Periferiche SET Tipo = CASE Numero WHEN 8 THEN 'SIC-ELMO-C' ELSE 'SIC-ELMO-I' END WHERE Numero BETWEEN 5 AND 8")
        Dim m = Mappe(f)
        Icona(m, 8)
        m.Button_test.PerformClick()
        Assert.Equal("La Centrale non Risponde !!! Riprovare", m.Messaggio.Text)
        Assert.StartsWith("> 01 08 ", File.ReadAllLines("COM7.log").Last()) ' 8 bytes of a LUX-DIM where the form waits 36
    End Sub

    <Fact>
    Public Sub Un_apparato_di_altro_tipo_non_riceve_lavori_del_nodo()
        Dim f = Mappa("MS")
        Esegui(f.seriale_setup, Sub() f.Button_Leggi_generale.PerformClick(), False)
        Assert.Equal("Apparato non compatibile !!!! ", f.Messaggio.Text)
        Assert.Empty(Ricevuti("COM7"))
    End Sub

    <Fact>
    Public Sub Il_set_del_WebServer_passa_dal_Master_Lan_e_si_rilegge()
        Dim f = Sede("LAN")
        Risposta = MsgBoxResult.Yes
        f.Porta_posta.Text = "587"
        f.Button_salva_web.PerformClick()
        ' Index 1 is the WebServer. Its set is written and read back through the LAN master.
        Scegli(f.Invia_Dati, f.Nodi_Abilitati_tx, 1)
        Scegli(f.Ricevi_Dati, f.Nodi_Abilitati_rx, 1)
        Assert.Contains(CType(f.Lista_Set_Master.DataSource, DataTable).Rows.Cast(Of DataRow), Function(r) r.ItemArray.Contains("Porta 587"))
        ' Counts log lines that start "> FD " and end " 00". The comment says 48 frames to FC,
        ' written and read, each echoed first.
        Assert.Equal(48, File.ReadAllLines("COM7.log").Count(Function(l) l.StartsWith("> FD ") AndAlso l.EndsWith(" 00"))) ' each frame to FC, written and read, echoed first
        ' The master's set, index 0, is read into the same grid.
        Scegli(f.Ricevi_Dati, f.Nodi_Abilitati_rx, 0) ' the master's set, in the same list
        Assert.Single(f.Lista_Set_Master.Columns.Cast(Of DataGridViewColumn)(), Function(c) c.Name = "Classe_imag") ' two reads, one icon column
    End Sub

End Class
