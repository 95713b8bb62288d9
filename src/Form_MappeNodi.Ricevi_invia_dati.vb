' Routes the receive and send buttons of the settings tabs to Verifica_Connessione, passing a
' target kind ("Nodo" or "Master"), a command string and a node number; it also resets the form
' when the serial line is closed and lays out the profile grid. When Nodo_selezionato is 250, the
' buttons do not send anything themselves: they show a picker list, and the picker's
' SelectedIndexChanged handler picks the command from the tab and the chosen entry. Those handlers
' and the tab-change handler share one tab-number mapping, shifting indexes above 0 up by one
' while node 250 is selected. Each routine traps errors with On Error, shows the message and
' leaves through Fine.
Imports System.IO

Partial Public Class Form_MappeNodi
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Binds a table to Lista_badge and fixes its column order and widths; shows Lista_profili and
    ''' hides Lista_storico first. The table must have columns Numero_Profilo, Tipo, Tipo2 and
    ''' Campo1 to Campo3: a missing one makes Columns(name) return Nothing, the next property set
    ''' raises an error, a message box is shown and the rest of the layout is skipped.
    ''' </summary>
    Private Sub Carica_lista_Profilo(ByVal Tab_Sinottico_nodo As DataTable)
        On Error GoTo Errore

        ' A new image column is built on every call but is only added when the grid does not
        ' already have a Classe_imag column.
        Dim imag As New DataGridViewImageColumn

        Lista_profili.Visible = True
        Lista_storico.Visible = False

        If (Tab_Sinottico_nodo.Rows.Count > 0) Then
            imag.HeaderText = "Settore"
            imag.Name = "Classe_imag"
            imag.ImageLayout = DataGridViewImageCellLayout.Zoom

            Lista_badge.DataSource = Tab_Sinottico_nodo
            ' ripristino stile

            For griglia_righe As Integer = 0 To (Lista_badge.Columns.Count - 1)
                ' Sorting is switched off on every column; the 20-pixel row template height
                ' applies to rows the grid creates from the template.
                Lista_badge.Columns(griglia_righe).SortMode = DataGridViewColumnSortMode.NotSortable
                Lista_badge.RowTemplate.Height = 20
            Next

            ' aggiunto le immagini in lista profili

            If Not Lista_badge.Columns.Contains("Classe_imag") Then Lista_badge.Columns.Add(imag)
            ' Display indexes put the profile number first and the image column second, ahead of
            ' the data columns, whatever their order in the table.
            Lista_badge.Columns("Numero_Profilo").DisplayIndex = 0
            Lista_badge.Columns("Classe_imag").DisplayIndex = 1
            Lista_badge.Columns("Tipo").DisplayIndex = 2
            Lista_badge.Columns("Tipo2").DisplayIndex = 3
            Lista_badge.Columns("Campo1").DisplayIndex = 4
            Lista_badge.Columns("Campo2").DisplayIndex = 5
            Lista_badge.Columns("Campo3").DisplayIndex = 6

            ' dimensionamento  colonne sincottico localita

            Lista_badge.Columns("Numero_Profilo").Width = 50
            Lista_badge.Columns("Classe_imag").Width = 50
            Lista_badge.Columns("Tipo").Width = 90
            Lista_badge.Columns("Tipo2").Width = 100
            Lista_badge.Columns("Campo1").Width = 90
            Lista_badge.Columns("Campo2").Width = 100
            Lista_badge.Columns("Campo3").Width = 100

        Else

            ' An empty table clears the binding, so none of the column lookups below run against a
            ' grid with no columns.
            Lista_badge.DataSource = Nothing

        End If

Fine:
        Exit Sub

