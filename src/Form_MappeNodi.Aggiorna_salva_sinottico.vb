' Manages the synoptic list for the selected node in the Lista_Periferiche_Sinottico grid: loading
' it, editing it and saving it back to Azioni_Sinottico. Aggiorna_lista_AzioniSinottico merges
' every peripheral of the site with the actions already saved for Nodo_selezionato into
' Tab_Azioni_temporanee. Carica_lista_sinottico then shows that table. Button_modifica_Click turns
' on SalvaDati_Sinottico and locks the other commands. While that flag is set, clicks on the image
' columns cycle the class or toggle the password and badge flags. Tasto_salva runs
' Salva_dati_sinottico, which writes Azioni_Sinottico, clears the flag, unlocks the commands and
' calls Leggi_dati_sinottico.
Partial Public Class Form_MappeNodi
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Acts only on the grid's CurrentRow, never on e.RowIndex. It writes both the data cell
    ''' (Classe, Password, Abilita_Badge) and the image cell beside it, so the stored value and the
    ''' icon stay in step.
    ''' </summary>
    Private Sub Lista_Periferiche_Sinottico_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles Lista_Periferiche_Sinottico.CellMouseClick
        'Se ci sono dei dati validi
        On Error GoTo Err_mandaEvoluto

        ' Edit mode is entered only through Button_modifica_Click and is left in
        ' Salva_dati_sinottico. Outside it, every click is ignored.
        If SalvaDati_Sinottico Then

            ' RowIndex -1 is the column header, which has no row to edit.
            If e.RowIndex < 0 Then
                Exit Sub
            End If

            'Appena clicco sulla periferica, cambio lo sfondo e la foto.

            If Lista_Periferiche_Sinottico.Columns(e.ColumnIndex).Name = "Descrizione" Then
                Exit Sub
            End If

            ' The text columns Descrizione, Nodo_etichetta and Tipo are informational, so clicks
            ' on them change nothing.
            If Lista_Periferiche_Sinottico.Columns(e.ColumnIndex).Name = "Nodo_etichetta" Then
                Exit Sub
            End If

            If Lista_Periferiche_Sinottico.Columns(e.ColumnIndex).Name = "Tipo" Then
                Exit Sub
            End If

            If Lista_Periferiche_Sinottico.Columns(e.ColumnIndex).Name = "Classe_imag" Then

                Dim vecchio_valore As Integer

                ' A row with no ID_Azione_Sinottico has no saved action yet. The resulting 0 or 1
                ' is used only when the class counter wraps.
                If IsDBNull(Lista_Periferiche_Sinottico.CurrentRow.Cells("Id_azione_Sinottico").Value) Then
                    'NON ASSEGNATA ALLA MAPPA        
                    vecchio_valore = 0
                Else
                    'ASSEGNATA ALLA MAPPA        
                    vecchio_valore = 1

                End If

                ' Peripherals 251 and 252 cannot take a class while node 250 is selected. The
                ' click is refused before the counter moves.
                If ((Lista_Periferiche_Sinottico.CurrentRow.Cells("Periferica").Value = 251 _
                    Or Lista_Periferiche_Sinottico.CurrentRow.Cells("Periferica").Value = 252) _
                    And Nodo_selezionato = 250) Then
                    MessaggioComunicazione("Non inseribile nel WEBSERVER  !!!! ", False, True)
                    Exit Sub
                End If

                'Appena clicco sulla periferica, cambio lo sfondo e la foto.
                If Cambio_Immag > 5 Then
                    ' The counter reaches 6 after Sicurezza, and the next click resets it. An
                    ' unsaved row restarts at 0, so the empty class is offered again. A saved row
                    ' restarts at 1, so the cycle begins at Luce and the blank choice is skipped.
                    ' Example: saved row, counter 6, becomes 1, Luce is set, counter becomes 2.
                    Cambio_Immag = vecchio_valore
                End If

                ' Cambio_Immag is not reset per row here. Clicking another row continues from the
                ' value left by the previous row.
                Select Case Cambio_Immag

                    ' An empty Classe is not DBNull, so the password and badge toggles below still
                    ' accept the row. Salva_dati_sinottico skips any row whose Classe is empty.
                    Case 0

                        Lista_Periferiche_Sinottico.CurrentRow.Cells("Classe").Value = ""
                        ' Icons load from the Resources folder under the current working
                        ' directory. If a file is missing, the error goes to the handler and the
                        ' class is not changed.
                        Lista_Periferiche_Sinottico.CurrentRow.Cells("Classe_imag").Value = System.Drawing.Image.FromFile(IO.Directory.GetCurrentDirectory & "/Resources/icona sinottico.png")
                        Cambio_Immag = Cambio_Immag + 1

                    Case 1

                        Lista_Periferiche_Sinottico.CurrentRow.Cells("Classe").Value = "Luce"
                        Lista_Periferiche_Sinottico.CurrentRow.Cells("Classe_imag").Value = System.Drawing.Image.FromFile(IO.Directory.GetCurrentDirectory & "/Resources/S-LUCE.png")
                        Cambio_Immag = Cambio_Immag + 1

                    Case 2

                        Lista_Periferiche_Sinottico.CurrentRow.Cells("Classe").Value = "Clima"
                        Lista_Periferiche_Sinottico.CurrentRow.Cells("Classe_imag").Value = System.Drawing.Image.FromFile(IO.Directory.GetCurrentDirectory & "/Resources/S-CLIMA.png")
                        Cambio_Immag = Cambio_Immag + 1

                    Case 3

                        Lista_Periferiche_Sinottico.CurrentRow.Cells("Classe").Value = "Automazione"
                        Lista_Periferiche_Sinottico.CurrentRow.Cells("Classe_imag").Value = System.Drawing.Image.FromFile(IO.Directory.GetCurrentDirectory & "/Resources/S-AUTOMAZIONE.png")
                        Cambio_Immag = Cambio_Immag + 1

                    Case 4

                        Lista_Periferiche_Sinottico.CurrentRow.Cells("Classe").Value = "Tecnologico"
                        Lista_Periferiche_Sinottico.CurrentRow.Cells("Classe_imag").Value = System.Drawing.Image.FromFile(IO.Directory.GetCurrentDirectory & "/Resources/S-INGRANAGGI.png")
                        Cambio_Immag = Cambio_Immag + 1

                    Case 5

                        Lista_Periferiche_Sinottico.CurrentRow.Cells("Classe").Value = "Sicurezza"
                        Lista_Periferiche_Sinottico.CurrentRow.Cells("Classe_imag").Value = System.Drawing.Image.FromFile(IO.Directory.GetCurrentDirectory & "/Resources/S-SICUREZZA.png")
                        Cambio_Immag = Cambio_Immag + 1

                End Select

            End If

            ' Toggles the Password flag, but only for rows that have had a class assigned (DBNull
            ' means never assigned) and only when the selected node is not 250.
            If Lista_Periferiche_Sinottico.Columns(e.ColumnIndex).Name = "Abilita_pass_imag" And Nodo_selezionato <> 250 Then

                If Not IsDBNull(Lista_Periferiche_Sinottico.CurrentRow.Cells("Classe").Value) Then

                    ' Each click flips the flag and swaps in the matching on or off key icon.
                    If Lista_Periferiche_Sinottico.CurrentRow.Cells("Password").Value = False Then

                        Lista_Periferiche_Sinottico.CurrentRow.Cells("Password").Value = True
                        Lista_Periferiche_Sinottico.CurrentRow.Cells("Abilita_pass_imag").Value = System.Drawing.Image.FromFile(IO.Directory.GetCurrentDirectory & "/Resources/KeyAccedi.png")

                    Else

                        Lista_Periferiche_Sinottico.CurrentRow.Cells("Password").Value = False
                        Lista_Periferiche_Sinottico.CurrentRow.Cells("Abilita_pass_imag").Value = System.Drawing.Image.FromFile(IO.Directory.GetCurrentDirectory & "/Resources/KeyAccedioff.png")

                    End If

                End If
            End If

            ' Same rule as the password toggle, applied to Abilita_Badge and its icon.
            If Lista_Periferiche_Sinottico.Columns(e.ColumnIndex).Name = "Abilita_badge_imag" And Nodo_selezionato <> 250 Then

                If Not IsDBNull(Lista_Periferiche_Sinottico.CurrentRow.Cells("Classe").Value) Then

                    If Lista_Periferiche_Sinottico.CurrentRow.Cells("Abilita_Badge").Value = False Then

                        Lista_Periferiche_Sinottico.CurrentRow.Cells("Abilita_Badge").Value = True
                        Lista_Periferiche_Sinottico.CurrentRow.Cells("Abilita_badge_imag").Value = System.Drawing.Image.FromFile(IO.Directory.GetCurrentDirectory & "/Resources/S-BADGE-ON.png")

                    Else

                        Lista_Periferiche_Sinottico.CurrentRow.Cells("Abilita_Badge").Value = False
                        Lista_Periferiche_Sinottico.CurrentRow.Cells("Abilita_badge_imag").Value = System.Drawing.Image.FromFile(IO.Directory.GetCurrentDirectory & "/Resources/S-BADGE-OFF.png")

                    End If
                End If
            End If
        End If

' The normal exit path. The error handler also resumes here.
errore:
        Exit Sub

' Resume clears the error state before leaving. Without it, the Sub would end with the error still
' pending.
Err_mandaEvoluto:

        MsgBox(Err.Description)
        Resume errore
    End Sub

    ''' <summary>
    ''' Called when editing starts. It disables the buttons for leaving, deleting, inserting,
    ''' modifying and sending or receiving data, so only Tasto_salva can end the edit.
    ''' </summary>
    Private Sub Bloccacomandi()
        On Error GoTo Err_mandaEvoluto
        'Cliccando tasto modifica si stanno modificando i dati
        'Disabilito tasto "Modifica" , Aggiorna_periferiche , esci 
        Button_esci_parametri.Enabled = False
        Button_elimina_sinottico.Enabled = False
        Button_azioni_inserisci.Enabled = False
        Esci.Enabled = False

        ' These read-only flags are not reset by Sbloccacomandi, which makes the whole grid
        ' read-only instead.
        Lista_Periferiche_Sinottico.Columns("Descrizione").ReadOnly = True
        Lista_Periferiche_Sinottico.Columns("Nodo_etichetta").ReadOnly = True
        Lista_Periferiche_Sinottico.Columns("Tipo").ReadOnly = True

        Button_modifica.Enabled = False
        Invia_Dati.Enabled = False
        Ricevi_Dati.Enabled = False

errore:
        Exit Sub

Err_mandaEvoluto:

        MsgBox(Err.Description)
        Resume errore
    End Sub

    ''' <summary>
    ''' Called at the end of Salva_dati_sinottico, whether the user answered Yes or No. It
    ''' re-enables the buttons that Bloccacomandi disabled.
    ''' </summary>
    Private Sub Sbloccacomandi()
        On Error GoTo Err_mandaEvoluto
        'Fine modifica  --> Riabilito i tasti
        Button_esci_parametri.Enabled = True
        Button_elimina_sinottico.Enabled = True
        Button_azioni_inserisci.Enabled = True
        Esci.Enabled = True

        ' Setting the grid ReadOnly blocks typing only. The click handler still changes cells in
        ' code, and it is guarded by SalvaDati_Sinottico.
        Lista_Periferiche_Sinottico.ReadOnly = True
        Button_modifica.Enabled = True
        Invia_Dati.Enabled = True
        Ricevi_Dati.Enabled = True
errore:
        Exit Sub

Err_mandaEvoluto:

        MsgBox(Err.Description)
        Resume errore
    End Sub

    ''' <summary>
    ''' An empty grid cannot be edited, so edit mode is never entered without rows.
    ''' </summary>
    Private Sub Button_modifica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_modifica.Click

        If Not Lista_Periferiche_Sinottico.Rows.Count > 0 Then
            Exit Sub
        End If

        SalvaDati_Sinottico = True

        ' Tasto_salva is the only way out of edit mode while the other commands are locked.
        Tasto_salva.Visible = True

        Bloccacomandi()

    End Sub

    ''' <summary>
    ''' All saving, confirmation and reloading happens in Salva_dati_sinottico.
    ''' </summary>
    Private Sub Tasto_salva_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tasto_salva.Click

        Salva_dati_sinottico()

    End Sub

    ''' <summary>
    ''' Builds one row per insertable peripheral of the site. Peripherals that already have a saved
    ''' action for the node get the saved values. The others get defaults and DBNull IDs.
    ''' </summary>
    Private Sub Aggiorna_lista_AzioniSinottico()
        'Legge i dati dal DataBase relativi a quelle inseribili (al max 5 per ogni nodo ): 
        ' il server e le periferiche digitali; il digitale a sua volta puo condividere fino a al max 3 fisiche.
        'Devo memorizzare  id_periferica , id_azione.
        'Durante il carico delle periferiche abbino la classe.
        'Modifiche rigurdano eventualmente password e badge.
        On Error GoTo Err_mandaEvoluto

        ' tab_azioni holds the saved actions of Nodo_selezionato. Lista_periferiche holds every
        ' peripheral of Master_sede.
        Dim tab_azioni As DataTable
        Dim Lista_periferiche As DataTable

        Dim BS_azioni As New BindingSource
        Dim riga_temp As DataRow
        Dim dato As String
        Dim indice_trovato As Integer
        ' Only rows with a saved action are numbered, counting from 1 in the order of
        ' Lista_periferiche. Unsaved rows get DBNull.
        Dim numero_azione_sinottico As Integer = 1

        'LISTA TEMPORANEA AZIONI
        Tab_Azioni_temporanee = New DataTable

        Dim colonna As DataColumn

        'sequenza azioni implementata da 1 a 5

        colonna = New DataColumn()

        ' The click handler and Salva_dati_sinottico read these column names through the grid.
        ' Renaming a column here breaks those lookups.
        colonna.DataType = Type.GetType("System.Int32")
        colonna.ColumnName = "Numero_Azione_Sinottico"

        Tab_Azioni_temporanee.Columns.Add(colonna)

        'IDENT ARCHIVIO               

        colonna = New DataColumn()

        colonna.DataType = Type.GetType("System.Int32")
        colonna.ColumnName = "ID_Azione_Sinottico"

        Tab_Azioni_temporanee.Columns.Add(colonna)

        '----------------------------

        colonna = New DataColumn()
        colonna.DataType = Type.GetType("System.String")
        colonna.ColumnName = "Descrizione"

        Tab_Azioni_temporanee.Columns.Add(colonna)

        '-------------------

        colonna = New DataColumn()

        colonna.DataType = Type.GetType("System.String")
        colonna.ColumnName = "Nodo_etichetta"

        Tab_Azioni_temporanee.Columns.Add(colonna)

        colonna = New DataColumn()
        colonna.DataType = Type.GetType("System.Int32")
        colonna.ColumnName = "Periferica"

        Tab_Azioni_temporanee.Columns.Add(colonna)

        colonna = New DataColumn()
        colonna.DataType = Type.GetType("System.Int32")
        colonna.ColumnName = "Nodo"

        Tab_Azioni_temporanee.Columns.Add(colonna)

        colonna = New DataColumn()
        colonna.DataType = Type.GetType("System.Int32")
        colonna.ColumnName = "N_Nodo_App"

        Tab_Azioni_temporanee.Columns.Add(colonna)


        colonna = New DataColumn()
        colonna.DataType = Type.GetType("System.Int32")
        colonna.ColumnName = "ID_Periferica"

        Tab_Azioni_temporanee.Columns.Add(colonna)

        colonna = New DataColumn()
        colonna.DataType = Type.GetType("System.String")
        colonna.ColumnName = "Classe"

        Tab_Azioni_temporanee.Columns.Add(colonna)


        colonna = New DataColumn()
        colonna.DataType = Type.GetType("System.String")
        colonna.ColumnName = "Tipo"

        Tab_Azioni_temporanee.Columns.Add(colonna)

        colonna = New DataColumn()
        colonna.DataType = Type.GetType("System.Boolean")
        colonna.ColumnName = "Password"

        Tab_Azioni_temporanee.Columns.Add(colonna)

        colonna = New DataColumn()
        colonna.DataType = Type.GetType("System.Boolean")
        colonna.ColumnName = "Abilita_Badge"

        Tab_Azioni_temporanee.Columns.Add(colonna)


        ' The BindingSource wraps tab_azioni so that Find can search by ID_Periferica.
        tab_azioni = Azioni_SinotticoTableAdapter.Lista_periferiche_tutteGetDataBy(Nodo_selezionato)

        BS_azioni.DataSource = tab_azioni

        'QUESTA LISTA DEVE ESSERE UGUALE IN TUTTO IL MASTER 

        Lista_periferiche = PerifericheTableAdapter.Periferiche_Sedi_GetDataBy(Master_sede)

        If Lista_periferiche.Rows.Count > 0 Then

            Barra_sinottico.Value = 0
            Barra_sinottico.Visible = True

            For indice = 0 To Lista_periferiche.Rows.Count - 1

                ' Find returns -1 when the peripheral has no saved action. Otherwise it returns
                ' the position in BS_azioni. That position is used directly on tab_azioni.Rows,
                ' which matches because the BindingSource has no sort or filter.
                indice_trovato = BS_azioni.Find("ID_Periferica", Lista_periferiche.Rows(indice).Item("ID_Periferiche"))

                'Creo una riga 
                riga_temp = Tab_Azioni_temporanee.NewRow

                'Ancora non associata alla matrice 
                If indice_trovato = -1 Then


                    ' An empty result marks a type that cannot go on the synoptic. Such a
                    ' peripheral gets no row at all.
                    dato = periferica_inseribile_sinottico(Lista_periferiche.Rows(indice).Item("Tipo"))

                    If (dato <> "") Then

                        'privo di ID 

                        'Non devo inserire l opzione RELAY COMfort
                        If Lista_periferiche.Rows(indice).Item("Tipo") = "SIC-ELMO" Then
                            ' osservo SE vedo il modello 4  
                            If Lista_periferiche.Rows(indice).Item("Attuatore") + Lista_periferiche.Rows(indice).Item("Numero") = Lista_periferiche.Rows(indice).Item("Attuatore") + 4 Then
                                ' Attuatore cancels from both sides of the test above, leaving
                                ' Numero = 4, so only that SIC-ELMO peripheral is listed. Example:
                                ' Attuatore 10, Numero 4 gives 14 = 14 and the row is added.
                                ' Numero 3 gives 13 ≠ 14 and it is skipped.
                                riga_temp("Numero_Azione_Sinottico") = DBNull.Value

                                riga_temp("ID_Azione_Sinottico") = DBNull.Value

                                ' The node value is converted by RestituisceNumero_Nodo, and its
                                ' label is then read back from that converted number.
                                riga_temp("Nodo") = NodoTableAdapter.RestituisceNumero_Nodo(Lista_periferiche.Rows(indice).Item("Nodo"))
                                riga_temp("Nodo_etichetta") = NodoTableAdapter.Estrai_Descrizione(Val(riga_temp("Nodo")))
                                riga_temp("ID_Periferica") = Lista_periferiche.Rows(indice).Item("ID_Periferiche")
                                riga_temp("Periferica") = Lista_periferiche.Rows(indice).Item("Numero")
                                riga_temp("Descrizione") = Lista_periferiche.Rows(indice).Item("Descrizione")
                                riga_temp("N_Nodo_App") = DBNull.Value

                                ' New candidates start with both flags off. Classe stays DBNull,
                                ' so the toggles stay blocked until a class is chosen.
                                riga_temp("Password") = False
                                riga_temp("Abilita_Badge") = False

                                riga_temp("Tipo") = Lista_periferiche.Rows(indice).Item("Tipo")

                                Tab_Azioni_temporanee.Rows.Add(riga_temp)

                            End If

                        Else

                            ' Every other insertable type gets the same defaults as the SIC-ELMO
                            ' case, with no filter on Numero.
                            riga_temp("Numero_Azione_Sinottico") = DBNull.Value

                            riga_temp("ID_Azione_Sinottico") = DBNull.Value

                            riga_temp("Nodo") = NodoTableAdapter.RestituisceNumero_Nodo(Lista_periferiche.Rows(indice).Item("Nodo"))
                            riga_temp("Nodo_etichetta") = NodoTableAdapter.Estrai_Descrizione(Val(riga_temp("Nodo")))
                            riga_temp("ID_Periferica") = Lista_periferiche.Rows(indice).Item("ID_Periferiche")
                            riga_temp("Periferica") = Lista_periferiche.Rows(indice).Item("Numero")
                            riga_temp("Descrizione") = Lista_periferiche.Rows(indice).Item("Descrizione")
                            riga_temp("N_Nodo_App") = DBNull.Value

                            riga_temp("Password") = False
                            riga_temp("Abilita_Badge") = False

                            riga_temp("Tipo") = Lista_periferiche.Rows(indice).Item("Tipo")

                            'Inserisco nella filtro Azioni se il nodo risulta presente

                            Tab_Azioni_temporanee.Rows.Add(riga_temp)

                        End If

                    End If

                Else
                    ' A saved row takes all its values from tab_azioni, including Classe and both
                    ' flags, so the grid shows what is stored.
                    riga_temp("Numero_Azione_Sinottico") = numero_azione_sinottico
                    riga_temp("ID_Azione_Sinottico") = tab_azioni.Rows(indice_trovato).Item("ID_Azione_Sinottico")

                    riga_temp("Nodo") = tab_azioni.Rows(indice_trovato).Item("Nodo")
                    riga_temp("Nodo_etichetta") = tab_azioni.Rows(indice_trovato).Item("Nodo_etichetta")
                    riga_temp("ID_Periferica") = tab_azioni.Rows(indice_trovato).Item("ID_Periferica")
                    riga_temp("Periferica") = tab_azioni.Rows(indice_trovato).Item("Periferica")
                    riga_temp("Descrizione") = tab_azioni.Rows(indice_trovato).Item("Descrizione")
                    riga_temp("N_Nodo_App") = tab_azioni.Rows(indice_trovato).Item("N_Nodo_App")
                    riga_temp("Classe") = tab_azioni.Rows(indice_trovato).Item("Classe")

                    riga_temp("Password") = tab_azioni.Rows(indice_trovato).Item("Password")
                    riga_temp("Abilita_Badge") = tab_azioni.Rows(indice_trovato).Item("Abilita_Badge")

                    riga_temp("Tipo") = tab_azioni.Rows(indice_trovato).Item("Tipo")

                    numero_azione_sinottico = numero_azione_sinottico + 1

                    Tab_Azioni_temporanee.Rows.Add(riga_temp)
                End If

                ' The progress bar advances with the current index measured against the last
                ' index.
                Aggiorna_Barra(Barra_sinottico, 0, 50, indice, Lista_periferiche.Rows.Count - 1)

            Next

            Barra_sinottico.Visible = False

            ' The merged table is handed over only after the loop has finished.
            Carica_lista_sinottico(Tab_Azioni_temporanee)
        Else

            ' With no peripherals for the site, nothing is shown and Tab_Azioni_temporanee stays
            ' empty.
            MessaggioComunicazione("LISTA Vuota !!!! ", False, True)

        End If

errore:
        Exit Sub

Err_mandaEvoluto:

        MsgBox(Err.Description)
        Resume errore
    End Sub

    ''' <summary>
    ''' Writes the grid back to DatiDataSet.Azioni_Sinottico, then leaves edit mode and reloads. It
    ''' runs only from Tasto_salva.
    ''' </summary>
    Private Sub Salva_dati_sinottico()
        On Error GoTo Err_mandaEvoluto

        Dim Lista_periferiche As DataTable
        Dim BS_azioni As New BindingSource

        Barra_sinottico.Value = 0
        Barra_sinottico.Visible = True

        Dim Newazione As DataRow
        Dim azione As DatiDataSet.Azioni_SinotticoRow

        Dim irow As Integer

        ' The default button is No, so pressing Enter does not save.
        Dim risposta As Integer = MsgBox("ATTENZIONE !!!! Hai modificato lista sinottico vuoi salvare ?", vbYesNo + vbQuestion + vbDefaultButton2, "Decidi")

        Select Case risposta
            ' No writes nothing. The code after the Select still runs, so edit mode ends and the
            ' grid is reloaded, which drops the unsaved changes.
            Case vbNo
                MessaggioComunicazione("Operazione Annullata !!!! ", False, True)
            Case vbYes
                MessaggioComunicazione("Aggiorna DataBase in corso !", False, True)

                If Lista_Periferiche_Sinottico.Rows.Count > 0 Then

                    For indice = 0 To Lista_Periferiche_Sinottico.Rows.Count - 1

                        ' Rows whose Classe is DBNull or empty are neither written nor removed
                        ' here.
                        If Not IsDBNull(Lista_Periferiche_Sinottico.Rows(indice).Cells("Classe").Value) Then

                            If Lista_Periferiche_Sinottico.Rows(indice).Cells("Classe").Value <> "" Then
                                If Not IsDBNull(Lista_Periferiche_Sinottico.Rows(indice).Cells("ID_Azione_Sinottico").Value) Then
                                    'Caso Modifica 
                                    irow = CInt(Lista_Periferiche_Sinottico.Rows(indice).Cells("ID_Azione_Sinottico").Value)
                                    ' The lookup runs against the in-memory DatiDataSet table. It
                                    ' depends on the Fill that follows each save so that rows
                                    ' added earlier can be found by their new ID.
                                    azione = DatiDataSet.Azioni_Sinottico.FindByID_Azione_Sinottico(irow)
                                    azione("Classe") = Lista_Periferiche_Sinottico.Rows(indice).Cells("Classe").Value
                                    ' Every action saved here is tied to the node being edited.
                                    azione("N_Nodo_App") = Nodo_selezionato
                                    azione("Password") = Lista_Periferiche_Sinottico.Rows(indice).Cells("Password").Value
                                    azione("Abilita_Badge") = Lista_Periferiche_Sinottico.Rows(indice).Cells("Abilita_Badge").Value

                                Else
                                    'Caso inserimento 
                                    Newazione = DatiDataSet.Azioni_Sinottico.NewRow()
                                    ' New actions take the node, the peripheral and the edited
                                    ' values from the grid. ID_Azione_Sinottico is left unset on
                                    ' the new row.
                                    Newazione("Nodo") = Lista_Periferiche_Sinottico.Rows(indice).Cells("Nodo").Value
                                    Newazione("ID_Periferica") = Lista_Periferiche_Sinottico.Rows(indice).Cells("ID_Periferica").Value
                                    Newazione("Periferica") = Lista_Periferiche_Sinottico.Rows(indice).Cells("Periferica").Value
                                    Newazione("N_Nodo_App") = Nodo_selezionato
                                    Newazione("Classe") = Lista_Periferiche_Sinottico.Rows(indice).Cells("Classe").Value
                                    Newazione("Password") = Lista_Periferiche_Sinottico.Rows(indice).Cells("Password").Value
                                    Newazione("Abilita_Badge") = Lista_Periferiche_Sinottico.Rows(indice).Cells("Abilita_Badge").Value
                                    DatiDataSet.Azioni_Sinottico.Rows.Add(Newazione)
                                End If
                            End If
                        End If

                        ' Here the bar is measured against Rows.Count, not Count - 1 as in
                        ' Aggiorna_lista_AzioniSinottico.
                        Aggiorna_Barra(Barra_sinottico, 0, 50, indice, Lista_Periferiche_Sinottico.Rows.Count)

                    Next

                    ' Validate and EndEdit commit any pending cell or binding edit before Update
                    ' sends the added and modified rows. Fill then reloads the table so it holds
                    ' the stored IDs.
                    Me.Validate()

                    Azioni_sinottico_BindingSource.EndEdit()
                    Azioni_SinotticoTableAdapter.Update(DatiDataSet.Azioni_Sinottico)
                    Azioni_SinotticoTableAdapter.Fill(DatiDataSet.Azioni_Sinottico)
                    ' This flag is set only after a confirmed save on a non-empty grid.
                    modifica_database = True
                End If

        End Select

        Lista_periferiche = Azioni_SinotticoTableAdapter.Lista_periferiche_tutteGetDataBy(Nodo_selezionato)

        ' Leaving edit mode here makes later grid clicks do nothing until Button_modifica is
        ' pressed again.
        SalvaDati_Sinottico = False
        Tasto_salva.Visible = False

        Sbloccacomandi()

        Barra_sinottico.Visible = False

        ' Runs after either answer. It passes "DATABASE" and the selected node to
        ' Leggi_dati_sinottico.
        Leggi_dati_sinottico("DATABASE", Nodo_selezionato, 0, "")

errore:
        Exit Sub

Err_mandaEvoluto:

        ' Any error in the save loop or the adapter calls ends here and exits. The edit-mode reset
        ' above is then skipped.
        MsgBox(Err.Description)
        Resume errore
    End Sub

End Class
