Imports WelneRen.DatiDataSetTableAdapters

''' <summary>The jobs of Form_MappeNodi, Form_Mappe and Form_Scenari that need no hardware, driven through the forms as Form_Menu opens them, on a fresh Dati.mdb; every question is answered Yes.</summary>
Public Class MappeTests
    Implements IDisposable

    Private f As Form_MappeNodi

    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test starts from a fresh folder, a
    ''' default answer of Yes and a newly shown form, and Dispose removes the forms afterwards.
    ''' </summary>
    Public Sub New()
        FreshFolder()
        ' This is set before Apri so that a question asked while the form loads is already
        ' answered Yes.
        Risposta = MsgBoxResult.Yes
        Apri()
    End Sub

    ''' <summary>Opens Form_MappeNodi as Form_Menu's Controllo button does.</summary>
    Private Sub Apri()
        ' bw is shared state. Opening the form again in the same test, as
        ' Il_progetto_si_salva_in_un_file_e_si_riapre does, gets a new worker and not the previous
        ' one.
        bw = New System.ComponentModel.BackgroundWorker With {.WorkerReportsProgress = True, .WorkerSupportsCancellation = True}
        modifica_database = False
        ' My.Forms hands out the default instance and creates a new one once the old one is
        ' disposed, which is how the second Apri gets an empty form.
        f = WelneRen.My.MyProject.Forms.Form_MappeNodi
        f.Show()
        Attendi(300)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' ToList copies the list first, because disposing a form removes it from
        ' Application.OpenForms while the loop runs.
        For Each m In Application.OpenForms.OfType(Of Form_Mappe)().ToList()
            m.Dispose()
        Next
        f.Dispose()
    End Sub

    ''' <summary>A user's click: the button takes the focus (several handlers read ActiveControl), then is clicked.</summary>
    Private Shared Sub Clic(c As Control)
        c.Focus()
        ' CType fails for anything that is not a Button, so Clic is only for buttons. Combo boxes
        ' go through Scegli and grid cells through ClicCella.
        CType(c, Button).PerformClick()
        Attendi(100)
    End Sub

    ''' <summary>Raises the mouse event nome (e.g. "MouseDown", "CellMouseClick") on c, focused first, as a click on it does.</summary>
    Private Shared Sub Evento(c As Control, nome As String, e As EventArgs)
        c.Focus()
        ' nome gets the prefix On, so it must name an event of c that has a matching On method.
        ' For example, MouseDown becomes OnMouseDown.
        TestSupport.Evento(c, "On" & nome, e)
        Attendi(100)
    End Sub

    Private Shared Function Clic_sinistro() As MouseEventArgs
        ' This is a left button press with one click at point (5, 5) and no wheel delta, the point
        ' every simulated click here uses.
        Return New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)
    End Function

    Private Shared Sub ClicCella(g As DataGridView, riga As Integer, colonna As String)
        ' CurrentCell is set before the event so the handler finds the clicked cell already
        ' selected. The event carries the same column index and row.
        g.CurrentCell = g.Rows(riga).Cells(colonna)
        Evento(g, "CellMouseClick", New DataGridViewCellMouseEventArgs(g.CurrentCell.ColumnIndex, riga, 5, 5, Clic_sinistro()))
    End Sub

    Private Shared Sub Scegli(c As ComboBox, indice As Integer)
        c.SelectedIndex = indice
        ' Setting SelectedIndex raises the selection handlers as a user choice would, followed by
        ' a shorter wait than a click gets.
        Attendi(50)
    End Sub

    Private Shared Function Campi(r As DataRow, ParamArray colonne() As String) As String
        ' The named columns are joined with a bar in the order given. For example, a Sedi row with
        ' Sede Ufficio and Com ATTIVA gives "Ufficio|ATTIVA". An empty field leaves nothing after
        ' its bar, as in "Sede-2|".
        Return String.Join("|", colonne.Select(Function(c) r(c)))
    End Function

    Private Shared Function Righe(t As DataTable, ParamArray colonne() As String) As String()
        ' The result has one string per row, in table order. The asserts compare whole arrays, so
        ' row order counts unless a test sorts.
        Return t.Rows.Cast(Of DataRow)().Select(Function(r) Campi(r, colonne)).ToArray()
    End Function

    Private Function Nodo(numero As Integer) As Button
        ' Node buttons are found by the name Pictur_nodo plus the node number. A node without a
        ' button gives Nothing, which is how an assert checks that a deleted node's button is
        ' gone.
        Return CType(f.Controls("Pictur_nodo" & numero), Button)
    End Function

    ''' <summary>Opens Form_Mappe for node numero with its "Periferiche" button.</summary>
    Private Function Mappa(numero As Integer) As Form_Mappe
        ' The node is clicked first so Button_Aggiorna opens its map. Single then demands exactly
        ' one open map, which is why tests dispose the previous map before opening another.
        Clic(Nodo(numero))
        Clic(f.Button_Aggiorna)
        Return Application.OpenForms.OfType(Of Form_Mappe)().Single()
    End Function

    ''' <summary>Inserts quante peripherals of type tipo on the map: the type is clicked in the list, the count typed in the InputBox.</summary>
    Private Shared Sub Inserisci(m As Form_Mappe, tipo As String, quante As String)
        Clic(m.Button_inserisci_nuove)
        ' The list row is picked by its Tipo cell before the click.
        m.Lista_Periferiche.CurrentCell = m.Lista_Periferiche.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.Cells("Tipo").Value) = tipo).Cells("Tipo")
        ' The count is queued before the click that raises the InputBox, so the box reads it.
        Risposte.Enqueue(quante)
        Evento(m.Lista_Periferiche, "MouseClick", Clic_sinistro())
    End Sub

    ''' <summary>Presses the map icon of peripheral numero of node nodo.</summary>
    Private Shared Sub Premi(m As Form_Mappe, nodo As Integer, numero As Integer)
        ' Map icons are named Icona plus the peripheral's ID. The ID is found from node number to
        ' node ID, and then from that node and the peripheral number.
        Dim id = New PerifericheTableAdapter().Periferiche_Presenti_Nodo_Numero(New NodoTableAdapter().RestituisceID_NODO(nodo), numero)
        Evento(m.Controls("Icona" & id), "MouseDown", Clic_sinistro())
    End Sub

    Private Function Periferiche(nodo As Integer) As DataTable
        ' This is the same lookup from number to ID, and it returns all of the node's peripherals
        ' as the database now holds them.
        Return New PerifericheTableAdapter().Periferiche_Presenti_Nodo(New NodoTableAdapter().RestituisceID_NODO(nodo))
    End Function

    ''' <summary>Opens Form_Scenari (modal) with its button, runs agisci inside it, and leaves with its Esci.</summary>
    Private Sub Scenari(agisci As Action(Of Form_Scenari))
        ' Form_Scenari is modal, so Clic does not return until the form closes. The work therefore
        ' runs from a timer tick inside the modal loop, and any error is carried out in errore.
        Dim errore As Runtime.ExceptionServices.ExceptionDispatchInfo = Nothing
        Using attesa As New Timer With {.Interval = 100}
            AddHandler attesa.Tick, Sub()
                                        ' The timer polls every 100 ms until a visible
                                        ' Form_Scenari exists. It is stopped before agisci runs,
                                        ' so a later tick cannot start agisci a second time while
                                        ' it runs.
                                        Dim s = Application.OpenForms.OfType(Of Form_Scenari)().FirstOrDefault(Function(x) x.Visible)
                                        If s Is Nothing Then Return
                                        attesa.Stop()
                                        Try
                                            agisci(s)
                                        Catch ex As Exception
                                            ' The exception is captured instead of thrown inside
                                            ' the tick, so Esci still closes the dialog. It is
                                            ' rethrown after Clic returns, with its original stack
                                            ' trace.
                                            errore = Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(ex)
                                        End Try
                                        ' Leaving through Esci in every case is what lets
                                        ' Clic(f.Button_scenari) return.
                                        s.Esci.Focus()
                                        s.Esci.PerformClick()
                                    End Sub
            attesa.Start()
            Clic(f.Button_scenari)
        End Using
        If errore IsNot Nothing Then errore.Throw()
    End Sub

    ''' <summary>Fills the selected row of an action editor with the first node, peripheral and command offered, and saves it.</summary>
    Private Shared Sub Azione(nodo As ComboBox, periferica As ComboBox, comando As ComboBox, salva As Control)
        ' Node goes first, then peripheral, then command. The peripheral list is filled from the
        ' chosen node, as the second half of Uno_scenario_si_modifica_e_si_salva_in_Form_Scenari
        ' shows.
        Scegli(nodo, 0)
        Scegli(periferica, 0)
        Scegli(comando, 0)
        Clic(salva)
    End Sub

    <Fact>
    Public Sub Una_sede_si_abilita_e_si_disattiva()
        Clic(f.Button_nuova_sede)
        Clic(f.Master_sede_2) ' Yes, then no name: the slot stays unused
        ' Row 1 of Sedi is the second site, the slot behind Master_sede_2.
        Assert.Equal("Sede-2|", Campi(New SediTableAdapter().GetData()(1), "Sede", "Com"))
        Assert.False(f.Master_sede_2.Visible)

        Clic(f.Button_nuova_sede)
        ' The name is queued so the InputBox that follows the Yes answer receives it.
        Risposte.Enqueue("Ufficio")
        Clic(f.Master_sede_2)
        Assert.Equal("Ufficio|ATTIVA", Campi(New SediTableAdapter().GetData()(1), "Sede", "Com"))
        Assert.Equal("Ufficio", f.Label_master_2.Text)

        ' The second site has no nodes, so Button_Elimina may turn it off again, unlike the first
        ' site in Solo_l_ultimo_nodo_si_elimina_e_una_sede_con_nodi_non_si_disattiva.
        Clic(f.Button_Elimina)
        Assert.Equal("Sede-2|", Campi(New SediTableAdapter().GetData()(1), "Sede", "Com"))
        Assert.False(f.Master_sede_2.Visible)
    End Sub

    <Fact>
    Public Sub Un_nodo_nuovo_si_imposta_e_si_salva()
        Clic(f.Button_Nuovo_Nodo)
        ' A new node gets number 1, site 1, a default description and type, four alarm inputs
        ' numbered 0 and two outputs numbered 251 and 252.
        Assert.Equal({"1|1|Nodo - 1|Utente"}, Righe(New NodoTableAdapter().GetData(), "Numero", "Sedi", "Descrizione", "Tipo_Nodo"))
        Assert.Equal({"AL1NODO|0", "AL2NODO|0", "AL3NODO|0", "AL4NODO|0", "REL1NODO|251", "REL2NODO|252"}, Righe(Periferiche(1), "Tipo", "Numero"))

        Clic(Nodo(1))
        Clic(f.Button_Parametri)
        f.TabControl_SET.SelectedTab = f.TabPage2
        Attendi(100)
        f.Nodo_etichetta.Text = "Cucina"
        Scegli(f.Classe_Nodo_Tipo, 1) ' Tecnico
        f.All_Text1.Text = "Fumo"
        ' All_Button1 turns input 1 on, which is saved as A_In1 True. Out_1 keeps its default
        ' name.
        Clic(f.All_Button1)
        Clic(f.Button_salva_set)
        Assert.Equal("Cucina|Tecnico|Fumo|True|Out 1", Campi(New NodoTableAdapter().GetData()(0), "Descrizione", "Tipo_Nodo", "Allarme_1", "A_In1", "Out_1"))
        ' The node's label on the form shows the saved description.
        Assert.Equal("Cucina", f.Controls("Etichetta_nodo1").Text)
    End Sub

    <Fact>
    Public Sub Un_nodo_si_clona_e_l_ultimo_si_elimina()
        Clic(f.Button_Nuovo_Nodo)
        Clic(f.Button_Nuovo_Nodo)
        ' The alarm is written straight into node 1 so the clone can be seen to copy it.
        Sql("UPDATE Nodo SET Allarme_1='Fumo' WHERE Numero=1")
        Clic(Nodo(2))
        Risposte.Enqueue("Bagno")
        ' Node 2 is cloned from the node at index 0 of Nodi_abilitati, which is node 1. It takes
        ' the queued name, node 1's Allarme_1, and peripheral names ending in the new name.
        Clic(f.Button_Clona)
        Scegli(f.Nodi_abilitati, 0)
        Assert.Equal({"1|Nodo - 1|Fumo", "2|Bagno|Fumo"}, Righe(New NodoTableAdapter().GetData(), "Numero", "Descrizione", "Allarme_1"))
        Assert.Equal({"Al1 - Bagno", "Al2 - Bagno", "Al3 - Bagno", "Al4 - Bagno", "Out1 - Bagno", "Out2 - Bagno"}, Righe(Periferiche(2), "Descrizione"))

        Clic(Nodo(2))
        ' Node 2 is the last node, so it may be deleted, and its button leaves the form.
        Clic(f.Button_Elimina)
        Assert.Equal({"1"}, Righe(New NodoTableAdapter().GetData(), "Numero"))
        Assert.Null(f.Controls("Pictur_nodo2"))
    End Sub

    <Fact>
    Public Sub Sulla_mappa_le_periferiche_si_inseriscono_elencano_rinominano_ed_eliminano()
        Clic(f.Button_Nuovo_Nodo)
        Dim m = Mappa(1)
        Inserisci(m, "REL-02", "2")
        ' One row per address: two relays and two inputs for each module, Attuatore = the module's first address.
        Assert.Equal({"REL-02|1|REL-02CH-1|1", "REL-02|2|REL-02CH-2|1", "REL-02-I1|3|REL-02-I1CH-3|1", "REL-02-I2|4|REL-02-I2CH-4|1",
                      "REL-02|5|REL-02CH-1|5", "REL-02|6|REL-02CH-2|5", "REL-02-I1|7|REL-02-I1CH-3|5", "REL-02-I2|8|REL-02-I2CH-4|5"},
                     Righe(Periferiche(1), "Tipo", "Numero", "Descrizione", "Attuatore").Where(Function(r) r.StartsWith("REL-02")))

        Clic(m.Button_elenco)
        ' That makes 14 rows: the node's six built-in peripherals plus the eight just inserted.
        Assert.Equal(14, m.Lista_Comandi.Rows.Count)
        Clic(m.Button_modifica_etichette)
        m.Lista_Comandi.CurrentCell = m.Lista_Comandi.Rows.Cast(Of DataGridViewRow)().First(Function(r) CInt(r.Cells("Numero").Value) = 1).Cells("Descrizione")
        m.Lista_Comandi.BeginEdit(True)
        ' The name is typed through the editing control as a user would. It is longer than 16
        ' characters, so the save shortens it.
        m.Lista_Comandi.EditingControl.Text = "Luce sala da pranzo"
        m.Lista_Comandi.EndEdit()
        ' The second name is emptied with ScriviCella.
        ScriviCella(m.Lista_Comandi, m.Lista_Comandi.Rows.Cast(Of DataGridViewRow)().First(Function(r) CInt(r.Cells("Numero").Value) = 2).Index, "Descrizione", "")
        Clic(m.Button_salva_etichette)
        Assert.Equal("Luce sala da pra", Periferiche(1).Select("Numero = 1")(0)("Descrizione")) ' 16 characters at most
        Assert.Equal("REL-02CH-2", Periferiche(1).Select("Numero = 2")(0)("Descrizione")) ' an emptied name keeps the old one
        Clic(m.Chiudi_elenco_perif)

        ' Address 5 is the first address of the second module. Deleting it removes all four of
        ' that module's rows, 5 to 8, which share Attuatore 5.
        Premi(m, 1, 5)
        Clic(m.Button_Elimina)
        ' What remains is the four zero-numbered inputs, the first module's addresses 1 to 4, and
        ' the outputs 251 and 252.
        Assert.Equal({"0", "0", "0", "0", "1", "2", "3", "4", "251", "252"}, Righe(Periferiche(1), "Numero"))
    End Sub

    ''' <summary>Node 1 with one REL-02 module on its map, and the map's action editor open on the module's first input.</summary>
    Private Function AzioniDelPrimoIngresso() As Form_Mappe
        Clic(f.Button_Nuovo_Nodo)
        Dim m = Mappa(1)
        Inserisci(m, "REL-02", "1")
        ' Address 3 is the module's first input, REL-02-I1, so the editor opens on that input.
        Premi(m, 1, 3)
        Clic(m.Button_Azioni)
        Return m
    End Function

    <Fact>
    Public Sub Sulla_mappa_un_azione_si_salva()
        Dim m = AzioniDelPrimoIngresso()
        Azione(m.Nodo_edit1, m.Periferica_Edit1, m.Dato_H_Edit1, m.Sal_Elim_Azione)
        Dim ingresso = New PerifericheTableAdapter().Periferiche_Presenti_Nodo_Numero(New NodoTableAdapter().RestituisceID_NODO(1), 3)
        ' The action row holds the chosen node and peripheral numbers, the command text, an empty
        ' Dato_L, and the input's ID, found the same way Premi finds it.
        Assert.Equal({"1|1|RL ON||" & ingresso}, Righe(New AzioneTableAdapter().GetData(), "Nodo", "Periferica", "Dato_H", "Dato_L", "ID_Periferica"))
        Assert.Equal("Nodo - 1", m.Text_nodo_1.Text)
    End Sub

    <Fact>
    Public Sub Sulla_mappa_un_azione_salvata_si_modifica()
        Dim m = AzioniDelPrimoIngresso()
        Azione(m.Nodo_edit1, m.Periferica_Edit1, m.Dato_H_Edit1, m.Sal_Elim_Azione)
        ' Button_AZ1 selects the saved action, and Modifica_Elim_Azione opens it for editing.
        Clic(m.Button_AZ1)
        Clic(m.Modifica_Elim_Azione)
        ' The editor shows the saved node and peripheral (it used to fail here, and the next save deleted the action).
        Assert.Equal({0, 0}, {m.Nodo_edit1.SelectedIndex, m.Periferica_Edit1.SelectedIndex})
        ' Index 1 is the other command, so the single row goes from RL ON to RL OFF and no second
        ' row is added.
        Scegli(m.Dato_H_Edit1, 1)
        Clic(m.Sal_Elim_Azione)
        Assert.Equal({"1|1|RL OFF"}, Righe(New AzioneTableAdapter().GetData(), "Nodo", "Periferica", "Dato_H"))
        ' Messaggi stays empty, so no message was raised during the edit.
        Assert.Empty(Messaggi)
    End Sub

    <Fact>
    Public Sub Le_periferiche_di_un_nodo_clonato_si_eliminano_dalla_sua_mappa()
        Clic(f.Button_Nuovo_Nodo)
        Clic(f.Button_Nuovo_Nodo)
        Inserisci(Mappa(1), "REL-02", "1")
        ' The map of node 1 is disposed so that Mappa(2) finds a single open map.
        Application.OpenForms.OfType(Of Form_Mappe)().Single().Dispose()
        Clic(Nodo(2))
        Risposte.Enqueue("Bagno")
        Clic(f.Button_Clona)
        Scegli(f.Nodi_abilitati, 0)
        ' The clone keeps each module's Attuatore, which is what the map deletes by.
        Dim m = Mappa(2)
        ' Peripheral 1 of node 2 is the cloned module's first address.
        Premi(m, 2, 1)
        Clic(m.Button_Elimina)
        ' Types are sorted because only the set of remaining types is checked, not their order.
        Assert.Equal({"AL1NODO", "AL2NODO", "AL3NODO", "AL4NODO", "REL1NODO", "REL2NODO"}, Righe(Periferiche(2), "Tipo").OrderBy(Function(t) t))
    End Sub

    <Fact>
    Public Sub Una_mappa_non_supera_148_indirizzi()
        Clic(f.Button_Nuovo_Nodo)
        Dim m = Mappa(1)
        ' 38 modules would need 152 addresses. None is inserted, and the node keeps its six
        ' built-in rows.
        Inserisci(m, "REL-02", "38") ' 4 addresses each
        Assert.Equal("Hai superato il numero Periferiche inseribili nel nodo  !!!", m.Messaggio.Text)
        Assert.Equal(6, Periferiche(1).Rows.Count)
    End Sub

    <Fact>
    Public Sub La_lista_sinottico_si_costruisce_e_si_salva()
        Clic(f.Button_Nuovo_Nodo)
        Clic(Nodo(1))
        Clic(f.Button_Parametri)
        f.TabControl_SET.SelectedTab = f.TabPage1
        Clic(f.Button_azioni_inserisci)
        Dim g = f.Lista_Periferiche_Sinottico
        ' The grid offers only the node's two outputs, by description and peripheral number.
        Assert.Equal({"Out 1|251", "Out 2|252"}, Righe(CType(g.DataSource, DataTable), "Descrizione", "Periferica"))

        Clic(f.Button_modifica)
        ' Each click on the class icon shows the next class.
        For i = 1 To 6
            ' The loop stops as soon as Luce appears and gives up after six clicks. If it never
            ' appears, the save assertion below fails.
            If g.Rows(0).Cells("Classe").Value.ToString() = "Luce" Then Exit For
            ClicCella(g, 0, "Classe_imag")
        Next
        ' The password icon on the same row sets Password True, while Abilita_Badge stays False.
        ClicCella(g, 0, "Abilita_pass_imag")
        Clic(f.Tasto_salva)
        Assert.Equal({"1|251|Luce|True|False|1"}, Righe(New Azioni_SinotticoTableAdapter().GetData(), "Nodo", "Periferica", "Classe", "Password", "Abilita_Badge", "N_Nodo_App"))
    End Sub

    <Fact>
    Public Sub I_parametri_master_si_salvano()
        Clic(f.Button_Nuovo_Nodo)
        ' Master_sede_1 is clicked so the parameters open on the first site.
        Clic(f.Master_sede_1)
        Clic(f.Button_Parametri)
        f.TabControl_SET.SelectedTab = f.TabPage6
        Attendi(100)
        f.Text_sede_master.Text = "Casa"
        ' The four IP boxes are stored as one dotted value in IP_Provaider_posta.
        f.Ip_posta1.Text = "192" : f.Ip_posta2.Text = "168" : f.Ip_posta3.Text = "1" : f.Ip_posta4.Text = "10"
        f.Porta_posta.Text = "587"
        f.User_posta.Text = "mario"
        f.Pw_posta.Text = "segreta"
        f.Mittente_posta.Text = "casa@example.org"
        f.Chek_Notifiche_allarmi.Checked = True
        ' The master's alarm output: Out 1 of node 1 closes.
        Scegli(f.Nodo_edit1, 0)
        Scegli(f.Periferica_Edit1, 0)
        Scegli(f.Dato_H_Edit1, 0)
        Clic(f.Button_salva_web)
        ' The first command offered is stored as Dato_H_master_AL 1.
        Assert.Equal("Casa|192.168.1.10|587|mario|segreta|casa@example.org|True|1|251|1",
                     Campi(New SediTableAdapter().GetData()(0), "Sede", "IP_Provaider_posta", "Porta_posta", "User_posta", "Pw_posta", "Mittente_indirizzo", "Notifiche_allarmi", "Nodo_master_AL", "Periferica_master_AL", "Dato_H_master_AL"))
    End Sub

    <Fact>
    Public Sub Uno_scenario_si_modifica_e_si_salva_in_Form_Scenari()
        Clic(f.Button_Nuovo_Nodo)
        Scenari(Sub(s)
                    Clic(s.Controls("Button_lista1"))
                    ' Type index 3 is saved as Luce.
                    s.ComboBox_tipo_scenario.SelectedIndex = 3
                    ' The description is longer than 16 characters and is stored cut to 16,
                    ' including the trailing space after "salotto".
                    s.Etichetta_Scenario.Text = "Sera in salotto con amici"
                    Clic(s.ButtonSalva_scenario)
                    Clic(s.Button_AZ1)
                    Azione(s.Nodo_edit1, s.Periferica_Edit1, s.Dato_H_Edit1, s.Sal_Elim_Azione)
                    ' Orario, Set1 and Set5 are sent with Button_invia_data. Only the time part of
                    ' Orario is compared later.
                    s.Orario.Text = "07:30"
                    s.Set1.Checked = True
                    s.Set5.Checked = True
                    Clic(s.Button_invia_data)
                    Clic(s.Chiudi_scenari)
                    ' One click on each toggle turns Time, Web, Password and Abilita_Badge on, as
                    ' the last four fields of the assertion show.
                    For Each pulsante In {"Button_time1", "Button_web1", "Button_password1", "Button_badge1"}
                        Clic(s.Controls(pulsante))
                    Next
                End Sub)
        Dim scenario = New ScenariTableAdapter().GetData()(0)
        Assert.Equal("1|Luce|Sera in salotto |1|True|False|False|False|True|False|False|True|True|True|True",
                     Campi(scenario, "Numero", "Tipo", "Descrizione", "Sede", "Set1", "Set2", "Set3", "Set4", "Set5", "Set6", "Set7", "Time", "Web", "Password", "Abilita_Badge"))
        Assert.Equal("07:30", CDate(scenario("Orario")).ToString("HH:mm"))
        ' The scenario's action points back to the scenario through ID_Scenario.
        Assert.Equal({"1|251|RL ON|" & scenario("ID_Scenari")}, Righe(New Elenco_ScenariTableAdapter().GetData(), "Nodo", "Periferica", "Dato_H", "ID_Scenario"))

        ' A stored action whose node is not in the site's list can still be given a node.
        Sql("INSERT INTO Nodo (Numero, Descrizione, Sedi) VALUES (2, 'Nodo - 2', 2); UPDATE Elenco_Scenari SET Nodo = 2")
        Scenari(Sub(s)
                    Clic(s.Controls("Button_lista1"))
                    Clic(s.Button_AZ1)
                    Clic(s.Modifica_Elim_Azione)
                    ' With the stored node not offered, the peripheral box opens empty. It fills
                    ' once a node is chosen.
                    Assert.Equal(0, s.Periferica_Edit1.Items.Count)
                    Scegli(s.Nodo_edit1, 0)
                    Assert.NotEqual(0, s.Periferica_Edit1.Items.Count)
                End Sub)
    End Sub

    <Fact>
    Public Sub Uscito_da_Form_Scenari_il_menu_e_la_mappa_rispondono_e_Scenari_rilegge_Dati_mdb()
        Using menu As New Form_Menu()
            menu.Show()
            Clic(menu.Controllo)
            ' The table is changed while the dialog is still open, so the later opening must read
            ' the change from the database.
            Scenari(Sub(s) Sql("UPDATE Scenari SET Tipo='Luce', Descrizione='Notte', Sede=1 WHERE Numero=1"))
            ' This asks the platform layer whether each window handle is enabled, which is the
            ' state a modal dialog changes for other windows. Both the menu and the node form must
            ' be enabled again after leaving.
            Dim abilitata = Function(x As Form) CBool(GetType(Form).Assembly.GetType("System.Windows.Forms.XplatUI").GetMethod("IsEnabled", Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public).Invoke(Nothing, {x.Handle}))
            Assert.Equal({True, True}, {abilitata(menu), abilitata(f)})
        End Using
        Dim etichetta = ""
        ' The second opening shows the new description in scenario 1's label.
        Scenari(Sub(s) etichetta = s.Controls("Label_Etichetta1").Text)
        Assert.Equal("Notte", etichetta)
    End Sub

    <Fact>
    Public Sub Lo_scenario_39_si_salva()
        Clic(f.Button_Nuovo_Nodo)
        Dim etichetta = ""
        Scenari(Sub(s)
                    Clic(s.Controls("Button_lista39"))
                    s.ComboBox_tipo_scenario.SelectedIndex = 3
                    s.Etichetta_Scenario.Text = "Cantina"
                    Clic(s.ButtonSalva_scenario)
                    etichetta = s.Controls("Label_Etichetta39").Text
                End Sub)
        ' Index 38 is scenario 39, because rows come back in number order.
        Assert.Equal("39|Luce|Cantina", Campi(New ScenariTableAdapter().GetData()(38), "Numero", "Tipo", "Descrizione"))
        Assert.Equal("Cantina", etichetta)
        Assert.Empty(Messaggi)
    End Sub

    ''' <summary>The project's rows that a DOMOCONTROL file carries, by number rather than by ID (IDs, map positions, empty classes and the date part of times are not carried).</summary>
    Private Shared Function Progetto() As List(Of String)
        Dim nodi = New NodoTableAdapter().GetData()
        ' Peripheral rows name their node by ID. This map turns each ID into the node's number, so
        ' databases with different IDs still compare equal.
        Dim numero = nodi.Rows.Cast(Of DataRow)().ToDictionary(Function(r) CInt(r("ID_Nodo")), Function(r) CStr(r("Numero")))
        Dim elenco As New List(Of String)(Righe(nodi, "Numero", "Sedi", "Descrizione", "Tipo_Nodo", "A_In1", "A_In2", "A_In3", "A_In4", "Allarme_1", "Allarme_2", "Allarme_3", "Allarme_4", "Out_1", "Out_2"))
        ' Peripheral rows are sorted, so the comparison does not depend on the order in which the
        ' import inserts them.
        elenco.AddRange(New PerifericheTableAdapter().GetData().Rows.Cast(Of DataRow)().Select(Function(r) numero(CInt(r("Nodo"))) & "|" & Campi(r, "Tipo", "Numero", "Descrizione")).OrderBy(Function(r) r))
        elenco.AddRange(Righe(New AzioneTableAdapter().GetData(), "Nodo", "Periferica", "Dato_H", "Dato_L"))
        ' Scenarios typed Non in Uso are skipped, and only the time of Orario is kept, since the
        ' file does not carry the date part.
        For Each r In New ScenariTableAdapter().GetData().Rows.Cast(Of DataRow)().Where(Function(x) CStr(x("Tipo")) <> "Non in Uso")
            elenco.Add(Campi(r, "Numero", "Tipo", "Descrizione", "Sede", "Set1", "Set7", "Time", "Web", "Password", "Abilita_Badge") & "|" & CDate(r("Orario")).ToString("HH:mm"))
        Next
        elenco.AddRange(Righe(New Elenco_ScenariTableAdapter().GetData(), "Nodo", "Periferica", "Dato_H"))
        elenco.AddRange(Righe(New Azioni_SinotticoTableAdapter().GetData(), "Nodo", "Periferica", "Classe", "Password", "Abilita_Badge", "N_Nodo_App"))
        elenco.AddRange(Righe(New SediTableAdapter().GetData(), "Sede", "Com", "IP_Provaider_posta", "Porta_posta", "User_posta", "Pw_posta", "Mittente_indirizzo", "Notifiche_allarmi", "Nodo_master_AL", "Periferica_master_AL", "Dato_H_master_AL"))
        Return elenco
    End Function

    <Fact>
    Public Sub Il_progetto_si_salva_in_un_file_e_si_riapre()
        Clic(f.Button_Nuovo_Nodo)
        Clic(f.Button_Nuovo_Nodo)
        Inserisci(Mappa(1), "REL-02", "1")
        Application.OpenForms.OfType(Of Form_Mappe)().Single().Dispose()
        ' Each table the file carries gets at least one row before export, so the round trip
        ' checks every section.
        Sql("UPDATE Nodo SET Descrizione='Cucina', A_In2=1, Allarme_1='Fumo' WHERE Numero=1;" &
            "INSERT INTO Azione (Nodo, Periferica, Dato_H, Dato_L, ID_Periferica) SELECT 1, 1, 'RL ON', '', ID_Periferiche FROM Periferiche WHERE Tipo='REL-02-I1';" &
            "UPDATE Scenari SET Tipo='Luce', Descrizione='Sera', Orario='1899-12-30 07:30:00', Set1=1, [Time]=1, Web=1, Password=1, Sede=1 WHERE Numero=1;" &
            "INSERT INTO Elenco_Scenari (Nodo, Periferica, Dato_H, Dato_L, ID_Scenario) SELECT 2, 251, 'RL ON', '', ID_Scenari FROM Scenari WHERE Numero=1;" &
            "INSERT INTO Azioni_Sinottico (Nodo, Periferica, Password, Abilita_Badge, Classe, ID_Periferica, N_Nodo_App) VALUES (1, 251, 1, 0, 'Luce', 5, 1);" &
            "UPDATE Sedi SET Sede='Casa', IP_Provaider_posta='192.168.1.10', Porta_posta='587', User_posta='mario', Pw_posta='segreta', Nodo_master_AL=1, Periferica_master_AL=251, Dato_H_master_AL=1 WHERE ID_Sede=1")
        ' The project is read before export so the imported copy can be compared against it.
        Dim salvato = Progetto()

        Clic(f.Button_Esporta_file)
        f.Utente_proget.Text = "Rossi"
        f.Applicazione_proget.Text = "Villa"
        ' The file name is queued before the click, so the file dialog it opens receives it.
        RispondiFile("Rossi-Villa.txt")
        Clic(f.Button_File)
        Dim testo = File.ReadAllLines("Rossi-Villa.txt")
        Assert.Equal({"DOMOCONTROL", "NODI2"}, testo.Take(2))
        ' The file ends with the user, the application and today's date as CStr writes it.
        Assert.Equal({"Rossi", "Villa", CStr(Today)}, testo.Skip(testo.Length - 3))

        ' Opening the form again starts from an empty project.
        f.Dispose()
        Apri()
        Assert.Equal(0, New NodoTableAdapter().GetData().Count)
        RispondiFile("Rossi-Villa.txt")
        Clic(f.Button_Importa_file)
        ' The import restores every carried row, and the node labels and site name on the form are
        ' refreshed from it.
        Assert.Equal(salvato, Progetto())
        Assert.Equal({"Cucina", "Nodo - 2"}, {f.Controls("Etichetta_nodo1").Text, f.Controls("Etichetta_nodo2").Text})
        Assert.Equal("Casa", f.Label_master_1.Text)

        ' A file that is not a project is refused, and the nodes stay.
        File.WriteAllLines("altro.txt", {"GSMCONTROL"})
        RispondiFile("altro.txt")
        Clic(f.Button_Importa_file)
        Assert.Equal("Il file non è Compatibile", Messaggi.Last())
        ' Progetto is unchanged after the refusal, so nothing was cleared before the header was
        ' checked.
        Assert.Equal(salvato, Progetto())
    End Sub

    <Fact>
    Public Sub Solo_l_ultimo_nodo_si_elimina_e_una_sede_con_nodi_non_si_disattiva()
        Clic(f.Button_Nuovo_Nodo)
        Clic(f.Button_Nuovo_Nodo)
        Clic(Nodo(1))
        ' Node 1 is not the last node, so its deletion is refused. The first site then cannot be
        ' turned off while nodes use it.
        Clic(f.Button_Elimina)
        Assert.Equal("Puoi eliminare solo in progressione dall'ultimo !!", f.Messaggio.Text)
        Clic(f.Master_sede_1)
        Clic(f.Button_Elimina)
        Assert.Equal("Non Puoi Disattivare !! Nodi Attivi collegati alla sede !!", f.Messaggio.Text)
        ' Both refusals leave the database as it was and show only on the form's Messaggio label,
        ' with Messaggi still empty.
        Assert.Equal({"1", "2"}, Righe(New NodoTableAdapter().GetData(), "Numero"))
        Assert.Equal("Sede-1|ATTIVA", Campi(New SediTableAdapter().GetData()(0), "Sede", "Com"))
        Assert.Empty(Messaggi)
    End Sub

    <Fact>
    Public Sub Al_piu_5_scenari_web_per_tipo_e_uno_scenario_non_in_uso_perde_le_azioni()
        Clic(f.Button_Nuovo_Nodo)
        Dim avviso = ""
        Scenari(Sub(s)
                    ' Six scenarios are made Luce and each is switched to Web. The sixth is over
                    ' the limit of five.
                    For n = 1 To 6
                        Clic(s.Controls("Button_lista" & n))
                        s.ComboBox_tipo_scenario.SelectedIndex = 3
                        Clic(s.ButtonSalva_scenario)
                        Clic(s.Chiudi_scenari)
                        Clic(s.Controls("Button_web" & n))
                    Next
                    ' The warning is read here because it is on the dialog's label, and the dialog
                    ' is gone afterwards.
                    avviso = s.Messaggio.Text
                    Clic(s.Controls("Button_lista1"))
                    Clic(s.Button_AZ1)
                    Azione(s.Nodo_edit1, s.Periferica_Edit1, s.Dato_H_Edit1, s.Sal_Elim_Azione)
                    ' Scenario 1 gets an action and is then set to type index 0, Non in Uso. The
                    ' assertions show that it loses Web and its action.
                    s.ComboBox_tipo_scenario.SelectedIndex = 0
                End Sub)
        Assert.Equal("Hai superato il numero Max di 5 scenari per tipologia di scenario", avviso)
        Assert.Equal({"1|Non in Uso|False", "2|Luce|True", "3|Luce|True", "4|Luce|True", "5|Luce|True", "6|Luce|False"},
                     Righe(New ScenariTableAdapter().GetData(), "Numero", "Tipo", "Web").Take(6))
        Assert.Equal(0, New Elenco_ScenariTableAdapter().GetData().Count)
    End Sub

End Class