Errore:
        ' The error text is shown and execution resumes at Fine, so a failing step ends the
        ' routine without retrying.
        MsgBox(Err.Description)
        Resume Fine

    End Sub

    ' *************************************************************************************************************
    ' Procedura chiude  il canale seriale 
    ' *************************************************************************************************************
    Private Sub ProceduraChiudiSeriale()
        ' Closes the serial port and puts the form into offline mode. All of the work is guarded
        ' by stati_off_line being False and ends by setting it True, so a second call while
        ' already offline does nothing.
        On Error GoTo Errore

        Panel_Parametri.Visible = False
        Bloccoclik_nodi = False

        ' chiude la porta seriale 485
        If (stati_off_line = False) Then
            If (PollingStato = True) Then
                ' The polling timer is stopped before the port is closed, so the timer does not
                ' keep firing after Close.
                Timer_RS_232.Enabled = False
            End If
            If (porta_rs232.IsOpen = True) Then
                porta_rs232.Close()
            End If
            Label_ID_nodo.Text = "---"
            ' The offline picture is read from Resources under the current working directory; if
            ' the file is missing, FromFile raises an error and the handler skips the resets
            ' below, leaving stati_off_line still False.
            Immagine_nodo.Image = Image.FromFile(Directory.GetCurrentDirectory() + "/Resources/connessioneoff.gif")
            Serial_temp(0) = ""
            Serial_temp(1) = ""
            stati_off_line = True
            PollingStato = False
            Button_com.Visible = False
            ' Import and export are enabled again only once the serial line is offline.
            Button_Importa_file.Enabled = True
            Button_Esporta_file.Enabled = True
            seriale_setup.Visible = False
        End If

Fine:
        Exit Sub

Errore:
        MsgBox(Err.Description)
        Resume Fine

    End Sub

    ' *************************************************************************************************************
    ' Cliccato bottone ricevi
    ' *************************************************************************************************************
    Private Sub Ricevi_Dati_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ricevi_Dati.Click
        On Error GoTo Errore

        ' With node 250, nothing is read here: for tabs 0 to 5 the receive picker is shown at
        ' (200, 610), and the read is sent from Nodi_Abilitati_rx_SelectedIndexChanged once an
        ' entry is chosen. Other tab indexes do nothing.
        If Nodo_selezionato = 250 Then
            Select Case TabControl_SET.SelectedIndex
                Case 0, 1, 2, 3, 4, 5
                    Nodi_Abilitati_tx.Visible = False
                    Nodi_Abilitati_rx.Visible = True
                    Label_app_tx_rx.Visible = True
                    Nodi_Abilitati_rx.Location = New Point(200, 610)
                    Label_app_tx_rx.Text = " Scegli Apparato ed ricevi"
                Case Else

            End Select
        Else
            ' For any other node, both pickers are hidden and a direct "N/Nodo-Leggi-..." command
            ' goes to Nodo_selezionato, one command per tab index 0 to 5.
            Nodi_Abilitati_tx.Visible = False
            Nodi_Abilitati_rx.Visible = False
            Label_app_tx_rx.Visible = False
            Select Case TabControl_SET.SelectedIndex
                Case 0
                    Verifica_Connessione("Nodo", "N/Nodo-Leggi-Sinottico", Nodo_selezionato)
                Case 1
                    Verifica_Connessione("Nodo", "N/Nodo-Leggi-Set", Nodo_selezionato)
                Case 2
                    Verifica_Connessione("Nodo", "N/Nodo-Leggi-ProfiliAccessi", Nodo_selezionato)
                Case 3
                    Verifica_Connessione("Nodo", "N/Nodo-Leggi-ProfiliOrari", Nodo_selezionato)
                Case 4
                    Verifica_Connessione("Nodo", "N/Nodo-Leggi-Scenari", Nodo_selezionato)
                Case 5
                    Verifica_Connessione("Nodo", "N/Nodo-Leggi-ArchiviNodo", Nodo_selezionato)
            End Select
        End If


Fine:
        Exit Sub

Errore:
        MsgBox(Err.Description)
        Resume Fine

    End Sub

    ' *************************************************************************************************************
    ' Cliccato bottone invia
    ' *************************************************************************************************************
    Private Sub Invia_Dati_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Invia_Dati.Click
        On Error GoTo Errore

        ' With node 250, only tabs 0, 2, 3 and 4 show the send picker; on tabs 1 and 5 the click
        ' does nothing.
        If Nodo_selezionato = 250 Then
            Select Case TabControl_SET.SelectedIndex
                Case 0, 2, 3, 4
                    Nodi_Abilitati_tx.Visible = True
                    Nodi_Abilitati_tx.Location = New Point(200, 610)
                    Nodi_Abilitati_rx.Visible = False
                    Label_app_tx_rx.Visible = True
                    Label_app_tx_rx.Text = " Scegli Apparato ed invia"
                Case Else

            End Select
        Else
            ' For a single node, tabs 0, 1, 3 and 4 send a write command directly; tabs 2 and 5
            ' have no case, so the click only hides the pickers.
            Nodi_Abilitati_tx.Visible = False
            Nodi_Abilitati_rx.Visible = False
            Label_app_tx_rx.Visible = False
            Select Case TabControl_SET.SelectedIndex
                Case 0
                    Verifica_Connessione("Nodo", "N/Nodo-Scrivi-Sinottico", Nodo_selezionato)
                Case 1
                    Verifica_Connessione("Nodo", "N/Nodo-Scrivi-Set", Nodo_selezionato)
                Case 3
                    Verifica_Connessione("Nodo", "N/Nodo-Scrivi-ProfiliOrari", Nodo_selezionato)
                Case 4
                    Verifica_Connessione("Nodo", "N/Nodo-Scrivi-Scenari", Nodo_selezionato)
            End Select
        End If

