' Deletes, disables and clones the nodes and seats shown on the map form, keeping the typed
' dataset, the database and the on-screen node controls in step. Elimina_Clona_Nodo dispatches on
' a request string: it deletes the highest-numbered node, disables a seat that has no nodes, or
' fills the node picker that a clone starts from. Clona_Nodo then replaces the selected node with
' a copy of another node, along with its peripherals and their actions. Both methods work on the
' shared Nodo_selezionato, tabella_nodi and modifica_database state, and save each table with
' Update and then reload it with Fill.
Partial Public Class Form_MappeNodi
    Inherits System.Windows.Forms.Form


    Public Sub Elimina_Clona_Nodo(ByVal Richiesta As String)

        ' Any runtime error shows its description and ends the method, but tables already written
        ' with Update stay written.
        On Error GoTo Errore

        Dim Testo_messaggio As String = ""
        Dim Stile As Integer
        Dim IdNODO As Integer

        'elimina il nodo selezionato
        '-------------------------------------------------------------------------------------------------------------
        '
        Select Case Richiesta
            Case "Elimina"

                ' Deletion is allowed only from the top down: with nodes 1 to 5, node 5 can be
                ' deleted and node 3 is refused.
                If Nodo_selezionato = NodoTableAdapter.Nodo_Max_Num Then

                    Testo_messaggio = " Vuoi Eliminare ? Il Nodo " & Nodo_selezionato & vbCr
                    Testo_messaggio &= "Tutte i dati precedenti" & vbCr & "in memoria saranno cancellati"
                    ' The default button is the second one, so pressing Enter answers No.
                    Stile = vbYesNo + vbQuestion + vbDefaultButton2
                    Select Case MsgBox(Testo_messaggio, Stile, "Decidi")
                        Case vbYes
                            IdNODO = NodoTableAdapter.RestituisceID_NODO(Nodo_selezionato)
                            ' A zero ID means the node has no database row, so only its controls
                            ' are removed below.
                            If IdNODO > 0 Then
                                Dim row As DatiDataSet.NodoRow
                                ' The row is looked up in the local DatiDataSet, so the Nodo table
                                ' must already have been filled for it to be found.
                                row = DatiDataSet.Nodo.FindByID_Nodo(IdNODO)
                                row.Delete()
                                Me.Validate()
                                ' Update sends the deletion to the database, Fill reloads the
                                ' table, and tabella_nodi is refreshed so the clone picker no
                                ' longer lists the deleted node.
                                NodoTableAdapter.Update(DatiDataSet.Nodo)
                                NodoTableAdapter.Fill(DatiDataSet.Nodo)
                                tabella_nodi = NodoTableAdapter.GetData()
                            End If
                            Panel_comandi.Visible = False
                            LineaOR.Visible = False
                            LineaVER.Visible = False
                            modifica_database = True
                            Dim controllo As Control
                            ' Node controls are found by name, the prefix plus the node number
                            ' turned into text, so node 5 is "Pictur_nodo5" with its label
                            ' "Etichetta_nodo5".
                            controllo = Controls("Pictur_nodo" & Format(Nodo_selezionato, ""))
                            If Not IsNothing(controllo) Then
                                ' The click handler is detached before the picture box leaves the
                                ' form, and the label is removed under the same number.
                                RemoveHandler controllo.Click, AddressOf Pictur_nodo_Click
                                Controls.Remove(controllo)
                                Controls.RemoveByKey("Etichetta_nodo" & Format(Nodo_selezionato, ""))
                            End If
                        Case vbNo
                            MessaggioComunicazione(" Operazione Annullata !!!", False, True)
                    End Select
                Else
                    MessaggioComunicazione("Puoi eliminare solo in progressione dall'ultimo !!", True, True)
                End If

            ' A seat may be disabled only when the query of nodes belonging to Master_sede returns
            ' no rows.
            Case "Disabilita-Sede"
                ' Controlla sei ci sono Nodi appartenenti alla sede se solo nodi disabilitati allora
                ' Vede se ci sono  Nodi che appartengono alla sede 
                If NodoTableAdapter.Nodi_appartine_sede_GetDataBy(Master_sede).Rows.Count = 0 Then
                    Testo_messaggio = " Vuoi Disattivare ? La Sede " & Format(Master_sede, "")
                    Stile = vbYesNo + vbQuestion + vbDefaultButton2
                    Select Case MsgBox(Testo_messaggio, Stile, "Decidi")
                        Case vbYes
                            ' Disabling deletes no row: it resets the name to "Sede-" plus the
                            ' number and clears Com. This assumes the seat is at row index
                            ' Master_sede - 1, so seat 3 is row 2 and becomes "Sede-3".
                            DatiDataSet.Sedi.Rows(Master_sede - 1).Item("Sede") = "Sede-" & Format(Master_sede, "")
                            DatiDataSet.Sedi.Rows(Master_sede - 1).Item("Com") = DBNull.Value
                            Me.Validate()
                            ' EndEdit commits any pending edit in the binding source before the
                            ' adapter saves the table.
                            Sedi_BindingSource.EndEdit()
                            SediTableAdapter.Update(DatiDataSet.Sedi)
                            SediTableAdapter.Fill(DatiDataSet.Sedi)
                            modifica_database = True
                            ' The handler is detached so that clearing and refilling the combo
                            ' does not fire a selection change, and it is attached again once
                            ' SelectedIndex is -1.
                            RemoveHandler Scegli_sedi.SelectedIndexChanged, AddressOf Scegli_sedi_SelectedIndexChanged
                            Scegli_sedi.Text = ""
                            Scegli_sedi.Items.Clear()
                            Scegli_sedi.LoadingType = MTGCComboBox.CaricamentoCombo.ArrayStringa
                            Scegli_sedi.SourceDataString = New String() {"Sede", "Com", "Id_Sede"}
                            ' The combo is refilled from the enabled-seats query, so the seat just
                            ' disabled is no longer offered.
                            Scegli_sedi.SourceDataTable = SediTableAdapter.Sedi_AbilitateGetDataBy()
                            Scegli_sedi.ValueMember = "Sede"
                            Scegli_sedi.SelectedIndex = -1
                            AddHandler Scegli_sedi.SelectedIndexChanged, AddressOf Scegli_sedi_SelectedIndexChanged
                            Panel_comandi.Visible = False
                            LineaOR.Visible = False
                            LineaVER.Visible = False
                            modifica_database = True
                            Carica_sedi()

                        Case vbNo
                            MessaggioComunicazione(" Operazione Annullata !!!", False, True)
                    End Select

                Else
                    MessaggioComunicazione("Non Puoi Disattivare !! Nodi Attivi collegati alla sede !!", True, True)
                End If


            ' This branch only sets up the node picker; the copy itself is made by Clona_Nodo,
            ' which takes the chosen source node's number.
            Case "Clona"
                ' The handler is detached while the picker is rebuilt and attached again after
                ' SelectedIndex is set to -1, so loading the list does not count as a choice.
                RemoveHandler Nodi_abilitati.SelectedIndexChanged, AddressOf Nodi_abilitati_SelectedIndexChanged
                Nodi_abilitati.Text = ""
                Nodi_abilitati.Items.Clear()
                Nodi_abilitati.LoadingType = MTGCComboBox.CaricamentoCombo.ArrayStringa
                Nodi_abilitati.SourceDataString = New String() {"Descrizione", "Numero"}
                ' The picker lists tabella_nodi, which the delete and clone paths refresh after
                ' they change the Nodo table.
                Nodi_abilitati.SourceDataTable = tabella_nodi
                Nodi_abilitati.ValueMember = "Descrizione"
                Nodi_abilitati.SelectedIndex = -1
                Nodi_abilitati.Visible = True
                AddHandler Nodi_abilitati.SelectedIndexChanged, AddressOf Nodi_abilitati_SelectedIndexChanged

        End Select

