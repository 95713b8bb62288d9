' Manages the grid that lists a node's synoptic-panel actions. Carica_lista_sinottico binds a
' DataTable to Lista_Periferiche_Sinottico, adds three unbound icon columns, then sets the column
' order, visibility and widths. The delete handler removes the selected action through the typed
' dataset and table adapter, reads the node's list again using Nodo_selezionato, and rebuilds the
' grid through Carica_lista_sinottico. The exit handler offers to save when SalvaDati_Sinottico is
' set, then closes the serial port and sets the form back to offline. Each routine uses On Error
' so that a failure shows Err.Description and then leaves through its Exit_Finnally label.
Partial Public Class Form_MappeNodi
    Inherits System.Windows.Forms.Form

    'Form mappa ingresso che gestisce tutti gli eventi della form omonima.

#Region "Variabili"

    'variabili globali

#End Region


    ''' <summary>
    ''' The table must contain every column named below. If one is missing, the indexer lookup fails
    ''' and the error handler runs, which skips the AddHandler at the end, so the grid is left
    ''' without CellFormatting.
    ''' </summary>
    Private Sub Carica_lista_sinottico(ByVal Tab_Sinottico_nodo As DataTable)
        On Error GoTo errore
        Dim Icona_classe As DataGridViewImageColumn ' icona settore dipendenza
        Dim icona_badge As DataGridViewImageColumn ' icona valore badge in presa.
        Dim Icona_tipo_password As DataGridViewImageColumn ' icona se pass tastiera o screen-tastiera..

        ' CellFormatting is detached while the binding and columns change. Both branches reach the
        ' AddHandler below, so the handler is attached only once when the method succeeds.
        RemoveHandler Lista_Periferiche_Sinottico.CellFormatting, AddressOf Me.Lista_Periferiche_Sinottico_CellFormatting

        'riempi lista_sinottico
        If Tab_Sinottico_nodo.Rows.Count > 0 Then

            ' The three icon columns are built on every call but are added to the grid only on the
            ' first call. On later calls these new objects are dropped.
            Icona_classe = New System.Windows.Forms.DataGridViewImageColumn()
            Icona_classe.HeaderText = "Settore"
            Icona_classe.Name = "Classe_imag"
            Icona_classe.ImageLayout = DataGridViewImageCellLayout.Zoom

            Icona_tipo_password = New System.Windows.Forms.DataGridViewImageColumn()
            Icona_tipo_password.HeaderText = "Pass"
            Icona_tipo_password.Name = "Abilita_pass_imag"
            Icona_tipo_password.ImageLayout = DataGridViewImageCellLayout.Normal

            icona_badge = New System.Windows.Forms.DataGridViewImageColumn()
            icona_badge.HeaderText = "Badge"
            icona_badge.Name = "Abilita_badge_imag"
            icona_badge.ImageLayout = DataGridViewImageCellLayout.Zoom


            'carica valori header
            Lista_Periferiche_Sinottico.DataSource = Tab_Sinottico_nodo

            ' Turning sorting off keeps the rows in the order the table supplies them.
            For i = 0 To Lista_Periferiche_Sinottico.Columns.Count - 1

                'disabilita comando sort di sistema sulle colonne
                Lista_Periferiche_Sinottico.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
                'riduci lo spessore della riga
                Lista_Periferiche_Sinottico.RowTemplate.Height = 20

            Next i

            ' The icon columns are added after binding, so they are unbound and hold no data from
            ' the table. They stay through a new binding, so they are added once.
            If Not Lista_Periferiche_Sinottico.Columns.Contains("Classe_imag") Then
                Lista_Periferiche_Sinottico.Columns.Add(Icona_classe)
                Lista_Periferiche_Sinottico.Columns.Add(Icona_tipo_password)
                Lista_Periferiche_Sinottico.Columns.Add(icona_badge)
            End If

            ' DisplayIndex changes only the order on screen. Columns are still found by name, so
            ' code that reads cells by name works however the columns are arranged.
            Lista_Periferiche_Sinottico.Columns("ID_Azione_Sinottico").DisplayIndex = 0
            Lista_Periferiche_Sinottico.Columns("Numero_Azione_Sinottico").DisplayIndex = 1
            Lista_Periferiche_Sinottico.Columns("Classe_imag").DisplayIndex = 2
            Lista_Periferiche_Sinottico.Columns("ID_Periferica").DisplayIndex = 3
            Lista_Periferiche_Sinottico.Columns("N_Nodo_App").DisplayIndex = 4
            Lista_Periferiche_Sinottico.Columns("Nodo").DisplayIndex = 5
            Lista_Periferiche_Sinottico.Columns("Descrizione").DisplayIndex = 6
            Lista_Periferiche_Sinottico.Columns("Periferica").DisplayIndex = 7
            Lista_Periferiche_Sinottico.Columns("Nodo_etichetta").DisplayIndex = 8
            Lista_Periferiche_Sinottico.Columns("Password").DisplayIndex = 9
            Lista_Periferiche_Sinottico.Columns("Abilita_Badge").DisplayIndex = 10
            Lista_Periferiche_Sinottico.Columns("Classe").DisplayIndex = 11
            Lista_Periferiche_Sinottico.Columns("Tipo").DisplayIndex = 12
            Lista_Periferiche_Sinottico.Columns("Abilita_pass_imag").DisplayIndex = 13
            Lista_Periferiche_Sinottico.Columns("Abilita_badge_imag").DisplayIndex = 14


            ' Hidden columns keep their values. For example, the delete handler reads
            ' ID_Azione_Sinottico from CurrentRow even though it is not displayed.
            Lista_Periferiche_Sinottico.Columns("ID_Azione_Sinottico").Visible = False
            Lista_Periferiche_Sinottico.Columns("Numero_Azione_Sinottico").Width = 40

            Lista_Periferiche_Sinottico.Columns("Classe_imag").Width = 40

            Lista_Periferiche_Sinottico.Columns("ID_Periferica").Visible = False
            Lista_Periferiche_Sinottico.Columns("N_Nodo_App").Visible = False
            Lista_Periferiche_Sinottico.Columns("Descrizione").Width = 120
            Lista_Periferiche_Sinottico.Columns("Nodo_etichetta").Width = 120
            Lista_Periferiche_Sinottico.Columns("Nodo").Visible = False 'numero nodo
            Lista_Periferiche_Sinottico.Columns("Periferica").Visible = False
            Lista_Periferiche_Sinottico.Columns("Password").Visible = False
            Lista_Periferiche_Sinottico.Columns("Abilita_Badge").Visible = False
            Lista_Periferiche_Sinottico.Columns("Classe").Visible = False
            Lista_Periferiche_Sinottico.Columns("Tipo").Width = 80
            Lista_Periferiche_Sinottico.Columns("Abilita_pass_imag").Width = 40
            Lista_Periferiche_Sinottico.Columns("Abilita_badge_imag").Width = 30

        Else
            ' With no rows, the binding is cleared instead of the grid being laid out.
            Lista_Periferiche_Sinottico.DataSource = Nothing
        End If

        AddHandler Lista_Periferiche_Sinottico.CellFormatting, AddressOf Me.Lista_Periferiche_Sinottico_CellFormatting


Exit_Finnally:
        Exit Sub

' Resume moves on to Exit_Finnally, which clears the pending error before the method returns.
errore:
        MsgBox(Err.Description)
        Resume Exit_Finnally


    End Sub

    ''' <summary>
    ''' The insert button only calls Aggiorna_lista_AzioniSinottico, which does the work.
    ''' </summary>
    Private Sub Button_azioni_inserisci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_azioni_inserisci.Click
        Aggiorna_lista_AzioniSinottico()

    End Sub

    Private Sub Button_esci_sinottico_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error GoTo errore

        Dim Risposta As Integer 'per salvataggio dati database sinottico
        Dim Mess As String

        'salvataggio 
        'modifica archivio azioni sinottico
        If SalvaDati_Sinottico = True Then  ' è stato modificato

            ' DefaultButton2 makes No the default button, so pressing Enter by mistake does not
            ' save. Choosing No cancels the save but the exit steps below still run.
            Mess = "ATTENZIONE !!!! Hai modificato la lista sinottico vuoi salvare ?"
            Risposta = MsgBox(Mess, MsgBoxStyle.YesNo + MsgBoxStyle.Exclamation + MsgBoxStyle.DefaultButton2, "Decidi")
            If Risposta = vbNo Then
                MessaggioComunicazione("Operazione Annullata !!!! ", False, True)
            Else    ' aggiorna database
                MessaggioComunicazione("Aggiorna DataBase in corso !", False, True)
                Salva_dati_sinottico()
            End If

        End If

        ' Esci is enabled again and the node-click lock is released whatever the save answer was.
        Esci.Enabled = True
        Bloccoclik_nodi = False
        'chiude la porta seriale.
        If stati_off_line = False Then

            ' This runs only when online: it closes the port, resets the label and the first two
            ' Serial_temp entries, and sets stati_off_line. A second call therefore skips this
            ' block.
            If porta_rs232.IsOpen Then porta_rs232.Close()
            Label_ID_nodo.Text = "---"

            Serial_temp(0) = ""
            Serial_temp(1) = ""
            stati_off_line = True

        End If