Fine:
        Exit Sub

Errore:
        MsgBox(Err.Description)
        Resume Fine

    End Sub

    ' *************************************************************************************************************
    ' Cliccato scelta Nodo Trasmissione
    ' *************************************************************************************************************
    Private Sub Nodi_Abilitati_tx_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Nodi_Abilitati_tx.SelectedIndexChanged
        Dim n_tab As Integer

        On Error GoTo Errore

        ' nasconde la scelta del nodo
        Nodi_Abilitati_tx.Visible = False
        Nodi_Abilitati_rx.Visible = False

        ' With node 250, tab indexes above 0 are shifted up by one so the cases below match those
        ' of a single node. For example, index 3 gives n_tab 4 (scenari), and index 1 gives n_tab
        ' 2. Index 0 stays 0.
        If Nodo_selezionato = 250 And TabControl_SET.SelectedIndex > 0 Then
            n_tab = TabControl_SET.SelectedIndex + 1
        Else
            n_tab = TabControl_SET.SelectedIndex
        End If

        Select Case n_tab
            Case 0 ' Tab Set Sinottico
                ' Picker entries are 0 = local master, 1 = WebServer, then the node entries. A
                ' node's number is read from the item's Col2 with Val, so non-numeric text gives
                ' 0.
                If Nodi_Abilitati_tx.SelectedIndex = 0 Then  ' selezionato il master locale
                    Verifica_Connessione("Master", "Master-Scrivi-Sinottico", 0)
                End If
                If Nodi_Abilitati_tx.SelectedIndex = 1 Then  ' selezionato il WebServer
                    Verifica_Connessione("Master", "WebServer-Scrivi-Sinottico", 0)
                End If
                ' Sending the synoptic to entry 2 is refused with a message and Exit Sub, so the
                ' label below is not updated.
                If Nodi_Abilitati_tx.SelectedIndex = 2 Then  ' Seleziona invia nodo corrente solo verso il nodo
                    MessaggioComunicazione("Operazione consentita solo al NODO singolo !! Riprovare", True, True)
                    Exit Sub
                End If

                If Nodi_Abilitati_tx.SelectedIndex > 2 Then ' viene inviato via MASTER il sinottico al nodo destinatario/tx
                    Verifica_Connessione("Master", "M/Nodo-Scrivi-Sinottico", Val(Nodi_Abilitati_tx.SelectedItem.Col2))
                End If

            Case 3

                ' Hourly profiles cannot go to the master or the WebServer; entry 2 is sent
                ' through the master to node number 251.
                If Nodi_Abilitati_tx.SelectedIndex = 0 Or Nodi_Abilitati_tx.SelectedIndex = 1 Then  ' selezionato il master locale- o il WebServer
                    MessaggioComunicazione("Operazione non consentita !! Riprovare", True, True)
                    Exit Sub
                End If
                If Nodi_Abilitati_tx.SelectedIndex = 2 Then
                    Verifica_Connessione("Master", "M/Nodo-Scrivi-ProfiliOrari", 251)
                End If
                If Nodi_Abilitati_tx.SelectedIndex > 2 Then
                    Verifica_Connessione("Master", "M/Nodo-Scrivi-ProfiliOrari", Val(Nodi_Abilitati_tx.SelectedItem.Col2))
                End If
            Case 4 ' Tab Set scenari
                If Nodi_Abilitati_tx.SelectedIndex = 0 Then  ' selezionato il master locale
                    Verifica_Connessione("Master", "Master-Scrivi-Scenari", 0)
                End If
                If Nodi_Abilitati_tx.SelectedIndex = 1 Then  ' selezionato il WebServer
                    Verifica_Connessione("Master", "WebServer-Scrivi-Scenari", 0)
                End If
                If Nodi_Abilitati_tx.SelectedIndex = 2 Then ' vengono inviati via MASTER gli scenari al nodo locale
                    ' Entry 2 sends the scenarios through the master to node 251, as for hourly
                    ' profiles.
                    Verifica_Connessione("Master", "M/Nodo-Scrivi-Scenari", 251)
                End If
                If Nodi_Abilitati_tx.SelectedIndex > 2 Then
                    Verifica_Connessione("Master", "M/Nodo-Scrivi-Scenari", Val(Nodi_Abilitati_tx.SelectedItem.Col2))
                End If
            ' Only the master and WebServer entries are handled here; choosing a node entry sends
            ' nothing but still updates the label.
            Case 5 '  Tab set Parametri opzioni generali 
                If Nodi_Abilitati_tx.SelectedIndex = 0 Then
                    Verifica_Connessione("Master", "Master-Scrivi-Set", 0)
                End If
                If Nodi_Abilitati_tx.SelectedIndex = 1 Then
                    Verifica_Connessione("Master", "WebServer-Scrivi-Set", 0)
                End If
            Case Else
                ' Any n_tab without its own case, including the n_tab 2 produced from tab index 1
                ' under node 250, sends a set write to the node in Nodo_selezionato.
                Verifica_Connessione("Nodo", "N/Nodo-Scrivi-Set", Nodo_selezionato)
        End Select
        ' If the selection was cleared (SelectedIndex -1), the Case Else write above still runs,
        ' then reading Col1 raises an error and only the message box follows.
        Label_app_tx_rx.Text = " Invia dati al " & Nodi_Abilitati_tx.SelectedItem.Col1

