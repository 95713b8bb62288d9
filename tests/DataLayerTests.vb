Imports WelneRen.DatiDataSetTableAdapters

''' <summary>The TableAdapters on a fresh Dati.mdb, called the way the forms call them.</summary>
Public Class DataLayerTests

    ''' <summary>
    ''' xUnit builds a new instance of the test class for each test, so FreshFolder runs again
    ''' before every test and no test depends on the rows another test left behind.
    ''' </summary>
    Public Sub New()
        FreshFolder()
    End Sub

    ''' <summary>Node 1 of site 1 with its alarm input (Numero 0) and relay (251), a group of two bus peripherals (1, 2) and a panel (3), and one action on peripheral 1.</summary>
    Private Shared Function NodoConPeriferiche(ByVal ds As DatiDataSet) As Integer
        ' The node is saved before any peripheral because each peripheral row needs the node's
        ' database ID, and that ID exists only after Update has inserted the node.
        Dim nodi As New NodoTableAdapter(), periferiche As New PerifericheTableAdapter(), azioni As New AzioneTableAdapter()
        Riga(ds.Nodo, "Numero", 1, "Sedi", 1, "Descrizione", "Nodo - 1", "A_In1", False)
        nodi.Update(ds.Nodo)
        ' The lookup is by node number, passed here as the text "1", and it returns the generated
        ' ID that the peripheral rows point to.
        Dim idNodo As Integer = nodi.RestituisceID_NODO("1")
        ' Numero 0 and 251 are the node's own input and relay, which the bus numbering checks
        ' later expect to be left out.
        Riga(ds.Periferiche, "Nodo", idNodo, "Numero", 0, "Tipo", "AL1NODO", "Descrizione", "Allarme 1")
        Riga(ds.Periferiche, "Nodo", idNodo, "Numero", 251, "Tipo", "REL1NODO", "Descrizione", "Out 1")
        ' Attuatore puts peripherals 1 and 2 in group 1 and the panel (3) in group 2, so deleting
        ' group 1 later removes two rows and keeps three.
        Riga(ds.Periferiche, "Nodo", idNodo, "Numero", 1, "Tipo", "REL-02", "Descrizione", "Luce", "Attuatore", 1)
        Riga(ds.Periferiche, "Nodo", idNodo, "Numero", 2, "Tipo", "REL-02", "Descrizione", "Luce 2", "Attuatore", 1)
        Riga(ds.Periferiche, "Nodo", idNodo, "Numero", 3, "Tipo", "SIC-ELMO-C", "Descrizione", "Centrale", "Attuatore", 2)
        periferiche.Update(ds.Periferiche)
        ' The action stores node and peripheral by number (1, 1), plus the peripheral's ID, which
        ' can only be looked up after the peripherals have been saved.
        Riga(ds.Azione, "Nodo", 1, "Periferica", 1, "Dato_H", "ON", "ID_Periferica", periferiche.Periferiche_Presenti_Nodo_Numero(idNodo, 1))
        azioni.Update(ds.Azione)
        ' Refilling replaces the caller's rows with the database's, generated keys included, so
        ' FindBy and Max on IDs work for the caller.
        nodi.Fill(ds.Nodo)
        periferiche.Fill(ds.Periferiche)
        azioni.Fill(ds.Azione)
        Return idNodo
    End Function

    <Fact>
    Public Sub Ogni_tabella_si_carica_dal_database_nuovo_con_le_righe_di_fabbrica()
        Dim ds As New DatiDataSet()
        ' These are the expected factory row counts; a table that is not listed here is expected
        ' to be empty.
        Dim attese As New Dictionary(Of String, Integer) From {{"Setup", 1}, {"Orario_Accessi", 5}, {"Gsm_Gestori", 5}, {"Gsm_Ingressi", 8},
            {"Gsm_Uscite", 4}, {"Azioni_Gsm", 20}, {"Azioni_Gsm_Interne", 10}, {"Sicurezza_Ingressi", 8}, {"Sicurezza_Settori", 4}, {"Sedi", 10}, {"Scenari", 40}}
        ' The adapters are held as Object and called late-bound, because the generated
        ' TableAdapters share no interface that exposes Fill and GetData.
        For Each adapter As Object In New Object() {New NodoTableAdapter(), New PerifericheTableAdapter(), New AzioneTableAdapter(),
                New Elenco_ScenariTableAdapter(), New ScenariTableAdapter(), New PersonaleTableAdapter(), New Orario_AccessiTableAdapter(),
                New Sicurezza_IngressiTableAdapter(), New Sicurezza_SettoriTableAdapter(), New Gsm_GestoriTableAdapter(), New Gsm_UsciteTableAdapter(),
                New Azioni_GsmTableAdapter(), New SediTableAdapter(), New Azioni_SinotticoTableAdapter(), New ImpiantiTableAdapter(),
                New Gsm_IngressiTableAdapter(), New SetupTableAdapter(), New Azioni_Gsm_InterneTableAdapter()}
            ' The table name comes from the adapter's class name; for example,
            ' Gsm_GestoriTableAdapter gives Gsm_Gestori, so each adapter must be named after its
            ' DataTable.
            Dim tabella = ds.Tables(adapter.GetType().Name.Replace("TableAdapter", ""))
            adapter.Fill(tabella)
            Assert.Equal(If(attese.ContainsKey(tabella.TableName), attese(tabella.TableName), 0), tabella.Rows.Count)
            ' GetData builds a new table through a second query path, and its row count must agree
            ' with the filled table.
            Assert.Equal(tabella.Rows.Count, adapter.GetData().Rows.Count)
        Next
        Dim servizio As New DataSet1()
        ' Fill returns the number of rows it added, which is 0 for the separate Servizio table.
        Assert.Equal(0, New DataSet1TableAdapters.ServizioTableAdapter() With {.ClearBeforeFill = True}.Fill(servizio.Servizio))

        ' Typed values come back: times, flags, and the carrier that Setup names.
        Assert.Equal(New TimeSpan(23, 59, 0), ds.Orario_Accessi(0).Lunedi_uscita.TimeOfDay)
        ' The untyped indexer is used because the typed property throws StrongTypingException on
        ' DBNull; the second profile has no Monday entry time.
        Assert.True(IsDBNull(ds.Orario_Accessi(1)("Lunedi_entrata")))
        Assert.Equal("Disabilitato", ds.Orario_Accessi(4).Etichetta)
        Assert.True(ds.Sedi(0).Lan_allarmi)
        ' Index 39 is the last of the 40 factory scenarios, numbered 40.
        Assert.Equal("Non in Uso", ds.Scenari(39).Tipo)
        Assert.Equal(40, ds.Scenari(39).Numero)
        ' The Gestore value in Setup's only row is used as the key into Gsm_Gestori.
        Assert.Equal("Nessun Gest", New Gsm_GestoriTableAdapter().Gestori_SelGetDataBy(ds.Setup(0).Gestore).Rows(0)("Nome"))
        Assert.Equal("TIM", New Gsm_GestoriTableAdapter().Gestori_SelGetDataBy(2).Rows(0)("Nome"))
        ' The output name is looked up by output number 3.
        Assert.Equal("Out3", New Gsm_UsciteTableAdapter().Restituisce_nome_uscita(3))
    End Sub

    <Fact>
    Public Sub Update_inserisce_modifica_e_cancella_le_righe()
        Dim ds As New DatiDataSet()
        Dim impianti As New ImpiantiTableAdapter()
        ' The second row leaves Installatore unset, so inserting with a null optional column is
        ' also covered.
        Riga(ds.Impianti, "Impianto", "Casa", "Codice", 11, "Installatore", "Rossi")
        Riga(ds.Impianti, "Impianto", "Ufficio", "Codice", 12)
        impianti.Update(ds.Impianti)
        impianti.Fill(ds.Impianti)
        ' On a fresh database the generated IDs start at 1, so two inserts give 1 and 2.
        Assert.Equal({1, 2}, ds.Impianti.Select(Function(r) r.ID_Impianti))

        ' A change, a delete and an insert go to the database in one Update; each row is sent
        ' according to its RowState.
        ds.Impianti.FindByID_Impianti(1).Localita = "Roma"
        ds.Impianti.FindByID_Impianti(2).Delete()
        Riga(ds.Impianti, "Impianto", "Negozio", "Codice", 13)
        impianti.Update(ds.Impianti)
        impianti.Fill(ds.Impianti)
        ' After the refill, Casa (ID 1) and Negozio (ID 3) remain, and the deleted Ufficio is
        ' gone.
        Assert.Equal({"Casa", "Negozio"}, ds.Impianti.Select(Function(r) r.Impianto))
        Assert.Equal("Roma", impianti.Codice_GetDataBy(11).Rows(0)("Localita"))
        ' Code 12 belonged to the deleted row, so the lookup finds nothing.
        Assert.Equal(0, impianti.Codice_GetDataBy(12).Rows.Count)

        ' A time set as text by the forms is stored and read back as a time.
        Dim orari As New Orario_AccessiTableAdapter()
        orari.Fill(ds.Orario_Accessi)
        ' Text is assigned to a Date column through the untyped indexer, so the column converts
        ' "08:30" to a date-time value before Update stores it.
        ds.Orario_Accessi(1)("Lunedi_entrata") = "08:30"
        orari.Update(ds.Orario_Accessi)
        ' Only TimeOfDay is compared, because the date part comes from the conversion and is not
        ' fixed; ID 2 is the second factory profile.
        Assert.Equal(New TimeSpan(8, 30, 0), CDate(orari.AccessiorarioGetData(2).Rows(0)("Lunedi_entrata")).TimeOfDay)
    End Sub

    <Fact>
    Public Sub Le_ricerche_su_nodi_e_periferiche_trovano_o_restituiscono_Nothing()
        Dim ds As New DatiDataSet()
        Dim nodi As New NodoTableAdapter(), periferiche As New PerifericheTableAdapter()
        ' On an empty Nodo table the scalar query yields Nothing rather than 0.
        Assert.Null(nodi.Nodo_Max_Num())
        Dim idNodo = NodoConPeriferiche(ds)

        ' The node number is passed as an Integer here instead of text; there is no node 2, so the
        ' result is Nothing.
        Assert.Null(nodi.RestituisceID_NODO(2))
        Assert.Equal(1, CInt(nodi.Nodo_Max_Num()))
        Assert.Equal(1, CInt(nodi.RestituisceNumero_Nodo(idNodo)))
        Assert.Equal("Nodo - 1", nodi.Estrai_Descrizione(CByte(1)))
        Assert.Equal(1, nodi.Nodi_appartine_sede_GetDataBy(1).Rows.Count)
        Assert.Equal(0, nodi.Nodi_appartine_sede_GetDataBy(2).Rows.Count)
        ' The method returns a typed NodoDataTable rather than a plain DataTable.
        Assert.IsType(Of DatiDataSet.NodoDataTable)(nodi.Get_Nodi_Esistenti())

        ' Bus numbering leaves out the node's own inputs (0) and relays (251, 252).
        Assert.Equal(3, CInt(periferiche.PerifericaUltimoNumero(idNodo)))
        Assert.Equal(3, CInt(periferiche.Periferiche_Presenti_N_Totale(idNodo)))
        Assert.Equal({1, 2, 3}, periferiche.PeriferichesulBusNodo(idNodo).Select(Function(r) CInt(r.Numero)))
        ' For node ID 0, which has no peripherals, the next free number worked out as result + 1
        ' comes to 1.
        Assert.Equal(1, CInt(periferiche.PerifericaUltimoNumero(0) + 1))
        ' The maximum ID from the database matches the highest ID in the rows the helper refilled.
        Assert.Equal(ds.Periferiche.Max(Function(r) r.ID_Periferiche), CInt(periferiche.Periferiche_Max_ID()))
        ' The result is read through .Value, so a result with no value would throw here instead of
        ' failing the comparison.
        Assert.Equal(2, periferiche.Num_Libera_cambio_ID_Query(idNodo, "2", 3.0).Value)
        Assert.Equal(0, periferiche.Num_Libera_cambio_ID_Query(idNodo, "4", 6.0).Value)
        ' The two rows returned are the peripherals whose Attuatore is 1, that is, numbers 1 and
        ' 2.
        Assert.Equal(2, periferiche.Periferica_Gruppo_delete(idNodo, 1).Rows.Count)

        ' Lookups by peripheral and node number.
        Assert.Equal("Luce 2", periferiche.EstraiDescrizionePeriferica(2, 1))
        ' The numbers are passed as text here and as integers in the next call; an unknown
        ' peripheral gives Nothing.
        Assert.Equal("SIC-ELMO-C", periferiche.Estrai_Tipo("3", "1"))
        Assert.Null(periferiche.Estrai_Tipo(9, 1))
        Assert.Null(periferiche.Periferiche_Presenti_Nodo_Numero(idNodo, 9))
        ' One row joins the node's description with the peripheral's description and type.
        Dim parametri = periferiche.Parametri_Nodo_Periferica_Tipo_Get(1, 1)
        Assert.Equal({"Nodo - 1", "Luce", "REL-02"}, {parametri.Rows(0)("Nodo_Descrizione"), parametri.Rows(0)("Descrizione"), parametri.Rows(0)("Tipo")})

        ' Filtered, grouped and joined lists.
        Assert.Equal({0, 1, 2, 3, 251}, periferiche.Periferiche_Presenti_Nodo(CStr(idNodo)).Select(Function(r) CInt(r.Numero)))
        Assert.Equal(5, periferiche.Periferiche_Presenti_Nodo_Mappa(idNodo).Rows.Count)
        ' The query returns one row per type, so the two REL-02 rows collapse into one and four
        ' remain; the test sorts them because the query's order is not checked.
        Assert.Equal({"AL1NODO", "REL-02", "REL1NODO", "SIC-ELMO-C"}, periferiche.Get_Periferiche_Raggruppate_Tipo(idNodo).Select(Function(r) r.Tipo).OrderBy(Function(t) t))
        ' With only one node in the database, the all-nodes grouping also gives four types.
        Assert.Equal(4, periferiche.Get_Periferiche_Raggruppate_Tipo_Tutti().Rows.Count)
        Assert.Equal(5, periferiche.Periferiche_Sedi_GetDataBy(1).Rows.Count)
        ' Only the SIC-ELMO-C row counts as a panel, and it carries the node number (N_Nodo 1)
        ' along with its own Numero 3.
        Dim centrali = periferiche.Centrali_SIC_GetDataBy(1)
        Assert.Equal(1, centrali.Rows.Count)
        Assert.Equal({3, 1}, {CInt(centrali.Rows(0)("Numero")), CInt(centrali.Rows(0)("N_Nodo"))})
        ' Every peripheral appears once, with action columns added; peripherals without an action
        ' get DBNull there, as the check on peripheral 2 shows.
        Dim archivio = periferiche.GetArchivio_Periferiche_Azioni(idNodo)
        Assert.Equal(5, archivio.Rows.Count)
        Dim conAzione = archivio.Select("Periferiche_Numero = 1")(0)
        ' Nodo_Numero is converted to text so the comparison does not depend on the column's type.
        Assert.Equal({"ON", "Luce", "1"}, {conAzione("Azione_Dato_H"), conAzione("Periferiche_Descrizione"), CStr(conAzione("Nodo_Numero"))})
        Assert.True(IsDBNull(archivio.Select("Periferiche_Numero = 2")(0)("Azione_Dato_H")))
        ' Actions are looked up by peripheral ID, found from node ID and number 1.
        Assert.Equal(1, New AzioneTableAdapter().Azioni_della_Periferica(periferiche.Periferiche_Presenti_Nodo_Numero(idNodo, 1)).Rows.Count)
    End Sub

    <Fact>
    Public Sub Le_cancellazioni_portano_via_periferiche_e_azioni_collegate()
        Dim ds As New DatiDataSet()
        Dim nodi As New NodoTableAdapter(), periferiche As New PerifericheTableAdapter(), azioni As New AzioneTableAdapter()
        Dim sinottico As New Azioni_SinotticoTableAdapter()
        Dim idNodo = NodoConPeriferiche(ds)
        ' The synoptic entry points at peripheral 2 of group 1 by both number and ID, so the group
        ' delete below must remove it too.
        Riga(ds.Azioni_Sinottico, "Nodo", 1, "Periferica", 2, "ID_Periferica", periferiche.Periferiche_Presenti_Nodo_Numero(idNodo, 2), "N_Nodo_App", 1, "Classe", "Luce", "Password", False)
        sinottico.Update(ds.Azioni_Sinottico)
        ' The same query is called with the text "1" and the integer 2; with 2 nothing matches.
        Dim lista = sinottico.Lista_periferiche_tutteGetDataBy("1")
        Assert.Equal({"Nodo - 1", "Luce 2", "REL-02"}, {lista.Rows(0)("Nodo_etichetta"), lista.Rows(0)("Descrizione"), lista.Rows(0)("Tipo")})
        Assert.Equal(0, sinottico.Lista_periferiche_tutteGetDataBy(2).Rows.Count)

        ' Deleting group 1 (peripherals 1 and 2) takes its action and its synoptic entry along.
        periferiche.Elimina_Periferiche_Attuatore(idNodo, 1)
        Assert.Equal(3, periferiche.GetData().Rows.Count)
        Assert.Equal(0, azioni.GetData().Rows.Count)
        Assert.Equal(0, sinottico.GetData().Rows.Count)

        ' A node row deleted through Update takes its peripherals along.
        nodi.Fill(ds.Nodo)
        ' The row is deleted in the DataSet and only reaches the database on Update; after that,
        ' no peripheral of the node remains.
        ds.Nodo.FindByID_Nodo(idNodo).Delete()
        nodi.Update(ds.Nodo)
        Assert.Equal(0, periferiche.GetData().Rows.Count)

        ' idNodo is taken again from the rebuilt node, since the deleted node's ID no longer
        ' matches any row.
        idNodo = NodoConPeriferiche(ds)
        periferiche.Elimina_Periferiche_Azioni(idNodo)
        ' The counts cannot be negative, so a sum of 0 means both peripherals and actions are
        ' empty.
        Assert.Equal(0, periferiche.GetData().Rows.Count + azioni.GetData().Rows.Count)
        NodoConPeriferiche(ds)
        ' Called with no argument, the query leaves nodes, peripherals and actions all empty, as
        ' the next check shows.
        nodi.Elimina_Dati_Nodo()
        Assert.Equal(0, nodi.GetData().Rows.Count + periferiche.GetData().Rows.Count + azioni.GetData().Rows.Count)
    End Sub

    <Fact>
    Public Sub Utenti_GSM_per_interno_profili_e_telefoni()
        Dim ds As New DatiDataSet()
        Dim personale As New PersonaleTableAdapter(), orari As New Orario_AccessiTableAdapter()
        ' The factory schedule profiles have IDs 1 to 5.
        Assert.Equal(1, CInt(orari.Min_ID_Orario_Accessi()))
        Assert.Equal(5, CInt(orari.Max_ID_Orario_Accessi()))
        ' Both checks together show that an empty Personale gives Nothing, not DBNull.
        Assert.False(IsDBNull(personale.RestituisceMax_internoGSM()))
        Assert.Null(personale.RestituisceMax_internoGSM())

        Riga(ds.Personale, "Intestazione", "Installatore", "Interno_Gsm", 0, "Telefono", "", "Amministratore", False, "Orario_Accessi", 5)
        ' The slot is given as 10.0 and stored as text; it reads back as "10".
        Riga(ds.Personale, "Intestazione", "Gsm - 10", "Interno_Gsm", 10.0, "Telefono", "333", "Amministratore", True, "Orario_Accessi", 1)
        Riga(ds.Personale, "Intestazione", "Gsm - 2", "Interno_Gsm", 2, "Telefono", "333", "Amministratore", False, "Orario_Accessi", 1)
        personale.Update(ds.Personale)
        personale.Fill(ds.Personale)

        ' The slot number is text, but its maximum and order are numeric.
        Assert.Equal(10, CInt(personale.RestituisceMax_internoGSM()))
        Dim utenti = personale.Utenti_Gsm_GetDataBy()
        Assert.Equal(25, utenti.Columns.Count)
        ' Rows are ordered by slot value, 0, 2, 10, not in text order 0, 10, 2.
        Assert.Equal({"0", "2", "10"}, utenti.Select(Function(r) r.Interno_Gsm))
        ' Etichetta comes from the linked schedule profile: ID 5 is "Disabilitato" and ID 1 is
        ' "Profilo 1".
        Assert.Equal({"Disabilitato", "Profilo 1", "Profilo 1"}, utenti.AsEnumerable().Select(Function(r) r("Etichetta")))
        Assert.True(IsDBNull(utenti.Rows(0)("Numero_Amministratore")))
        ' Only the row with Amministratore True is listed.
        Assert.Equal({"Gsm - 10"}, personale.Utenti_AdminGetDataBy().Select(Function(r) r.Intestazione))
        Assert.Equal(3, personale.UtentiRotoloGsm_GetBy().Rows.Count)

        ' Slot 2 is passed as a computed Integer; slot 3 is free, so the lookup returns Nothing.
        Assert.Equal("Gsm - 2", personale.Restituisce_intestazione_GSM(1 + 1))
        Assert.Null(personale.Restituisce_intestazione_GSM(3))
        ' Val returns a Double, so the lookup is also checked with a non-Integer argument.
        Dim id10 = personale.Restituisce_ID_Personale_da_Int_GSM(Val("10"))
        Assert.Equal("10", personale.Restituisce_IntGSM_da_ID_Peronale(id10))
        ' Passing DBNull.Value gives Nothing rather than an error.
        Assert.Null(personale.Restituisce_IntGSM_da_ID_Peronale(DBNull.Value))
        ' The check returns a nullable value that has a value only when the slot is in use.
        Assert.True(personale.Verifica_interno_GSM(CStr(Val("2"))).HasValue)
        Assert.False(personale.Verifica_interno_GSM("7").HasValue)
        ' Two users share "333", and this lookup returns "Gsm - 10".
        Assert.Equal("Gsm - 10", personale.Restituisce_intestazione_N_GSM("333"))
        Assert.Equal(2, CInt(personale.VerificaNumeroTel("333")))
        ' Each row with the phone number appears, so "333" is listed twice; the installer's empty
        ' phone is not listed.
        Assert.Equal({"333", "333"}, personale.ElencoReplicatoGsmGet().AsEnumerable().Select(Function(r) r("Cellulare")))

        personale.Elimina_utenti_Query()
        Assert.Equal(0, personale.GetData().Rows.Count)
    End Sub

    <Fact>
    Public Sub Ingressi_e_settori_GSM_si_distinguono_da_quelli_delle_centrali()
        Dim ds As New DatiDataSet()
        Dim ingressi As New Sicurezza_IngressiTableAdapter(), settori As New Sicurezza_SettoriTableAdapter()
        ' Filling first loads the 8 and 4 factory rows, so Update inserts only the rows added
        ' below and the FindBy lookups can reach every row.
        ingressi.Fill(ds.Sicurezza_Ingressi)
        settori.Fill(ds.Sicurezza_Settori)
        ' The new input reuses number 3, already held by a factory row, but belongs to peripheral
        ' 5 on node 1.
        Riga(ds.Sicurezza_Ingressi, "Ingresso", 3, "Descrizione", "Porta", "Periferica", 5, "Nodo", 1)
        Riga(ds.Sicurezza_Settori, "Settore", 2, "Descrizione", "Piano", "Periferica", 5, "Nodo", 1)
        ingressi.Update(ds.Sicurezza_Ingressi)
        settori.Update(ds.Sicurezza_Settori)

        ' Input 3 resolves to the factory row described as "Ingresso3", not the panel's "Porta".
        Assert.Equal("Ingresso3", ds.Sicurezza_Ingressi.FindByID_Ingressi(ingressi.Restituisce_id_ingresso(3)).Descrizione)
        Assert.Equal("Ingresso3", ingressi.Restituisce_ingresso_num(Val("3")))
        Assert.Null(ingressi.Restituisce_ingresso_num(0))
        ' The query returns the new row's ID: 8 factory rows plus one insert gives 9. Input 4 on
        ' the same panel does not exist, so the next call gives Nothing.
        Assert.Equal(9, CInt(ingressi.Esiste_Valore_Id_ingressoScalarQuery(3, "5", "1")))
        Assert.Null(ingressi.Esiste_Valore_Id_ingressoScalarQuery(4, "5", "1"))
        Assert.Equal({"Porta"}, ingressi.Tabella_ingressi_centrale_GetDataBy(5, 1).Select(Function(r) r.Descrizione))

        Assert.Equal("Settore2", ds.Sicurezza_Settori.FindByID_Settori(settori.Restituisce_id_settore(2)).Descrizione)
        ' 4 factory sectors plus one insert gives ID 5 for the panel's sector.
        Assert.Equal(5, CInt(settori.Esiste_Valore_IdScalarQuery(2, "5", "1")))
        Assert.Equal({"Piano"}, settori.Tabella_settori_centrale_GetDataBy(5, 1).Select(Function(r) r.Descrizione))
        ' Only the four factory sectors are listed, each with its profile label; the first is
        ' "Disabilitato".
        Dim gsm = settori.ListaSettoriAkitaGetDataBy()
        Assert.Equal({1, 2, 3, 4}, gsm.Select(Function(r) r.Settore))
        Assert.Equal("Disabilitato", gsm.Rows(0)("Etichetta"))

        ' Both delete queries remove every row, factory rows included.
        ingressi.Ingressi_DeleteQuery()
        settori.Settori_DeleteQuery()
        Assert.Equal(0, ingressi.GetData().Rows.Count + settori.GetData().Rows.Count)
    End Sub

    <Fact>
    Public Sub Scenari_sedi_e_azioni_degli_scenari()
        Dim ds As New DatiDataSet()
        Dim scenari As New ScenariTableAdapter(), sedi As New SediTableAdapter(), elenco As New Elenco_ScenariTableAdapter()
        scenari.Fill(ds.Scenari)
        ' On a fresh database every scenario is "Non in Uso", so none is in use.
        Assert.Equal(0, scenari.Scenari_in_UsoGetData().Rows.Count)
        Assert.Equal(0, CInt(scenari.Max_Numero_Scenari_Web_Tipo("Luci", 1)))
        For Each n In {3, 4}
            ' Scenarios 3 and 4 sit at indexes 2 and 3; only scenario 4 gets Time set, and it is
            ' written through the untyped indexer.
            ds.Scenari(n - 1).Tipo = "Luci" : ds.Scenari(n - 1).Web = True : ds.Scenari(n - 1)("Time") = (n = 4) : ds.Scenari(n - 1).Sede = 1
        Next
        scenari.Update(ds.Scenari)
        Assert.Equal({3, 4}, scenari.Scenari_in_UsoGetData().Select(Function(r) r.Numero))
        ' Two Web scenarios of type Luci on site 1 give 2, not their highest number 4; site 2 has
        ' none.
        Assert.Equal(2, CInt(scenari.Max_Numero_Scenari_Web_Tipo("Luci", 1)))
        Assert.Equal(0, CInt(scenari.Max_Numero_Scenari_Web_Tipo("Luci", 2)))
        ' Only scenario 4 has Time set, so the count is 1.
        Assert.Equal(1, CInt(scenari.Max_Numero_Scenari_RunTime(1)))
        Dim id4 As Integer = scenari.Restituisce_Id_scenario("4")
        Assert.Equal(4, ds.Scenari.FindByID_Scenari(id4).Numero)

        Assert.Equal({"Sede-1"}, sedi.Sedi_AbilitateGetDataBy().Select(Function(r) r.Sede))
        Assert.Equal("Sede-3", sedi.RestituisceSededa_ID_Sede(3))
        Assert.Equal("Web Control", sedi.Parametri_Sede_GetDataBy(2).Rows(0)("Mittente_nome"))

        ' Scenario 4 gets two actions and the previous ID one, which assumes scenario IDs run in
        ' the same order as their numbers.
        For Each scenario In {id4, id4, id4 - 1}
            Riga(ds.Elenco_Scenari, "ID_Scenario", scenario, "Nodo", 1, "Periferica", 2, "Dato_H", "ON")
        Next
        elenco.Update(ds.Elenco_Scenari)
        ' Both queries return only scenario 4's two actions; the second is given the ID as a
        ' Double.
        Assert.Equal(2, elenco.GetDataRiepilogo(id4).Rows.Count)
        Assert.Equal(2, elenco.GetData_Azioni_Scenario(Val(CStr(id4))).Rows.Count)
        ' Deleting scenario 4's actions leaves the single action of the other scenario.
        elenco.EliminaTutte_azioni_SingoloScenario(id4)
        Assert.Equal(1, elenco.GetData().Rows.Count)
        elenco.Elimina_Elenco_Scenari()
        Assert.Equal(0, elenco.GetData().Rows.Count)
    End Sub

End Class