Exit_Finnally:
        Exit Sub

errore:
        MsgBox(Err.Description)
        Resume Exit_Finnally


    End Sub

    Private Sub Button_elimina_sinottico_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_elimina_sinottico.Click
        On Error GoTo errore

        Dim Mess As String
        Dim Risposta As Integer
        Dim percorso As DataTable

        ' If the grid has no rows, the handler leaves at once. A null action ID skips the deletion
        ' without a message.
        Lista_Periferiche_Sinottico.Focus()

        If Not Lista_Periferiche_Sinottico.RowCount > 0 Then Exit Sub
        'elimina lo stato corrispondente.
        If Not IsDBNull(Lista_Periferiche_Sinottico.CurrentRow.Cells("ID_Azione_Sinottico").Value) Then

            Mess = "ATTENZIONE !!!! vuoi Eliminare Azione Sinottico ?"
            Risposta = MsgBox(Mess, MsgBoxStyle.YesNo + MsgBoxStyle.Exclamation + MsgBoxStyle.DefaultButton2, "Decidi")
            If Risposta = vbNo Then
                MessaggioComunicazione("Operazione Annullata !!!! ", False, True)
                Exit Sub

            End If

            Dim PercorsoRow As DatiDataSet.Azioni_SinotticoRow
            ' The lookup is by primary key. If no row matches, PercorsoRow is Nothing and Delete
            ' raises an error, which the error handler shows.
            PercorsoRow = DatiDataSet.Azioni_Sinottico.FindByID_Azione_Sinottico(Lista_Periferiche_Sinottico.CurrentRow.Cells("ID_Azione_Sinottico").Value)
            PercorsoRow.Delete()
            ' Validate and EndEdit commit any pending edits, so Update sends them together with
            ' the deletion. Fill then reloads the table so it matches the database.
            Me.Validate()
            Me.Azioni_sinottico_BindingSource.EndEdit()
            Me.Azioni_SinotticoTableAdapter.Update(Me.DatiDataSet.Azioni_Sinottico)
            Me.Azioni_SinotticoTableAdapter.Fill(Me.DatiDataSet.Azioni_Sinottico)
            MessaggioComunicazione("Dato Eliminato dall'archivio !", True, True)

            ' carica la lista delle peiferiche a sinottico quelle del nodo corrente

            percorso = Azioni_SinotticoTableAdapter.Lista_periferiche_tutteGetDataBy(Nodo_selezionato)

            ' The node's list is read again from the database. If it has rows, the grid is
            ' rebuilt; if not, the grid is unbound.
            If percorso.Rows.Count > 0 Then

                Carica_lista_sinottico(percorso)
            Else
                Lista_Periferiche_Sinottico.DataSource = Nothing

            End If
            ' modifica_database is set only after the delete, update and reload have succeeded,
            ' because an error jumps past this line.
            modifica_database = True
        End If


Exit_Finnally:
        Exit Sub

errore:
        MsgBox(Err.Description)
        Resume Exit_Finnally

    End Sub

End Class