Fine:
        Exit Sub

Errore:
        MsgBox(Err.Description)
        Resume Fine

    End Sub

    ' *************************************************************************************************************
    ' Cliccato scelta Nodo Ricezione 
    ' *************************************************************************************************************
    Private Sub Nodi_Abilitati_rx_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Nodi_Abilitati_rx.SelectedIndexChanged
        Dim n_tab As Integer

        On Error GoTo Errore

        ' disabilita la scelta del nodo per la ricezione
        Nodi_Abilitati_tx.Visible = False
        Nodi_Abilitati_rx.Visible = False

        ' Same tab shift as the send picker: with node 250, index 1 maps to 2 (access profiles)
        ' and index 5 maps to 6 (archives).
        If Nodo_selezionato = 250 And TabControl_SET.SelectedIndex > 0 Then
            n_tab = TabControl_SET.SelectedIndex + 1
        Else
            n_tab = TabControl_SET.SelectedIndex
        End If

        Select Case n_tab
            Case 0 ' Tab Set Sinottico
                ' Unlike the send side, every entry from index 2 on is treated as a node, with its
                ' number taken from Col2.
                If Nodi_Abilitati_rx.SelectedIndex = 0 Then
                    Verifica_Connessione("Master", "Master-Leggi-Sinottico", 0)
                End If
                If Nodi_Abilitati_rx.SelectedIndex = 1 Then
                    Verifica_Connessione("Master", "WebServer-Leggi-Sinottico", 0)
                End If
                If Nodi_Abilitati_rx.SelectedIndex > 1 Then
                    Verifica_Connessione("Master", "M/Nodo-Leggi-Sinottico", Val(Nodi_Abilitati_rx.SelectedItem.Col2))
                End If
                Label_app_tx_rx.Text = "Ricevi dati dal " & Nodi_Abilitati_rx.SelectedItem.Col1
            Case 2
                ' Access profiles can only be read from a node entry; choosing the master or the
                ' WebServer is refused and the label stays visible because Exit Sub skips the
                ' hiding at the end.
                If Nodi_Abilitati_rx.SelectedIndex = 0 Or Nodi_Abilitati_rx.SelectedIndex = 1 Then
                    MessaggioComunicazione("Operazione non consentita !!", True, True)
                    Exit Sub
                End If

                If Nodi_Abilitati_rx.SelectedIndex > 1 Then
                    Verifica_Connessione("Master", "M/Nodo-Leggi-ProfiliAccessi", Val(Nodi_Abilitati_rx.SelectedItem.Col2))
                End If
                Label_app_tx_rx.Text = "Ricevi dati dal " & Nodi_Abilitati_rx.SelectedItem.Col1
            Case 3
                If Nodi_Abilitati_rx.SelectedIndex = 0 Or Nodi_Abilitati_rx.SelectedIndex = 1 Then
                    MessaggioComunicazione("Operazione non consentita !!", True, True)
                    Exit Sub
                End If
                If Nodi_Abilitati_rx.SelectedIndex > 1 Then
                    Verifica_Connessione("Master", "M/Nodo-Leggi-ProfiliOrari", Val(Nodi_Abilitati_rx.SelectedItem.Col2))
                End If
                Label_app_tx_rx.Text = "Ricevi dati dal " & Nodi_Abilitati_rx.SelectedItem.Col1
            Case 4
                If Nodi_Abilitati_rx.SelectedIndex = 0 Then
                    Verifica_Connessione("Master", "Master-Leggi-Scenari", 0)
                End If
                If Nodi_Abilitati_rx.SelectedIndex = 1 Then
                    Verifica_Connessione("Master", "WebServer-Leggi-Scenari", 0)
                End If
                If Nodi_Abilitati_rx.SelectedIndex > 1 Then
                    Verifica_Connessione("Master", "M/Nodo-Leggi-Scenari", Val(Nodi_Abilitati_rx.SelectedItem.Col2))
                End If
                Label_app_tx_rx.Text = "Ricevi dati dal " & Nodi_Abilitati_rx.SelectedItem.Col1
            ' Set parameters come only from the master or the WebServer; a node entry does
            ' nothing, and the label text is not changed.
            Case 5
                If Nodi_Abilitati_rx.SelectedIndex = 0 Then
                    Verifica_Connessione("Master", "Master-Leggi-Set", 0)
                End If
                If Nodi_Abilitati_rx.SelectedIndex = 1 Then
                    Verifica_Connessione("Master", "WebServer-Leggi-Set", 0)
                End If
            Case 6
                ' Entry 0 reads the master's own archive, node entries read a node's archive
                ' through the master, and entry 1 (WebServer) does nothing.
                If Nodi_Abilitati_rx.SelectedIndex = 0 Then
                    Verifica_Connessione("Master", "Master-Leggi-ArchiviMaster", 0)
                End If
                If Nodi_Abilitati_rx.SelectedIndex > 1 Then
                    Verifica_Connessione("Master", "M/Nodo-Leggi-ArchiviNodo", Val(Nodi_Abilitati_rx.SelectedItem.Col2))
                End If
                Label_app_tx_rx.Text = "Ricevi dati dal " & Nodi_Abilitati_rx.SelectedItem.Col1
            Case Else

        End Select
        ' The label is hidden on every path that reaches here, so the texts set in the cases above
        ' are not left on screen.
        Label_app_tx_rx.Visible = False