ExitSub:
        Exit Sub
Errore:
        MsgBox(Err.Description)
        Resume ExitSub

    End Sub

    ''' <summary>
    ''' Replaces the selected node with a copy of node Nodo_copiato. The target row is deleted, a
    ''' new row takes the same number, and the source's peripherals and actions are copied onto it.
    ''' </summary>
    Public Sub Clona_Nodo(ByVal Nodo_copiato As Integer)

        On Error GoTo Errore

        Dim Testo_messaggio As String = ""
        Dim Stile As Integer
        Dim IdNODO As Integer
        Dim Descrizione_nodo As Object = ""


        ' cancella il nodo attivo e clona quello selezionato
        '----------------------------------------------------------------------------------------------------------------
        '
        If Nodo_selezionato <> Nodo_copiato Then
            ' The name is asked for before the confirmation; a cancelled box returns an empty
            ' string.
            Descrizione_nodo = InputBox("Inserisci La nuova descrizione ", "NODO ID")
            Dim Nuova_descrizione As String
            ' An empty answer or "0" falls back to a default name, so cloning into node 4 gives
            ' "Nodo-4".
            If IsDBNull(Descrizione_nodo) Or Descrizione_nodo = "" Or Descrizione_nodo = "0" Then
                Nuova_descrizione = "Nodo-" & Format(Nodo_selezionato, "")
            Else
                Nuova_descrizione = Descrizione_nodo
            End If


            '------------------
            Testo_messaggio = "Vuoi Clonare il Nodo " & Format(Nodo_selezionato, "") & vbCr
            Testo_messaggio &= " Tutti i dati precedenti saranno cancellati ?"
            Stile = vbYesNo + vbQuestion + vbDefaultButton2
            Select Case MsgBox(Testo_messaggio, Stile, "Decidi")
                Case vbNo
                    MessaggioComunicazione(" Operazione Annullata !!!", False, True)
                Case vbYes
                    ' The target node's row is removed and saved first, so that the new row
                    ' inserted below under the same number takes its place.
                    IdNODO = NodoTableAdapter.RestituisceID_NODO(Nodo_selezionato)
                    If IdNODO > 0 Then
                        Barra.Value = 0
                        Barra.Visible = True
                        Dim row As DatiDataSet.NodoRow
                        row = DatiDataSet.Nodo.FindByID_Nodo(IdNODO)
                        row.Delete()
                        Me.Validate()
                        NodoTableAdapter.Update(DatiDataSet.Nodo)
                        NodoTableAdapter.Fill(DatiDataSet.Nodo)
                    End If
                    '-------------------------------------------------------------------
                    Dim NodoDaClonare As DataTable
                    ' Dati del nodo da clonare
                    NodoDaClonare = NodoTableAdapter.EstraiParametroNodo(Nodo_copiato)
                    ' IdNODO now holds the source node's ID, which is used later to find the
                    ' peripherals to copy.
                    IdNODO = NodoTableAdapter.RestituisceID_NODO(Nodo_copiato)
                    Barra.Value = 0
                    Barra.Visible = True

                    ' With no parameter row for the source, nothing is inserted and only the
                    ' cleanup after the Select runs.
                    If NodoDaClonare.Rows.Count > 0 Then
                        Dim riga As DataRow
                        Dim IdNODO_dest As Integer
                        riga = DatiDataSet.Nodo.NewRow
                        riga.Item("Numero") = Nodo_selezionato
                        riga.Item("Descrizione") = Nuova_descrizione
                        ' Optional fields are copied only when they are not DBNull, so the new row
                        ' keeps its column defaults for them.
                        If Not IsDBNull(NodoDaClonare.Rows(0).Item("Tipo_Nodo")) Then riga.Item("Tipo_Nodo") = NodoDaClonare.Rows(0).Item("Tipo_Nodo")
                        If Not IsDBNull(NodoDaClonare.Rows(0).Item("Sedi")) Then riga.Item("Sedi") = NodoDaClonare.Rows(0).Item("Sedi")
                        'occorrenze obbligatorie
                        riga.Item("A_In1") = NodoDaClonare.Rows(0).Item("A_In1")
                        ' These four inputs are assigned without a DBNull check, so a null in the
                        ' source is copied as is.
                        riga.Item("A_In2") = NodoDaClonare.Rows(0).Item("A_In2")
                        riga.Item("A_In3") = NodoDaClonare.Rows(0).Item("A_In3")
                        riga.Item("A_In4") = NodoDaClonare.Rows(0).Item("A_In4")
                        'nuovi campi
                        If Not IsDBNull(NodoDaClonare.Rows(0).Item("Allarme_1")) Then riga.Item("Allarme_1") = NodoDaClonare.Rows(0).Item("Allarme_1")
                        If Not IsDBNull(NodoDaClonare.Rows(0).Item("Allarme_2")) Then riga.Item("Allarme_2") = NodoDaClonare.Rows(0).Item("Allarme_2")
                        If Not IsDBNull(NodoDaClonare.Rows(0).Item("Allarme_3")) Then riga.Item("Allarme_3") = NodoDaClonare.Rows(0).Item("Allarme_3")
                        If Not IsDBNull(NodoDaClonare.Rows(0).Item("Allarme_4")) Then riga.Item("Allarme_4") = NodoDaClonare.Rows(0).Item("Allarme_4")
                        If Not IsDBNull(NodoDaClonare.Rows(0).Item("Out_1")) Then riga.Item("Out_1") = NodoDaClonare.Rows(0).Item("Out_1")
                        If Not IsDBNull(NodoDaClonare.Rows(0).Item("Out_2")) Then riga.Item("Out_2") = NodoDaClonare.Rows(0).Item("Out_2")
                        ' The row is added locally, and it reaches the database with the Update
                        ' below.
                        DatiDataSet.Nodo.Rows.Add(riga)

                        ' The progress bar shows the node part of the clone as its first quarter.
                        Aggiorna_Barra(Barra, 0, 25, 100, 100)
                        Me.Validate()
                        NodoTableAdapter.Update(DatiDataSet.Nodo)
                        ' Reloading after the insert lets the next line read the ID that the
                        ' database gave the new node.
                        NodoTableAdapter.Fill(DatiDataSet.Nodo)
                        IdNODO_dest = NodoTableAdapter.RestituisceID_NODO(Format(Nodo_selezionato, ""))
                        Dim tab_periferiche, tab_azioni As DataTable
                        Dim miaPeriferica, cont, IDPRIFERICA As Integer
                        'per ogni periferica legata al nodo
                        tab_periferiche = PerifericheTableAdapter.Periferiche_Presenti_Nodo(IdNODO)
                        If tab_periferiche.Rows.Count > 0 Then
                            For miaPeriferica = 0 To tab_periferiche.Rows.Count - 1
                                'clona le azioni
                                ' ritorna le Azioni associate alla Periferica clonata
                                IDPRIFERICA = tab_periferiche.Rows(miaPeriferica).Item("ID_Periferiche")
                                ' The actions are read from the source peripheral before its copy
                                ' is inserted, so they are the ones to duplicate.
                                tab_azioni = AzioneTableAdapter.Azioni_della_Periferica(IDPRIFERICA)
                                ' accoda la nuova riga
                                Dim riga_peri As DataRow
                                riga_peri = DatiDataSet.Periferiche.NewRow
                                ' The copy belongs to the destination node through its ID, not its
                                ' number.
                                riga_peri.Item("Nodo") = IdNODO_dest
                                If Not IsDBNull(tab_periferiche.Rows(miaPeriferica).Item("Tipo")) Then
                                    riga_peri.Item("Tipo") = tab_periferiche.Rows(miaPeriferica).Item("Tipo")

                                    ' The six fixed alarm and output types get a description built
                                    ' from the new node name, so AL2NODO with the name "Ingresso"
                                    ' becomes "Al2 - Ingresso". Any other type keeps the source
                                    ' description.
                                    Select Case tab_periferiche.Rows(miaPeriferica).Item("Tipo")
                                        Case "AL1NODO"
                                            riga_peri.Item("Descrizione") = "Al1 - " & Nuova_descrizione
                                        Case "AL2NODO"
                                            riga_peri.Item("Descrizione") = "Al2 - " & Nuova_descrizione
                                        Case "AL3NODO"
                                            riga_peri.Item("Descrizione") = "Al3 - " & Nuova_descrizione
                                        Case "AL4NODO"
                                            riga_peri.Item("Descrizione") = "Al4 - " & Nuova_descrizione
                                        Case "REL1NODO"
                                            riga_peri.Item("Descrizione") = "Out1 - " & Nuova_descrizione
                                        Case "REL2NODO"
                                            riga_peri.Item("Descrizione") = "Out2 - " & Nuova_descrizione

                                        Case Else
                                            If Not IsDBNull(tab_periferiche.Rows(miaPeriferica).Item("Descrizione")) Then riga_peri.Item("Descrizione") = tab_periferiche.Rows(miaPeriferica).Item("Descrizione")

                                    End Select

                                End If
                                If Not IsDBNull(tab_periferiche.Rows(miaPeriferica).Item("Numero")) Then riga_peri.Item("Numero") = tab_periferiche.Rows(miaPeriferica).Item("Numero")
                                If Not IsDBNull(tab_periferiche.Rows(miaPeriferica).Item("Classe")) Then riga_peri.Item("Classe") = tab_periferiche.Rows(miaPeriferica).Item("Classe")
                                If Not IsDBNull(tab_periferiche.Rows(miaPeriferica).Item("Attuatore")) Then riga_peri.Item("Attuatore") = tab_periferiche.Rows(miaPeriferica).Item("Attuatore")
                                If Not IsDBNull(tab_periferiche.Rows(miaPeriferica).Item("Posizione_X")) Then riga_peri.Item("Posizione_X") = tab_periferiche.Rows(miaPeriferica).Item("Posizione_X")
                                If Not IsDBNull(tab_periferiche.Rows(miaPeriferica).Item("Posizione_Y")) Then riga_peri.Item("Posizione_y") = tab_periferiche.Rows(miaPeriferica).Item("Posizione_Y")

                                ' Each peripheral is saved and reloaded on its own, because the
                                ' maximum-ID query below must return the ID of the one just
                                ' inserted.
                                DatiDataSet.Periferiche.Rows.Add(riga_peri)
                                Me.Validate()
                                PerifericheTableAdapter.Update(DatiDataSet.Periferiche)
                                PerifericheTableAdapter.Fill(DatiDataSet.Periferiche)

                                If tab_azioni.Rows.Count > 0 Then
                                    Dim IDDELLAPERIFERICA As Integer
                                    Dim riga_azione As DataRow
                                    'ID massimo della periferica inserita

                                    IDDELLAPERIFERICA = PerifericheTableAdapter.Periferiche_Max_ID
                                    For cont = 0 To tab_azioni.Rows.Count - 1
                                        ' accoda la nuova riga
                                        riga_azione = DatiDataSet.Azione.NewRow
                                        'nodo
                                        If Not IsDBNull(tab_azioni.Rows(cont).Item("Nodo")) Then
                                            ' An action that points to the source node number is
                                            ' moved to the target, and other node numbers are
                                            ' kept. Copying node 2 into node 7 turns Nodo 2 into 7
                                            ' and leaves Nodo 5 unchanged.
                                            If tab_azioni.Rows(cont).Item("Nodo") = Nodo_copiato Then
                                                riga_azione.Item("Nodo") = Nodo_selezionato
                                            Else
                                                riga_azione.Item("Nodo") = tab_azioni.Rows(cont).Item("Nodo")
                                            End If
                                        End If
                                        'periferica
                                        If Not IsDBNull(tab_azioni.Rows(cont).Item("Periferica")) Then riga_azione.Item("Periferica") = tab_azioni.Rows(cont).Item("Periferica")
                                        'Codici azione
                                        If Not IsDBNull(tab_azioni.Rows(cont).Item("Dato_H")) Then riga_azione.Item("Dato_H") = tab_azioni.Rows(cont).Item("Dato_H")
                                        If Not IsDBNull(tab_azioni.Rows(cont).Item("Dato_L")) Then riga_azione.Item("Dato_L") = tab_azioni.Rows(cont).Item("Dato_L")
                                        'id della periferica
                                        riga_azione.Item("ID_Periferica") = IDDELLAPERIFERICA

                                        DatiDataSet.Azione.Rows.Add(riga_azione)

                                    Next
                                    ' The actions of one peripheral are saved together with a
                                    ' single Update, and the table is then reloaded.
                                    Me.Validate()
                                    AzioneTableAdapter.Update(DatiDataSet.Azione)
                                    AzioneTableAdapter.Fill(DatiDataSet.Azione)
                                End If
                                ' Progress runs from 25 to 60 in proportion to the number of
                                ' peripherals copied so far.
                                Aggiorna_Barra(Barra, 25, 60, miaPeriferica + 1, tab_periferiche.Rows.Count)
                                'fine ciclo periferiche
                            Next
                        End If
                        ' tabella_nodi is refreshed so the node picker shows the new description.
                        tabella_nodi = NodoTableAdapter.GetData()

                        ' The target's picture is reset to interroga.png, read from the Resources
                        ' folder under the current directory, and its label shows the new name.
                        ' Both controls must exist, or the error handler ends the method.
                        Controls("Pictur_nodo" & Format(Nodo_selezionato, "")).BackgroundImage = System.Drawing.Image.FromFile(System.IO.Directory.GetCurrentDirectory() & "/Resources/interroga.png")
                        Controls("Etichetta_nodo" & Format(Nodo_selezionato, "")).Text = Nuova_descrizione
                    End If

            End Select
        Else
            MessaggioComunicazione("Non puoi clonare lo stesso nodo !!", True, True)
        End If

        ' These resets run on cancel, on the same-node refusal and after a clone. An error skips
        ' them, because the handler resumes at ExitSub, below them.
        Barra.Visible = False
        Panel_comandi.Visible = False
        LineaOR.Visible = False
        LineaVER.Visible = False
        ' Clearing Bloccoclik_nodi lets node clicks be handled again.
        Bloccoclik_nodi = False
        modifica_database = True

ExitSub:
        Exit Sub
Errore:
        MsgBox(Err.Description)
        Resume ExitSub
    End Sub


End Class