Fine:
        Exit Sub

Errore:
        MsgBox(Err.Description)
        Resume Fine

    End Sub

    ''' <summary>
    ''' Hides the pickers, the label and the serial controls on every tab change, so a picker opened
    ''' for one tab cannot send a command meant for another.
    ''' </summary>
    Private Sub TabControl_SET_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl_SET.SelectedIndexChanged
        Dim n_tab As Integer

        On Error GoTo Errore

        ' disabilita la scelta del nodo per la ricezione
        Nodi_Abilitati_tx.Visible = False
        Nodi_Abilitati_rx.Visible = False
        Label_app_tx_rx.Visible = False
        Button_com.Visible = False
        seriale_setup.Visible = False

        ' Same shift as the picker handlers, so n_tab matches their case numbers.
        If Nodo_selezionato = 250 And TabControl_SET.SelectedIndex > 0 Then
            n_tab = TabControl_SET.SelectedIndex + 1
        Else
            n_tab = TabControl_SET.SelectedIndex
        End If

        Select Case n_tab
            ' n_tab 2 (access profiles) and 6 (archives) have only read commands in the handlers
            ' above, so the send button is hidden and only receive stays visible.
            Case 2, 6
                Invia_Dati.Visible = False
                Ricevi_Dati.Visible = True
            Case Else

                Invia_Dati.Visible = True
                Ricevi_Dati.Visible = True
        End Select

Fine:
        Exit Sub

Errore:
        MsgBox(Err.Description)
        Resume Fine

    End Sub

End Class
